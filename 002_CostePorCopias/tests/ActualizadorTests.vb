''' <summary>
''' Actualizador.ActualizarSiEsNecesario contra stubs/actualizaciones/servidor.py, que cada prueba
''' arranca en 127.0.0.1:8095 con la versión que necesita.
''' </summary>
Public Class ActualizadorTests
    Implements IDisposable

    ''' <summary>
    ''' The Shared constructor publishes this address in COSTECOPIAS_ACTUALIZACIONES, and Servir
    ''' starts the stub on the same host and port 8095, so the two must change together.
    ''' </summary>
    Private Const URL As String = "http://127.0.0.1:8095"
    Private ReadOnly entorno As New BaseDeDatos()
    ''' <summary>
    ''' Set only by Servir and left as Nothing in SinServidorAvisaDelErrorDeRed; Dispose kills it so
    ''' that the next test's stub can bind port 8095 again.
    ''' </summary>
    Private servidor As Process

    ''' <summary>
    ''' A Shared constructor runs once, before the first instance of the class exists, so the
    ''' variable is already set when any test first calls Actualizador.
    ''' </summary>
    Shared Sub New()
        ' Actualizador lee el ajuste una sola vez, la primera vez que se usa.
        Environment.SetEnvironmentVariable("COSTECOPIAS_ACTUALIZACIONES", URL)
    End Sub

    ''' <summary>
    ''' Walks up from the build output folder until a folder holds CostePorCopias.slnx, and returns
    ''' that folder as the base for the stubs paths.
    ''' </summary>
    Private Shared ReadOnly Property Raiz As String
        Get
            Dim carpeta = New DirectoryInfo(AppContext.BaseDirectory)
            Do Until File.Exists(Path.Combine(carpeta.FullName, "CostePorCopias.slnx"))
                carpeta = carpeta.Parent
            Loop
            Return carpeta.FullName
        End Get
    End Property

    Private Sub Servir(version As String)
        servidor = Process.Start(New ProcessStartInfo("python3",
            {Path.Combine(Raiz, "stubs", "actualizaciones", "servidor.py"), version, "127.0.0.1", "8095"}) With {
            .RedirectStandardOutput = True})
        ' Blocks until the stub writes its first line on standard output, so the test does not
        ' send the request before the server has printed it.
        servidor.StandardOutput.ReadLine()
    End Sub

    <Theory>
    <InlineData("1.0.9")>
    <InlineData("1.0.8")>
    Public Sub MismaVersionOAnteriorNoActualiza(version As String)
        Servir(version)
        ' The asserted message puts the local version at 1.0.9, so both the equal case 1.0.9 and
        ' the older case 1.0.8 must return False.
        Assert.False(Actualizador.ActualizarSiEsNecesario())
        Assert.Contains($"Versión remota disponible: {version}", entorno.Salida.ToString())
        Assert.Contains("La aplicación ya está actualizada a la versión 1.0.9.", entorno.Salida.ToString())
    End Sub

    <Fact>
    Public Sub SinServidorAvisaDelErrorDeRed()
        ' Servir is not called, so nothing listens on port 8095 and the failed request must still
        ' end in False with the network error tag.
        Assert.False(Actualizador.ActualizarSiEsNecesario())
        Assert.Contains("[Error HTTP/red]", entorno.Salida.ToString())
    End Sub

    <Theory>
    <InlineData("1.0.10", "1.0.10")>
    <InlineData("1.1.0&echo inyectado", "1.1.0")>
    Public Sub VersionNuevaDescargaLanzaElScriptYTermina(version As String, enElScript As String)
        ' With 1.0.10, a plain text comparison would rank it below 1.0.9, so the case requires a
        ' numeric comparison. With "1.1.0&echo inyectado", only 1.1.0 may reach update.bat.
        Servir(version)
        Dim programa = Path.Combine(AppContext.BaseDirectory, "CostePorCopias.dll")
        Dim inicio As New ProcessStartInfo("dotnet", {programa}) With {.WorkingDirectory = entorno.Carpeta,
            .RedirectStandardOutput = True, .RedirectStandardInput = True}
        ' Putting stubs/bin first on the child's PATH makes the commands the program launches
        ' resolve there first.
        inicio.Environment("PATH") = Path.Combine(Raiz, "stubs", "bin") & Path.PathSeparator & inicio.Environment("PATH")
        Dim hijo = Process.Start(inicio)
        hijo.StandardInput.Close()
        ' Reading all output before WaitForExit keeps a full pipe buffer from blocking the child.
        Dim salida = hijo.StandardOutput.ReadToEnd()
        hijo.WaitForExit()
        ' update.bat and actualizacion.zip are written beside the test binaries, not in
        ' entorno.Carpeta, so Finally deletes them even when an assertion fails.
        Dim script = Path.Combine(AppContext.BaseDirectory, "update.bat")
        Try
            Assert.Equal(0, hijo.ExitCode)
            Assert.True(File.Exists(Path.Combine(AppContext.BaseDirectory, "actualizacion.zip")))
            Assert.Contains("Inicio de actualizacion para version " & enElScript, File.ReadAllText(script))
            Assert.DoesNotContain("inyectado", File.ReadAllText(script))
            Assert.Contains($"cmd.exe /c {script}", salida)
            Assert.DoesNotContain("Introduce el CÓDIGO", salida)
        Finally
            File.Delete(script)
            File.Delete(Path.Combine(AppContext.BaseDirectory, "actualizacion.zip"))
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If servidor IsNot Nothing Then
            servidor.Kill()
            servidor.WaitForExit()
        End If
        entorno.Dispose()
    End Sub
End Class

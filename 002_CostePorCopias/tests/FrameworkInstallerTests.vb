''' <summary>
''' FrameworkInstaller.CheckAndInstallFramework. En Linux la carpeta de Program Files es la cadena
''' vacía, así que busca el runtime en dotnet/shared bajo la carpeta de trabajo de la prueba.
''' </summary>
Public Class FrameworkInstallerTests
    Implements IDisposable

    Private ReadOnly entorno As New BaseDeDatos()

    <Fact>
    Public Sub OtroParcheDe90CuentaComoInstalado()
        Directory.CreateDirectory(Path.Combine("dotnet", "shared", "Microsoft.NETCore.App", "9.0.11"))
        Assert.False(FrameworkInstaller.CheckAndInstallFramework().Result)
        Assert.Contains("El framework requerido ya está instalado.", entorno.Salida.ToString())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        entorno.Dispose()
    End Sub
End Class

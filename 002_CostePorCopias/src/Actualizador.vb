Imports System.IO
Imports System.Net

Module Actualizador

    ' La versión COMPILADA va incluida en el código
    ' ¡IMPORTANTE! Debes mantener esta versión sincronizada con la versión de despliegue.
    Private Const COMPILED_APP_VERSION As String = "1.0.9"
    Dim urlBase = If(Environment.GetEnvironmentVariable("COSTECOPIAS_ACTUALIZACIONES"), "https://descargas.example/actualizaciones")
    Dim urlVersion = urlBase & "/version.txt"
    Dim urlZip = urlBase & "/actualizacion.zip"
    Dim tmpZip = "actualizacion.zip"
    Dim nombreExe = "CostePorCopias.exe"

    ''' <summary>
    ''' Comprueba si hay una nueva versión y actualiza la aplicación si es necesario.
    ''' </summary>
    ''' <returns>True si se ha iniciado la actualización, False si no hay actualización disponible o si ocurre un error.</returns>
    Public Function ActualizarSiEsNecesario() As Boolean
        Try
            Dim client As New WebClient()

            ' Mostrar la versión COMPILADA en consola
            Console.WriteLine($"Versión compilada de la aplicación: {COMPILED_APP_VERSION}")

            ' Descargar versión remota de la aplicación
            Dim versionRemota As String = client.DownloadString(urlVersion).Trim()
            Console.WriteLine($"Versión remota disponible: {versionRemota}")

            ' Comparar versiones usando lógica robusta (CompareVersions)
            ' Se usa la versión COMPILADA para la comparación.
            If CompareVersions(versionRemota, COMPILED_APP_VERSION) > 0 Then
                Console.WriteLine("Nueva versión detectada. Iniciando actualización...")

                Dim currentDir As String = AppDomain.CurrentDomain.BaseDirectory
                Dim zipFile As String = Path.Combine(currentDir, tmpZip) ' Usar Path.Combine para la ruta

                ' Descargar el archivo ZIP de la aplicación
                client.DownloadFile(urlZip, zipFile)
                Console.WriteLine("ZIP de actualización descargado correctamente.")

                ' ** Creación del script de actualización (Update.bat) **
                Dim updateScriptPath As String = Path.Combine(currentDir, "update.bat")
                ' Rutas entre comillas simples de PowerShell: se duplican las comillas simples
                Dim zipFilePs As String = zipFile.Replace("'", "''")
                Dim currentDirPs As String = currentDir.Replace("'", "''")
                ' De la versión remota solo pasan al script sus dígitos y puntos, para que el resto del texto
                ' descargado no se ejecute como órdenes
                Dim versionScript As String = New String(versionRemota.Where(Function(c) Char.IsDigit(c) OrElse c = "."c).ToArray())
                Dim updateScriptContent As String = $"@echo off
                    echo Inicio de actualizacion para version {versionScript}
                    TIMEOUT /T 2 /NOBREAK >NUL
                    echo Descomprimiendo archivos...
                    powershell -command ""& {{Expand-Archive -Path '{zipFilePs}' -DestinationPath '{currentDirPs}' -Force}}""
                    echo Actualizacion completa. Se eliminara el archivo temporal.
                    del ""{zipFile}""
                    TIMEOUT /T 2 /NOBREAK >NUL
                    echo Reiniciando la aplicacion...
                    start """" ""{Path.Combine(currentDir, nombreExe)}""
                    echo El script de actualizacion se auto-eliminara.
                    (goto) 2>nul & ping 127.0.0.1 -n 5 > nul & del ""{updateScriptPath}""
                    exit"

                File.WriteAllText(updateScriptPath, updateScriptContent)
                Console.WriteLine($"Script de actualización creado: {updateScriptPath}")

                ' EJECUTAR EL SCRIPT Y DETENER LA APLICACIÓN 
                Console.WriteLine("Ejecutando script de actualización y cerrando esta instancia...")

                ' Ejecutar el archivo BAT
                Process.Start(New ProcessStartInfo() With {
                    .FileName = "cmd.exe",
                    .Arguments = $"/c ""{updateScriptPath}""",
                    .CreateNoWindow = False, ' Puede ser True para ocultar la consola
                    .UseShellExecute = False
                })

                ' Detenemos completamente esta aplicación permitiendo que el script se encargue de actualizar y reiniciar
                Environment.Exit(0)
                Return True
            Else
                Console.WriteLine($"La aplicación ya está actualizada a la versión {COMPILED_APP_VERSION}.")
            End If

        Catch ex As WebException
            Console.WriteLine($"[Error HTTP/red] No se pudo verificar la actualización: {ex.Message}")
        Catch ex As Exception
            Console.WriteLine($"[Error general] {ex.Message}")
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Compara dos versiones de aplicación en formato 'Mayor.Menor.Revisión.Build'.
    ''' </summary>
    ''' <param name="versionA">La versión nueva (remota).</param>
    ''' <param name="versionB">La versión actual (compilada).</param>
    ''' <returns>1 si versionA > versionB, -1 si versionA < versionB, 0 si son iguales.</returns>
    Private Function CompareVersions(versionA As String, versionB As String) As Integer
        Dim partA As String() = versionA.Split(".")
        Dim partB As String() = versionB.Split(".")

        For i As Integer = 0 To Math.Max(partA.Length, partB.Length) - 1
            Dim numA As Integer = If(i < partA.Length AndAlso Integer.TryParse(partA(i), numA), numA, 0)
            Dim numB As Integer = If(i < partB.Length AndAlso Integer.TryParse(partB(i), numB), numB, 0)

            If numA > numB Then Return 1
            If numA < numB Then Return -1
        Next i

        Return 0
    End Function

End Module

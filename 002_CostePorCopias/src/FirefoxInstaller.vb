' Makes sure Firefox is present on the machine. It checks two standard install paths. If neither
' has Firefox, it downloads the 64-bit Spanish installer from Mozilla into the temp folder, runs
' it silently and checks again. The methods are Shared and keep no state, and they report only
' through console messages. If the download fails, the method returns without installing. If the
' install step fails, control still reaches the final path check.
Imports System.IO
Imports System.Net.Http

Public Class FirefoxInstaller

    ' --- Método para verificar si Firefox está instalado ---
    Public Shared Function IsFirefoxInstalled() As Boolean
        ' Only these two default install folders count. A Firefox installed anywhere else is
        ' treated as missing.
        Try
            If File.Exists("C:\Program Files\Mozilla Firefox\firefox.exe") Then Return True
            If File.Exists("C:\Program Files (x86)\Mozilla Firefox\firefox.exe") Then Return True
        Catch
            ' Ignora errores al acceder a los archivos
        End Try
        Return False
    End Function

    ' --- Método principal para instalar Firefox si no está presente (tu ruta de último recurso) ---
    Public Shared Async Function InstallFirefoxIfNotPresent() As Task
        If Not IsFirefoxInstalled() Then
            Console.WriteLine("No se encontró Firefox. Descargando e instalando como último recurso...")

            Dim firefoxDownloadUrl As String = "https://download.mozilla.org/?product=firefox-latest-ssl&os=win64&lang=es-ES"
            ' The file name is fixed, so a leftover installer from an earlier run is overwritten
            ' by FileMode.Create below.
            Dim tempInstallerPath As String = Path.Combine(Path.GetTempPath(), "FirefoxInstaller.exe")

            ' Descargar el instalador de Firefox
            Try
                Using httpClient As New HttpClient()
                    Dim response = Await httpClient.GetAsync(firefoxDownloadUrl)
                    ' A non-success HTTP status throws here. The catch then logs it and returns,
                    ' so nothing is executed.
                    response.EnsureSuccessStatusCode()
                    Using fs As New FileStream(tempInstallerPath, FileMode.Create, FileAccess.Write, FileShare.None)
                        Await response.Content.CopyToAsync(fs)
                    End Using
                End Using
                Console.WriteLine("Instalador de Firefox descargado correctamente.")
            Catch ex As Exception
                Console.WriteLine($"Error al descargar Firefox: {ex.Message}")
                Return ' Salir de la función si la descarga falla
            End Try

            ' Ejecutar el instalador de Firefox en modo silencioso
            Try
                Using firefoxInstallerProcess As New Process()
                    firefoxInstallerProcess.StartInfo.FileName = tempInstallerPath
                    ' -ms asks the Mozilla installer to run silently without dialogs.
                    firefoxInstallerProcess.StartInfo.Arguments = "-ms"
                    firefoxInstallerProcess.StartInfo.UseShellExecute = True

                    Console.WriteLine("Iniciando la instalación de Firefox...")
                    firefoxInstallerProcess.Start()
                    ' Waiting for exit lets the path check below see the finished install rather
                    ' than one still in progress.
                    firefoxInstallerProcess.WaitForExit()
                End Using
                Console.WriteLine("Instalación de Firefox completada.")
            Catch ex As Exception
                Console.WriteLine($"Error al instalar Firefox: {ex.Message}")
            End Try

            ' Verifica si Firefox se instaló correctamente
            If IsFirefoxInstalled() Then
                Console.WriteLine("Firefox ya está instalado y listo para usar.")
            Else
                Console.WriteLine("La verificación de la instalación falló. Por favor, revisa si hay errores.")
            End If

        Else
            Console.WriteLine("Firefox ya está instalado.")
        End If
    End Function

End Class

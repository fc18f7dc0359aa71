Imports System.IO
Imports System.Net.Http

''' <summary>
''' CheckAndInstallFramework returns True only when this call ran the installer and the runtime
''' folder exists afterwards. False covers both "already installed" and "installation failed", so
''' the result alone does not tell those two apart.
''' </summary>
Public Module FrameworkInstaller

    ' ##################################################################################
    ' ## CONFIGURACIÓN - MODIFICA ESTOS VALORES SEGÚN TU PROYECTO
    ' ##################################################################################

    ' La versión exacta del Entorno de Ejecución (Runtime) de .NET que necesita tu app.
    Private Const REQUIRED_FRAMEWORK_VERSION As String = "9.0.0"

    ' El tipo de Framework. "Microsoft.NETCore.App" es muy común.
    ' Otras opciones: "Microsoft.WindowsDesktop.App" (para WinForms/WPF), "Microsoft.AspNetCore.App".
    Private Const FRAMEWORK_NAME As String = "Microsoft.NETCore.App"

    ' La URL de descarga del instalador.
    ' **RECOMENDACIÓN:** Usa un enlace permanente que siempre apunte a la última versión.
    ' El enlace aka.ms/dotnet-core-applaunch redirige al runtime indicado para la plataforma.
    ' Asegúrate de que la versión en la URL (si aplica) sea la que quieres instalar si no usas un enlace dinámico.
    Private Const INSTALLER_URL As String = "https://aka.ms/dotnet-core-applaunch?framework=Microsoft.NETCore.App&framework_version=9.0.0&arch=x86"

    ' El nombre con el que se guardará el instalador.
    Private Const INSTALLER_FILENAME As String = "dotnet-runtime-installer.exe"

    ' ##################################################################################
    ' ## LÓGICA DEL INSTALADOR - NO NECESITAS MODIFICAR NADA A PARTIR DE AQUÍ
    ' ##################################################################################

    ''' <summary>
    ''' Revisa si el runtime de .NET requerido está instalado y, si no, lo descarga e instala.
    ''' </summary>
    ''' <returns>True si se instaló correctamente, False si ya estaba instalado o si la instalación falló.</returns>
    Public Async Function CheckAndInstallFramework() As Task(Of Boolean)

        Console.WriteLine($"Verificando si el framework {FRAMEWORK_NAME} v{REQUIRED_FRAMEWORK_VERSION} está instalado...")

        ' Ruta estándar donde se instalan los frameworks de .NET en Windows.
        Dim programFiles As String = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles)
        ' Presence is judged by a versioned folder under Program Files\dotnet\shared. Any patch of
        ' the required major.minor ("9.0.*") counts, since the runtime rolls forward to the latest
        ' patch and the installer puts in the current one.
        Dim frameworkPath As String = Path.Combine(programFiles, "dotnet", "shared", FRAMEWORK_NAME)
        Dim patchPattern As String = REQUIRED_FRAMEWORK_VERSION.Substring(0, REQUIRED_FRAMEWORK_VERSION.LastIndexOf("."c)) & ".*"
        Dim runtimePresent = Function() Directory.Exists(frameworkPath) AndAlso Directory.GetDirectories(frameworkPath, patchPattern).Length > 0
        Dim runtimeInstalled As Boolean = runtimePresent()

        If runtimeInstalled Then
            Console.WriteLine("✅ El framework requerido ya está instalado.")
            Return False ' No se necesita instalación
        Else
            Console.WriteLine("❌ Framework no encontrado. Iniciando descarga e instalación...")
        End If

        ' --- Proceso de Descarga e Instalación ---
        Dim tempPath As String = Path.GetTempPath()
        ' The installer is always saved under the same name in the temp folder. FileMode.Create
        ' overwrites any earlier download.
        Dim installerPath As String = Path.Combine(tempPath, INSTALLER_FILENAME)

        Try
            ' Descargar el instalador
            Using client As New HttpClient()
                Using response As HttpResponseMessage = Await client.GetAsync(INSTALLER_URL)
                    ' A non-success status throws here and goes to the Catch, so the file is only
                    ' written after a successful response.
                    response.EnsureSuccessStatusCode()
                    Using fileStream As New FileStream(installerPath, FileMode.Create, FileAccess.Write, FileShare.None)
                        Await response.Content.CopyToAsync(fileStream)
                    End Using
                End Using
            End Using

            Console.WriteLine("✅ Instalador descargado correctamente.")

            ' Ejecutar el instalador
            Using proceso As New Process()
                proceso.StartInfo.FileName = installerPath
                proceso.StartInfo.Arguments = "/install /quiet /norestart" ' Comandos para instalación silenciosa
                proceso.StartInfo.UseShellExecute = True                  ' Necesario para ejecutar un .exe

                Console.WriteLine("Iniciando la instalación del framework...")
                proceso.Start()
                ' Blocks until the installer process ends. The exit code is not read; success is
                ' judged by checking the folder again.
                proceso.WaitForExit() ' Esperar a que el instalador termine
            End Using

            ' Verificar la instalación
            If runtimePresent() Then
                Console.WriteLine("✅ Instalación del framework completada. Por favor, reinicie la aplicación.")
                Return True ' Se instaló y se necesita reinicio
            Else
                Console.WriteLine("❌ La instalación del framework parece haber fallado. Por favor, instálelo manualmente.")
                Return False
            End If

        Catch ex As Exception
            ' Any download or launch error is reported as False, the same value returned when the
            ' runtime was already present.
            Console.WriteLine($"❌ Error durante la instalación del framework: {ex.Message}")
            Return False
        End Try
    End Function

End Module

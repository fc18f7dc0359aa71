Imports System.Threading
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.Firefox
Imports WebDriverManager
Imports WebDriverManager.DriverConfigs.Impl
Imports WebDriverManager.Helpers

''' <summary>
''' Unlike the Konica class, the retry loops here cover only the browser start. The data is read
''' once afterwards, and a reading error is thrown on to the caller. This class opens no URL before
''' handing over the driver.
''' </summary>
Public Class ModeloImpresoraRicoh

    ' Propiedad para almacenar la instancia del WebDriver.
    Private driver As IWebDriver

    ' Datos comunes para identificar y categorizar la impresora.
    Private numeroIP As String
    Private IdEmpresa As Integer
    Private nombreEmpresa As String
    Private codigoEmpresa As String
    Private idimpresora As Integer

    ' Propiedad privada para controlar si el navegador es visible o no
    Private _verNavegador As Boolean

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Constructor principal que instancia los datos básicos de la impresora Ricoh.
    ''' </summary>
    Public Sub New(numeroIP As String, IdEmpresa As Integer,
                   nombreEmpresa As String, codigoEmpresa As String,
                   idimpresora As Integer, verNavegador As Boolean)
        Me.numeroIP = numeroIP
        Me.IdEmpresa = IdEmpresa
        Me.nombreEmpresa = nombreEmpresa
        Me.codigoEmpresa = codigoEmpresa
        Me.idimpresora = idimpresora
        _verNavegador = verNavegador
    End Sub

    ''' <summary>
    ''' Inicia el proceso de exportación de datos para la impresora Ricoh.
    ''' Lanza primero un intento con Chrome (headless), y si falla, utiliza Firefox.
    ''' </summary>
    Public Sub ExportarDatos()
        Console.WriteLine($"--- Iniciando la exportación de datos para la impresora con IP: {numeroIP} ---")
        ' Intento usando Chrome
        Dim chromeSuccess As Boolean = False
        Dim chromeRetries As Integer = 0
        Const maxRetries As Integer = 3 ' Máximo número de intentos

        ' The loop ends as soon as ChromeDriver starts. A later failure while reading does not
        ' lead to another Chrome attempt.
        Do While Not chromeSuccess AndAlso chromeRetries < maxRetries

            ' Limpiar el driver del intento anterior si existe para evitar errores de estado.
            If Me.driver IsNot Nothing Then
                Try
                    Me.driver.Quit()
                    Me.driver.Dispose()
                    Me.driver = Nothing
                Catch cleanupEx As Exception
                    Console.WriteLine($"Error al limpiar el driver de un intento anterior: {cleanupEx.Message}")
                End Try
            End If

            Try
                ' The counter rises before anything that can throw, so every failure uses up one
                ' of the 3 attempts.
                chromeRetries += 1

                ' Usar un DriverManager nuevo por cada intento para forzar la descarga del driver más reciente.
                Dim driverManager As New WebDriverManager.DriverManager
                driverManager.SetUpDriver(New ChromeConfig(), WebDriverManager.Helpers.VersionResolveStrategy.Latest, Architecture.Auto)

                Dim chromeOptions As New ChromeOptions()

                ' Añadir flags para mejorar estabilidad en ejecución concurrente.
                If Not _verNavegador Then
                    chromeOptions.AddArgument("--headless")
                    ' The off-screen position keeps the window out of view if the browser still
                    ' opens one.
                    chromeOptions.AddArgument("--window-position=-32000,-32000") ' Segunda capa de seguridad
                    chromeOptions.AddArgument("--no-sandbox")
                    chromeOptions.AddArgument("--disable-gpu")
                    chromeOptions.AddArgument("--disable-dev-shm-usage")
                End If

                Console.WriteLine($"Iniciando Chrome en modo headless para {numeroIP} (Ricoh) - Intento {chromeRetries}...")
                Me.driver = New ChromeDriver(chromeOptions)
                chromeSuccess = True

            Catch ex As Exception
                Console.WriteLine($"⚠️ Error con Chrome para {numeroIP} (Ricoh) - Intento {chromeRetries}: {ex.Message}")
                chromeSuccess = False
                Thread.Sleep(1000)
            End Try
        Loop

        ' Comprobar el éxito con Chrome
        If chromeSuccess Then
            Try
                Dim datos As New Datos()
                ' A reading error is logged and thrown on, so the caller can try the printer as a
                ' Konica. It does not fall back to Firefox.
                datos.DatosImpresoraRicoh(Me.driver, Me.numeroIP, Me.IdEmpresa, Me.nombreEmpresa, Me.codigoEmpresa, Me.idimpresora)
            Catch ex As Exception
                Console.WriteLine("Error al procesar datos con Chrome: " & ex.Message)
                Throw
            Finally
                ' The browser is closed whether the reading succeeded or threw.
                If Me.driver IsNot Nothing Then
                    Me.driver.Quit()
                    Me.driver.Dispose()
                    Me.driver = Nothing
                End If
            End Try
            ' Exits after a Chrome reading (a failed one has been thrown on above), so Firefox is
            ' only a fallback for a failed browser launch.
            Exit Sub
        End If

        ' Si Chrome falló, pasa a usar Firefox
        Console.WriteLine("Error con Chrome, pasa a usarse Firefox como backup.")
        Dim firefoxSuccess As Boolean = False
        Dim firefoxRetries As Integer = 0

        Do While Not firefoxSuccess AndAlso firefoxRetries < maxRetries

            ' Limpiar el driver del fallido intento anterior de Chrome o de un intento de backup anterior.
            If Me.driver IsNot Nothing Then
                Try
                    Me.driver.Quit()
                    Me.driver.Dispose()
                    Me.driver = Nothing
                Catch cleanupEx As Exception
                    Console.WriteLine($"Error al limpiar el driver de un intento anterior: {cleanupEx.Message}")
                End Try
            End If

            ' Crear una instancia única de FirefoxOptions para cada intento.
            Try
                firefoxRetries += 1

                ' Instalar Firefox si no está presente, esperando a que termine antes de lanzar el driver.
                FirefoxInstaller.InstallFirefoxIfNotPresent().GetAwaiter().GetResult()

                ' Crear un nuevo DriverManager para forzar la descarga del driver más reciente.
                Dim driverManager As New WebDriverManager.DriverManager
                driverManager.SetUpDriver(New FirefoxConfig(), WebDriverManager.Helpers.VersionResolveStrategy.Latest, Architecture.Auto)

                Dim firefoxOptions As New FirefoxOptions()
                If Not _verNavegador Then
                    firefoxOptions.AddArgument("-headless")
                End If

                Console.WriteLine($"Iniciando Firefox en modo headless para {numeroIP} (Ricoh) - Intento {firefoxRetries}...")
                Me.driver = New FirefoxDriver(firefoxOptions)
                firefoxSuccess = True

            Catch ef As Exception
                Console.WriteLine($"⚠️ Error con Firefox para {numeroIP} (Ricoh) - Intento {firefoxRetries}: {ef.Message}")
                firefoxSuccess = False
                Thread.Sleep(1000)
            Finally
                ' Si el intento falló, se asegura de liberar el driver fallido.
                If Not firefoxSuccess AndAlso Me.driver IsNot Nothing Then
                    Me.driver.Quit()
                    Me.driver.Dispose()
                    Me.driver = Nothing
                End If
            End Try
        Loop

        ' Comprobar el éxito con Firefox
        If firefoxSuccess Then
            Try
                Dim datos As New Datos()
                ' As with Chrome, a reading failure is logged once, not retried, and thrown on.
                datos.DatosImpresoraRicoh(Me.driver, Me.numeroIP, Me.IdEmpresa, Me.nombreEmpresa, Me.codigoEmpresa, Me.idimpresora)
            Catch ex As Exception
                Console.WriteLine("Error al procesar datos con Firefox: " & ex.Message)
                Throw
            Finally
                If Me.driver IsNot Nothing Then
                    Me.driver.Quit()
                    Me.driver.Dispose()
                    Me.driver = Nothing
                End If
            End Try
            Exit Sub ' Salir del método si la operación fue exitosa
        End If

        ' Si ninguna de las dos opciones funcionó, se muestra un mensaje de error.
        Console.WriteLine($"?? Error grave: Fallaron todos los intentos con Chrome y Firefox para la impresora {numeroIP}.")
    End Sub

End Class

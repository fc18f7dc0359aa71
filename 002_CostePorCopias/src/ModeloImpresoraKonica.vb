Imports System.Threading
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.Firefox
Imports WebDriverManager
Imports WebDriverManager.DriverConfigs.Impl
Imports WebDriverManager.Helpers

''' <summary>
''' One instance per printer. The driver field is reused across attempts, and each attempt releases
''' the previous instance before it creates a new one.
''' </summary>
Public Class ModeloImpresoraKonica

    ' Propiedad para almacenar la instancia del WebDriver.
    ' El tipo IWebDriver permite usar tanto ChromeDriver como FirefoxDriver.
    Dim driver As IWebDriver

    ' Propiedades para almacenar la información de la impresora y la empresa.
    Private numeroIP As String
    Private IdEmpresa As Integer
    Private nombreEmpresa As String
    Private codigoEmpresa As String
    Private idImpresora As Integer

    ' Propiedad privada para controlar si el navegador es visible o no
    Private _verNavegador As Boolean

    ''' <summary>
    ''' Leaves all fields at their defaults. Only the full constructor sets the IP and company data
    ''' that ExportarDatos uses.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Constructor principal para inicializar el objeto con los datos básicos de la impresora.
    ''' </summary>
    ''' <param name="numeroIP">Dirección IP de la impresora.</param>
    ''' <param name="IdEmpresa">ID de la empresa.</param>
    ''' <param name="nombreEmpresa">Nombre de la empresa.</param>
    ''' <param name="codigoEmpresa">Código de la empresa.</param>
    ''' <param name="idImpresora">ID de la impresora.</param>
    ''' <param name="verNavegador">Indica si el navegador debe ser visible.</param>
    Public Sub New(numeroIP As String, IdEmpresa As Integer,
                   nombreEmpresa As String, codigoEmpresa As String,
                   idImpresora As Integer, verNavegador As Boolean)

        Me.numeroIP = numeroIP
        Me.IdEmpresa = IdEmpresa
        Me.nombreEmpresa = nombreEmpresa
        Me.codigoEmpresa = codigoEmpresa
        Me.idImpresora = idImpresora
        _verNavegador = verNavegador

    End Sub

    ''' <summary>
    ''' Inicia el proceso de exportación de datos desde la impresora Konica. Inicializa el navegador Chrome,
    ''' navega a la página de estado del dispositivo y crea una instancia de la clase Datos para procesar y exportar los datos.
    ''' </summary>
    Public Async Sub ExportarDatos()
        ' --- Lógica de reintentos para Chrome ---
        Dim chromeSuccess As Boolean = False
        ' Up to 3 Chrome attempts, then up to 3 Firefox attempts: at most 6 browser launches, with
        ' a 1 s pause after each failure.
        Dim chromeRetries As Integer = 0
        Const maxRetries As Integer = 3 ' Máximo de intentos para Chrome

        ' Bucle de reintentos para Chrome
        Do While Not chromeSuccess AndAlso chromeRetries < maxRetries

            ' Limpiar el driver del intento anterior si existe para evitar errores de estado.
            If Me.driver IsNot Nothing Then
                ' Errors while closing a broken session are only logged, so a dead browser cannot
                ' stop the next attempt.
                Try
                    Me.driver.Quit()
                    Me.driver.Dispose()
                    Me.driver = Nothing
                Catch cleanupEx As Exception
                    Console.WriteLine($"Error al limpiar el driver de un intento anterior: {cleanupEx.Message}")
                End Try
            End If

            Try
                ' The counter rises before anything that can throw, so a failure in SetUpDriver
                ' still uses up one of the 3 attempts.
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
                    Console.WriteLine($"Iniciando Chrome en modo headless para {numeroIP} (Konica) - Intento {chromeRetries}...")
                Else
                    chromeOptions.AddArgument("--start-maximized")
                    Console.WriteLine($"Iniciando Chrome en modo visible para {numeroIP} (Konica) - Intento {chromeRetries}...")
                End If

                Me.driver = New ChromeDriver(chromeOptions)

                ' Aumentar timeouts para tolerar lentitud
                Me.driver.Manage().Timeouts().PageLoad = TimeSpan.FromSeconds(10)
                Me.driver.Manage().Timeouts().ImplicitWait = TimeSpan.FromSeconds(5)

                Me.driver.Navigate().GoToUrl("http://" & numeroIP & "/m_s_dev.html")

                Dim datos As New Datos()
                ' Reading happens inside the Try. An exception partway through the export retries
                ' the whole sequence, including a new browser and navigation.
                datos.DatosImpresoraKonica(Me.driver, Me.numeroIP, Me.IdEmpresa, Me.nombreEmpresa, Me.codigoEmpresa, Me.idImpresora)

                ' Set only after the export returns without throwing.
                chromeSuccess = True

            Catch ex As Exception
                Console.WriteLine($"?? Error con Chrome para {numeroIP} (Konica) - Intento {chromeRetries}: {ex.Message}")
                chromeSuccess = False
                ' The Chrome phase contains no Await, so it runs entirely on the caller's thread,
                ' and this sleep blocks that thread.
                Thread.Sleep(1000)
            End Try
        Loop

        ' After a Chrome success, Firefox is never tried.
        If chromeSuccess Then
            If Me.driver IsNot Nothing Then
                Me.driver.Quit()
                Me.driver.Dispose()
            End If
            Exit Sub
        End If
        ' --- Fin de la Lógica de reintentos de Chrome ---


        ' --- Lógica de reintentos para Firefox (si Chrome falla) ---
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

            Try
                firefoxRetries += 1
                ' This is an Async Sub. The caller gets control back at the first Await that does
                ' not finish at once and cannot wait for the Firefox phase to end.
                Await FirefoxInstaller.InstallFirefoxIfNotPresent()

                ' Crear un nuevo DriverManager para forzar la descarga del driver más reciente.
                Dim driverManager As New WebDriverManager.DriverManager
                driverManager.SetUpDriver(New FirefoxConfig(), WebDriverManager.Helpers.VersionResolveStrategy.Latest, Architecture.Auto)

                Dim firefoxOptions As New FirefoxOptions()
                If Not _verNavegador Then
                    firefoxOptions.AddArgument("-headless")
                End If
                Console.WriteLine($"Iniciando Firefox en modo headless para {numeroIP} (Konica) - Intento {firefoxRetries}...")

                Me.driver = New FirefoxDriver(firefoxOptions)
                Dim datos As New Datos()
                datos.DatosImpresoraKonica(Me.driver, Me.numeroIP, Me.IdEmpresa, Me.nombreEmpresa, Me.codigoEmpresa, Me.idImpresora)

                firefoxSuccess = True

            Catch ef As Exception
                Console.WriteLine($"?? Error con Firefox para {numeroIP} (Konica) - Intento {firefoxRetries}: {ef.Message}")
                firefoxSuccess = False
                Thread.Sleep(1000)
            End Try
        Loop

        If firefoxSuccess Then
            If Me.driver IsNot Nothing Then
                Me.driver.Quit()
                Me.driver.Dispose()
                Me.driver = Nothing
            End If
        Else
            ' The last Firefox attempt may have started a browser before its reading failed.
            If Me.driver IsNot Nothing Then
                Me.driver.Quit()
                Me.driver.Dispose()
                Me.driver = Nothing
            End If
            ' Reached only after all 6 attempts failed. Nothing is thrown; the failure is only
            ' logged.
            Console.WriteLine($"?? Error grave: Fallaron todos los intentos con Chrome y Firefox para la impresora {numeroIP}.")
        End If

    End Sub

End Class

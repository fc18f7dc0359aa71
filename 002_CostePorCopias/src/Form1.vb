' Runs a console routine that collects copy data from a company's printers. CargarDatos calls
' CargarConfig, which reads the company code from a local file, checks it against MySQL and, when
' needed, asks for a new code through EscribirFicheroConfiguración. It then loads that company's
' active printer IPs and checks each one with a ping and a TCP connect to port 80. Each reachable
' printer goes to the Ricoh exporter, and to the Konica exporter if that fails. The shared
' verNavegador flag is passed to both exporters. Separate helpers confirm that headless Chrome
' works and kill leftover chromedriver or geckodriver processes.
Imports System.IO
Imports System.Net
Imports System.Net.NetworkInformation
Imports System.Net.Sockets
Imports MySql.Data.MySqlClient
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome


Public Class Form1
    Private web As New WebClient()
    Private wclient As New WebClient()
    ''' <summary>
    ''' This fixed absolute path is shared by CargarConfig and EscribirFicheroConfiguración, and the
    ''' company code is kept on its first line.
    ''' </summary>
    Private pathConfig As String = "C:\CosteCopias\config.txt"
    Private driver2 As IWebDriver

    ' Ajusta esta propiedad a tu gusto. Obtiene/establece el valor que determina si ves el navegador.
    Public Shared Property verNavegador As Boolean = False


    ''' <summary>
    ''' Returns the company ID as an Integer, or 0 when none could be obtained, and callers take 0
    ''' as the signal to stop. Example: the file holds "7" and company 7 is inactive, so the user is
    ''' prompted, types "12", and 12 is returned without being checked against the database again.
    ''' </summary>
    Public Function CargarConfig() As Integer
        Dim idEmpresa As String
        Dim numero As Integer = 0

        If File.Exists(pathConfig) Then
            ' --- Leer o solicitar el ID de la empresa ---
            Try
                ' If this read throws, the outer catch logs it and idEmpresa stays Nothing, so the
                ' method ends by returning 0.
                Dim sr As New StreamReader(pathConfig)
                ' ReadLine returns Nothing for an empty file. The query then finds no company and
                ' a new code is asked for.
                idEmpresa = sr.ReadLine()
                sr.Close()

                ' Comprobar si la empresa está activa (solo si ya hay un ID válido)
                Dim dbConnStr As String = DbConfig.ConnectionString
                ' A MySqlException here is only logged, so when the database is unreachable the
                ' value from the file goes on to parsing unchecked.
                Dim dbConnection As New MySqlConnection(dbConnStr)
                Try
                    dbConnection.Open()
                    Dim checkEmpresaQuery As String = "SELECT * FROM cpc_empresas WHERE cpc_empresas.actv_emp = 1 AND cpc_empresas.id_empresa_emp = @idEmpresa"
                    Dim checkEmpresaCommand As New MySqlCommand(checkEmpresaQuery, dbConnection)
                    ' The file content is bound as a parameter rather than joined into the SQL
                    ' text.
                    checkEmpresaCommand.Parameters.AddWithValue("@idEmpresa", idEmpresa)
                    Dim checkEmpresaDataAdapter As New MySqlDataAdapter(checkEmpresaCommand)
                    Dim checkEmpresaDataSet As New DataSet
                    checkEmpresaDataAdapter.Fill(checkEmpresaDataSet)
                    Dim todoCorrecto As Integer = 0
                    ' All that matters is whether at least one row exists, so the flag is set on
                    ' the first row and the loop stops.
                    For Each row As DataRow In checkEmpresaDataSet.Tables(0).Rows
                        todoCorrecto = 1
                        Exit For
                    Next

                    If todoCorrecto = 0 Then
                        Console.WriteLine("No hay empresa o se encuentra desactivada")
                        Console.WriteLine("Contacte con Soporte Técnico: 900 00 00 00")
                        ' Si la empresa no está activa, se solicita un nuevo ID
                        EscribirFicheroConfiguración()
                        ' The new code has just overwritten the file. Re-reading it keeps
                        ' idEmpresa equal to what was saved.
                        Dim sr2 As New StreamReader(pathConfig)
                        idEmpresa = sr2.ReadLine()
                        sr2.Close()
                        Console.WriteLine(Path.GetFullPath(pathConfig))

                    End If

                Catch ex As MySqlException
                    Console.WriteLine($"Error al conectarse a la base de datos al cargar configuración: {ex.Message}")

                Finally
                    ' Cerrar conexión si está abierta
                    If dbConnection IsNot Nothing AndAlso dbConnection.State = ConnectionState.Open Then
                        dbConnection.Close()
                    End If
                End Try

                ' Si después de leer el fichero el ID sigue vacío
                If String.IsNullOrEmpty(idEmpresa) Then
                    Console.WriteLine("El ID de empresa en el fichero de configuración está vacío. Pidiendo nuevo ID...")
                    EscribirFicheroConfiguración()
                    Dim sr2 As New StreamReader(pathConfig)
                    idEmpresa = sr2.ReadLine()
                    sr2.Close()
                End If

            Catch ex As Exception
                Console.WriteLine($"Error al leer o procesar el fichero de configuración: {ex.Message}")
                ' Si hay un error en la lectura, el ID puede quedar vacío y se manejará más abajo.

            End Try

        Else
            ' Si el fichero de configuración no existe
            Console.WriteLine("El fichero de configuración no existe. Creando...")
            Try
                ' File.Create returns an open stream, and closing it at once releases the file for
                ' the StreamWriter in EscribirFicheroConfiguración. If C:\CosteCopias does not
                ' exist, this throws and the method returns 0.
                File.Create(pathConfig).Close()
                EscribirFicheroConfiguración()
                Dim sr As New StreamReader(pathConfig)
                idEmpresa = sr.ReadLine()
                sr.Close()
            Catch ex As Exception
                Console.WriteLine($"Error al crear o escribir el fichero de configuración: {ex.Message}")
                Return 0 ' Salir si no se puede crear/escribir el fichero
            End Try
        End If

        ' Usar TryParse para manejar cadenas vacías o no numéricas de forma segura
        If Not String.IsNullOrEmpty(idEmpresa) AndAlso Integer.TryParse(idEmpresa, numero) Then
            Return numero ' Retorna el ID de empresa válido
        Else
            Console.WriteLine("No se pudo obtener un ID de empresa válido del fichero de configuración.")
            Return 0 ' Retorna 0 si no se obtuvo un ID válido (ej. fichero vacío o sin número)
        End If
    End Function


    ''' <summary>
    ''' Returns True only when ChromeDriver setup, the headless browser launch and a page load all
    ''' succeed. The driver is quit in Finally, so no browser is left open after the check.
    ''' </summary>
    Public Function ComprobarChrome() As Boolean
        Dim chromeFuncional As Boolean = False
        Dim driver As IWebDriver = Nothing

        Try
            ' WebDriverManager fetches a ChromeDriver for the resolved version and machine
            ' architecture so that the ChromeDriver constructor below can start it.
            Call New WebDriverManager.DriverManager().SetUpDriver(
            New WebDriverManager.DriverConfigs.Impl.ChromeConfig(), WebDriverManager.Helpers.VersionResolveStrategy.Latest,
            WebDriverManager.Helpers.Architecture.Auto
            )

            Dim chromeDriverService As ChromeDriverService = ChromeDriverService.CreateDefaultService()
            chromeDriverService.HideCommandPromptWindow = True
            chromeDriverService.SuppressInitialDiagnosticInformation = True
            chromeDriverService.EnableVerboseLogging = False
            chromeDriverService.LogPath = String.Empty

            Dim options As New ChromeOptions()
            ' Headless mode combined with an off-screen window position keeps the check out of the
            ' user's sight.
            options.AddArgument("--window-position=-32000,-32000")
            options.AddArgument("--headless")
            options.AddArgument("--no-sandbox")
            options.AddArgument("--disable-gpu")
            options.AddArgument("--disable-dev-shm-usage")

            driver = New ChromeDriver(options)
            ' Any navigation failure throws into the catch, so a True result also needs network
            ' access, not just a working driver.
            driver.Navigate().GoToUrl("http://google.es")

            chromeFuncional = True 'Chrome driver funciona correctamente.

        Catch ex As Exception
            Console.WriteLine($"Error al comprobar ChromeDriver: {ex.Message}")

            ' Terminar procesos remanentes solo si hay error.
            For Each proc In Process.GetProcessesByName("chromedriver")
                Try
                    proc.Kill()
                    proc.WaitForExit()
                Catch
                End Try
            Next
            chromeFuncional = False 'Chrome driver NO funciona correctamente.
        Finally
            If driver IsNot Nothing Then
                ' Cleanup errors are swallowed so they cannot replace the result already computed.
                Try
                    driver.Quit()
                    driver.Dispose()
                Catch
                End Try
            End If
        End Try

        Return chromeFuncional
    End Function


    ''' <summary>
    ''' Each printer has its own error handlers, so one bad printer does not stop the loop. Only
    ''' MySqlException is caught at this level, so any other exception raised outside the
    ''' per-printer handlers leaves the method.
    ''' </summary>
    Public Sub CargarDatos()
        Dim idEmpresa As Integer = CargarConfig()

        ' 0 is CargarConfig's signal that no usable ID was found.
        If idEmpresa = 0 Then
            Console.WriteLine("No se puede cargar datos sin un ID de empresa válido. Finalizando.")
            Return
        End If

        Dim connectionString As String = DbConfig.ConnectionString
        Dim connection As New MySqlConnection(connectionString)

        Try
            connection.Open()

            ' idEmpresa is an Integer here, so interpolating it can only put a number into the
            ' SQL. A row is returned only when both the company and the IP entry are active. The
            ' indexes below rely on this column order.
            Dim selectQuery As String = $"SELECT cpc_ip_empresas.ip_iemp, cpc_empresas.nombre_emp, cpc_empresas.cif_emp, cpc_ip_empresas.id_ip_iemp, cpc_ip_empresas.actv_iemp FROM cpc_ip_empresas INNER JOIN cpc_empresas ON cpc_ip_empresas.id_empresa_iemp = cpc_empresas.id_empresa_emp WHERE cpc_empresas.actv_emp = 1 AND cpc_ip_empresas.actv_iemp = 1 AND cpc_ip_empresas.id_empresa_iemp = {idEmpresa.ToString}"
            Dim selectCommand As New MySqlCommand(selectQuery, connection)
            Dim dataAdapter As New MySqlDataAdapter(selectCommand)
            Dim dataSet As New DataSet

            dataAdapter.Fill(dataSet)

            For Each row As DataRow In dataSet.Tables(0).Rows
                Dim printerIp As String = row(0).ToString()
                Dim nombreEmpresa As String = row(1).ToString()
                Dim cifEmpresa As String = row(2).ToString()
                ' Column 3 is the IP entry's ID, which the exporters receive as the printer ID.
                ' Integer.Parse throws if the value is not numeric.
                Dim idImpresora As Integer = Integer.Parse(row(3).ToString())

                Console.WriteLine($"Iniciando comprobaciones para impresora: {printerIp}")

                Dim pingResponde As Boolean = False
                Dim puerto80Abierto As Boolean = False

                ' --- Comprobar si la IP responde al ping ---
                Try
                    Dim p As New Ping()
                    ' The ping uses a 1000 ms timeout. A printer that does not answer ping is
                    ' skipped even if its web port is open, because the port check only runs after
                    ' a successful ping.
                    Dim reply As PingReply = p.Send(printerIp, 1000) ' Timeout de 1 segundo
                    pingResponde = (reply.Status = IPStatus.Success)
                    If Not pingResponde Then
                        Console.WriteLine($"Ping a {printerIp} falló: {reply.Status}")
                    End If
                Catch ex As Exception
                    pingResponde = False
                    Console.WriteLine($"Error al hacer ping a {printerIp}: {ex.Message}")
                End Try
                ' -------------------------------------------

                ' --- Comprobar si el puerto 80 está abierto ---
                If pingResponde Then
                    Try
                        Using tcpClient As New TcpClient()
                            ' These timeouts apply to sends and receives, not to Connect, so a
                            ' filtered port blocks for the operating system's connect timeout.
                            tcpClient.ReceiveTimeout = 1000
                            tcpClient.SendTimeout = 1000
                            ' Reaching the next line means the TCP handshake completed. Using
                            ' closes the connection straight away, because nothing is sent.
                            tcpClient.Connect(printerIp, 80)
                            puerto80Abierto = True
                            Console.WriteLine($"Puerto 80 de {printerIp} está abierto.")
                        End Using
                    Catch ex As Exception
                        puerto80Abierto = False
                        Console.WriteLine($"Error de conexión al puerto 80 de {printerIp}: {ex.Message}")
                    End Try
                End If
                ' -------------------------------------------

                ' Solo procesar si la IP responde al ping Y el puerto 80 está abierto
                If pingResponde AndAlso puerto80Abierto Then
                    Console.WriteLine($"Procesando impresora {printerIp} (ID: {idImpresora}, Empresa: {nombreEmpresa})...")

                    ' --- Intentar procesar como Ricoh primero ---
                    Try
                        Dim modeloRicoh As New ModeloImpresoraRicoh(printerIp, idEmpresa, nombreEmpresa, cifEmpresa, idImpresora, verNavegador)
                        modeloRicoh.ExportarDatos()
                    Catch exRicoh As Exception
                        Console.WriteLine($"Error con impresora Ricoh {printerIp}: {exRicoh.Message}. Intentando como Konica...")

                        ' --- Si falla como Ricoh, intentar como Konica ---
                        Try
                            ' If Konica also fails, the printer is only logged and the loop moves
                            ' on to the next row.
                            Dim modeloKonica As New ModeloImpresoraKonica(printerIp, idEmpresa, nombreEmpresa, cifEmpresa, idImpresora, verNavegador)
                            modeloKonica.ExportarDatos()
                        Catch exKonica As Exception
                            Console.WriteLine($"Error con impresora Konica {printerIp}: {exKonica.Message}. No se pudo procesar esta impresora.")
                        End Try
                    End Try
                    ' ----------------------------------------

                Else
                    Console.WriteLine($"Impresora {printerIp} no responde o no tiene puerto 80 abierto. Saltando.")
                End If

                Console.WriteLine("--------------------------------------------------") ' Separador visual
            Next

        Catch ex As MySqlException
            Console.WriteLine($"Error al conectarse a la base de datos al cargar datos de impresoras: {ex.Message}")

        Finally
            ' Cerrar conexión a la DB si está abierta
            If connection IsNot Nothing AndAlso connection.State = ConnectionState.Open Then
                connection.Close()
            End If
        End Try

        Console.WriteLine("Proceso de carga de datos de impresoras finalizado.")
    End Sub


    ''' <summary>
    ''' Overwrites the config file with whatever is typed, without validating it. An empty answer
    ''' leaves an empty file, which CargarConfig then reads back as Nothing. Errors opening the
    ''' file, such as a missing folder, go to the caller.
    ''' </summary>
    Public Sub EscribirFicheroConfiguración()
        Console.WriteLine("Introduce el CÓDIGO de la empresa: ")
        Dim idempresa As String = Console.ReadLine()

        Dim sw As New StreamWriter(pathConfig)
        sw.Write(idempresa)
        sw.Flush()
        sw.Close()
        Console.WriteLine($"ID de empresa '{idempresa}' escrito en '{pathConfig}'.")
    End Sub


    ''' <summary>
    ''' Kills every chromedriver process on the machine and waits up to 5000 ms for each. A process
    ''' that cannot be killed is logged and skipped.
    ''' </summary>
    Public Sub FinProcesosChrome()
        Dim ChromeDriverProceses() As Process = Process.GetProcessesByName("chromedriver")
        Console.WriteLine("Finalizando procesos de chromedriver...")

        For i As Integer = 0 To ChromeDriverProceses.Count - 1
            Try
                ChromeDriverProceses(i).Kill()
                ChromeDriverProceses(i).WaitForExit(5000)
            Catch ex As Exception
                Console.WriteLine($"Error al finalizar chromedriver (PID: {ChromeDriverProceses(i).Id}): {ex.Message}")
            End Try
        Next
    End Sub


    ''' <summary>
    ''' Follows the same procedure as FinProcesosChrome, applied to geckodriver processes.
    ''' </summary>
    Public Sub FinProcesosFirefox()
        Dim GeckoDriverProceses() As Process = Process.GetProcessesByName("geckodriver")
        Console.WriteLine("Finalizando procesos de geckodriver...")

        For i As Integer = 0 To GeckoDriverProceses.Count - 1
            Try
                GeckoDriverProceses(i).Kill()
                GeckoDriverProceses(i).WaitForExit(5000)
            Catch ex As Exception
                Console.WriteLine($"Error al finalizar geckodriver (PID: {GeckoDriverProceses(i).Id}): {ex.Message}")
            End Try
        Next
    End Sub

End Class

' Reads a printer's counters, toner levels and status from its embedded web pages through a
' Selenium WebDriver, and inserts one row per call into the MySQL table cpc_registros. For Ricoh
' machines, DatosImpresoraRicoh creates a fresh connection and command, reads the model name by
' trying three page layouts in turn, and then picks one of four RicohWeb routines by the exact
' model text. Each of those routines opens the connection, fills all thirteen parameters of the
' same INSERT from page elements, and executes it. The RicohWeb routines use the connection and
' command fields that DatosImpresoraRicoh creates, so they must only run after it.
' DatosImpresoraKonica does the whole sequence inline, with its own connection and its own page
' paths.
Imports MySql.Data.MySqlClient
Imports OpenQA.Selenium

Public Class Datos
    ''' <summary>
    ''' Shared by every method of the class and replaced with a new object at the start of each
    ''' entry method. The RicohWeb routines only set its connection string and open it, so calling
    ''' one of them directly on a new instance would find Nothing here.
    ''' </summary>
    Dim SqlConnection As MySqlConnection
    ''' <summary>
    ''' Reused command whose parameter collection is filled one name at a time. Every routine must
    ''' add each of the thirteen placeholders exactly once before ExecuteNonQuery.
    ''' </summary>
    Dim SqlCommand As MySqlCommand

    ''' <summary>
    ''' The IWebElement fields hold the element most recently found by whichever routine ran last.
    ''' They are read only right after being assigned, so no value carries meaning from one call to
    ''' the next.
    ''' </summary>
    Dim idMaquina As IWebElement
    Dim modelo As IWebElement

    'Toner
    Dim cian As IWebElement
    ''' <summary>
    ''' Toner levels come from the pixel width of a bar image as width * 100 / 162, so a width of
    ''' 162 gives 100 and a width of 81 gives 50. The Konica path stores its parsed percentages
    ''' directly and does not use these fields.
    ''' </summary>
    Dim resultadoCian As Integer

    Dim magenta As IWebElement
    Dim resultadoMagenta As Integer

    Dim amarillo As IWebElement
    Dim resultadoAmarillo As Integer

    Dim negro As IWebElement
    Dim resultadoNegro As Integer


    'Copias en color
    Dim copiasColor As IWebElement
    ''' <summary>
    ''' These six counters (colour copies, custom-colour copies, two-colour copies and the same
    ''' three for prints) are added together into resultadoColor.
    ''' </summary>
    Dim copiasColorPersonalizado As IWebElement
    Dim copiasDosColores As IWebElement
    Dim impresionesColor As IWebElement
    Dim impresionesColorPersonalizado As IWebElement
    Dim impresionesDosColores As IWebElement
    Dim resultadoColor As Integer

    'Copias en blanco y negro
    Dim copiasBYN As IWebElement
    ''' <summary>
    ''' The black-and-white total is the sum of copies, prints and fax. RicohWeb3 is the exception:
    ''' it stores the single copiasBYN cell on its own.
    ''' </summary>
    Dim impresionesBYN As IWebElement
    Dim faxBYN As IWebElement
    Dim resultadoBYN As Integer

    'Copias totales
    Dim copiasTotales As IWebElement

    ''' <summary>
    ''' Read through the value attribute when the status is a textarea, and through Text when it is
    ''' a plain cell or dd element.
    ''' </summary>
    Dim estado As IWebElement


    ''' <summary>
    ''' Entry point for Ricoh printers. It reads the model from the configuration page and passes
    ''' every argument unchanged to the routine that knows that model's page layout. A model name
    ''' that isn't listed is only printed, and nothing is inserted.
    ''' </summary>
    Sub DatosImpresoraRicoh(driver As IWebDriver, numeroIP As String, IdEmpresa As Integer, nombreEmpresa As String, codigoEmpresa As String, idImpresora As Integer)

        ' New objects on every call, so nothing from an earlier printer's command survives. The
        ' routines below depend on these two being created here.
        SqlConnection = New MySqlConnection
        SqlCommand = New MySqlCommand

        Try

            ' Layout one, a table page in which the model cell sits under td[4]. Any failure here,
            ' including an unreachable address, moves on to the next layout.
            driver.Navigate().GoToUrl("http://" + numeroIP + "/web/guest/es/websys/websys/status/configuration.cgi")
            modelo = driver.FindElement(By.XPath("/html/body/table/tbody/tr/td[4]/table[3]/tbody/tr/td[2]/table/tbody/tr/td/table[2]/tbody/tr[2]/td/table/tbody/tr[1]/td[4]"))
            Console.WriteLine(modelo.Text)

        Catch ex As Exception
            ' Layout two: same page, but the table path goes through td[3]. Each attempt loads the
            ' page again before searching it.
            Try
                driver.Navigate().GoToUrl("http://" + numeroIP + "/web/guest/es/websys/websys/status/configuration.cgi")
                modelo = driver.FindElement(By.XPath("/html[1]/body[1]/table[1]/tbody[1]/tr[1]/td[3]/table[3]/tbody[1]/tr[1]/td[2]/table[1]/tbody[1]/tr[1]/td[1]/table[2]/tbody[1]/tr[2]/td[1]/table[1]/tbody[1]/tr[1]/td[4]"))
                Console.WriteLine(modelo.Text)
            Catch exception As Exception
                ' Layout three, the div-based page, where the model is the first dd of the first
                ' dl.
                Try
                    driver.Navigate().GoToUrl("http://" + numeroIP + "/web/guest/es/websys/websys/status/configuration.cgi")
                    modelo = driver.FindElement(By.XPath("/html[1]/body[1]/div[1]/div[2]/div[1]/div[1]/div[1]/div[1]/div[1]/div[1]/div[1]/div[1]/div[1]/div[1]/div[1]/div[1]/div[1]/div[1]/div[1]/dl[1]/dd[1]"))
                    Console.WriteLine(modelo.Text)
                Catch ex2 As Exception
                    ' No layout shows a model: the error goes on to the caller.
                    Throw
                End Try
            End Try
        End Try

        Try

            ' The match is exact and case-sensitive, so extra spaces or a different model string
            ' fall to Case Else.
            Select Case modelo.Text
                ' Model strings are grouped by the layout their pages share. For example, "MP
                ' C401" goes to RicohWeb4 and "Aficio MP 161" goes to RicohWeb3.
                Case "Aficio MP 201", "Aficio MP C3501", "Aficio MP C5501", "Aficio MP C300", "Aficio MP 171"
                    RicohWeb1(driver, numeroIP, IdEmpresa, nombreEmpresa, codigoEmpresa, idImpresora)

                Case "MP C5503", "MP C6004ex", "MP C401"
                    RicohWeb4(driver, numeroIP, IdEmpresa, nombreEmpresa, codigoEmpresa, idImpresora)

                Case "Aficio MP 301"
                    RicohWeb2(driver, numeroIP, IdEmpresa, nombreEmpresa, codigoEmpresa, idImpresora)

                Case "Aficio MP 161"
                    RicohWeb3(driver, numeroIP, IdEmpresa, nombreEmpresa, codigoEmpresa, idImpresora)

                ' Unknown models only produce console output. No connection is opened and no row
                ' is written for them.
                Case Else
                    Console.WriteLine("(" + modelo.Text + ")")
                    Console.WriteLine("Impresora no contemplada")

            End Select
        Catch ex As MySqlException
            ' Only database errors are handled here. WebDriver, FormatException or other
            ' exceptions thrown inside a RicohWeb routine still reach the caller, after the
            ' Finally block has run.
            Console.WriteLine("Error al exportar a la base de datos")
            If SqlConnection.State = ConnectionState.Open Then
                SqlConnection.Close()
            End If

            ' Exit Sub still runs the Finally block, which finds the connection already closed and
            ' does nothing more.
            Exit Sub
        Finally
            ' Runs after success, after a handled MySqlException, and after any unhandled
            ' exception. This is what closes the connection that the RicohWeb routine left open
            ' after inserting.
            If SqlConnection IsNot Nothing AndAlso SqlConnection.State = ConnectionState.Open Then
                SqlConnection.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Layout for the older Aficio table pages. It reads identity fields from the configuration
    ''' page that is already loaded, clicks to the toner/status page, then clicks to the counter
    ''' page, and adds parameters in whatever order the page is read. MySQL binds them by name, so
    ''' that order does not matter.
    ''' </summary>
    Sub RicohWeb1(driver As IWebDriver, numeroIP As String, IdEmpresa As Integer, nombreEmpresa As String, codigoEmpresa As String, idImpresora As Integer)
        Console.WriteLine("-----------------Web 1")
        ' This relies on the connection created in DatosImpresoraRicoh still being closed. Unlike
        ' the other three routines, it does not check whether it is open first.
        SqlConnection.ConnectionString = DbConfig.ConnectionString
        Console.WriteLine("Conectando a MySQL...." + vbCrLf)
        SqlConnection.Open()

        SqlCommand.Connection = SqlConnection
        ' The same statement is used by all five routines. Each placeholder name must match a name
        ' added below, or execution fails.
        SqlCommand.CommandText = "INSERT INTO cpc_registros (id_empresa_reg, id_ip_maquina_reg, id_maquina_reg, modelo_maquina_reg, toner_cian_reg, toner_magenta_reg, toner_amarillo_reg, toner_negro_reg, total_copias_color_reg, total_copias_byn_reg, total_copias_reg, estado_reg, fecha_reg) VALUES (?id_empresa_reg, ?id_ip_maquina_reg, ?id_maquina_reg, ?modelo_maquina_reg, ?toner_cian_reg, ?toner_magenta_reg, ?toner_amarillo_reg, ?toner_negro_reg, ?total_copias_color_reg, ?total_copias_byn_reg, ?total_copias_reg, ?estado_reg, ?fecha_reg);"
        ' Empties the collection so that the Contains checks in the colour-toner handler only see
        ' names added during this call.
        SqlCommand.Parameters.Clear()

        'Datos de la empresa a la que pertenece la impresora
        Console.WriteLine("ID de la empresa: " + IdEmpresa.ToString() + vbCrLf)
        ' id_ip_maquina_reg receives the caller's printer id, not the IP string. The IP, company
        ' name and company code are only printed.
        SqlCommand.Parameters.AddWithValue("?id_empresa_reg", IdEmpresa)
        SqlCommand.Parameters.AddWithValue("?id_ip_maquina_reg", idImpresora)

        Console.WriteLine("Nombre de la empresa: " + nombreEmpresa + vbCrLf)
        Console.WriteLine("Código de la empresa: " + codigoEmpresa + vbCrLf)


        'Datos de la impresora
        Console.WriteLine("IP de la máquina: " + numeroIP + vbCrLf)

        idMaquina = driver.FindElement(By.XPath("/html/body/table/tbody/tr/td[4]/table[3]/tbody/tr/td[2]/table/tbody/tr/td/table[2]/tbody/tr[2]/td/table/tbody/tr[2]/td[4]"))
        Console.WriteLine("ID de la máquina: " + idMaquina.Text + vbCrLf)
        SqlCommand.Parameters.AddWithValue("?id_maquina_reg", idMaquina.Text)

        modelo = driver.FindElement(By.XPath("/html/body/table/tbody/tr/td[4]/table[3]/tbody/tr/td[2]/table/tbody/tr/td/table[2]/tbody/tr[2]/td/table/tbody/tr[1]/td[4]"))
        Console.WriteLine("Nombre de modelo: " + modelo.Text + vbCrLf)
        SqlCommand.Parameters.AddWithValue("?modelo_maquina_reg", modelo.Text)

        ' Opens the toner/status page. Every XPath from here down to the status textarea depends
        ' on this page being the one loaded.
        driver.FindElement(By.XPath("/html/body/table/tbody/tr/td[4]/table[2]/tbody/tr[1]/td[3]/a")).Click()
        Try
            'Toner

            'Cian
            cian = driver.FindElement(By.XPath("/html/body/table/tbody/tr/td[4]/table[3]/tbody/tr/td[2]/form/table[3]/tbody/tr/td/table[2]/tbody/tr/td/table/tbody/tr[6]/td[3]/table/tbody/tr/td/img"))
            ' The Integer result is multiplied first and then divided with /, which gives a Double
            ' that is rounded back into the Integer field. For example, a width of 100 gives 10000
            ' / 162 = 61.73, stored as 62. A width that isn't numeric raises FormatException, and
            ' this block does not catch that.
            resultadoCian = ((Integer.Parse(cian.GetAttribute("width").ToString())) * 100) / 162
            Console.WriteLine("Tóner de cian: " + resultadoCian.ToString() + "%" + vbCrLf)
            SqlCommand.Parameters.AddWithValue("?toner_cian_reg", resultadoCian)

            'Magenta
            magenta = driver.FindElement(By.XPath("/html/body/table/tbody/tr/td[4]/table[3]/tbody/tr/td[2]/form/table[3]/tbody/tr/td/table[2]/tbody/tr/td/table/tbody/tr[10]/td[3]/table/tbody/tr/td/img"))
            resultadoMagenta = ((Integer.Parse(magenta.GetAttribute("width").ToString())) * 100) / 162
            Console.WriteLine("Tóner de magenta: " + resultadoMagenta.ToString() + "%" + vbCrLf)
            SqlCommand.Parameters.AddWithValue("?toner_magenta_reg", resultadoMagenta)

            'Amarillo
            amarillo = driver.FindElement(By.XPath("/html/body/table/tbody/tr/td[4]/table[3]/tbody/tr/td[2]/form/table[3]/tbody/tr/td/table[2]/tbody/tr/td/table/tbody/tr[14]/td[3]/table/tbody/tr/td/img"))
            resultadoAmarillo = ((Integer.Parse(amarillo.GetAttribute("width").ToString())) * 100) / 162
            Console.WriteLine("Tóner de amarillo: " + resultadoAmarillo.ToString() + "%" + vbCrLf)
            SqlCommand.Parameters.AddWithValue("?toner_amarillo_reg", resultadoAmarillo)


        Catch ex As NoSuchElementException
            ' Colour toner is recorded as 0 for each colour bar that is not on the page. A level
            ' read before the missing bar is kept.
            If Not SqlCommand.Parameters.Contains("?toner_cian_reg") Then SqlCommand.Parameters.AddWithValue("?toner_cian_reg", 0)
            If Not SqlCommand.Parameters.Contains("?toner_magenta_reg") Then SqlCommand.Parameters.AddWithValue("?toner_magenta_reg", 0)
            ' Added with no Contains check, because yellow is the last step in the block and
            ' cannot already be present when the handler runs.
            SqlCommand.Parameters.AddWithValue("?toner_amarillo_reg", 0)
        End Try

        ' Handled separately from the colour toners, so a printer without colour bars still
        ' records a black level.
        Try
            'Negro
            negro = driver.FindElement(By.XPath("/html/body/table/tbody/tr/td[4]/table[3]/tbody/tr/td[2]/form/table[3]/tbody/tr/td/table[2]/tbody/tr/td/table/tbody/tr[2]/td[3]/table/tbody/tr/td/img"))
            resultadoNegro = ((Integer.Parse(negro.GetAttribute("width").ToString())) * 100) / 162
            Console.WriteLine("Tóner de negro: " + resultadoNegro.ToString() + "%" + vbCrLf)
            SqlCommand.Parameters.AddWithValue("?toner_negro_reg", resultadoNegro)

        Catch ex As NoSuchElementException
            ' When there is no bar image, the same row's third cell holds text instead. This
            ' lookup is not guarded, so if the cell is also missing, the whole record is
            ' abandoned.
            negro = driver.FindElement(By.XPath("/html/body/table/tbody/tr/td[4]/table[3]/tbody/tr/td[2]/form/table[3]/tbody/tr/td/table[2]/tbody/tr/td/table/tbody/tr[2]/td[3]"))

            ' The text is collapsed to two values: exactly "Estado OK" stores 100, and anything
            ' else, such as a near-empty message, stores 0. The console shows the raw text, not
            ' the stored number.
            If negro.Text.Equals("Estado OK") Then
                resultadoNegro = 100
            Else
                resultadoNegro = 0
            End If
            Console.WriteLine("Tóner de negro: " + negro.Text + vbCrLf)
            SqlCommand.Parameters.AddWithValue("?toner_negro_reg", resultadoNegro)
        End Try

        'Estado
        estado = driver.FindElement(By.XPath("/html/body/table/tbody/tr/td[4]/table[3]/tbody/tr/td[2]/form/table[2]/tbody/tr/td/table[2]/tbody/tr[2]/td[2]/table/tbody/tr/td[2]/textarea"))
        ' The status textarea's content is read through the value attribute and stored verbatim.
        Console.WriteLine("Estado de la impresora: " + estado.GetAttribute("value") + vbCrLf)
        SqlCommand.Parameters.AddWithValue("?estado_reg", estado.GetAttribute("value"))

        'Copias totales
        driver.FindElement(By.XPath("/html/body/table/tbody/tr/td[4]/table[2]/tbody/tr[1]/td[7]/a")).Click()

        ' All six colour counters must be found before the parameter is added. If any one is
        ' missing, the partial sum is thrown away and 0 is stored.
        Try
            copiasColor = driver.FindElement(By.XPath("/html/body/table/tbody/tr/td[4]/table[3]/tbody/tr/td[2]/table[3]/tbody/tr[2]/td[4]"))
            copiasColorPersonalizado = driver.FindElement(By.XPath("/html/body/table/tbody/tr/td[4]/table[3]/tbody/tr/td[2]/table[3]/tbody/tr[3]/td[4]"))
            copiasDosColores = driver.FindElement(By.XPath("/html/body/table/tbody/tr/td[4]/table[3]/tbody/tr/td[2]/table[3]/tbody/tr[4]/td[4]"))

            impresionesColor = driver.FindElement(By.XPath("/html/body/table/tbody/tr/td[4]/table[3]/tbody/tr/td[2]/table[5]/tbody/tr[2]/td[4]"))
            impresionesColorPersonalizado = driver.FindElement(By.XPath("/html/body/table/tbody/tr/td[4]/table[3]/tbody/tr/td[2]/table[5]/tbody/tr[3]/td[4]"))
            impresionesDosColores = driver.FindElement(By.XPath("/html/body/table/tbody/tr/td[4]/table[3]/tbody/tr/td[2]/table[5]/tbody/tr[4]/td[4]"))

            'Copias en color
            resultadoColor = Integer.Parse(copiasColor.Text) + Integer.Parse(copiasColorPersonalizado.Text) + Integer.Parse(copiasDosColores.Text) + Integer.Parse(impresionesColor.Text) + Integer.Parse(impresionesColorPersonalizado.Text) + Integer.Parse(impresionesDosColores.Text)
            ' Example: 10 colour copies, 0 custom, 0 two-colour, 5 colour prints, 0 and 0 give 15.
            Console.WriteLine("Copias a color: " + resultadoColor.ToString() + vbCrLf)
            SqlCommand.Parameters.AddWithValue("?total_copias_color_reg", resultadoColor)

        Catch ex As NoSuchElementException
            SqlCommand.Parameters.AddWithValue("?total_copias_color_reg", 0)
        End Try

        'Copias en blanco y negro
        copiasBYN = driver.FindElement(By.XPath("/html/body/table/tbody/tr/td[4]/table[3]/tbody/tr/td[2]/table[3]/tbody/tr[1]/td[4]"))
        ' These three lookups have no handler. A page without the fax table (table[7]) raises
        ' NoSuchElementException, and that ends the routine before the insert.
        impresionesBYN = driver.FindElement(By.XPath("/html/body/table/tbody/tr/td[4]/table[3]/tbody/tr/td[2]/table[5]/tbody/tr[1]/td[4]"))
        faxBYN = driver.FindElement(By.XPath("/html/body/table/tbody/tr/td[4]/table[3]/tbody/tr/td[2]/table[7]/tbody/tr/td[4]"))

        ' Integer.Parse accepts only plain digits here, so a counter displayed with a thousands
        ' separator raises FormatException.
        resultadoBYN = Integer.Parse(copiasBYN.Text) + Integer.Parse(impresionesBYN.Text) + Integer.Parse(faxBYN.Text)
        Console.WriteLine("Copias en blanco y negro: " + resultadoBYN.ToString() + vbCrLf)
        SqlCommand.Parameters.AddWithValue("?total_copias_byn_reg", resultadoBYN)

        'Copias totales
        copiasTotales = driver.FindElement(By.XPath("/html/body/table/tbody/tr/td[4]/table[3]/tbody/tr/td[2]/table[1]/tbody/tr/td[4]"))
        Console.WriteLine("Copias totales: " + copiasTotales.Text + vbCrLf)
        ' The grand total is read from its own cell rather than added up from the colour and
        ' black-and-white totals, so the three stored counts are independent page values.
        SqlCommand.Parameters.AddWithValue("?total_copias_reg", Integer.Parse(copiasTotales.Text))

        ' Typed explicitly as DateTime and set to the local clock of the machine running this
        ' code, at the moment the command is built.
        SqlCommand.Parameters.Add("?fecha_reg", MySqlDbType.DateTime).Value = Now

        ' Inserts exactly one row. The connection stays open here and is closed by the Finally
        ' block of DatosImpresoraRicoh.
        SqlCommand.ExecuteNonQuery()
        Console.WriteLine("Se ha exportado con éxito a la base de datos" + vbCrLf)

    End Sub

    ''' <summary>
    ''' Layout for the Aficio MP 301. It records 0 for every colour value without reading the page,
    ''' reads black toner and status as text from the div-based status page, and reads counters from
    ''' the table-based counter page reached through a menu.
    ''' </summary>
    Sub RicohWeb2(driver As IWebDriver, numeroIP As String, IdEmpresa As Integer, nombreEmpresa As String, codigoEmpresa As String, idimpresora As Integer)
        Console.WriteLine("-----------------Web 2")
        ' Because the connection string can only be changed on a closed connection, any open
        ' connection is closed first.
        If SqlConnection IsNot Nothing AndAlso SqlConnection.State = ConnectionState.Open Then
            SqlConnection.Close()
        End If

        SqlConnection.ConnectionString = DbConfig.ConnectionString
        SqlConnection.Open()

        SqlCommand.Connection = SqlConnection
        SqlCommand.CommandText = "INSERT INTO cpc_registros (id_empresa_reg, id_ip_maquina_reg, id_maquina_reg, modelo_maquina_reg, toner_cian_reg, toner_magenta_reg, toner_amarillo_reg, toner_negro_reg, total_copias_color_reg, total_copias_byn_reg, total_copias_reg, estado_reg, fecha_reg) VALUES (?id_empresa_reg, ?id_ip_maquina_reg, ?id_maquina_reg, ?modelo_maquina_reg, ?toner_cian_reg, ?toner_magenta_reg, ?toner_amarillo_reg, ?toner_negro_reg, ?total_copias_color_reg, ?total_copias_byn_reg, ?total_copias_reg, ?estado_reg, ?fecha_reg);"
        SqlCommand.Parameters.Clear()

        'Datos de la empresa a la que pertenece la impresora
        Console.WriteLine("ID de la empresa: " + IdEmpresa.ToString() + vbCrLf)
        SqlCommand.Parameters.AddWithValue("?id_empresa_reg", IdEmpresa)
        SqlCommand.Parameters.AddWithValue("?id_ip_maquina_reg", idimpresora)

        Console.WriteLine("Nombre de la empresa: " + nombreEmpresa + vbCrLf)
        Console.WriteLine("Código de la empresa: " + codigoEmpresa + vbCrLf)


        'Datos de la impresora
        Console.WriteLine("IP de la máquina: " + numeroIP + vbCrLf)

        idMaquina = driver.FindElement(By.XPath("/html/body/table/tbody/tr/td[3]/table[3]/tbody/tr/td[2]/table/tbody/tr/td/table[2]/tbody/tr[2]/td/table/tbody/tr[2]/td[4]"))
        Console.WriteLine("ID de la máquina: " + idMaquina.Text + vbCrLf)
        SqlCommand.Parameters.AddWithValue("?id_maquina_reg", idMaquina.Text)

        modelo = driver.FindElement(By.XPath("/html/body/table/tbody/tr/td[3]/table[3]/tbody/tr/td[2]/table/tbody/tr/td/table[2]/tbody/tr[2]/td/table/tbody/tr[1]/td[4]"))
        Console.WriteLine("Nombre de modelo: " + modelo.Text + vbCrLf)
        SqlCommand.Parameters.AddWithValue("?modelo_maquina_reg", modelo.Text)

        'Toner

        driver.FindElement(By.XPath("/html/body/table/tbody/tr/td[3]/table[2]/tbody/tr/td[2]/table[1]/tbody/tr/td/table/tbody/tr[1]/td/table/tbody/tr/td/a")).Click()

        ' Fixed zeros: this routine never looks for colour bars, so these three columns are always
        ' 0 for models sent here.
        SqlCommand.Parameters.AddWithValue("?toner_cian_reg", 0)
        SqlCommand.Parameters.AddWithValue("?toner_magenta_reg", 0)
        SqlCommand.Parameters.AddWithValue("?toner_amarillo_reg", 0)

        'Negro
        negro = driver.FindElement(By.XPath("/html/body/div[1]/div[2]/div[1]/div/div/div/div/div/div/div/div/div/div/div[2]/div[1]/div[2]/dl[2]/dd"))

        ' Same rule as the fallback in RicohWeb1: exactly "Estado OK" means 100, and any other
        ' text means 0.
        If negro.Text.Equals("Estado OK") Then
            resultadoNegro = 100
        Else
            resultadoNegro = 0
        End If
        Console.WriteLine("Tóner de negro: " + negro.Text + vbCrLf)
        SqlCommand.Parameters.AddWithValue("?toner_negro_reg", resultadoNegro)


        'Copias totales
        driver.FindElement(By.XPath("/html/body/div[1]/div[2]/div[2]/div[1]/ul/li[1]/div/a/span[2]")).Click()
        ' Second click of a two-step menu. The first click opens the menu entry and this one opens
        ' the counter page read below.
        driver.FindElement(By.XPath("/html/body/div/div[2]/div[2]/div[1]/ul/li[1]/ul/li[3]/a")).Click()

        'Copias en color
        SqlCommand.Parameters.AddWithValue("?total_copias_color_reg", 0)

        'Copias en blanco y negro
        copiasBYN = driver.FindElement(By.XPath("/html/body/table/tbody/tr/td[3]/table[3]/tbody/tr/td[2]/table[3]/tbody/tr/td[4]"))
        ' The copy, print and fax counters are each the single row of their table, so no tr index
        ' is needed.
        impresionesBYN = driver.FindElement(By.XPath("/html/body/table/tbody/tr/td[3]/table[3]/tbody/tr/td[2]/table[5]/tbody/tr/td[4]"))
        faxBYN = driver.FindElement(By.XPath("/html/body/table/tbody/tr/td[3]/table[3]/tbody/tr/td[2]/table[7]/tbody/tr/td[4]"))

        resultadoBYN = Integer.Parse(copiasBYN.Text) + Integer.Parse(impresionesBYN.Text) + Integer.Parse(faxBYN.Text)
        Console.WriteLine("Copias en blanco y negro: " + resultadoBYN.ToString() + vbCrLf)
        SqlCommand.Parameters.AddWithValue("?total_copias_byn_reg", resultadoBYN)

        'Copias totales
        copiasTotales = driver.FindElement(By.XPath("/html/body/table/tbody/tr/td[3]/table[3]/tbody/tr/td[2]/table[1]/tbody/tr/td[4]"))
        Console.WriteLine("Copias totales: " + copiasTotales.Text + vbCrLf)
        SqlCommand.Parameters.AddWithValue("?total_copias_reg", Integer.Parse(copiasTotales.Text))

        'Estado
        driver.FindElement(By.XPath("/html/body/table/tbody/tr/td[3]/table[2]/tbody/tr/td[2]/table[1]/tbody/tr/td/table/tbody/tr[1]/td/table/tbody/tr/td/a")).Click()
        ' The status is read after returning to the status page through the same link clicked for
        ' the toner, so this lookup needs the page that link loads.
        estado = driver.FindElement(By.XPath("/html/body/div[1]/div[2]/div[1]/div/div/div/div/div/div/div/div/div/div/div[2]/div[1]/div[2]/dl[1]/dd"))
        Console.WriteLine("Estado de la impresora: " + estado.Text + vbCrLf)
        SqlCommand.Parameters.AddWithValue("?estado_reg", estado.Text)

        SqlCommand.Parameters.Add("?fecha_reg", MySqlDbType.DateTime).Value = Now

        SqlCommand.ExecuteNonQuery()
        Console.WriteLine("Se ha exportado con éxito a la base de datos" + vbCrLf)

    End Sub

    ''' <summary>
    ''' Layout for the Aficio MP 161. A navigation-tab click comes before reading identity,
    ''' toner/status, and then counters. Colour values are always 0, and the black-and-white column
    ''' gets a single counter cell.
    ''' </summary>
    Sub RicohWeb3(driver As IWebDriver, numeroIP As String, IdEmpresa As Integer, nombreEmpresa As String, codigoEmpresa As String, idimpresora As Integer)
        Console.WriteLine("-----------------Web 3")
        If SqlConnection IsNot Nothing AndAlso SqlConnection.State = ConnectionState.Open Then
            SqlConnection.Close()
        End If

        SqlConnection.ConnectionString = DbConfig.ConnectionString
        SqlConnection.Open()

        SqlCommand.Connection = SqlConnection
        SqlCommand.CommandText = "INSERT INTO cpc_registros (id_empresa_reg, id_ip_maquina_reg, id_maquina_reg, modelo_maquina_reg, toner_cian_reg, toner_magenta_reg, toner_amarillo_reg, toner_negro_reg, total_copias_color_reg, total_copias_byn_reg, total_copias_reg, estado_reg, fecha_reg) VALUES (?id_empresa_reg, ?id_ip_maquina_reg, ?id_maquina_reg, ?modelo_maquina_reg, ?toner_cian_reg, ?toner_magenta_reg, ?toner_amarillo_reg, ?toner_negro_reg, ?total_copias_color_reg, ?total_copias_byn_reg, ?total_copias_reg, ?estado_reg, ?fecha_reg);"
        SqlCommand.Parameters.Clear()

        'Datos de la empresa a la que pertenece la impresora
        Console.WriteLine("ID de la empresa: " + IdEmpresa.ToString() + vbCrLf)
        SqlCommand.Parameters.AddWithValue("?id_empresa_reg", IdEmpresa)
        SqlCommand.Parameters.AddWithValue("?id_ip_maquina_reg", idimpresora)

        Console.WriteLine("Nombre de la empresa: " + nombreEmpresa + vbCrLf)
        Console.WriteLine("Código de la empresa: " + codigoEmpresa + vbCrLf)


        'Datos de la impresora
        Console.WriteLine("IP de la máquina: " + numeroIP + vbCrLf)

        ' The fifth tab is clicked before the machine id and model are read, so those two XPaths
        ' apply to the page this click opens.
        driver.FindElement(By.XPath("/html[1]/body[1]/table[1]/tbody[1]/tr[1]/td[4]/table[2]/tbody[1]/tr[1]/td[5]")).Click()

        idMaquina = driver.FindElement(By.XPath("/html[1]/body[1]/table[1]/tbody[1]/tr[1]/td[4]/table[3]/tbody[1]/tr[1]/td[2]/table[1]/tbody[1]/tr[1]/td[1]/table[2]/tbody[1]/tr[2]/td[1]/table[1]/tbody[1]/tr[2]/td[4]"))
        Console.WriteLine("ID de la máquina: " + idMaquina.Text + vbCrLf)
        SqlCommand.Parameters.AddWithValue("?id_maquina_reg", idMaquina.Text)

        modelo = driver.FindElement(By.XPath("/html[1]/body[1]/table[1]/tbody[1]/tr[1]/td[4]/table[3]/tbody[1]/tr[1]/td[2]/table[1]/tbody[1]/tr[1]/td[1]/table[2]/tbody[1]/tr[2]/td[1]/table[1]/tbody[1]/tr[1]/td[4]"))
        Console.WriteLine("Nombre de modelo: " + modelo.Text + vbCrLf)
        SqlCommand.Parameters.AddWithValue("?modelo_maquina_reg", modelo.Text)

        'Toner

        driver.FindElement(By.XPath("/html[1]/body[1]/table[1]/tbody[1]/tr[1]/td[4]/table[2]/tbody[1]/tr[1]/td[3]")).Click()

        ' This layout records no colour toner and, at 369, no colour copies; each is stored as 0.
        SqlCommand.Parameters.AddWithValue("?toner_cian_reg", 0)
        SqlCommand.Parameters.AddWithValue("?toner_magenta_reg", 0)
        SqlCommand.Parameters.AddWithValue("?toner_amarillo_reg", 0)

        SqlCommand.Parameters.AddWithValue("?total_copias_color_reg", 0)

        ' Black toner is text, not a bar. "Estado OK" maps to 100, and anything else maps to 0.
        negro = driver.FindElement(By.XPath("/html[1]/body[1]/table[1]/tbody[1]/tr[1]/td[4]/table[3]/tbody[1]/tr[1]/td[2]/form[1]/table[3]/tbody[1]/tr[1]/td[1]/table[2]/tbody[1]/tr[1]/td[1]/table[1]/tbody[1]/tr[2]/td[3]"))
        If negro.Text.Equals("Estado OK") Then
            resultadoNegro = 100
        Else
            resultadoNegro = 0
        End If
        Console.WriteLine("Tóner de negro: " + negro.Text + vbCrLf)
        SqlCommand.Parameters.AddWithValue("?toner_negro_reg", resultadoNegro)

        'Estado
        estado = driver.FindElement(By.XPath("/html[1]/body[1]/table[1]/tbody[1]/tr[1]/td[4]/table[3]/tbody[1]/tr[1]/td[2]/form[1]/table[2]/tbody[1]/tr[1]/td[1]/table[2]/tbody[1]/tr[1]/td[2]/table[1]/tbody[1]/tr[1]/td[2]/textarea[1]"))
        ' The status comes from the textarea's value attribute, as in RicohWeb1.
        Console.WriteLine("Estado de la impresora: " + estado.GetAttribute("value") + vbCrLf)
        SqlCommand.Parameters.AddWithValue("?estado_reg", estado.GetAttribute("value"))

        'Copias totales
        driver.FindElement(By.XPath("/html[1]/body[1]/table[1]/tbody[1]/tr[1]/td[4]/table[2]/tbody[1]/tr[1]/td[7]")).Click()

        'Copias en blanco y negro
        copiasBYN = driver.FindElement(By.XPath("/html[1]/body[1]/table[1]/tbody[1]/tr[1]/td[4]/table[3]/tbody[1]/tr[1]/td[2]/table[1]/tbody[1]/tr[1]/td[4]"))
        ' Stored as a single cell, with no print or fax counters added to it.
        Console.WriteLine("Copias en blanco y negro: " + copiasBYN.Text + vbCrLf)
        SqlCommand.Parameters.AddWithValue("?total_copias_byn_reg", Integer.Parse(copiasBYN.Text))

        'Copias totales
        copiasTotales = driver.FindElement(By.XPath("/html[1]/body[1]/table[1]/tbody[1]/tr[1]/td[4]/table[3]/tbody[1]/tr[1]/td[2]/table[1]/tbody[1]/tr[1]/td[4]"))
        ' This uses the same XPath as copiasBYN above, so total_copias_reg and
        ' total_copias_byn_reg receive the same number.
        Console.WriteLine("Copias totales: " + copiasTotales.Text + vbCrLf)
        SqlCommand.Parameters.AddWithValue("?total_copias_reg", Integer.Parse(copiasTotales.Text))

        SqlCommand.Parameters.Add("?fecha_reg", MySqlDbType.DateTime).Value = Now

        SqlCommand.ExecuteNonQuery()
        Console.WriteLine("Se ha exportado con éxito a la base de datos" + vbCrLf)

    End Sub

    ''' <summary>
    ''' Layout for the newer MP C models. It loads pages directly by URL rather than by clicking
    ''' through the menus, and reads all four toner bars, six colour counters and three
    ''' black-and-white counters. None of its lookups are guarded, so any missing element abandons
    ''' the row.
    ''' </summary>
    Sub RicohWeb4(driver As IWebDriver, numeroIP As String, IdEmpresa As Integer, nombreEmpresa As String, codigoEmpresa As String, idimpresora As Integer)
        Console.WriteLine("-----------------Web 4")
        If SqlConnection IsNot Nothing AndAlso SqlConnection.State = ConnectionState.Open Then
            SqlConnection.Close()
        End If

        ' This runs after the closed-or-closed-now check above, because the connection string
        ' cannot be set on an open connection.
        SqlConnection.ConnectionString = DbConfig.ConnectionString
        SqlConnection.Open()

        SqlCommand.Connection = SqlConnection
        SqlCommand.CommandText = "INSERT INTO cpc_registros (id_empresa_reg, id_ip_maquina_reg, id_maquina_reg, modelo_maquina_reg, toner_cian_reg, toner_magenta_reg, toner_amarillo_reg, toner_negro_reg, total_copias_color_reg, total_copias_byn_reg, total_copias_reg, estado_reg, fecha_reg) VALUES (?id_empresa_reg, ?id_ip_maquina_reg, ?id_maquina_reg, ?modelo_maquina_reg, ?toner_cian_reg, ?toner_magenta_reg, ?toner_amarillo_reg, ?toner_negro_reg, ?total_copias_color_reg, ?total_copias_byn_reg, ?total_copias_reg, ?estado_reg, ?fecha_reg);"
        SqlCommand.Parameters.Clear()

        'Datos de la empresa a la que pertenece la impresora
        Console.WriteLine("ID de la empresa: " + IdEmpresa.ToString() + vbCrLf)
        SqlCommand.Parameters.AddWithValue("?id_empresa_reg", IdEmpresa)
        SqlCommand.Parameters.AddWithValue("?id_ip_maquina_reg", idimpresora)

        Console.WriteLine("Nombre de la empresa: " + nombreEmpresa + vbCrLf)
        Console.WriteLine("Código de la empresa: " + codigoEmpresa + vbCrLf)


        'Datos de la impresora
        Console.WriteLine("IP de la máquina: " + numeroIP + vbCrLf)

        idMaquina = driver.FindElement(By.XPath("/html/body/table/tbody/tr/td[3]/table[3]/tbody/tr/td[2]/table/tbody/tr/td/table[2]/tbody/tr[2]/td/table/tbody/tr[2]/td[4]"))
        Console.WriteLine("ID de la máquina: " + idMaquina.Text + vbCrLf)
        SqlCommand.Parameters.AddWithValue("?id_maquina_reg", idMaquina.Text)

        modelo = driver.FindElement(By.XPath("/html/body/table/tbody/tr/td[3]/table[3]/tbody/tr/td[2]/table/tbody/tr/td/table[2]/tbody/tr[2]/td/table/tbody/tr[1]/td[4]"))
        Console.WriteLine("Nombre de modelo: " + modelo.Text + vbCrLf)
        SqlCommand.Parameters.AddWithValue("?modelo_maquina_reg", modelo.Text)

        'Cian
        driver.Navigate().GoToUrl("http://" + numeroIP + "/web/guest/es/websys/webArch/getStatus.cgi")

        ' The status page lists the consumables in the order black (li[2]), cyan (li[3]), magenta
        ' (li[4]), yellow (li[5]), and each level is computed with the same width * 100 / 162
        ' rounding.
        cian = driver.FindElement(By.XPath("/html[1]/body[1]/div[1]/div[2]/ul[3]/li[1]/ul[1]/li[3]/div[1]/dl[1]/dd[1]/div[2]/img[1]"))
        resultadoCian = ((Integer.Parse(cian.GetAttribute("width").ToString())) * 100) / 162
        Console.WriteLine("Tóner de cian: " + resultadoCian.ToString() + "%" + vbCrLf)
        SqlCommand.Parameters.AddWithValue("?toner_cian_reg", resultadoCian)

        'Magenta
        magenta = driver.FindElement(By.XPath("/html[1]/body[1]/div[1]/div[2]/ul[3]/li[1]/ul[1]/li[4]/div[1]/dl[1]/dd[1]/div[2]/img[1]"))
        resultadoMagenta = ((Integer.Parse(magenta.GetAttribute("width").ToString())) * 100) / 162
        Console.WriteLine("Tóner de magenta: " + resultadoMagenta.ToString() + "%" + vbCrLf)
        SqlCommand.Parameters.AddWithValue("?toner_magenta_reg", resultadoMagenta)

        'Amarillo
        amarillo = driver.FindElement(By.XPath("/html[1]/body[1]/div[1]/div[2]/ul[3]/li[1]/ul[1]/li[5]/div[1]/dl[1]/dd[1]/div[2]/img[1]"))
        resultadoAmarillo = ((Integer.Parse(amarillo.GetAttribute("width").ToString())) * 100) / 162
        Console.WriteLine("Tóner de amarillo: " + resultadoAmarillo.ToString() + "%" + vbCrLf)
        SqlCommand.Parameters.AddWithValue("?toner_amarillo_reg", resultadoAmarillo)

        'Negro
        negro = driver.FindElement(By.XPath("/html[1]/body[1]/div[1]/div[2]/ul[3]/li[1]/ul[1]/li[2]/div[1]/dl[1]/dd[1]/div[2]/img[1]"))
        ' Black is a bar image on this layout as well, so it gets a real percentage instead of the
        ' 100-or-0 text rule.
        resultadoNegro = ((Integer.Parse(negro.GetAttribute("width").ToString())) * 100) / 162
        Console.WriteLine("Tóner de negro: " + resultadoNegro.ToString() + "%" + vbCrLf)
        SqlCommand.Parameters.AddWithValue("?toner_negro_reg", resultadoNegro)

        'Copias
        driver.Navigate().GoToUrl("http://" + numeroIP + "/web/guest/es/websys/status/getUnificationCounter.cgi")

        ' These counter XPaths use indexed table paths under td[3]. The sum at 476 adds six
        ' values, for example 100 + 0 + 2 + 40 + 0 + 0 = 142.
        copiasColor = driver.FindElement(By.XPath("/html[1]/body[1]/table[1]/tbody[1]/tr[1]/td[3]/table[3]/tbody[1]/tr[1]/td[2]/table[3]/tbody[1]/tr[2]/td[4]"))
        copiasColorPersonalizado = driver.FindElement(By.XPath("/html[1]/body[1]/table[1]/tbody[1]/tr[1]/td[3]/table[3]/tbody[1]/tr[1]/td[2]/table[3]/tbody[1]/tr[3]/td[4]"))
        copiasDosColores = driver.FindElement(By.XPath("/html[1]/body[1]/table[1]/tbody[1]/tr[1]/td[3]/table[3]/tbody[1]/tr[1]/td[2]/table[3]/tbody[1]/tr[4]/td[4]"))

        impresionesColor = driver.FindElement(By.XPath("/html[1]/body[1]/table[1]/tbody[1]/tr[1]/td[3]/table[3]/tbody[1]/tr[1]/td[2]/table[5]/tbody[1]/tr[2]/td[4]"))
        impresionesColorPersonalizado = driver.FindElement(By.XPath("/html[1]/body[1]/table[1]/tbody[1]/tr[1]/td[3]/table[3]/tbody[1]/tr[1]/td[2]/table[5]/tbody[1]/tr[3]/td[4]"))
        impresionesDosColores = driver.FindElement(By.XPath("/html[1]/body[1]/table[1]/tbody[1]/tr[1]/td[3]/table[3]/tbody[1]/tr[1]/td[2]/table[5]/tbody[1]/tr[4]/td[4]"))

        'Copias en color
        resultadoColor = Integer.Parse(copiasColor.Text) + Integer.Parse(copiasColorPersonalizado.Text) + Integer.Parse(copiasDosColores.Text) + Integer.Parse(impresionesColor.Text) + Integer.Parse(impresionesColorPersonalizado.Text) + Integer.Parse(impresionesDosColores.Text)
        Console.WriteLine("Copias a color: " + resultadoColor.ToString() + vbCrLf)
        SqlCommand.Parameters.AddWithValue("?total_copias_color_reg", resultadoColor)

        'Copias en blanco y negro
        copiasBYN = driver.FindElement(By.XPath("/html[1]/body[1]/table[1]/tbody[1]/tr[1]/td[3]/table[3]/tbody[1]/tr[1]/td[2]/table[3]/tbody[1]/tr[1]/td[4]"))
        impresionesBYN = driver.FindElement(By.XPath("/html[1]/body[1]/table[1]/tbody[1]/tr[1]/td[3]/table[3]/tbody[1]/tr[1]/td[2]/table[5]/tbody[1]/tr[1]/td[4]"))
        faxBYN = driver.FindElement(By.XPath("/html[1]/body[1]/table[1]/tbody[1]/tr[1]/td[3]/table[3]/tbody[1]/tr[1]/td[2]/table[7]/tbody[1]/tr[1]/td[4]"))

        resultadoBYN = Integer.Parse(copiasBYN.Text) + Integer.Parse(impresionesBYN.Text) + Integer.Parse(faxBYN.Text)
        Console.WriteLine("Copias en blanco y negro: " + resultadoBYN.ToString() + vbCrLf)
        SqlCommand.Parameters.AddWithValue("?total_copias_byn_reg", resultadoBYN)

        'Copias totales
        copiasTotales = driver.FindElement(By.XPath("/html[1]/body[1]/table[1]/tbody[1]/tr[1]/td[3]/table[3]/tbody[1]/tr[1]/td[2]/table[1]/tbody[1]/tr[1]/td[4]"))
        Console.WriteLine("Copias totales: " + copiasTotales.Text + vbCrLf)
        SqlCommand.Parameters.AddWithValue("?total_copias_reg", Integer.Parse(copiasTotales.Text))

        'Estado
        driver.FindElement(By.XPath("/html/body/table/tbody/tr/td[3]/table[2]/tbody/tr/td[2]/table[1]/tbody/tr/td/table/tbody/tr[1]/td/table/tbody/tr/td/a")).Click()
        ' The direct navigation is what sets the page for the status lookup, whatever page the
        ' preceding click leads to.
        driver.Navigate().GoToUrl("http://" + numeroIP + "/web/guest/es/websys/webArch/getStatus.cgi")

        ' The status is the first dd in the second list of the status page, stored as its visible
        ' text.
        estado = driver.FindElement(By.XPath("/html[1]/body[1]/div[1]/div[2]/ul[2]/li[1]/ul[1]/li[1]/div[1]/dl[1]/dd[1]"))
        Console.WriteLine("Estado de la impresora: " + estado.Text + vbCrLf)
        SqlCommand.Parameters.AddWithValue("?estado_reg", estado.Text)

        SqlCommand.Parameters.Add("?fecha_reg", MySqlDbType.DateTime).Value = Now

        SqlCommand.ExecuteNonQuery()
        Console.WriteLine("Se ha exportado con éxito a la base de datos" + vbCrLf)

    End Sub


    ''' <summary>
    ''' Entry point for Konica printers. Unlike the Ricoh path, it opens the database connection
    ''' before touching the browser, then clicks through the device pages to read identity, toner
    ''' percentages and counters, and inserts one row.
    ''' </summary>
    Sub DatosImpresoraKonica(driver As IWebDriver, numeroIP As String, IdEmpresa As Integer, nombreEmpresa As String, codigoEmpresa As String, idImpresora As Integer)
        Try
            ' New objects every call. No Parameters.Clear is needed, because the command starts
            ' with an empty collection.
            SqlConnection = New MySqlConnection
            SqlCommand = New MySqlCommand
            SqlConnection.ConnectionString = DbConfig.ConnectionString
            ' Opening here means an unreachable database is reported by the MySqlException handler
            ' before any page is read.
            SqlConnection.Open()


            SqlCommand.Connection = SqlConnection
            SqlCommand.CommandText = "INSERT INTO cpc_registros (id_empresa_reg, id_ip_maquina_reg, id_maquina_reg, modelo_maquina_reg, toner_cian_reg, toner_magenta_reg, toner_amarillo_reg, toner_negro_reg, total_copias_color_reg, total_copias_byn_reg, total_copias_reg, estado_reg, fecha_reg) VALUES (?id_empresa_reg, ?id_ip_maquina_reg, ?id_maquina_reg, ?modelo_maquina_reg, ?toner_cian_reg, ?toner_magenta_reg, ?toner_amarillo_reg, ?toner_negro_reg, ?total_copias_color_reg, ?total_copias_byn_reg, ?total_copias_reg, ?estado_reg, ?fecha_reg);"


            'Datos de la empresa a la que pertenece la impresora
            Console.WriteLine("ID de la empresa: " + IdEmpresa.ToString() + vbCrLf)
            SqlCommand.Parameters.AddWithValue("?id_empresa_reg", IdEmpresa)
            SqlCommand.Parameters.AddWithValue("?id_ip_maquina_reg", idImpresora)

            Console.WriteLine("Nombre de la empresa: " + nombreEmpresa + vbCrLf)
            Console.WriteLine("Código de la empresa: " + codigoEmpresa + vbCrLf)

            'Datos de la impresora

            driver.FindElement(By.XPath("/html/body/div[1]/div/div/input")).Click()
            ' The three clicks in this group must run in order before the machine id can be found
            ' on the page they open.
            driver.FindElement(By.XPath("/html/body/div[1]/form[2]/div[2]/dl[1]/dt")).Click()
            driver.FindElement(By.XPath("/html/body/div[1]/form[2]/div[2]/div/input[1]")).Click()

            Console.WriteLine("IP de la máquina: " + numeroIP + vbCrLf)
            idMaquina = driver.FindElement(By.XPath("/html/body/div[1]/div[4]/dl[1]/dd[5]"))
            Console.WriteLine("ID de la máquina: " + idMaquina.Text + vbCrLf)
            SqlCommand.Parameters.AddWithValue("?id_maquina_reg", idMaquina.Text)


            ' The model text is stored as shown, with no exact-match check like the one on the
            ' Ricoh path.
            modelo = driver.FindElement(By.XPath("/html/body/div[1]/div[1]/div[1]/div"))
            Console.WriteLine(modelo.Text + vbCrLf)
            SqlCommand.Parameters.AddWithValue("?modelo_maquina_reg", modelo.Text)

            ' Toner

            driver.FindElement(By.XPath("/html/body/div[1]/div[3]/div[7]/a")).Click()

            'Cian
            cian = driver.FindElement(By.XPath("/html/body/div[1]/div[4]/table/tbody/tr[2]/td[2]/table"))
            Console.WriteLine("Tóner de cian: " + cian.GetAttribute("width").ToString() + vbCrLf)
            ' On these pages the bar's width attribute is already a percentage string, so "75%"
            ' becomes 75 once the sign is removed, with no pixel scaling.
            SqlCommand.Parameters.AddWithValue("?toner_cian_reg", Integer.Parse(cian.GetAttribute("width").ToString().Replace("%", "")))

            'magenta
            magenta = driver.FindElement(By.XPath("/html/body/div[1]/div[4]/table/tbody/tr[3]/td[2]/table"))
            Console.WriteLine("Tóner de magenta: " + magenta.GetAttribute("width").ToString() + vbCrLf)
            SqlCommand.Parameters.AddWithValue("?toner_magenta_reg", Integer.Parse(magenta.GetAttribute("width").ToString().Replace("%", "")))

            'amarillo
            amarillo = driver.FindElement(By.XPath("/html/body/div[1]/div[4]/table/tbody/tr[4]/td[2]/table"))
            Console.WriteLine("Tóner de amarillo: " + amarillo.GetAttribute("width").ToString() + vbCrLf)
            SqlCommand.Parameters.AddWithValue("?toner_amarillo_reg", Integer.Parse(amarillo.GetAttribute("width").ToString().Replace("%", "")))

            'negro
            negro = driver.FindElement(By.XPath("/html/body/div[1]/div[4]/table/tbody/tr[5]/td[2]/table"))
            Console.WriteLine("Tóner de negro: " + negro.GetAttribute("width").ToString() + vbCrLf)
            SqlCommand.Parameters.AddWithValue("?toner_negro_reg", Integer.Parse(negro.GetAttribute("width").ToString().Replace("%", "")))

            ' Copias

            driver.FindElement(By.XPath("/html/body/div[1]/div[3]/div[8]/a")).Click()

            'Copias en color
            copiasColor = driver.FindElement(By.XPath("/html/body/div[1]/div[4]/table[2]/tbody/tr[2]/td[2]"))
            impresionesColor = driver.FindElement(By.XPath("/html/body/div[1]/div[4]/table[3]/tbody/tr[2]/td[2]"))
            ' A third colour source, read from table[4] column 3, is added into the colour total.
            ' This local variable does not exist as a field.
            Dim copiasColorDirectoPapel As IWebElement = driver.FindElement(By.XPath("/html/body/div[1]/div[4]/table[4]/tbody/tr[2]/td[3]"))

            ' Example: 200 colour copies + 300 colour prints + 5 from the third table give 505.
            resultadoColor = Integer.Parse(copiasColor.Text) + Integer.Parse(impresionesColor.Text) + Integer.Parse(copiasColorDirectoPapel.Text)
            Console.WriteLine("Copias a color: " + resultadoColor.ToString() + vbCrLf)
            SqlCommand.Parameters.AddWithValue("?total_copias_color_reg", resultadoColor)

            'Copias en blanco y negro
            copiasBYN = driver.FindElement(By.XPath("/html/body/div[1]/div[4]/table[2]/tbody/tr[2]/td[3]"))
            impresionesBYN = driver.FindElement(By.XPath("/html/body/div[1]/div[4]/table[3]/tbody/tr[2]/td[3]"))

            ' Black and white adds only copies and prints, from column 3 of the same two tables
            ' used for colour.
            resultadoBYN = Integer.Parse(copiasBYN.Text) + Integer.Parse(impresionesBYN.Text)
            Console.WriteLine("Copias en blanco y negro: " + resultadoBYN.ToString() + vbCrLf)
            SqlCommand.Parameters.AddWithValue("?total_copias_byn_reg", resultadoBYN)

            'Copias totales
            copiasTotales = driver.FindElement(By.XPath("/html/body/div[1]/div[4]/table[1]/tbody/tr[2]/td[2]"))
            Console.WriteLine("Copias totales: " + copiasTotales.Text + vbCrLf)
            SqlCommand.Parameters.AddWithValue("?total_copias_reg", Integer.Parse(copiasTotales.Text))

            ' Estado

            Dim estado As IWebElement = driver.FindElement(By.XPath("/html/body/div/div[1]/div[2]/div[2]/div[1]"))
            ' These locals hide the estado field, so the field keeps whatever the last Ricoh call
            ' stored. The two texts are joined as "first, second" into a single column.
            Dim status As IWebElement = driver.FindElement(By.XPath("/html/body/div[1]/div[1]/div[2]/div[2]/div[2]"))
            Console.WriteLine("Estado de la impresora: " + estado.Text + ", " + status.Text + vbCrLf)
            SqlCommand.Parameters.AddWithValue("?estado_reg", estado.Text + ", " + status.Text)

            SqlCommand.Parameters.Add("?fecha_reg", MySqlDbType.DateTime).Value = Now

            ' A successful insert leaves the connection open for the Finally block to close.
            SqlCommand.ExecuteNonQuery()

            Console.WriteLine("Se ha exportado con éxito a la base de datos" + vbCrLf)
        Catch ex As MySqlException
            ' Catches only MySqlException, which includes a failed Open at the start. A WebDriver
            ' lookup or parse failure goes to the caller, after Finally has closed the connection.
            Console.WriteLine("Error al exportar a la base de datos" + vbCrLf)
            If SqlConnection.State = ConnectionState.Open Then
                SqlConnection.Close()
            End If
            Exit Sub
        Finally
            ' The Nothing check covers any exception thrown before the connection object was
            ' assigned.
            If SqlConnection IsNot Nothing AndAlso SqlConnection.State = ConnectionState.Open Then
                SqlConnection.Close()
            End If
        End Try

    End Sub

End Class

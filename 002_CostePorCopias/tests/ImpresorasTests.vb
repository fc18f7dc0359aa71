''' <summary>
''' Form1.CargarDatos contra MariaDB y las impresoras de stubs/printers (arrancadas por
''' scripts/entorno.sh): cada modelo inserta una fila en cpc_registros con lo que muestran sus
''' páginas, calculado como lo calcula el programa.
''' </summary>
Public Class ImpresorasTests
    Implements IDisposable

    ''' <summary>
    ''' Company 9101 and printer ids 9101xx stay apart from the 900x rows that ConfigTests uses.
    ''' </summary>
    Private Const EMPRESA As Integer = 9101
    Private ReadOnly entorno As New BaseDeDatos()

    ''' <summary>
    ''' Deleting this company's rows before each test means Registros sees only the rows inserted by
    ''' that test's CargarDatos. The company is then made active and its code written to the config
    ''' file.
    ''' </summary>
    Public Sub New()
        BaseDeDatos.Ejecutar("DELETE FROM cpc_registros WHERE id_empresa_reg = @p0", EMPRESA)
        BaseDeDatos.Ejecutar("DELETE FROM cpc_ip_empresas WHERE id_empresa_iemp = @p0", EMPRESA)
        BaseDeDatos.Empresa(EMPRESA, 1)
        entorno.EscribirConfig(EMPRESA.ToString())
    End Sub

    ''' <summary>
    ''' The id is fixed by the caller, so each id can be inserted only once per test; the
    ''' constructor's cleanup lets the same ids be reused in later tests.
    ''' </summary>
    Private Sub Impresora(id As Integer, ip As String, activa As Integer)
        BaseDeDatos.Ejecutar("INSERT INTO cpc_ip_empresas (id_ip_iemp, id_empresa_iemp, ip_iemp, actv_iemp) VALUES (@p0, @p1, @p2, @p3)", id, EMPRESA, ip, activa)
    End Sub

    Private Function Registros() As DataTable
        Return BaseDeDatos.Ejecutar("SELECT * FROM cpc_registros WHERE id_empresa_reg = @p0", EMPRESA)
    End Function

    ''' <summary>
    ''' Each row gives a stub IP, the expected serial, model, the four toner levels, colour,
    ''' black-and-white and total copies, and the status. The total is colour plus black-and-white,
    ''' for example 341 + 3030 = 3371, 777 + 1710 = 2487 and 689 + 1120 = 1809. The .17 stub repeats
    ''' .11's machine and counters, but with magenta and yellow at 0.
    ''' </summary>
    <Theory>
    <InlineData("127.0.0.11", "V1234500001", "Aficio MP C3501", 50, 62, 25, 100, 341, 3030, 3371, "Lista")>
    <InlineData("127.0.0.17", "V1234500001", "Aficio MP C3501", 50, 0, 0, 100, 341, 3030, 3371, "Lista")>
    <InlineData("127.0.0.12", "W2345600002", "Aficio MP 301", 0, 0, 0, 100, 0, 4040, 4040, "Disponible")>
    <InlineData("127.0.0.13", "K3456700003", "Aficio MP 161", 0, 0, 0, 0, 0, 12345, 12345, "Atasco de papel")>
    <InlineData("127.0.0.14", "G4567800004", "MP C5503", 80, 50, 12, 100, 777, 1710, 2487, "Preparado")>
    <InlineData("127.0.0.15", "A7PU021012345", "bizhub C258", 75, 60, 45, 90, 689, 1120, 1809, "Lista para imprimir, Tóner bajo")>
    Public Sub CadaImpresoraInsertaUnaFila(ip As String, maquina As String, modelo As String, cian As Integer, magenta As Integer,
                                           amarillo As Integer, negro As Integer, color As Integer, byn As Integer, total As Integer, estado As String)
        Impresora(910101, ip, 1)
        Call New Form1().CargarDatos()

        Dim filas = Registros().Rows
        ' One active printer must produce exactly one row.
        Assert.Equal(1, filas.Count)
        Dim fila = filas(0)
        ' Comparing whole arrays makes one failure report every field at once.
        Assert.Equal(New Object() {EMPRESA, 910101, cian, magenta, amarillo, negro, color, byn, total},
                     New Object() {fila("id_empresa_reg"), fila("id_ip_maquina_reg"), fila("toner_cian_reg"), fila("toner_magenta_reg"), fila("toner_amarillo_reg"),
                      fila("toner_negro_reg"), fila("total_copias_color_reg"), fila("total_copias_byn_reg"), fila("total_copias_reg")})
        Assert.Equal(New Object() {maquina, modelo, estado}, New Object() {fila("id_maquina_reg"), fila("modelo_maquina_reg"), fila("estado_reg")})
    End Sub

    <Fact>
    Public Sub PuertoCerradoEImpresoraInactivaNoAnadenFilas()
        ' The .16 stub has port 80 closed, so only a message is expected. The .11 printer is real
        ' but inactive, so it must be skipped before it is processed, and no "Procesando" line
        ' appears for it.
        Impresora(910102, "127.0.0.16", 1)
        Impresora(910103, "127.0.0.11", 0)
        Call New Form1().CargarDatos()

        Assert.Equal(0, Registros().Rows.Count)
        Assert.Contains("Impresora 127.0.0.16 no responde o no tiene puerto 80 abierto", entorno.Salida.ToString())
        Assert.DoesNotContain("Procesando impresora 127.0.0.11", entorno.Salida.ToString())
    End Sub

    <Fact>
    Public Sub ModeloRicohDesconocidoNoAnadeFila()
        ' The .18 stub answers as a Ricoh model the program does not handle, so nothing is
        ' inserted and the output must not mention Konica.
        Impresora(910104, "127.0.0.18", 1)
        Call New Form1().CargarDatos()

        Assert.Equal(0, Registros().Rows.Count)
        Assert.Contains("Impresora no contemplada", entorno.Salida.ToString())
        Assert.DoesNotContain("Konica", entorno.Salida.ToString())
    End Sub

    <Fact>
    Public Sub FinProcesosChromeTerminaChromedriver()
        ' A real chromedriver on port 9515 must be ended by FinProcesosChrome within 5 seconds.
        ' Finally kills it if it is still running, so it does not outlive the test.
        Dim chromedriver = Process.Start(New ProcessStartInfo("chromedriver", "--port=9515") With {.RedirectStandardOutput = True})
        Try
            Call New Form1().FinProcesosChrome()
            Assert.True(chromedriver.WaitForExit(5000))
        Finally
            If Not chromedriver.HasExited Then chromedriver.Kill()
        End Try
    End Sub

    ''' <summary>
    ''' Restores the console and the working folder and deletes the test folder.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        entorno.Dispose()
    End Sub
End Class

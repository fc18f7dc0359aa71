Imports MySql.Data.MySqlClient

' Las pruebas cambian la carpeta de trabajo y la consola: ninguna corre en paralelo.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Ayuda de las pruebas: ejecuta SQL con parámetros en la base de datos de COSTECOPIAS_DB y deja
''' cada prueba en una carpeta de trabajo propia (la ruta del fichero de configuración es relativa).
''' </summary>
Public Class BaseDeDatos
    Implements IDisposable

    Private ReadOnly carpetaAnterior As String = Directory.GetCurrentDirectory()
    Private ReadOnly salidaAnterior As TextWriter = Console.Out
    Private ReadOnly entradaAnterior As TextReader = Console.In
    Public ReadOnly Salida As New StringWriter()
    Public ReadOnly Carpeta As String = Directory.CreateTempSubdirectory("costecopias").FullName

    Public Sub New()
        Directory.SetCurrentDirectory(Carpeta)
        Console.SetOut(Salida)
    End Sub

    Public Shared Function Ejecutar(sql As String, ParamArray valores() As Object) As DataTable
        Using conexion As New MySqlConnection(DbConfig.ConnectionString)
            conexion.Open()
            Dim comando As New MySqlCommand(sql, conexion)
            For i = 0 To valores.Length - 1
                comando.Parameters.AddWithValue("@p" & i, valores(i))
            Next
            Dim tabla As New DataTable()
            tabla.Load(comando.ExecuteReader())
            Return tabla
        End Using
    End Function

    Public Shared Sub Empresa(id As Integer, activa As Integer)
        Ejecutar("REPLACE INTO cpc_empresas (id_empresa_emp, nombre_emp, cif_emp, actv_emp) VALUES (@p0, @p1, @p2, @p3)", id, "Prueba " & id, "CIF" & id, activa)
    End Sub

    Public Sub EscribirConfig(texto As String)
        File.WriteAllText("C:\CosteCopias\config.txt", texto)
    End Sub

    Public Function LeerConfig() As String
        Return File.ReadAllText("C:\CosteCopias\config.txt")
    End Function

    Public Sub Teclear(texto As String)
        Console.SetIn(New StringReader(texto & Environment.NewLine))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Console.SetOut(salidaAnterior)
        Console.SetIn(entradaAnterior)
        Directory.SetCurrentDirectory(carpetaAnterior)
        Directory.Delete(Carpeta, True)
    End Sub
End Class

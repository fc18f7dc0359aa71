''' <summary>
''' Form1.CargarConfig contra MariaDB: el código de empresa del fichero, y la petición por consola
''' cuando falta, está vacío o la empresa no está activa.
''' </summary>
Public Class ConfigTests
    Implements IDisposable

    ''' <summary>
    ''' The field initializer runs before the constructor body, so the working folder and the
    ''' console are already redirected when the rows are prepared.
    ''' </summary>
    Private ReadOnly entorno As New BaseDeDatos()

    ''' <summary>
    ''' Runs before each test: 9001 is left active, 9002 inactive and 9003 absent. REPLACE makes
    ''' repeated runs harmless.
    ''' </summary>
    Public Sub New()
        BaseDeDatos.Empresa(9001, 1)
        BaseDeDatos.Empresa(9002, 0)
        BaseDeDatos.Ejecutar("DELETE FROM cpc_empresas WHERE id_empresa_emp = 9003")
    End Sub

    <Fact>
    Public Sub EmpresaActivaEnElFichero()
        entorno.EscribirConfig("9001")
        Assert.Equal(9001, New Form1().CargarConfig())
        Assert.DoesNotContain("Introduce", entorno.Salida.ToString())
    End Sub

    <Theory>
    <InlineData("9002")>
    <InlineData("9003")>
    Public Sub EmpresaInactivaODesconocidaPideOtroCodigo(codigo As String)
        ' An inactive code and an unknown code must both print the same message and then accept
        ' the typed 9001.
        entorno.EscribirConfig(codigo)
        entorno.Teclear("9001")
        Assert.Equal(9001, New Form1().CargarConfig())
        Assert.Contains("No hay empresa o se encuentra desactivada", entorno.Salida.ToString())
        ' The file must end up holding exactly the typed code, replacing the rejected one.
        Assert.Equal("9001", entorno.LeerConfig())
    End Sub

    <Fact>
    Public Sub SinFicheroPideElCodigoYLoEscribe()
        entorno.Teclear("9001")
        Assert.Equal(9001, New Form1().CargarConfig())
        Assert.Contains("El fichero de configuración no existe", entorno.Salida.ToString())
        Assert.Equal("9001", entorno.LeerConfig())
    End Sub

    <Fact>
    Public Sub FicheroVacioPideElCodigo()
        ' An empty file counts as a missing code, so the prompt appears even though the file
        ' exists.
        entorno.EscribirConfig("")
        entorno.Teclear("9001")
        Assert.Equal(9001, New Form1().CargarConfig())
        Assert.Contains("Introduce el CÓDIGO de la empresa", entorno.Salida.ToString())
        Assert.Equal("9001", entorno.LeerConfig())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        entorno.Dispose()
    End Sub
End Class

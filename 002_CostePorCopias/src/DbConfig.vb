''' <summary>
''' Supplies the MySQL connection string, taken from the COSTECOPIAS_DB environment variable when it
''' is set, otherwise from a fixed fallback string.
''' </summary>
Module DbConfig
    Public ReadOnly Property ConnectionString As String
        Get
            Return If(Environment.GetEnvironmentVariable("COSTECOPIAS_DB"), "Server=db-server.example;Uid=<db_user>;Pwd=<db_password>;Database=<database>;")
        End Get
    End Property
End Module

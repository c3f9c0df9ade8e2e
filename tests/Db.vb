' Points the program's connection (strConexion, built by its own ComponeConexion) at the SQL Server stand-in that .ci/run starts.
Public Module Db
    Public Sub Conectar()
        Dim puerto As String = If(Environment.GetEnvironmentVariable("NORVINOR_SQL_PORT"), "14330")
        strConexion = ComponeConexion("1", "127.0.0.1", "CRM", "sa", "x", puerto)
    End Sub
End Module

Public Class DatosTests
    <Fact>
    Public Sub EjecutaBD_writes_what_ObtenerDatos_reads_back()
        Db.Conectar()
        Dim codigo As String = "T" & DateTime.Now.Ticks.ToString().Substring(8)
        Assert.Equal(1L, EjecutaBD("insert into Parametrica (Clave, Valor) values (" & preTexto(codigo) & ", 'S')", False))
        Dim dt As DataTable = ObtenerDatos("select Valor from Parametrica where Clave=" & preTexto(codigo))
        Assert.Equal("S", dt.Rows(0)("Valor").ToString())
    End Sub

    <Fact>
    Public Sub IBAN_check_digits_are_verified()
        Assert.True(CompruebaIBAN("ES9121000418450200051332"))
        Assert.False(CompruebaIBAN("ES9221000418450200051332"))
    End Sub
End Class

''' <summary>
''' Checks the shared data helpers against the database and two pure validators. A row written with
''' EjecutaBD, which reports one affected row, is read back through ObtenerDatos, and InsertaBD
''' keeps an ampersand and the word true inside the text. The IBAN and tax-code checks accept a
''' well-formed code and reject one whose check characters are altered.
''' </summary>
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
        ' Differs from the accepted IBAN only in its check digits, 92 instead of 91.
        Assert.False(CompruebaIBAN("ES9221000418450200051332"))
    End Sub

    <Fact>
    Public Sub InsertaBD_keeps_an_ampersand_and_words_inside_the_text()
        Db.Conectar()
        Dim codigo As String = "I" & DateTime.Now.Ticks.ToString().Substring(8)
        InsertaBD("insert into Parametrica (Clave, Valor) values (" & preTexto(codigo) & ", 'Pérez & Gil true')")
        Assert.Equal("Pérez & Gil true", ObtenerDatos("select Valor from Parametrica where Clave=" & preTexto(codigo)).Rows(0)("Valor").ToString())
    End Sub

    <Fact>
    Public Sub Tax_codes_of_associations_and_religious_bodies_are_valid()
        Assert.True(ValidateCIForNIF("J12345674"))
        Assert.True(ValidateCIForNIF("R1234567D"))
        ' Same as the accepted J code except for its last character.
        Assert.False(ValidateCIForNIF("J12345675"))
    End Sub
End Class

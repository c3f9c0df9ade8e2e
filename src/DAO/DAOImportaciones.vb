Namespace DAO
    ''' <summary>Import templates (table Importaciones) and the checks of coded fields against their tables.</summary>
    Public Class DAOImportaciones
        ''' <summary>The template's field mappings of one kind (D addresses, P persons), every set of it (Tipo D1, D2, ...).</summary>
        Public Shared Function GetPlantillaImportacion(plantilla As String, tipo As String) As DataTable
            Return SqlTabla("SELECT * FROM Importaciones WHERE Plantilla=@p AND Tipo LIKE @t ORDER BY Id", Prm("@p", plantilla), Prm("@t", tipo & "%"))
        End Function
        ''' <summary>
        ''' The code of tabla for valor: valor given as a number is first put in formato (e.g. "000"), then looked up
        ''' as a code or as a description (Nombre for Oficinas). Returns the code found, else the formatted valor.
        ''' </summary>
        Public Shared Function CompruebaCamposX(tabla As String, valor As String, formato As String) As String
            Dim codigo As String = valor
            If NoNulos(formato) <> "" AndAlso IsNumeric(valor) Then codigo = CDbl(valor).ToString(formato)
            Dim descripcion As String = If(tabla = "Oficinas", "Nombre", "Descripcion")
            Dim r = SqlEscalar("SELECT TOP 1 Codigo FROM " & tabla & " WHERE Codigo=@c OR " & descripcion & "=@v ORDER BY CASE WHEN Codigo=@c THEN 0 ELSE 1 END",
                               Prm("@c", codigo), Prm("@v", valor))
            Return If(IsNothing(r) OrElse IsDBNull(r), codigo, NoNulos(r))
        End Function
    End Class
End Namespace

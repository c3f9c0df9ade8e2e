Imports NorviNor.CRM.DAO

Namespace BC
Public Class BCImportaciones

    ''' <summary>
    ''' Hands plantilla and tipo to DAOImportaciones.GetPlantillaImportacion unchanged and returns
    ''' the DataTable it builds.
    ''' </summary>
    Public Shared Function GetPlantillaImportacion(plantilla As String, tipo As String) As DataTable
        Return DAOImportaciones.GetPlantillaImportacion(plantilla, tipo)
    End Function
    ''' <summary>
    ''' Maps codes X0 to X7 to the lookup table to check. Any other code returns Nothing.
    ''' </summary>
    Public Shared Function CompruebaCampoX(x As String, valor As String, formato As String) As String

        ' Only the table name differs between branches, while valor and formato go through
        ' unchanged; for example, code X3 checks valor against Zonas.
        Select Case x
            Case "X0"
                ' Each branch assigns to the function name rather than using Return, so the result
                ' is whatever string CompruebaCamposX gives back for that table.
                CompruebaCampoX = DAOImportaciones.CompruebaCamposX("Oficinas", valor, formato)
            Case "X1"
                CompruebaCampoX = DAOImportaciones.CompruebaCamposX("Actividades", valor, formato)
            Case "X2"
                CompruebaCampoX = DAOImportaciones.CompruebaCamposX("Origenes", valor, formato)
            Case "X3"
                CompruebaCampoX = DAOImportaciones.CompruebaCamposX("Zonas", valor, formato)
            Case "X4"
                CompruebaCampoX = DAOImportaciones.CompruebaCamposX("TiposCltes", valor, formato)
            Case "X5"
                CompruebaCampoX = DAOImportaciones.CompruebaCamposX("Categorias", valor, formato)
            Case "X6"
                CompruebaCampoX = DAOImportaciones.CompruebaCamposX("Prioridades", valor, formato)
            Case "X7"
                ' To add a code, add another Case that passes its table name as the first argument
                ' to CompruebaCamposX.
                CompruebaCampoX = DAOImportaciones.CompruebaCamposX("TiposEC", valor, formato)

        End Select

    End Function

End Class
End Namespace

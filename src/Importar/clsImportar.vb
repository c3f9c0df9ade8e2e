Namespace Importar
Public Class clsImportar

    ''' <summary>
    ''' Opens the import form non-modally and returns at once.
    ''' </summary>
    Public Sub ImportarExcell(ByRef vAplicacion As String)
        Dim w As New frmImportar
        w.Show()
    End Sub


End Class
Public Class clsImportarEMA

    ''' <summary>
    ''' Opens the same import form as clsImportar.ImportarExcell.
    ''' </summary>
    Public Sub ImportarExcell(ByRef vAplicacion As String)
        Dim w As New frmImportar
        w.Show()
    End Sub


End Class

End Namespace

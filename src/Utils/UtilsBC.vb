Namespace Utils
''' <summary>Root files reach BC.Utils through the Utils namespace: these hand on to it.</summary>
Public Module UtilsBC
    Public Function CantidadFMTTexto(c As Double) As String
        Return BC.Utils.CantidadFMTTexto(c)
    End Function
    Public Sub GuardarAnchoColumnasGrid(formulario As String, grid As DataGridView)
        BC.Utils.GuardarAnchoColumnasGrid(formulario, grid)
    End Sub
End Module
End Namespace

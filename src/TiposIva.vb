' Plain property bag with no logic; Iva, Recargo, Indice and Index are nullable, so each may be
' Nothing.
Namespace Model
Public Class TiposIva
    Public Property Id As Integer
    Public Property Codigo As String
    Public Property Descripcion As String
    Public Property Iva As Single?
    Public Property Recargo As Single?
    Public Property Libro As String
    Public Property Indice As Byte?
    Public Property Incluido As Boolean
    Public Property Index As Byte?
End Class
End Namespace

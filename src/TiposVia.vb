' Plain record of Id, Codigo, Descripcion and a text Orden, without logic.
Namespace Model
Public Class TiposVia
    Public Property Id As Integer
    Public Property Codigo As String
    Public Property Descripcion As String
    Public Property Orden As String
End Class
End Namespace

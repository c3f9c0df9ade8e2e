' Plain record matching TiposVia member for member, with no logic.
Namespace Model
Public Class TiposViaINE
    Public Property Id As Integer
    Public Property Codigo As String
    Public Property Descripcion As String
    Public Property Orden As String
End Class
End Namespace

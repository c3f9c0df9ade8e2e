' Plain record with no logic; Orden is text, so "10" sorts before "9".
Namespace Model
Public Class TiposT
    Public Property ID As Integer
    Public Property Codigo As String
    Public Property Descripcion As String
    Public Property Orden As String
End Class
End Namespace

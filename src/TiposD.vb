' Plain record of an integer ID with the Codigo, Descripcion and Orden strings.
Namespace Model
Public Class TiposD
    Public Property ID As Integer
    Public Property Codigo As String
    Public Property Descripcion As String
    Public Property Orden As String
End Class
End Namespace

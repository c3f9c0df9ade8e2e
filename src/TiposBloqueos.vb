' Plain record of an integer Id with the Codigo, Descripcion and Orden strings.
Namespace Model
Public Class TiposBloqueos
    Public Property Id As Integer
    Public Property Codigo As String
    Public Property Descripcion As String
    Public Property Orden As String
End Class
End Namespace

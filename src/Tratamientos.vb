' Data holder with an Integer Id and four String fields, and no logic.
Namespace Model
Public Class Tratamientos
    Public Property Id As Integer
    Public Property Codigo As String
    Public Property Descripcion As String
    Public Property Condicion As String
    Public Property Orden As String
End Class
End Namespace

' Declares Actividades, a plain record whose Orden is text, not a number.
Namespace Model
Public Class Actividades
    Public Property Id As Integer
    Public Property Codigo As String
    Public Property Descripcion As String
    Public Property Orden As String
End Class
End Namespace

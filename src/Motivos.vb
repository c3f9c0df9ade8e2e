' Plain data class of an integer ID and four string fields, Orden included.
Namespace Model
Public Class Motivos

    Public Property ID As Integer
    Public Property Codigo As String
    Public Property Descripcion As String
    Public Property Orden As String
    Public Property Tipo As String

End Class
End Namespace

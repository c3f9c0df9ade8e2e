' Plain data class with the same fields as Motivos, minus Tipo.
Namespace Model
Public Class MotivosNA

    Public Property Id As Integer
    Public Property Codigo As String
    Public Property Descripcion As String
    Public Property Orden As String

End Class
End Namespace

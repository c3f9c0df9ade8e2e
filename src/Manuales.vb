' Plain data class of one integer key and three string fields.
Namespace Model
Public Class Manuales

    Public Property Id As Integer
    Public Property Programa As String
    Public Property Opcion As String
    Public Property Titulo As String

End Class
End Namespace

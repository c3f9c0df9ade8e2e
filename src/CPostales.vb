' Plain data holder: an Integer ID plus three String properties.
Namespace Model
Public Class CPostales

    Public Property ID As Integer

    Public Property Codigo As String

    Public Property Descripcion As String

    Public Property CProvincia As String

End Class
End Namespace

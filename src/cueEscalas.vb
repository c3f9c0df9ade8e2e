' Plain data record; Item is a nullable Byte, limited to 0 to 255.
Namespace Model
Public Class cueEscalas
    Public Property Id As Integer

    Public Property Codigo As String

    Public Property Item As Byte?

    Public Property Descripcion As String

End Class
End Namespace

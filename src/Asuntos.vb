' Wraps one Asunto string as a plain property with no validation.
Namespace Model
Public Class Asuntos

    Public Property Asunto As String

End Class
End Namespace

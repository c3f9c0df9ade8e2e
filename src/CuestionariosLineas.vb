' Carries one questionnaire line with its code, identifier, question text, type and order.
Namespace Model
Public Class CuestionariosLineas
    Public Property Codigo As String
    Public Property Id As Integer
    Public Property Pregunta As String
    Public Property Tipo As String
    Public Property Orden As String
End Class
End Namespace

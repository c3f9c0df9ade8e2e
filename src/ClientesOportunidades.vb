' Pairs a telephone text with an opportunity text, nothing more.
Namespace Model
Public Class ClientesOportunidades

    Public Property Telefono As String
    Public Property Oportunidad As String

    Public Sub New()

    End Sub

End Class
End Namespace

' Holds one record of five settable properties, with no logic or validation.
Namespace Model
Public Class EmailsTipos

    Public Property ID As Integer
    Public Property Campo As String
    Public Property Tipo As String
    Public Property Resultado As String
    Public Property Carpeta As String

End Class
End Namespace

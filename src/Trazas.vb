' Data holder with a Long ID, a nullable Date Fecha and four String fields, no logic.
Namespace Model
Public Class Trazas
    Public Property ID As Long
    Public Property Fecha As Date?
    Public Property Proceso As String
    Public Property Usuario As String
    Public Property Resultado As String
    Public Property Detalle As String
End Class
End Namespace

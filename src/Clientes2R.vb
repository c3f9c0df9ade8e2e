' Holds an address record as settable properties: an integer key and every other field as text.
Namespace Model
Public Class Clientes2R

    Public Property ID As Integer
    Public Property TipoVia As String
    Public Property Direccion As String
    Public Property DireccionL1 As String
    Public Property Poblacion As String
    Public Property CP As String
    Public Property Provincia As String

End Class
End Namespace

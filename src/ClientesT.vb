' Has the same address fields as Clientes2R, plus Empresa and CIF text, all as settable properties
' with an integer key.
Namespace Model
Public Class ClientesT

    Public Property ID As Integer
    Public Property TipoVia As String
    Public Property Direccion As String
    Public Property DireccionL1 As String
    Public Property Poblacion As String
    Public Property CP As String
    Public Property Provincia As String
    Public Property Empresa As String
    Public Property CIF As String

End Class
End Namespace

Namespace DTO
Public Class DTOPromocion
    ''' <summary>
    ''' With no As clause this field is typed Object, so it accepts any value.
    ''' </summary>
    Public Cliente
    Public Codigo As String
    Public ID As Long
    Public Linea As Integer
    Public Articulo As String
    Public Descripcion As String
    Public Tipo As String
    Public Cantidad As Single
    Public CantidadRegalo As Single
    Public Precio As Double
    Public Descuento As String
    Public TipoIva As String
    Public TipoUni As String
    ''' <summary>
    ''' The single As clause gives all three of these fields the Single type.
    ''' </summary>
    Public IPV, IBA, PIVA As Single
End Class
End Namespace

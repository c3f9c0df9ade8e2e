' Holds one article's data as public fields with no behaviour or checks. Unset strings stay
' Nothing and numbers stay zero. Coste and Venta are Double, while the other fractional fields are
' Single.
Namespace DTO
Public Class DTOArticulo
    Public ID As Int64
    Public Codigo As String
    Public Descripcion As String
    Public Coste As Double
    Public Venta As Double
    Public TipoIVA As String
    Public COpeV As Single
    Public COpeL As Single
    Public CSupV As Single
    Public CSupL As Single
    Public Porcien As Boolean
    Public Orden As String
    Public Argumentario As String
    Public Minutos As Long
    Public TipoCargo As String
    Public VentaMinima As Single
    Public Descuento As String
    Public Promo As String
    Public TipoUni As String
    Public UniCaja As Integer
    Public IPV As Single
    Public IBA As Single
    Public stock As Single
End Class
End Namespace

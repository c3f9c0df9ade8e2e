' Holds the same properties as Articulos plus Fecha and Usuario, as a separate type with no
' conversion between the two, so copying values across must be done field by field.
Namespace Model
Public Class Articulos_H
    Public Property ID() As Integer
    Public Property Codigo As String
    Public Property Descripcion As String
    Public Property Coste As Double?
    Public Property Venta As Double?
    Public Property TipoIVA As String
    Public Property COpeV As Single?
    Public Property COpeL As Single?
    Public Property CSupV As Single?
    Public Property CSupL As Single?
    Public Property Porcien As Boolean?
    Public Property Orden As String
    Public Property Argumentario As String
    Public Property Minutos As Integer?
    Public Property TipoCargo As String
    Public Property VentaMinima As Integer?
    Public Property Descuento As String
    Public Property Promo As String
    Public Property TipoUni As String
    Public Property UniCaja As Short?
    Public Property IPV As Single?
    Public Property IBA As Single?
    Public Property stock As Single?
    ''' <summary>
    ''' Fecha is nullable, so a record may carry no date; callers must check HasValue before reading
    ''' it.
    ''' </summary>
    Public Property Fecha As DateTime?
    Public Property Usuario As String
    Public Property DtoMax As String
End Class
End Namespace

' Holds one article record as plain auto-implemented properties with no logic, so values are
' stored as given and nothing here validates or links them.
Namespace Model
Public Class Articulos
    ''' <summary>
    ''' ID is the only non-nullable number, so a new instance starts at 0 rather than Nothing.
    ''' </summary>
    Public Property ID() As Integer
    Public Property Codigo As String
    Public Property Descripcion As String
    ''' <summary>
    ''' Nothing stays distinct from 0 in these nullable prices, so callers must check HasValue
    ''' before doing arithmetic.
    ''' </summary>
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
    Public Property DtoMax As String
End Class
End Namespace

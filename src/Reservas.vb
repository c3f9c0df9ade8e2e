' Holds one record as a flat set of mutable auto-implemented properties; the class never computes
' or checks any value, so each property keeps only what callers assign.
Namespace Model
Public Class Reservas

    ''' <summary>
    ''' IdLista and Id are non-nullable, so an unset one reads as 0 rather than Nothing.
    ''' </summary>
    Public Property IdLista As Integer
    Public Property Id As Integer
    Public Property Accion As String
    Public Property Articulo As String
    Public Property Recurso As String
    Public Property Colaborador As String
    ''' <summary>
    ''' Nullable numeric properties start as Nothing, which keeps an absent value distinct from
    ''' zero; reading .Value while one is Nothing throws InvalidOperationException.
    ''' </summary>
    Public Property Precio As Double?
    Public Property PedidoSr As String
    Public Property PedidoNr As Integer?
    Public Property ContactoID As Integer?
    Public Property ContactoTipo As String
    Public Property Campana As String
    Public Property Lista As String
    Public Property Coste As Double?
    Public Property Venta As Double?
    Public Property pDto As Double?
    Public Property PrecioNeto As Double?
    Public Property CantidadV As Double?
    Public Property CantidadB As Double?
    Public Property Bruto As Double?
    Public Property IDto As Double?
    Public Property Base As Double?
    Public Property pIva As Double?
    Public Property pReq As Double?
    Public Property IIva As Double?
    Public Property IReq As Double?
    Public Property tIva As String
    Public Property VentaMinima As Integer?
    Public Property Descuento As String
    Public Property Total As Double?
    Public Property Nota As String
    Public Property Fecha As DateTime?
    Public Property Promo As String
    Public Property FechaEnvio As DateTime?
    Public Property Orden As String
    Public Property Modulo As String
    Public Property Lote As String  '   Inventario Almacen
    ''' <summary>
    ''' IPV, IBA and Stock are Single?, so they keep less precision than the Double? amounts.
    ''' </summary>
    Public Property IPV As Single?
    Public Property IBA As Single?
    Public Property TipoUni As String
    ''' <summary>
    ''' Int16? holds only -32768 to 32767, so narrowing a larger Integer such as 40000 into it
    ''' overflows.
    ''' </summary>
    Public Property UniCaja As Int16?
    Public Property Stock As Single?
    Public Property TipoLinea As String

End Class
End Namespace

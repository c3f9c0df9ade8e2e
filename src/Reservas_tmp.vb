' Holds one record as a flat set of auto-implemented properties with no behaviour of its own.
' Nothing here computes, validates or links the amount, tax and quantity fields, so keeping them
' consistent is up to the code that fills them.
Namespace Model
Public Class Reservas_tmp
    ''' <summary>
    ''' Id and IdLista are non-nullable, so an unset record reads them as 0 rather than Nothing.
    ''' </summary>
    Public Property Id As Integer
    Public Property IdLista As Integer
    ''' <summary>
    ''' Nullable Date and numeric fields may be Nothing, so check HasValue before arithmetic or
    ''' formatting.
    ''' </summary>
    Public Property FechaPedido As Date?
    Public Property FechaEnvio As Date?
    Public Property Accion As String
    Public Property Articulo As String
    Public Property Descripcion As String
    Public Property Colaborador As String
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
    Public Property Promo As String
    Public Property Orden As String
    Public Property Modulo As String
    Public Property Lote As String
    ''' <summary>
    ''' IPV, IBA and Stock are Single rather than Double, so values copied from the Double fields
    ''' lose precision.
    ''' </summary>
    Public Property IPV As Single?
    Public Property IBA As Single?
    Public Property TipoUni As String
    ''' <summary>
    ''' Short limits UniCaja to -32768 through 32767, and larger counts overflow on conversion.
    ''' </summary>
    Public Property UniCaja As Short?
    Public Property PedidoSr As String
    Public Property PedidoNr As Integer?
    Public Property Recurso As String
    Public Property Stock As Single?
    Public Property TipoLinea As String
End Class
End Namespace

' Flat record of String and mostly nullable numeric fields with no logic or validation; no
' property is derived from another, so every value, Total included, holds exactly what was
' assigned.
Namespace Model
Public Class tmpPedido
    ''' <summary>
    ''' Only IdLista and Id are non-nullable numbers, so they read as 0 when unset.
    ''' </summary>
    Public Property IdLista As Integer
    Public Property Id As Integer
    Public Property Accion As String
    Public Property Articulo As String
    Public Property Recurso As String
    Public Property Colaborador As String
    ''' <summary>
    ''' Nullable Doubles keep an unset amount as Nothing instead of 0.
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
End Class
End Namespace

' Holds one line of order history as a data contract, and HistoricoPedidosResponseBGR carries an
' array of these. No DataMember sets a Name, so the wire names equal the property names, case
' included (fViaje, IPV, IBA).
Namespace WS.DTO
''' <summary>
''' Unlike DTO_GALVOVEL_Historico_Lineas, this type has no ruta or IIVA but adds promo and desOrden.
''' </summary>
<Runtime.Serialization.DataContract()>
Public Class Historico
    ''' <summary>
    ''' fecha and fViaje are plain strings, so the serializer accepts any text and does no date
    ''' parsing or validation.
    ''' </summary>
    <Runtime.Serialization.DataMember()>
    Public Property fecha As String
    <Runtime.Serialization.DataMember()>
    Public Property fViaje As String
    <Runtime.Serialization.DataMember()>
    Public Property pedidoSr As String
    ''' <summary>
    ''' Integer member, so if it is absent from the payload it stays 0 after deserialization.
    ''' </summary>
    <Runtime.Serialization.DataMember()>
    Public Property pedidoNr As Integer
    <Runtime.Serialization.DataMember()>
    Public Property refPedido As String
    <Runtime.Serialization.DataMember()>
    Public Property campana As String
    <Runtime.Serialization.DataMember()>
    Public Property lista As String
    <Runtime.Serialization.DataMember()>
    Public Property colaborador As String
    <Runtime.Serialization.DataMember()>
    Public Property articulos As String
    <Runtime.Serialization.DataMember()>
    Public Property descripcion As String
    ''' <summary>
    ''' Both quantities are Integer, so fractional quantities cannot be represented here.
    ''' </summary>
    <Runtime.Serialization.DataMember()>
    Public Property cantidadV As Integer
    <Runtime.Serialization.DataMember()>
    Public Property cantidadB As Integer
    <Runtime.Serialization.DataMember()>
    Public Property unidad As String
    ''' <summary>
    ''' Amounts from venta through IBA are Double, so sums of them can show binary floating-point
    ''' rounding differences.
    ''' </summary>
    <Runtime.Serialization.DataMember()>
    Public Property venta As Double
    <Runtime.Serialization.DataMember()>
    Public Property bruto As Double
    <Runtime.Serialization.DataMember()>
    Public Property pDto As Double
    <Runtime.Serialization.DataMember()>
    Public Property iDto As Double
    <Runtime.Serialization.DataMember()>
    Public Property base As Double
    <Runtime.Serialization.DataMember()>
    Public Property tIva As String
    <Runtime.Serialization.DataMember()>
    Public Property IPV As Double
    <Runtime.Serialization.DataMember()>
    Public Property IBA As Double
    <Runtime.Serialization.DataMember()>
    Public Property promo As String
    <Runtime.Serialization.DataMember()>
    Public Property desOrden As String
End Class
End Namespace

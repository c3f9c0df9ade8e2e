Namespace WS.DTO
''' <summary>
''' Serialized member names are the property names exactly as written, case included, so renaming a
''' property changes the wire contract.
''' </summary>
<Runtime.Serialization.DataContract()>
Public Class DTO_GALVOVEL_Historico_Lineas
    ''' <summary>
    ''' fecha is carried as plain text, so no date format is parsed or checked here; whatever string
    ''' the producer sets goes over the wire unchanged.
    ''' </summary>
    <Runtime.Serialization.DataMember()>
    Public Property fecha As String
    <Runtime.Serialization.DataMember()>
    Public Property fViaje As String
    <Runtime.Serialization.DataMember()>
    Public Property pedidoSr As String
    ''' <summary>
    ''' No IsRequired is set, so a message without pedidoNr deserializes to 0 instead of failing,
    ''' and 0 cannot be told apart from a missing value.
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
    Public Property ruta As String
    <Runtime.Serialization.DataMember()>
    Public Property articulos As String
    <Runtime.Serialization.DataMember()>
    Public Property descripcion As String
    ''' <summary>
    ''' Quantities and amounts are Double, so decimal values may not round-trip exactly; any
    ''' rounding happens wherever they are formatted.
    ''' </summary>
    <Runtime.Serialization.DataMember()>
    Public Property cantidadV As Double
    <Runtime.Serialization.DataMember()>
    Public Property cantidadB As Double
    <Runtime.Serialization.DataMember()>
    Public Property unidad As String
    <Runtime.Serialization.DataMember()>
    Public Property venta As Double
    <Runtime.Serialization.DataMember()>
    Public Property bruto As Double
    <Runtime.Serialization.DataMember()>
    Public Property pDto As Double
    <Runtime.Serialization.DataMember()>
    Public Property iDto As Double
    ''' <summary>
    ''' tIva is a String, unlike the Double amount fields around it.
    ''' </summary>
    <Runtime.Serialization.DataMember()>
    Public Property tIva As String
    ''' <summary>
    ''' No Order is set, so the serializer writes members in ordinal alphabetical order; IBA, IIVA
    ''' and IPV therefore come before every lowercase name, such as base and bruto.
    ''' </summary>
    <Runtime.Serialization.DataMember()>
    Public Property IPV As Double
    <Runtime.Serialization.DataMember()>
    Public Property IBA As Double
    ''' <summary>
    ''' IIVA and ruta appear only in this line type; Historico has promo and desOrden instead.
    ''' </summary>
    <Runtime.Serialization.DataMember()>
    Public Property IIVA As Double
    ''' <summary>
    ''' EmitDefaultValue keeps its default, so String members left as Nothing are still written, as
    ''' nil elements.
    ''' </summary>
    <Runtime.Serialization.DataMember()>
    Public Property base As Double
End Class
End Namespace

' Data contracts for a customer lookup: one request shape carrying credentials plus a code and
' CIF, and one flat customer record as the response. The DataContract and DataMember attributes
' mark the properties that DataContractJsonSerializer reads and writes. No Name is given on any
' member, so each JSON key is the property name exactly as written, including its casing.
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Json
Imports System.Web.Script.Serialization
Imports System.Net.Http

''' <summary>
''' Four string members, serialized under their exact names; nothing here checks that any of them is
''' filled in.
''' </summary>
<DataContract> Public Class HistoricoPedidosRequestBGR
    <DataMember> Public Property Usuario As String
    <DataMember> Public Property Token As String
    <DataMember> Public Property Codigo As String
    <DataMember> Public Property CIF As String
End Class

''' <summary>
''' Customer record. JSON keys must match these mixed-case names (codResultado, CIF, Portes), and
''' renaming a property changes its key. Members are not marked IsRequired, so keys absent from the
''' payload leave the type's default value.
''' </summary>
<DataContract> Public Class ClienteResponseBGR
    ''' <summary>
    ''' Integer, so a payload without this key deserializes as 0 rather than failing.
    ''' </summary>
    <DataMember> Public Property codResultado As Integer
    <DataMember> Public Property ID As Integer
    <DataMember> Public Property tipoID As String
    <DataMember> Public Property codigo As String
    <DataMember> Public Property CIF As String
    <DataMember> Public Property nombre As String
    <DataMember> Public Property contactoAlias As String
    <DataMember> Public Property contactoCargo As String
    <DataMember> Public Property contacto As String
    <DataMember> Public Property contactoExt As String
    <DataMember> Public Property tratamiento As String
    <DataMember> Public Property nombrePropio As String
    <DataMember> Public Property telefono1 As String
    <DataMember> Public Property telefono2 As String
    <DataMember> Public Property movil As String
    <DataMember> Public Property fax As String
    <DataMember> Public Property email As String
    <DataMember> Public Property tipoVia As String
    <DataMember> Public Property direccion As String
    <DataMember> Public Property direccionL1 As String
    <DataMember> Public Property poblacion As String
    <DataMember> Public Property CP As String
    <DataMember> Public Property provincia As String
    <DataMember> Public Property pais As String
    <DataMember> Public Property LOPD As String
    <DataMember> Public Property correspondencia As String
    <DataMember> Public Property SMS As String
    <DataMember> Public Property emails As String
    <DataMember> Public Property aceptaFax As String
    <DataMember> Public Property robinson As String
    <DataMember> Public Property eNIF As String
    <DataMember> Public Property bloqueo As String
    <DataMember> Public Property actividad As String
    <DataMember> Public Property origen As String
    <DataMember> Public Property tipoClte As String
    <DataMember> Public Property zona As String
    <DataMember> Public Property oficina As String
    <DataMember> Public Property colaborador As String
    <DataMember> Public Property orden As String
    <DataMember> Public Property tipoRE As String
    <DataMember> Public Property bloqueoM As String
    <DataMember> Public Property bloqueoF As String
    <DataMember> Public Property bloqueoU As String
    ''' <summary>
    ''' pDto1 and pDto2 are among the few numeric members, so the payload must carry whole numbers
    ''' here, not text.
    ''' </summary>
    <DataMember> Public Property pDto1 As Integer
    <DataMember> Public Property pDto2 As Integer
    <DataMember> Public Property FP As String
    <DataMember> Public Property tarjeta As String
    <DataMember> Public Property validez As String
    <DataMember> Public Property IBAN1 As String
    <DataMember> Public Property IBAN2 As String
    <DataMember> Public Property IBAN3 As String
    <DataMember> Public Property IBAN4 As String
    <DataMember> Public Property IBAN5 As String
    <DataMember> Public Property IBAN6 As String
    <DataMember> Public Property CCC As String
    ''' <summary>
    ''' Date-like fields (desde, hasta, alta, nacimiento) are plain strings, so deserialization
    ''' passes any date format through as text without parsing it.
    ''' </summary>
    <DataMember> Public Property desde As String
    <DataMember> Public Property hasta As String
    <DataMember> Public Property desde2 As String
    <DataMember> Public Property hasta2 As String
    <DataMember> Public Property alta As String
    <DataMember> Public Property nacimiento As String
    <DataMember> Public Property nota As String
    ''' <summary>
    ''' Double, the only floating-point member, so fractional values such as 12.5 are kept.
    ''' </summary>
    <DataMember> Public Property Portes As Double
End Class

' Data contract for one element of EstadosFacturas.cartera, with amounts as Double and the other
' fields as strings.
Imports System.Runtime.Serialization
Namespace WS.DTO
<DataContract()> _
Public Class HistoricoFras

    <DataMember> _
    Public Property fact As String
    ''' <summary>
    ''' The wire names f-fact and f-venc contain hyphens, which VB identifiers cannot, so Name maps
    ''' them onto fFact and fVenc.
    ''' </summary>
    <DataMember(Name:="f-fact")> _
    Public Property fFact As String
    <DataMember(Name:="f-venc")> _
    Public Property fVenc As String
    <DataMember> _
    Public Property imp As Double
    <DataMember> _
    Public Property gastos As Double
    <DataMember> _
        Public Property cob As Double
    <DataMember> _
    Public Property deuda As Double
    <DataMember> _
    Public Property fpg As String

End Class
End Namespace

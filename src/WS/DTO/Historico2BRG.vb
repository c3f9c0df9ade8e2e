' Data contract for one row of a service reply. Every property is a DataMember serialized under
' its own property name, with four Double quantities and a Single for pDto.
Imports System.Runtime.Serialization
Namespace WS.DTO
<DataContract()>
Public Class Historico2BRG
    <DataMember> _
    Public Property articulos As String
    <DataMember> _
    Public Property descripcion As String
    <DataMember> _
    Public Property cantiCV As Double
    <DataMember> _
    Public Property cantiCB As Double
    <DataMember> _
    Public Property cantiBV As Double
    <DataMember> _
     Public Property cantiBB As Double
    <DataMember> _
    Public Property pDto As Single
    <DataMember> _
    Public Property promo As String
    <DataMember> _
     Public Property desOrden As String

End Class

End Namespace

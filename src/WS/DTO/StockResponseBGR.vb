' Data contract for a reply with a result code and three string fields, each serialized under its
' property name.
Imports System.Runtime.Serialization
Namespace WS.DTO
<DataContract()> _
Public Class StockResponseBGR
    <DataMember> _
    Public Property codResultado As Integer
    <DataMember> _
    Public Property cjStock As String
    <DataMember> _
    Public Property uniStock As String
    <DataMember> _
    Public Property fechaPedido As String

End Class
End Namespace

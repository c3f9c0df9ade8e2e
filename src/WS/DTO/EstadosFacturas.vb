' Data contract for a service reply: a result code plus an array of HistoricoFras rows.
Imports System.Runtime.Serialization
Namespace WS.DTO
<DataContract()>
Public Class EstadosFacturas
    <DataMember> _
    Public Property codResultado As Integer
    <DataMember> _
    Public Property cartera As HistoricoFras()

End Class

End Namespace

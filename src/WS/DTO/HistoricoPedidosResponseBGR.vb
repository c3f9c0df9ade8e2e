' Pairs a result code with the historico array of Historico order-history lines.
Namespace WS.DTO
<Runtime.Serialization.DataContract()>
Public Class HistoricoPedidosResponseBGR

    <Runtime.Serialization.DataMember()>
    Public Property codResultado As Integer
    <Runtime.Serialization.DataMember()>
    Public Property historico() As Historico()

End Class
End Namespace

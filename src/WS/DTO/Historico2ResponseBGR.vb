' Pairs a result code with historicoAcum, an array of Historico2BRG items.
Namespace WS.DTO
<Runtime.Serialization.DataContract()>
Public Class Historico2ResponseBGR

    <Runtime.Serialization.DataMember()>
    Public Property codResultado As Integer
    <Runtime.Serialization.DataMember()>
    Public Property historicoAcum() As Historico2BRG()

End Class
End Namespace

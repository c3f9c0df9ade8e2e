' Payload of the GALVOVEL envelope, with Response's result code and order reference plus a
' textoResultado string.
Namespace WS.DTO
<Runtime.Serialization.DataContract()>
Public Class ResponseGALVOVEL
    <Runtime.Serialization.DataMember()>
    Public Property codResultado As Integer
    <Runtime.Serialization.DataMember()>
    Public Property textoResultado As String
    <Runtime.Serialization.DataMember()>
    Public Property refPedido As String
End Class
End Namespace

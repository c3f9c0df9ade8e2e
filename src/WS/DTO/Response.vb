' Result code and order reference, without the textoResultado that ResponseGALVOVEL adds.
Namespace WS.DTO
<Runtime.Serialization.DataContract()>
Public Class Response
    <Runtime.Serialization.DataMember()>
    Public Property codResultado As Integer
    <Runtime.Serialization.DataMember()>
    Public Property refPedido As String
End Class
End Namespace

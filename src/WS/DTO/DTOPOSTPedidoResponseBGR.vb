' Serializable envelope whose only member nests a Response result.
Namespace WS.DTO
<Runtime.Serialization.DataContract()>
Public Class DTOPOSTPedidoResponseBGR

    <Runtime.Serialization.DataMember()>
    Public Property response As Response

End Class
End Namespace

' Serializable envelope nesting a ResponseGALVOVEL, which adds textoResultado to Response's
' fields.
Namespace WS.DTO
<Runtime.Serialization.DataContract()>
Public Class DTOPOSTPedidoResponseGALVOVEL

    <Runtime.Serialization.DataMember()>
    Public Property response As ResponseGALVOVEL

End Class
End Namespace

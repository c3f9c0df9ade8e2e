' Serializable data shapes for a history reply: a wrapper exposes one result object, which carries
' a numeric result code, its text and an array of history lines.
Imports System
Imports System.Runtime.Serialization

Namespace WS.DTO
    Public Class DTO_GALVOVEL_Historico_response

        <DataMember()>
        Public Property response As DTO_GALVOVEL_Historico

    End Class

    <DataContract()>
    Public Class DTO_GALVOVEL_Historico

        <DataMember()>
        Public Property codResultado As Integer
        <DataMember()>
        Public Property textoResultado As String
        <DataMember()>
        Public Property historico As DTO_GALVOVEL_Historico_Lineas()

    End Class

End Namespace

' Plain record pairing a text Numero with a Byte array, with no logic.
Namespace Model
Partial Public Class FotosA
    Public Property ID As Integer
    Public Property Numero As String
    Public Property Foto As Byte()
End Class
End Namespace

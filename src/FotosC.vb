' Plain record of an Integer ID and a Byte array, with no logic.
Namespace Model
Partial Public Class FotosC
    Public Property ID As Integer
    Public Property FOTO As Byte()
End Class
End Namespace

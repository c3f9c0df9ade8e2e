' Plain record with no logic; Orden is a String, so any comparison of it is textual and puts "10"
' before "9".
Namespace Model
Public Class TiposGD
    Public Property ID As Integer
    Public Property Codigo As String
    Public Property Descripcion As String
    Public Property Ruta As String
    Public Property Subcarpeta As String
    Public Property Orden As String
End Class
End Namespace

' Plain record; Color is a nullable Integer, so Nothing means unset and stays distinct from 0.
Namespace Model
Public Class TiposEC
    Public Property Id As Integer
    Public Property Codigo As String
    Public Property Descripcion As String
    Public Property Orden As String
    Public Property Color As Nullable(Of Integer)
End Class
End Namespace

' Same shape as TiposT, but its key property is named Id.
Namespace Model
Public Class TiposTarjetas
    Public Property Id As Integer
    Public Property Codigo As String
    Public Property Descripcion As String
    Public Property Orden As String
End Class
End Namespace

' Plain record; Coche and Moto are nullable, so each can hold True, False or Nothing.
Namespace Model
Public Class TiposCarne
    Public Property Id As Integer
    Public Property Codigo As String
    Public Property Descripcion As String
    Public Property Orden As String
    Public Property Coche As Nullable(Of Boolean)
    Public Property Moto As Nullable(Of Boolean)
End Class
End Namespace

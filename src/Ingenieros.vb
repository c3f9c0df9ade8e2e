' Holds one record of plain auto-properties with no logic or checks.
Namespace Model
Public Class Ingenieros
    Public Property Id As Integer
    Public Property Codigo As String
    Public Property Descripcion As String
    Public Property Orden As String
End Class
End Namespace

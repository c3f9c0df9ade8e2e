' Holds one record as plain auto-properties, with no logic or validation of any field.
Namespace Model
Public Class ListasT
    Public Property Id As Integer
    Public Property Codigo As String
    Public Property Orden As String
    Public Property Descripcion As String
    Public Property Nota As String

End Class
End Namespace

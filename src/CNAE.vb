' Holds one record's ID, code, description and order as plain auto-properties.
Namespace Model
Public Class CNAE
    Public Property ID As Integer
    Public Property Codigo As String
    Public Property Descripcion As String
    Public Property Orden As String
End Class
End Namespace

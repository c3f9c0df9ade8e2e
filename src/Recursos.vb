' Plain data record with an integer Id, code, description and text order.
Imports System

Namespace Model
Public Class Recursos
    Public Property Id As Integer
    Public Property Codigo As String
    Public Property Descripcion As String
    Public Property Orden As String

End Class
End Namespace

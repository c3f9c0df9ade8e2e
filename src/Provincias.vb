' Plain data record holding an integer ID, a code and description.
Imports System

Namespace Model
Public Class Provincias
    Public Property ID As Integer
    Public Property CODIGO As String
    Public Property DESCRIPCION As String

End Class
End Namespace

' Plain data record holding an ID, code, description, order and optional color.
Imports System

Namespace Model
Public Class Prioridades
    Public Property ID As Integer
    Public Property Codigo As String
    Public Property Descripcion As String
    Public Property Orden As String
    ''' <summary>
    ''' Nullable, so an absent color stays Nothing rather than zero.
    ''' </summary>
    Public Property Color As Nullable(Of Integer)

End Class
End Namespace

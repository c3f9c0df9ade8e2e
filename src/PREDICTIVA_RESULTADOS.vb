' Plain data record with a Long list ID and two text fields.
Imports System

Namespace Model
Public Class PREDICTIVA_RESULTADOS
    Public Property ID_LISTA As Long
    Public Property LLAMADAS As String
    Public Property RESULTADOS As String

End Class
End Namespace

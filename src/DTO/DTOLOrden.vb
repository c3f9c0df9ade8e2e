' DTOBGROrdenLista types Dia as Integer and Orden as Int64, whereas DTORLCOrdenAccion types Dia as
' Date and Orden as String, so copying between them needs conversion.
Namespace DTO
Public Class DTOBGROrdenLista
    Public ID As Int64
    Public Dia As Integer
    Public Orden As Int64
End Class

Public Class DTORLCOrdenAccion
    Public ID As Int64
    Public Dia As Date
    Public Orden As String
    Public Prioridad As String
    Public Categoria As String
    Public CP As String
    Public Campana As String
    Public Lista As String
    Public Operador As String
    Public Supervisor As String
    Public Extension As String
End Class
End Namespace

' DTORutasExcepciones holds ClienteID, Ruta and Alternativa for one Dia. DTORutasExcepcionesList
' repeats those fields and adds Codigo, Nombre and ClienteAlias, and neither class derives from
' the other.
Namespace DTO
Public Class DTORutasExcepciones
    Public ID As Int64
    Public Dia As String
    Public ClienteID As Int64
    Public Ruta As String
    Public Alternativa As String
End Class

Public Class DTORutasExcepcionesList
    Public ID As Int64
    Public ClienteID As Int64
    Public Dia As String
    Public Codigo As String
    Public Nombre As String
    Public ClienteAlias As String
    Public Ruta As String
    Public Alternativa As String
End Class
End Namespace

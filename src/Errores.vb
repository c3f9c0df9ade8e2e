' Plain record of eight properties with no logic of its own; Fecha is nullable and every err field
' is text.
Namespace Model
Partial Public Class Errores
    Public Property ID As Integer
    Public Property Fecha As Date?
    Public Property errNumber As String
    Public Property errSeverity As String
    Public Property errState As String
    Public Property errProcedure As String
    Public Property errLine As String
    Public Property errMessage As String
End Class
End Namespace

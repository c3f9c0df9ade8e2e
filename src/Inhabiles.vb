' Pairs an optional date with a CP string, with no validation.
Namespace Model
Public Class Inhabiles
    Public Property ID As Integer
    Public Property Fecha As Date?
    Public Property CP As String
End Class
End Namespace

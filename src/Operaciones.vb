' Logic-free property bag, where the nullable Numero can hold Nothing as well as zero.
Namespace Model
Public Class Operaciones
    Public Property Id As Integer
    Public Property Codigo As String
    Public Property Descripcion As String
    Public Property Serie As String
    Public Property Numero As Integer?

End Class
End Namespace

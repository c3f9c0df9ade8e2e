' Logic-free property bag with an Id plus three text fields.
Namespace Model
Public Class Origenes
    Public Property Id As Integer
    Public Property Codigo As String
    Public Property Descripcion As String
    Public Property Orden As String

End Class
End Namespace

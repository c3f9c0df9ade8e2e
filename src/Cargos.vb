' A code-and-description record with an Integer Id and a String Orden.
Namespace Model
Public Class Cargos
    Property Id As Integer
    Property Codigo As String
    Property Descripcion As String
    Property Orden As String
End Class
End Namespace

' Plain data holder: an integer Id plus three unvalidated string properties.
Namespace Model
Public Class Dptos
   Public Property Id As Integer
   Public Property Codigo As String
   Public Property Descripcion As String
   Public Property Orden As String
End Class
End Namespace

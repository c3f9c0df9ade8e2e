' A code-and-description record. Color is an optional Integer and holds Nothing when unset.
Namespace Model
Public Class Categorias
    Property ID As Integer
    Property Codigo As String
    Property Descripcion As String
    Property Orden As String
    Property Color As Integer?
End Class
End Namespace

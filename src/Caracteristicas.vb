' A code-and-description record. Orden is a String, so comparisons on it are textual.
Namespace Model
Public Class Caracteristicas
    Property CARACTERISTICA_ID As Integer
    Property Codigo As String
    Property Descripcion As String
    Property Orden As String
End Class
End Namespace

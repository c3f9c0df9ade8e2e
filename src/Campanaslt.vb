' A data record linking a ListaT to a Campana. Ronda is nullable and Filtro is a plain string.
Namespace Model
Public Class CampanasLT
    Property Id As Integer
    Property Campana As String
    Property ListaT As String
    Property Nota As String
    Property Ronda As Integer?
    Property Filtro As String
End Class
End Namespace

' A data record pairing a Campana with an AccionT string.
Namespace Model
Public Class CampanasAC
    Property Id As Integer
    Property Campana As String
    Property AccionT As String
End Class
End Namespace

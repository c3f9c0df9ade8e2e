' A data record for a ResultadoT in a Campana. COpe is a Single and CSup is an Integer.
Namespace Model
Public Class CampanasRE
    Property Id As Integer
    Property Campana As String
    Property ResultadoT As String
    Property COpe As Single?
    Property CSup As Integer?

End Class
End Namespace

' A data record pairing a Campana with a Cuestionario string.
Namespace Model
Public Class CampanasCu
    Property Id As Integer
    Property Campana As String
    Property Cuestionario As String
End Class
End Namespace

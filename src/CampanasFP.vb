' A plain data record pairing a Campana string with an FP string.
Namespace Model
Public Class CampanasFP
    Property Id As Integer
    Property Campana As String
    Property FP As String
End Class
End Namespace

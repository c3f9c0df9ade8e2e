' A data record pairing a Campana with an Operador. TDA is nullable.
Namespace Model
Public Class CampanasOpe
    Property Id As Integer
    Property Campana As String
    Property Operador As String
    Property TDA As Integer?
End Class
End Namespace

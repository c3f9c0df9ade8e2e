' A data record of one AccionT entry for a Campana. Fecha, Numero, IDCampana and IDCliente are
' nullable.
Namespace Model
Public Class CampanasHI
    Property Id As Integer
    Property Campana As String
    Property AccionT As String
    Property Fecha As Date?
    Property Op As String
    Property Serie As String
    Property Numero As Integer?
    Property IDCampana As Integer?
    Property IDCliente As Integer?
End Class
End Namespace

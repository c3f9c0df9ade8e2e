' Mutable record of String, Long and Boolean auto-properties with no validation or logic, so
' values are kept exactly as assigned.
Namespace Model
Public Class ContactosSS
    Public Property ContactoSSId As Long

    Public Property ContactoTipo As String

    ''' <summary>
    ''' Nullable, so it can be Nothing, while ContactoSSId is never Nothing and reads 0 when unset.
    ''' </summary>
    Public Property ContactoId As Long?

    Public Property RepLegal As String

    Public Property NifRL As String

    Public Property CtaCotizacionSS As String

    Public Property Gestoria As String

    Public Property TitularCta As String

    Public Property CampoLibre As String

    Public Property RLNif As String

    Public Property RLTel As String

    Public Property RLEmail As String

    Public Property RLCargo As String

    Public Property txtmailRL As String

    Public Property IBAN As String

    Public Property BancoContacto As String

    Public Property BancoTel As String

    Public Property BancoEmail As String

    Public Property GestoriaContacto As String

    Public Property GestoriaTel As String

    Public Property GestoriaEmail As String

    ''' <summary>
    ''' Three-state flag: True, False, or Nothing if never set. Callers must handle Nothing before
    ''' treating it as a Boolean.
    ''' </summary>
    Public Property RLT As Boolean?

    Public Property RLTNombre As String

    Public Property RLTTel As String

    Public Property RLTEmail As String

    Public Property Notas As String

End Class
End Namespace

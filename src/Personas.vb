' Holds a person linked to a contact through ContactoID and ContactoTipo, with names, phone
' numbers, identity data and yes/no flags as auto-properties. Deletion is recorded in fields on
' the object itself, and this class enforces no link between them.
Namespace Model
Public Class Personas

    Public Property ID As Integer

    Public Property ContactoID As Integer

    Public Property ContactoTipo As String

    Public Property Cargo As String

    Public Property Nombre As String

    Public Property Tratamiento As String

    Public Property NombreP As String

    Public Property Email As String

    Public Property D1 As String

    Public Property D2 As String

    Public Property D3 As String

    Public Property D4 As String

    Public Property D5 As String

    Public Property Telefono1 As String

    Public Property Extension As String

    Public Property Telefono2 As String

    Public Property Movil As String

    Public Property Fax As String

    Public Property NIF As String

    Public Property Nacimiento As Date?

    ''' <summary>
    ''' Robinson, Emails, SMSs, Faxes and LOPD are nullable, so Nothing stays distinct from an
    ''' explicit False.
    ''' </summary>
    Public Property Robinson As Boolean?

    Public Property Emails As Boolean?

    Public Property SMSs As Boolean?

    Public Property Faxes As Boolean?

    Public Property LOPD As Boolean?

    Public Property AfiliacionSS As String

    Public Property GrupoCotizacion As String

    Public Property CampoLibre As String

    Public Property SEXO As String
    Public Property DISCAPACIDAD As String

    ''' <summary>
    ''' DELETED is Boolean?, so an If test on it treats Nothing as not deleted. DELETED_DATE and
    ''' DELETED_USER are not checked against it here.
    ''' </summary>
    Public Property DELETED As Boolean?
    Public Property DELETED_DATE As Date?
    Public Property DELETED_USER As String

End Class
End Namespace

' Holds one record as mutable auto-properties with no logic or validation, so any value is
' accepted, including Nothing for strings, arrays and nullable types, and any checks must happen
' wherever the object is filled or read.
Namespace Model
Public Class Colaboradores
    Public Property ID As Integer
    Public Property Codigo As String
    Public Property PWD As String
    Public Property PIN As String
    Public Property Oficina As String
    Public Property Inspector As String
    Public Property Perfil As String
    Public Property CIF As String
    Public Property Tratamiento As String
    Public Property Nombre As String
    Public Property TipoVia As String
    Public Property DireccionL1 As String
    Public Property DireccionL2 As String
    Public Property Poblacion As String
    Public Property Provincia As String
    Public Property CP As String
    Public Property Telefono1 As String
    Public Property Telefono2 As String
    Public Property Movil As String
    Public Property Fax As String
    Public Property Extension As String
    Public Property Email As String
    ''' <summary>
    ''' Nullable, so Nothing separates an unset value from zero.
    ''' </summary>
    Public Property IRPF As Single?
    Public Property FP As String
    ''' <summary>
    ''' Nullable Boolean, so it has three states: True, False and Nothing.
    ''' </summary>
    Public Property M As Boolean?
    ''' <summary>
    ''' There are six separate IBAN slots rather than a collection, so callers address each one by
    ''' name and a seventh would need a new property.
    ''' </summary>
    Public Property IBAN1 As String
    Public Property IBAN2 As String
    Public Property IBAN3 As String
    Public Property IBAN4 As String
    Public Property IBAN5 As String
    Public Property IBAN6 As String
    Public Property CtaLq As String
    Public Property CtaConta As String
    Public Property CtaContra As String
    Public Property CtaPago As String
    Public Property CtaExtornos As String
    ''' <summary>
    ''' No rule ties Baja to Alta here, so either may be Nothing and their order is not checked.
    ''' </summary>
    Public Property Alta As DateTime?
    Public Property Baja As DateTime?
    Public Property Nota As String
    Public Property EmailD As String
    Public Property EmailCta As String
    Public Property EmailPwd As String
    Public Property EmailServidor As String
    ''' <summary>
    ''' Kept as a String, so no numeric or range check applies to it in this class.
    ''' </summary>
    Public Property EmailPuerto As String
    Public Property EmailSSL As Boolean?
    Public Property EmailCalendario As String
    Public Property AgendaExterna As Boolean?
    Public Property Color As String
    Public Property Zona As String
    ''' <summary>
    ''' This is an array reference, so Nothing and an empty array are both possible and distinct.
    ''' </summary>
    Public Property Foto As Byte()
    Public Property Activo As Boolean?
    Public Property ACampana As String
    Public Property ALista As String
    ''' <summary>
    ''' Nullable Integer, so Nothing marks no value rather than zero.
    ''' </summary>
    Public Property AContactoID As Integer?
    Public Property AContactoTipo As String
    Public Property ANumero As String
    Public Property Estado As String
    Public Property ANombre As String
    Public Property Desde As DateTime?
    Public Property BloqueoU As String
    Public Property Dispositivo As String
    Public Property ip As String
    Public Property Recordar As Boolean?
    Public Property AccionDefault As String
    Public Property FindAllContacts As Boolean?
    Public Property ResultDefault As String
    Public Property ALLOW_ADDING_CONTACTS As Boolean?
    Public Property AVISOS As Boolean?
    Public Property EmailUsu As String
End Class
End Namespace

' Two plain data classes with auto-implemented properties and no logic: a company record holding
' identity, contact, social, payment and account fields, and a short record with code, name, BIC,
' IBAN and order.
Namespace Model
Public Class Empresas
    Public Property ID As Integer
    Public Property Codigo As String
    ''' <summary>
    ''' Nullable, so Nothing stays distinct from zero.
    ''' </summary>
    Public Property IDClte As Integer?
    Public Property CIF As String
    Public Property Nombre As String
    Public Property RazonSocial As String
    Public Property TipoVia As String
    Public Property DireccionL1 As String
    Public Property DireccionL2 As String
    Public Property Poblacion As String
    Public Property CPostal As String
    Public Property Provincia As String
    Public Property Telefono1 As String
    Public Property Telefono2 As String
    Public Property Movil As String
    Public Property Fax As String
    Public Property Email As String
    Public Property InscripcionRM As String
    ''' <summary>
    ''' Nothing until bytes are assigned, and nothing here checks their format.
    ''' </summary>
    Public Property Logo As Byte()
    Public Property Web As String
    Public Property Facebook As String
    Public Property Twitter As String
    Public Property Skype As String
    Public Property Google As String
    Public Property FP As String
    Public Property IBAN As String
    Public Property CCCE As String
    Public Property CCCO As String
    Public Property CCCD As String
    Public Property CCCC As String
    Public Property Nota As String
    ''' <summary>
    ''' Nullable Boolean, so it holds one of three states: Nothing, True or False.
    ''' </summary>
    Public Property LOPD As Boolean?
    Public Property Alta As DateTime?
    ''' <summary>
    ''' Six separate string properties rather than a collection, so each is read or written by name.
    ''' </summary>
    Public Property IBAN1 As String
    Public Property IBAN2 As String
    Public Property IBAN3 As String
    Public Property IBAN4 As String
    Public Property IBAN5 As String
    Public Property IBAN6 As String
End Class
Public Class Entidades
    Public Property Id As Integer
    Public Property Codigo As String
    Public Property Nombre As String
    Public Property BIC As String
    Public Property IBAN As String
    ''' <summary>
    ''' Held as text, so comparisons order by character, and "10" sorts before "9".
    ''' </summary>
    Public Property Orden As String
End Class
End Namespace

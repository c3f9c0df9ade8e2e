' Holds one address for a contact: its name, street parts, postal code, phones, email, flags and
' coordinates, all kept as settable values.
Namespace Model
Public Class Direcciones
    Public Property ID As Integer
    Public Property ContactoID As Integer
    Public Property ContactoTipo As String
    Public Property Tipo As String
    Public Property Nombre As String
    Public Property TipoVia As String
    Public Property D1 As String
    Public Property D2 As String
    Public Property D3 As String
    Public Property D4 As String
    Public Property D5 As String
    Public Property CP As String
    Public Property Telefono1 As String
    Public Property Telefono2 As String
    Public Property Movil As String
    Public Property Fax As String
    Public Property Email As String
    ''' <summary>
    ''' The five check flags are nullable, so each one can be True, False or unset (Nothing).
    ''' </summary>
    Public Property checkEN As Boolean?
    Public Property checkEF As Boolean?
    Public Property checkCN As Boolean?
    Public Property checkCF As Boolean?
    Public Property checkFac As Boolean?
    ''' <summary>
    ''' Latitude and longitude are strings, so any numeric use needs parsing first.
    ''' </summary>
    Public Property Latitud As String
    Public Property Longitud As String
    Public Property NUMERO As String
    Public Property PISO As String
End Class
End Namespace

' Plain data holder of auto-properties with no validation, so the text fields default to Nothing
' and ID to zero.
Namespace Model
Public Class Oficinas
    Public Property ID As Integer
    Public Property Codigo As String
    Public Property Nombre As String
    Public Property DireccionL1 As String
    Public Property DireccionL2 As String
    Public Property CPostal As String
    Public Property Provincia As String
    Public Property Poblacion As String
    Public Property Telefono1 As String
    Public Property Telefono2 As String
    Public Property Fax As String
    Public Property Email As String
    Public Property CIF As String
    ''' <summary>
    ''' An array reference that stays Nothing until set, and assigning an array stores that same
    ''' array.
    ''' </summary>
    Public Property Logo As Byte()
    Public Property Orden As String

End Class
End Namespace

' Plain Tarifas record; nullable fields default to Nothing, so an unset value stays distinct from
' zero.
Namespace Model
Public Class Tarifas
    Public Property ID As Long
    Public Property Campana As String
    Public Property Cliente As String
    Public Property Articulo As String
    Public Property Precio As Nullable(Of Decimal)
    Public Property Descuento As String
    Public Property Promo As String
    Public Property Desde As Nullable(Of Date)
    ''' <summary>
    ''' Date and DateTime are the same Visual Basic type, so Desde and Hasta hold the same kind of
    ''' value.
    ''' </summary>
    Public Property Hasta As Nullable(Of DateTime)
    Public Property Activa As String
    Public Property TIPO As String
End Class
End Namespace

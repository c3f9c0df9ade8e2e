' Plain data class of auto-implemented properties; Desde and Hasta are nullable dates and Precio a
' nullable Decimal, so each may be Nothing.
Namespace Model
Public Class Ofertas

    Public Property ID As Long
    Public Property Campana As String
    Public Property Cliente As String
    Public Property Articulo As String
    Public Property Precio As Nullable(Of Decimal)
    Public Property Descuento As String
    Public Property Promo As String
    Public Property Desde As Nullable(Of Date)
    Public Property Hasta As Nullable(Of Date)
    Public Property Activa As String
    Public Property TIPO As String

End Class
End Namespace

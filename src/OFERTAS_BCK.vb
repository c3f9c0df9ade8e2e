' Plain data class whose properties match Ofertas name for name and type for type, so values can
' be copied across property by property.
Namespace Model
Public Class OFERTAS_BCK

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

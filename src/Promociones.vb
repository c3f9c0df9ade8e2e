' Plain data record for a promotion row: campaign, module, lot, type, article, unit type,
' quantity, price, discount, date range and an active flag.
Imports System

Namespace Model
Public Class Promociones
    Public Property ID As Long
    Public Property Campana As String
    Public Property Modulo As String
    Public Property Lote As String
    Public Property Tipo As String
    Public Property Articulo As String
    Public Property TipoUni As String
    ''' <summary>
    ''' Quantity, price, discount and both dates are Nullable, so unset values stay Nothing instead
    ''' of defaulting.
    ''' </summary>
    Public Property Cantidad As Nullable(Of Single)
    Public Property Precio As Nullable(Of Decimal)
    Public Property Descuento As Nullable(Of Single)
    Public Property Desde As Nullable(Of Date)
    Public Property Hasta As Nullable(Of Date)
    Public Property Activa As String

End Class
End Namespace

' Holds one order line as plain auto-properties with no behaviour. Apart from the Long key, every
' numeric and date field is nullable, so a missing value stays Nothing rather than becoming zero.
Namespace Model
Public Class Pedidos

    Public Property PEDIDOS_ID As Long

    Public Property FECHA As Date?

    Public Property CLIENTE As String

    Public Property NOMBRE As String

    Public Property ARTÍCULO As String

    Public Property DESCRIPCIÓN As String

    Public Property CANTIDAD As Double?

    Public Property BONIFICACIÓN As Double?

    Public Property PVL As Double?

    Public Property C_DTO As Double?

    ''' <summary>
    ''' Nothing in this class derives TOTAL from CANTIDAD, PVL or C_DTO, so whoever sets these
    ''' values must keep them consistent.
    ''' </summary>
    Public Property TOTAL As Double?

    Public Property SERIE_PEDIDO As String

    Public Property Nº_PEDIDO As Integer?

    Public Property COMERCIAL As String
    Public Property CAMPAÑA As String
    Public Property PROVINCIA As String
    Public Property TIPO_PEDIDO As String
    Public Property MAYORISTA As String
    Public Property CODIGO_MAYORISTA As String
    Public Property CAMPO_LIBRE As String

End Class
End Namespace

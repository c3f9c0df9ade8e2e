' Sets column alignment and currency format on two grids: an order history grid for a shopping
' cart and a debt grid. Each method looks columns up by their exact header name, accents and
' spaces included. Every named column therefore has to exist in the grid passed in, or reading its
' DefaultCellStyle fails. The debt grid then has its column widths applied through
' Utils.LeerAnchoColumnasGrid, using the form name.
Imports DataGridViewPercentageColumn

Namespace BC
Public Class Formaters

    ''' <summary>
    ''' Codes, dates, quantities and percentages are centred, money amounts are right aligned, and
    ''' only Descripción is left aligned.
    ''' </summary>
    Public Shared Sub CarroCompra2GridHistoricoPedidosCTMKWidthAndFormat(ByRef GV As DataGridView)
        With GV
            ' These eight columns get alignment only; none of them is given a number format.
            .Columns("VENTA_HOY").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("C_BONIF").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("DTO_HOY").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("PRECIO_HOY").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("PROMO").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("DTO_MAX").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("TUA").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("UD_CAJA").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter


            .Columns("F_Pedido").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("F_Envío").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Artículo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Descripción").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("Ref_Pedido").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Cant Venta").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Cant Bonif").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Unidad").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Imp Bruto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("% Dto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Imp Dto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Imp Neto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Imp IPV").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Imp IBA").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Imp Base").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' The percentage columns get no format string, so their values show as stored.
            .Columns("% IVA").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("% REQ").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Imp IVA").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Imp REQ").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Importe").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            ' "C2" is the .NET currency format with two decimals, using the current culture's
            ' symbol and separators. Under a Spanish culture, 1234.5 shows as 1.234,50 €. It
            ' affects only numeric cell values.
            .Columns("Imp Bruto").DefaultCellStyle.Format = "C2"
            .Columns("Imp Dto").DefaultCellStyle.Format = "C2"
            .Columns("Imp Neto").DefaultCellStyle.Format = "C2"
            .Columns("Imp IPV").DefaultCellStyle.Format = "C2"
            .Columns("Imp IBA").DefaultCellStyle.Format = "C2"
            .Columns("Imp Base").DefaultCellStyle.Format = "C2"
            .Columns("Imp IVA").DefaultCellStyle.Format = "C2"
            .Columns("Imp REQ").DefaultCellStyle.Format = "C2"
            .Columns("Importe").DefaultCellStyle.Format = "C2"
        End With
    End Sub

    ''' <summary>
    ''' Follows the same pattern for the debt grid: both dates are centred, and the four money
    ''' columns are right aligned in C2.
    ''' </summary>
    Public Shared Sub AccionesGVDeuda(ByRef GV As DataGridView, ByVal formulario As String)
        With GV
            .Columns("Fecha Fact.").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Fecha Venc.").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Importe").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Gastos").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Cobrado").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Deuda").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Importe").DefaultCellStyle.Format = "C2"
            .Columns("Gastos").DefaultCellStyle.Format = "C2"
            .Columns("Cobrado").DefaultCellStyle.Format = "C2"
            .Columns("Deuda").DefaultCellStyle.Format = "C2"
        End With
        ' Runs after the styles are set; formulario is passed through unchanged together with the
        ' grid.
        Utils.LeerAnchoColumnasGrid(formulario, GV)
    End Sub
End Class
End Namespace

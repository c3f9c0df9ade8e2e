' Fills the stock columns of the form's order grids and proposes today's sale quantities for each
' row, calling the stock web service through ConsultaStockWS once per row. The path that runs
' depends on mode flags held as a "." Tag on buttons: btnPedido selects the order-based proposal,
' btnVPModulo the lot-based one, and btnVPArticulos the plain stock view. btnComprarCU_Click walks
' every GV row through the matching proposal and then puts the cursor in VENTA_HOY, while
' GV_SelectionChanged refreshes only the current row. GV_CellFormatting then colours rows and
' cells from the quantities, the "(_)" sale flag and the stock these methods wrote.
#Region "Imports"
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports System.Net.Mail

Imports NorviNor.CRM.BC
Imports NorviNor.CRM.WS.DTO
Imports NorviNor.CRM.WS
#End Region

Partial Public Class frmCarroCompra
    Inherits System.Windows.Forms.Form

#Region "Funciones Pedidos"
    ''' <summary>
    ''' Refreshes STOCK_C, STOCK_U and F_ENTRADA of GV row i from the stock service and returns the
    ''' row's article code. When vvvstPAnulada is False, nothing is touched and Nothing is returned,
    ''' because Exit Try leaves the function without reaching Return.
    ''' </summary>
    Private Function MuestraStockPedido(ByVal i As Long) As String
        Try
            If vvvstPAnulada = False Then Exit Try
            Dim Id As String = NoNulos(GV.Rows(i).Cells("Artículo").Value.ToString)

            GV.Rows(i).Cells("STOCK_C").Value = ""
            GV.Rows(i).Cells("STOCK_U").Value = ""
            GV.Rows(i).Cells("F_ENTRADA").Value = ""

            Dim stC As String
            Dim stU As String
            Dim stockGrid As StockResponseBGR = ConsultaStockWS(Id)
            Dim _cjCaja As Double = NoNulosN(GV.Rows(i).Cells("UD_CAJA").Value)
            ' No answer from the service marks all three cells with _NODIS.
            If IsNothing(stockGrid) Then
                stC = _NODIS
                stU = _NODIS
                GV.Rows(i).Cells("F_ENTRADA").Value = _NODIS
            Else
                ' Dots are stripped from both quantities before conversion, so a text such as
                ' "1.250" is read as 1250.
                stockGrid.uniStock = Replace(stockGrid.uniStock, ".", "")
                stockGrid.cjStock = Replace(stockGrid.cjStock, ".", "")

                stC = NoNulosN(stockGrid.cjStock)
                stU = NoNulosN(stockGrid.uniStock)

                GV.Rows(i).Cells("F_ENTRADA").Value = NoNulos(stockGrid.fechaPedido)
            End If

            ' A numeric result is stored as a Double so the cell holds a number, while anything
            ' else is written as the text it came in.
            If IsNumeric(stC) Then
                GV.Rows(i).Cells("STOCK_C").Value = CDbl(stC)
            Else
                GV.Rows(i).Cells("STOCK_C").Value = stC
            End If
            If IsNumeric(stU) Then
                GV.Rows(i).Cells("STOCK_U").Value = CDbl(stU)
            Else
                GV.Rows(i).Cells("STOCK_U").Value = stU
            End If

            Return Id
        Catch ex As Exception
            ' Any exception during the refresh leaves all three cells showing _NODIS, reports the
            ' message and returns Nothing.
            GV.Rows(i).Cells("STOCK_C").Value = _NODIS
            GV.Rows(i).Cells("STOCK_U").Value = _NODIS
            GV.Rows(i).Cells("F_ENTRADA").Value = _NODIS
            MsgBox(ex.Message, , "MuestraStockPedido")
        End Try
    End Function
    ''' <summary>
    ''' Does the same refresh as MuestraStockPedido but for the grid control, gated by
    ''' vvvShowStockShopingCart. The service is only called when opcSTA is checked; otherwise the
    ''' cells stay blank and Id stays Nothing, which is what the function returns.
    ''' </summary>
    Private Function MuestraStockPedidoGrid(ByVal i As Long) As String
        Try
            If vvvShowStockShopingCart = False Then Exit Try

            'grid
            grid.Rows(i).Cells("STOCK_C").Value = ""
            grid.Rows(i).Cells("STOCK_U").Value = ""
            grid.Rows(i).Cells("F_ENTRADA").Value = ""

            Dim stC As String
            Dim stU As String
            Dim Id As String
            If opcSTA.Checked Then
                Id = NoNulos(grid.Rows(i).Cells("Artículo").Value.ToString)

                Dim stockGrid As StockResponseBGR = ConsultaStockWS(Id)
                Dim _cjCaja As Double = NoNulosN(grid.Rows(i).Cells("UD_CAJA").Value)
                If IsNothing(stockGrid) Then
                    stC = _NODIS
                    stU = _NODIS
                    grid.Rows(i).Cells("F_ENTRADA").Value = _NODIS
                Else
                    ' Uses the same dot stripping as MuestraStockPedido, so thousands written with
                    ' dots convert as whole numbers.
                    stockGrid.uniStock = Replace(stockGrid.uniStock, ".", "")
                    stockGrid.cjStock = Replace(stockGrid.cjStock, ".", "")

                    stC = NoNulosN(stockGrid.cjStock)
                    stU = NoNulosN(stockGrid.uniStock)

                    grid.Rows(i).Cells("F_ENTRADA").Value = NoNulos(stockGrid.fechaPedido)
                End If

                If IsNumeric(stC) Then
                    grid.Rows(i).Cells("STOCK_C").Value = CDbl(stC)
                Else
                    grid.Rows(i).Cells("STOCK_C").Value = stC
                End If
                If IsNumeric(stU) Then
                    grid.Rows(i).Cells("STOCK_U").Value = CDbl(stU)
                Else
                    grid.Rows(i).Cells("STOCK_U").Value = stU
                End If
            End If

            Return Id
        Catch ex As Exception
            grid.Rows(i).Cells("STOCK_C").Value = _NODIS
            grid.Rows(i).Cells("STOCK_U").Value = _NODIS
            grid.Rows(i).Cells("F_ENTRADA").Value = _NODIS
            MsgBox(ex.Message, , "MuestraStockPedido")
        End Try
    End Function

    ''' <summary>
    ''' When _CargaVenta is True, proposes today's sale, bonus and total for GV row i from the earlier order's quantities.
    ''' When opcSTA is checked, it also refreshes the row's stock.
    ''' </summary>
    Private Function ProponeCompraPedido(ByVal i As Long, ByVal _CargaVenta As Boolean) As String
        Dim UD_precio As Double
        Try
            ' A "." Tag on btnPedidos2 disables the proposal entirely, and the function then
            ' returns Nothing without touching the row.
            If btnPedidos2.Tag = "." Then Exit Try

            Dim Id As String = NoNulos(GV.Rows(i).Cells("Artículo").Value.ToString)

            Dim __cantV As Single = NoNulosN(GV.Rows(i).Cells("Cant Venta").Value)
            ' _promo is form-level state, so each call overwrites it with this row's promotion
            ' code.
            _promo = NoNulos(GV.Rows(i).Cells("PROMO").Value)
            Dim __cantB As Single
            ' With a promotion, the bonus units come from Venta.UDBonificadas for the sold
            ' quantity; without one, the row's own Cant Bonif is kept.
            If _promo <> "" Then
                __cantB = Venta.UDBonificadas(_promo, __cantV)
            Else
                __cantB = NoNulosN(GV.Rows(i).Cells("Cant Bonif").Value)
            End If

            ' Today's discount is seeded from the row's % Dto only when vvvWSemp is empty.
            If vvvWSemp.Length = 0 Then GV.Rows(i).Cells("DTO_HOY").Value = GV.Rows(i).Cells("% Dto").Value

            If opcSTA.Checked Then
                Dim Stock As String
                Dim U_stock As String

                Dim stockGrid As StockResponseBGR = ConsultaStockWS(Id)
                If IsNothing(stockGrid) Then
                    Stock = _NODIS
                    GV.Rows(i).Cells("F_ENTRADA").Value = _NODIS
                Else
                    ' Only uniStock is read here, with no dot stripping, and it goes to STOCK_C
                    ' formatted by Fmt2D.
                    Stock = NoNulosN(stockGrid.uniStock)
                    GV.Rows(i).Cells("F_ENTRADA").Value = NoNulos(stockGrid.fechaPedido)
                End If

                'stock unidades
                If IsNumeric(Stock) Then
                    GV.Rows(i).Cells("STOCK_C").Value = Fmt2D(CDbl(Stock))
                Else
                    GV.Rows(i).Cells("STOCK_C").Value = Stock
                End If

                'importe de stock
                Dim _udCaja As Double = NoNulosN(GV.Rows(i).Cells("UD_CAJA").Value)
                ' The unit price is PRECIO_CAJA divided by UD_CAJA, with zero units per box
                ' treated as 1 to avoid dividing by zero. For example, a box price of 12 with 6
                ' units gives 2, and a stock of 30 units then gives a STOCK_U of 60.
                UD_precio = NoNulosN(GV.Rows(i).Cells("PRECIO_CAJA").Value) / If(_udCaja = 0, 1, _udCaja)
                If IsNumeric(Stock) And IsNumeric(UD_precio) Then
                    U_stock = Fmt2D(CDbl(Stock) * UD_precio)
                Else
                    ' If the stock is not numeric, the amount is shown as _NODIS as well.
                    U_stock = _NODIS
                End If
                GV.Rows(i).Cells("STOCK_U").Value = U_stock
            End If

            ' When proposing, any sold or bonus quantity marks the row as a sale and restores TU from TUA.
            If _CargaVenta AndAlso (__cantV <> 0 Or __cantB <> 0) Then
                GV.Rows(i).Cells("(_)").Value = True
                GV.Rows(i).Cells("TU").Value = GV.Rows(i).Cells("TUA").Value
            End If

            ' Runs for every row that reaches this point, after the sale flag and TU may have been
            ' set just above.
            PonePrecioCajaUnidad(i)

            ' Sold and bonus quantities are copied into today's columns only when proposing, and
            ' C_TOTAL is their sum; for example, 10 sold plus 2 bonus gives 12.
            If _CargaVenta Then
                GV.Rows(i).Cells("VENTA_HOY").Value = __cantV
                GV.Rows(i).Cells("C_BONIF").Value = __cantB

                GV.Rows(i).Cells("C_TOTAL").Value = __cantV + __cantB
            End If

            Return Id
        Catch ex As Exception
            MsgBox(ex.Message, , "ProponeCompraPedido")
        End Try
    End Function
#End Region
    ''' <summary>
    ''' Proposes today's sale for GV row i in module mode. A LOTE starting with "A" takes C_LOTE as
    ''' the quantity and marks the row as a sale, while any other or empty LOTE leaves the quantity
    ''' at 0. Returns the article code, or Nothing after an error.
    ''' </summary>
    Private Function ProponeCompraModulo(ByVal i As Long) As String
        Dim UD_precio As Double
        Try

            Dim Id As String = NoNulos(GV.Rows(i).Cells("Artículo").Value.ToString)
            Dim Tu As String = NoNulos(GV.Rows(i).Cells("TU").Value.ToString)
            If Mid(Tu, 1, 1) = "C" Then
                Tu = "C"
            Else
                Tu = "B"
            End If

            'LOTE '1️⃣ - al ralentí, se vende
            Dim __cant As Single
            Dim Lote As String = NoNulos(GV.Rows(i).Cells("LOTE").Value)
            If Lote.Length > 0 Then
                Lote = Mid(Lote, 1, 1)
                Select Case Lote
                    Case "A"
                        __cant = GV.Rows(i).Cells("C_LOTE").Value
                        GV.Rows(i).Cells("(_)").Value = True
                    Case Else
                End Select
            End If


            ' VENTA_HOY is always overwritten, so rows without an "A" lot get 0 even if they held
            ' a value before.
            GV.Rows(i).Cells("VENTA_HOY").Value = __cant


            If opcSTA.Checked Then
                Dim Stock As String
                Dim U_stock As String

                ' The service is called whenever opcSTA is checked, but its answer is only written
                ' to the row when vvvShowStockShopingCart is set.
                Dim stockGrid As StockResponseBGR = ConsultaStockWS(Id)
                If vvvShowStockShopingCart Then
                    If IsNothing(stockGrid) Then
                        Stock = _NODIS
                        GV.Rows(i).Cells("F_ENTRADA").Value = _NODIS
                    Else
                        Stock = NoNulosN(stockGrid.uniStock)
                        GV.Rows(i).Cells("F_ENTRADA").Value = NoNulos(stockGrid.fechaPedido)
                    End If

                    'stock unidades
                    If IsNumeric(Stock) Then
                        GV.Rows(i).Cells("STOCK_C").Value = Fmt2D(CDbl(Stock))
                    Else
                        GV.Rows(i).Cells("STOCK_C").Value = Stock
                    End If

                    'importe de stock
                    UD_precio = NoNulosN(GV.Rows(i).Cells("PRECIO").Value)
                    If IsNumeric(Stock) And IsNumeric(UD_precio) Then
                        U_stock = Fmt2D(CDbl(Stock) * UD_precio)
                    Else
                        U_stock = _NODIS
                    End If
                    GV.Rows(i).Cells("STOCK_U").Value = U_stock

                End If

            End If

            Return Id
        Catch ex As Exception
            MsgBox(ex.Message, , "ProponeCompraModulo")
        End Try
    End Function

    ''' <summary>
    ''' Refreshes stock for the newly selected row only, so the service is queried one row at a time
    ''' as the user moves. A "." Tag on GV suppresses this handling.
    ''' </summary>
    Private Sub GV_SelectionChanged(sender As Object, e As EventArgs) Handles GV.SelectionChanged
        If IsNothing(GV) Then Exit Sub
        If GV.Tag = "." Then Exit Sub
        If IsNothing(GV.CurrentRow) Then Exit Sub

        ' In order mode the proposal runs with False, which updates stock and prices without
        ' loading sale quantities; in article mode only the stock columns are refreshed.
        If btnPedido.Tag = "." Then
            If opcSTA.Checked Then Call ProponeCompraPedido(GV.CurrentRow.Index, False)
        ElseIf btnVPArticulos.Tag = "." Then
            If opcSTA.Checked Then Call MuestraStockPedido(GV.CurrentRow.Index)
        End If

    End Sub
    ''' <summary>
    ''' Builds the sale proposal for every GV row, choosing module or order mode from the button
    ''' Tags, with a progress display along the way.
    ''' </summary>
    Private Sub btnComprarCU_Click(sender As Object, e As EventArgs) Handles btnComprarCU.Click
        Try
            If GV.Rows.Count <= 0 Then Exit Sub

            Dim Id As String
            For i As Long = 0 To GV.Rows.Count - 1
                Progreso.Ver("Preparando propuesta de pedido ...", 0, GV.Rows.Count, 0)

                If btnVPModulo.Tag = "." Then
                    Id = ProponeCompraModulo(i)
                ElseIf btnPedido.Tag = "." Then
                    ' In order mode only rows with a positive Cant Venta get the proposal, but
                    ' discount validation, box and unit prices and the quantity sum run for every
                    ' row.
                    If NoNulosN(GV.Rows(i).Cells("Cant Venta").Value) > 0 Then
                        Id = ProponeCompraPedido(i, True)
                    End If

                    ValidarDescuento(i)
                    PonePrecioCajaUnidad(i)
                    SumarCantidad(i)
                End If

                ' Id keeps its last assigned value, so a row skipped above is reported under the
                ' previous row's article.
                Progreso.AvanceL(i, $"Propone venta de artículo [{Id}] desde pedido ...")

                ' Focus moves to VENTA_HOY on each pass. The cell that stays selected is the one
                ' chosen after the last row: row 0 in order mode, and row 1 in module mode when
                ' there are at least two rows.
                If btnPedido.Tag = "." Then
                    If GV.Rows.Count > 0 Then
                        GV.Rows(0).Cells("VENTA_HOY").Selected = True
                        GV.CurrentCell = GV("VENTA_HOY", 0)
                        GV.BeginEdit(True)
                    End If
                ElseIf btnVPModulo.Tag = "." Then
                    If GV.Rows.Count > 1 Then
                        GV.Rows(1).Cells("VENTA_HOY").Selected = True
                        GV.CurrentCell = GV("VENTA_HOY", 1)
                        GV.BeginEdit(True)
                    Else
                        GV.Rows(0).Cells("VENTA_HOY").Selected = True
                        GV.CurrentCell = GV("VENTA_HOY", 0)
                        GV.BeginEdit(True)
                    End If
                End If
            Next
            Progreso.Ocultar()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Colours cells as they are painted: quantity columns turn khaki when non-zero, and for rows
    ''' flagged as sales a quantity larger than the matching stock turns red.
    ''' </summary>
    Private Sub GV_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles GV.CellFormatting
        Try
            Dim __value As Double
            Dim SH As String
            Dim SU As String
            Dim dblSH As Double
            Dim dblSU As Double
            Dim valor As Long

            'color
            If cboEscalado.Tag = "." Then
                If sender.Columns(e.ColumnIndex).Name.ToUpper = "VENTA_HOY" Then
                    Dim nColor As String = NoNulos(sender.Rows(e.RowIndex).Cells("Color").Value)
                    If nColor <> "" Then
                        Dim argbColor As Long
                        Long.TryParse(nColor, argbColor)
                        If argbColor <> 0 Then
                            sender.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.FromArgb(argbColor)
                        End If
                    End If

                End If
            End If

            '----FIN COLOR

            Select Case sender.Columns(e.ColumnIndex).Name.ToUpper
                Case "IMPORTE_VENTA", "C_TOTAL"
                    If NoNulosN(e.Value) = 0 Then
                        e.CellStyle.BackColor = Color.LightBlue
                    Else
                        e.CellStyle.BackColor = Color.Khaki
                    End If
                Case "C_BONIF"
                    If NoNulosN(e.Value) = 0 Then
                        e.CellStyle.BackColor = Color.White
                    Else
                        e.CellStyle.BackColor = Color.Khaki
                    End If
                Case "VENTA_HOY", "STOCK_C"
                    If sender.Columns(e.ColumnIndex).Name.ToUpper = "VENTA_HOY" Then
                        If NoNulosN(e.Value) = 0 Then
                            e.CellStyle.BackColor = Color.White
                        Else
                            e.CellStyle.BackColor = Color.Khaki
                        End If
                    End If
                    ' Stock checks apply only to rows flagged "(_)" and only when
                    ' vvvShowStockShopingCart is set; a non-numeric value is coloured red
                    ' outright.
                    If NoNulosBool(sender.Rows(e.RowIndex).Cells("(_)").Value) = True Then
                        If IsNumeric(e.Value) = False Then
                            If vvvShowStockShopingCart Then e.CellStyle.BackColor = System.Drawing.Color.Red
                        Else
                            __value = NoNulosN(e.Value)
                            If vvvShowStockShopingCart Then
                                SH = NoNulos(sender.Rows(e.RowIndex).Cells("STOCK_C").Value)
                                SH = Replace(SH, ",", ".")
                                dblSH = NoNulosN(SH)

                                SU = NoNulos(sender.Rows(e.RowIndex).Cells("STOCK_U").Value)
                                SU = Replace(SU, ",", ".")
                                dblSU = NoNulosN(SU)
                            End If

                            ' TU "C" compares against STOCK_C and "B" against STOCK_U; for
                            ' example, TU "C" with VENTA_HOY 5 and STOCK_C 3 turns red, while any
                            ' other TU is never coloured red. For the STOCK_C cell with TU "C",
                            ' the value is compared with itself, so this check never colours it.
                            SH = NoNulos(sender.Rows(e.RowIndex).Cells("TU").Value)
                            If vvvShowStockShopingCart Then
                                Select Case SH
                                    Case "C"
                                        If __value > 0 And __value > dblSH Then e.CellStyle.BackColor = System.Drawing.Color.Red
                                    Case "B"
                                        If __value > 0 And __value > dblSU Then e.CellStyle.BackColor = System.Drawing.Color.Red
                                End Select
                            End If
                        End If
                    End If
                Case "LOTE"
                    ' A non-zero Color value on the LOTE column is handed to
                    ' BCPedidos.SetColorRowGrid to colour GV's row.
                    valor = NoNulosN(sender.Rows(e.RowIndex).Cells("Color").Value)
                    If valor <> 0 Then
                        Call BCPedidos.SetColorRowGrid(GV, e.RowIndex, valor)
                    End If
            End Select
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True as soon as one GV row has its "(_)" sale flag set, and False for an empty grid
    ''' or when no row is flagged.
    ''' </summary>
    Private Function HayVentasenGV() As Boolean
        If GV.Rows.Count <= 0 Then Return False
        Dim hayVenta As Boolean = False

        For i As Long = 0 To GV.Rows.Count - 1
            If NoNulosBool(GV.Rows(i).Cells("(_)").Value) Then
                hayVenta = True
                Exit For
            End If
        Next
        Return hayVenta
    End Function

End Class

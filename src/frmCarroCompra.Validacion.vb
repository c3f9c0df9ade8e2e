' Manages the cart form's sale grid: clearing entered quantities, rejecting non-numeric input,
' loading history views, and recomputing line prices and footer totals. Sale lines live in GV,
' which is bound to the form-level DataView dv. GV1 lists past orders, and selecting one loads
' that order into GV. SumarCantidad recomputes one row's totals and net price, then calls
' SumarFooter, which rescans every row of dv's table, whether filtered out or not, to refresh the
' footer labels. FinCeldaModulo and FinCeldaEscalado apply lot rules: a quantity cap shared across
' a lot, and a tiered discount set by the lot's total quantity.
Imports BCPedidos = NorviNor.CRM.BC.BCPedidos
Imports NorviNor.CRM.BC
Imports System.Math
Imports System.Data.SqlClient

Partial Public Class frmCarroCompra
    Inherits System.Windows.Forms.Form


    ' =======================================================================================================
    ' Métodos para "borrar venta"
    ' =======================================================================================================

    'Borramos los importes de ventarejilla
    ' The loaders unbind the grid before binding their new rows; the clear-selection button keeps it bound.
    Private Sub LimpiarGV(Optional desvincular As Boolean = True)
        Try
            If GV.Rows.Count <= 0 Then Exit Sub
            ' The user is asked to confirm only when some quantity has been entered; answering No
            ' leaves the grid untouched.
            If HayVentasenGV() Then
                If MsgBox("Se van a borrar la cantidades introducidas" & vbCrLf & vbCrLf & "¿ Seguro ?" _
                          , MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo, "ATENCIÓN:") = MsgBoxResult.No Then Exit Sub
            End If

            ' Unbinding a bound grid removes its rows, so in that case the next check ends the
            ' method and the reset loop does not run.
            If desvincular Then GV.DataSource = Nothing
            If GV.Rows.Count <= 0 Then Exit Sub

            Dim vN As String
            Dim primerDto As Boolean = False
            ' Each row is returned to its starting state: unselected, no sale, unit type "C", no
            ' bonus units, zero amount, and the row's maximum discount as today's discount.
            For _l As Long = 0 To GV.Rows.Count - 1
                For _c As Integer = 0 To GV.Columns.Count - 1
                    vN = GV.Columns(_c).Name.ToUpper
                    If vN = "(_)" Then GV.Rows(_l).Cells("(_)").Value = 0
                    If vN = "VENTA_HOY" Then GV.Rows(_l).Cells("VENTA_HOY").Value = 0

                    If vN = "TU" Then GV.Rows(_l).Cells("TU").Value = "C"
                    If vN = "C_BONIF" Then GV.Rows(_l).Cells("C_BONIF").Value = "0"
                    If vN = "C_TOTAL" Then GV.Rows(_l).Cells("C_TOTAL").Value = "0"
                    If vN = "IMPORTE_VENTA" Then GV.Rows(_l).Cells("IMPORTE_VENTA").Value = "0"

                    ' primerDto is never reset, because every row has the same columns; if there
                    ' is no DTO_MAX column, today's discount is set to 0 instead.
                    If vN = "DTO_MAX" Then
                        GV.Rows(_l).Cells("DTO_HOY").Value = GV.Rows(_l).Cells("DTO_MAX").Value
                        primerDto = True
                    End If
                Next
                If Not primerDto Then GV.Rows(_l).Cells("DTO_HOY").Value = 0

                ' SumarCantidad recalculates C_TOTAL and the price columns for the reset row, and
                ' refreshes the footer.
                PonePrecioCajaUnidad(_l)
                SumarCantidad(_l)
            Next
            PosicionaLinea0()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally

        End Try
    End Sub


    Private Sub btnUnSelT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUnSelT.Click
        If GV.Rows.Count <= 0 Then Exit Sub
        ' Keeps the binding, so the rows stay and only their entered values are reset.
        LimpiarGV(False)
    End Sub

    ''' <summary>
    ''' Serves both grids through late binding on sender. Only discount and quantity columns are
    ''' checked. An empty value is accepted. Setting e.Cancel keeps the user in the cell until a
    ''' number is typed.
    ''' </summary>
    Private Sub GV_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles grid.CellValidating, GV.CellValidating
        Dim s As String
        Try
            If IsNothing(sender) Then Exit Sub
            If IsNothing(sender.Rows(e.RowIndex).Cells(e.ColumnIndex)) Then Exit Sub

            Select Case sender.Columns(e.ColumnIndex).Name.ToUpper
                Case "DTO_HOY"
                    s = e.FormattedValue
                    ' Users may type the discount as "12%", so the sign is removed before the
                    ' numeric test.
                    s = s.Replace("%", "") 'Reemplazamos los % en el descuento.
                Case "VENTA_HOY", "CANTIDAD", "C_BONIF"
                    s = e.FormattedValue
                Case Else
                    Exit Sub
            End Select

            If s <> "" And Not (IsNumeric(s)) Then
                e.Cancel = True
                MsgBox("Sólo se aceptan números", MsgBoxStyle.OkOnly, "ERROR ENTRADA DATOS")
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub opcSTA_CheckedChanged(sender As Object, e As EventArgs) Handles opcSTA.CheckedChanged
        If opcSTA.Checked Then
            opcSTA.BackColor = Color.Black
            opcSTA.ForeColor = Color.White
            opcSTA.Text = "Stock activo"
        Else
            opcSTA.BackColor = tbl.BackColor
            opcSTA.ForeColor = Color.Black
            opcSTA.Text = "Stock NO activo"
        End If
    End Sub

    Private Sub GV1_SelectionChanged(sender As Object, e As EventArgs) Handles GV1.SelectionChanged
        ' A Tag of "." turns this handler off, so selection changes made in code do not load an
        ' order.
        If GV1.Tag = "." Then Exit Sub
        If IsNothing(GV1) Then Exit Sub
        If IsNothing(GV1.CurrentRow) Then Exit Sub  'Salimos si no hay fila activa de GD1
        If GV1.Rows.Count <= 0 Then Exit Sub
        If GV1.CurrentRow.Index < 0 Or GV1.CurrentRow.Index > GV1.Rows.Count - 1 Then Exit Sub

        ' dv is pointed at the web-service table before either loader runs.
        dv = rcWS.DefaultView
        btnPedido.BackColor = Color.Black
        btnPedido.ForeColor = Color.White

        ' With a web-service company set, the order is found by Ref_Pedido alone; otherwise
        ' CargarPedidoCTMK uses series, number and date.
        If vvvWSemp.Length > 0 Then
            _RefPedido = NoNulos(GV1.Rows(GV1.CurrentRow.Index).Cells("Ref_Pedido").Value)
            CargarPedido()
        Else
            vSR = NoNulos(GV1.Rows(GV1.CurrentRow.Index).Cells("SR").Value)
            vNr = NoNulosN(GV1.Rows(GV1.CurrentRow.Index).Cells("Nº").Value)
            vFecha = NoNulos(GV1.Rows(GV1.CurrentRow.Index).Cells("Fecha").Value)
            CargarPedidoCTMK()
        End If
    End Sub

    Private Sub btnVerTodoHist_Click(sender As Object, e As EventArgs) Handles btnVerTodoHist.Click
        Try
            ' Unsaved quantities are kept unless the user agrees to discard them. The Finally
            ' block still runs BotonesDesbloquear after any early Exit Sub.
            If HayVentas() Then
                If Not Ignorarventas() Then Exit Sub
            End If
            ' The grid mode letter affects SumarFooter, where modes A, H, T and S add bonus units
            ' to the total.
            vRejillaActual = "T"
            BotonesBloquear()
            GV1.Visible = False
            BotonesDefecto()
            QuitarFiltro()
            LimpiarGrids()
            btnPedido.Tag = "."
            btnVerTodoHist.BackColor = Color.Black
            btnVerTodoHist.ForeColor = Color.White

            ' With no web-service address, the local history for ContactoID is bound straight into
            ' GV. Otherwise the web-service history is loaded and shown through CargarPedido.
            If vvvURIWSCH.Length = 0 Then
                Dim rc As DataTable = DAO.DAOPedidos.Pedidos_GetForCarro2ByContactoID(ContactoID)
                ' Clearing the source, rows and columns drops the previous layout, so the history
                ' table's columns are generated fresh.
                GV.DataSource = Nothing
                GV.Rows.Clear()
                GV.Columns.Clear()
                If rc.Rows.Count > 0 Then
                    ' The grid stays hidden while it binds and PrepararColumnasHistorico formats
                    ' the columns, then it is shown again.
                    GV.Visible = False
                    dv = rc.DefaultView
                    GV.DataSource = dv
                    Dim nColumnas As Integer = rc.Columns.Count
                    If nColumnas > 0 Then
                        BCPedidos.PrepararColumnasHistorico(nColumnas, GV, _hayImporteVenta)
                    End If
                    GV.Visible = True
                End If
                rc.Dispose()
            Else
                MostrarHistoricoWS()
                If IsNothing(rcWS) Then Exit Sub
                If rcWS.Rows.Count > 0 Then
                    dv = rcWS.DefaultView
                    btnPedido.BackColor = Color.Black
                    btnPedido.ForeColor = Color.White
                    ' An empty reference makes CargarPedido work from the whole web-service table
                    ' instead of one order.
                    _RefPedido = ""
                    CargarPedido()
                End If
            End If
        Catch ex As Exception
            MsgBox("Error catch (frmCarroCompra.btnVerTodoHist): " & ex.Message)
        Finally
            BotonesDesbloquear()
        End Try
    End Sub

    Private Sub btnVerHistorico_Click(sender As Object, e As EventArgs) Handles btnVerHistorico.Click
        Try
            If HayVentas() Then
                If Not Ignorarventas() Then Exit Sub
            End If
            vRejillaActual = "H"
            BotonesBloquear()
            BotonesDefecto()
            QuitarFiltro()
            LimpiarGrids()
            btnPedido.Tag = "."
            btnVerHistorico.BackColor = Color.Black
            btnVerHistorico.ForeColor = Color.White

            ' The local history goes into GV1, with the Lista, FechaO and Campaña columns hidden.
            ' The web-service path leaves GV1 to MostrarHistoricoWS.
            If vvvWSemp.Length = 0 Then
                MostrarHistoricoPropio()
                If GV1.Rows.Count > 0 Then
                    GV1.Columns("Lista").Visible = False
                    GV1.Columns("FechaO").Visible = False
                    GV1.Columns("Campaña").Visible = False
                    GV1.Visible = True
                    GV1.Focus()
                End If
            Else
                MostrarHistoricoWS()
            End If

            GV.Tag = ""
            ' When there are no past orders, focus moves to the search box.
            If GV1.Rows.Count > 0 Then
            Else
                txtCampoB.Focus()
            End If
        Catch ex As Exception
            MsgBox("Error catch (frmCarroCompra.btnVerHistorico): " & ex.Message)
        Finally
            BotonesDesbloquear()
        End Try
    End Sub

    Private Sub SumarCantidad(ByVal _i As Long)
        ' Total units are units sold plus bonus units: 3 sold and 1 bonus gives C_TOTAL 4. A zero
        ' total also clears the row's selection flag.
        GV.Rows(_i).Cells("C_TOTAL").Value = NoNulosN(GV.Rows(_i).Cells("VENTA_HOY").Value) + NoNulosN(GV.Rows(_i).Cells("C_BONIF").Value)
        If GV.Rows(_i).Cells("C_TOTAL").Value = 0 Then GV.Rows(_i).Cells("(_)").Value = 0

        If _hayImporteVenta Then
            Dim sDto As String = NoNulos(GV.Rows(_i).Cells("DTO_HOY").Value)
            sDto = Replace(sDto, "%", "")
            Dim dto As Single
            ' If the discount cannot be parsed, dto stays 0 and the line is priced at list price.
            Single.TryParse(sDto, dto)
            Dim precio As Double = NoNulosN(GV.Rows(_i).Cells("PRECIO").Value)

            ' A row with no sale gets zero net price and amount, and its sale cell takes the
            ' description cell's background color.
            If NoNulosN(GV.Rows(_i).Cells("VENTA_HOY").Value) = 0 Then
                GV.Rows(_i).Cells("VENTA_HOY").Style.BackColor = Color.White
                GV.Rows(_i).Cells("PRECIO_HOY").Value = 0
                GV.Rows(_i).Cells("IMPORTE_VENTA").Value = 0
                GV.Rows(_i).Cells("VENTA_HOY").Style.BackColor = GV.Rows(_i).Cells("descripción").Style.BackColor
            Else
                ' Net price is the list price less the percentage: price 20 with 15 gives 20 - 3 =
                ' 17, and 3 units give an amount of 51.
                GV.Rows(_i).Cells("PRECIO_HOY").Value = IIf(dto <> 0, precio - precio * (dto / 100), precio)
                GV.Rows(_i).Cells("IMPORTE_VENTA").Value = GV.Rows(_i).Cells("PRECIO_HOY").Value * GV.Rows(_i).Cells("VENTA_HOY").Value
                GV.Rows(_i).Cells("VENTA_HOY").Style.BackColor = Color.Khaki
            End If
        End If
        SumarFooter()
    End Sub

    Private Sub SumarFooter()
        Dim nLineas As Long = 0
        Dim cVenta As Double = 0
        Dim cant As Double = 0
        Dim precio As Double = 0
        Dim impBruto As Double = 0
        Dim cBonif As Double = 0
        Dim cTotal As Double = 0
        Dim impTotal As Double = 0
        Dim filtro As String = dv.RowFilter
        Dim dvAux As DataView = New DataView()
        ' dvAux is a second view of dv's table: with no filter the loop below walks every row,
        ' including rows hidden by the category filter, and the view bound to GV is not touched.
        dvAux = New DataView(dv.Table)
        dvAux.RowFilter = ""

        ' Only rows whose "(_)" flag is set are counted. Bonus units are counted in the unit
        ' totals but not in either amount.
        For Each fila As DataRowView In dvAux
            If NoNulosBool(fila("(_)")) Then
                nLineas += 1
                cant = NoNulosN(fila("VENTA_HOY"))
                cVenta += cant
                If vRejillaActual = "A" Or vRejillaActual = "H" Or vRejillaActual = "T" Or vRejillaActual = "S" Then
                    cBonif += NoNulosN(fila("C_BONIF"))
                    cTotal = cTotal + NoNulosN(fila("VENTA_HOY")) + NoNulosN(fila("C_BONIF"))
                Else
                    cTotal += NoNulosN(fila("VENTA_HOY"))
                End If
                If vvvWSemp = "BGR" Then
                    ' For company "BGR", the gross amount uses the box price instead of the unit
                    ' price.
                    precio = NoNulosN(fila("PRECIO_CAJA"))
                Else
                    precio = NoNulosN(fila("PRECIO"))
                End If
                ' Gross uses the list price and net uses PRECIO_HOY. With 2 units at 10 listed and
                ' 9 net, gross is 20, total is 18, and the discount label shows 2.
                impBruto += cant * precio
                precio = NoNulosN(fila("PRECIO_HOY"))
                impTotal += cant * precio
            End If
        Next

        If nLineas > 0 Then
            ' The line count appears in parentheses, and the label is blank when no line is
            ' selected.
            lblFooterL.Text = String.Format("({0})", nLineas)
        Else
            lblFooterL.Text = ""
        End If
        lblFooterCV.Text = Utils.CantidadFMTTexto(cVenta)
        lblFooterCB.Text = Utils.CantidadFMTTexto(cBonif)
        lblFooterCT.Text = Utils.CantidadFMTTexto(cTotal)
        lblFooterB.Text = FormatCurrency(impBruto, vvvDecimales)
        lblFooterIT.Text = FormatCurrency(impTotal, vvvDecimales)
        lblFooterD.Text = FormatCurrency(impBruto - impTotal, vvvDecimales)
        dvAux.RowFilter = filtro
    End Sub

    ''' <summary>
    ''' The discount type in DTO_TIPO sets the rule, and an empty type counts as "D". Type T fixes
    ''' the discount at DTO_MAX. Type C, or type D with a zero maximum, allows any value. Types A
    ''' and D with a maximum cap the value: a maximum of 10 turns 12 into 10. Any other type is not
    ''' checked.
    ''' </summary>
    Private Sub ValidarDescuento(ByVal _l As Long)
        Dim sDto As String = NoNulos(GV.Rows(_l).Cells("DTO_HOY").Value)
        sDto = sDto.Replace("%", "")
        Dim dto As Single
        Single.TryParse(sDto, dto)
        Dim dtoMax As Single = CSng(NoNulosN(GV.Rows(_l).Cells("DTO_MAX").Value))
        Dim tipo As String = NoNulos(GV.Rows(_l).Cells("DTO_TIPO").Value)
        If tipo = "" Then tipo = "D"

        Select Case tipo
            Case "T"
                If dto <> dtoMax Then
                    MsgBox("No se puede modificar el % DTO.", MsgBoxStyle.Information, "VALOR NO ACEPTADO")
                    GV.Rows(_l).Cells("DTO_HOY").Value = dtoMax
                End If
            Case "A", "C", "D"
                If (tipo = "D" And dtoMax = 0) Or tipo = "C" Then
                ElseIf dto > dtoMax Then
                    MsgBox(String.Format("El % DTO máximo admitido es ({0}%)", dtoMax.ToString()), MsgBoxStyle.Information, "VALOR NO ACEPTADO")
                    GV.Rows(_l).Cells("DTO_HOY").Value = dtoMax
                End If
        End Select
    End Sub

    Private Sub ValidarMultiplos(ByVal _l As Long, ByRef _promo As String, ByRef _cantidad As Double)
        ' PromoMultiploExacto gives the valid quantity for the promo. When it differs from the
        ' entry, both the cell and the caller's ByRef _cantidad take the corrected value.
        Dim cantMultiplo As Double = Venta.PromoMultiploExacto(_promo, _cantidad)
        If cantMultiplo <> _cantidad Then
            Avisos.Exclamacion(String.Format("La cantidad {0} no es válida para PROMO {1}", _cantidad.ToString(), _promo), "AJUSTADA CANTIDAD A MÚLTIPLO")
            _cantidad = cantMultiplo
            GV.Rows(_l).Cells("VENTA_HOY").Value = _cantidad
        End If
    End Sub

    Private Sub FinCeldaModulo(ByVal _fila As Integer)
        Dim cantInicial As Double = NoNulosN(GV.Rows(_fila).Cells("VENTA_HOY").Value)
        Dim cantOtras As Double, cantFila As Double, cantMax As Double
        ' Lots are grouped by their first letter only, so every lot whose code starts with the
        ' same letter shares one cap.
        Dim lote As String = Mid(NoNulos(GV.Rows(_fila).Cells("LOTE").Value), 1, 1)

        ' Ensures at least one module is selected.
        If numModulos.Value = 0 Then numModulos.Value = 1

        cantFila = NoNulosN(GV.Rows(_fila).Cells("VENTA_HOY").Value)
        ' For lots starting with "A", the cap comes from MIN_REQ; for all others, it comes from
        ' MAX_OPC.
        If Mid(NoNulos(GV.Rows(_fila).Cells("LOTE").Value), 1, 1) = "A" Then
            cantMax = NoNulosN(GV.Rows(_fila).Cells("MIN_REQ").Value)
        Else
            cantMax = NoNulosN(GV.Rows(_fila).Cells("MAX_OPC").Value)
        End If

        For i As Integer = 0 To GV.Rows.Count - 1
            If i <> _fila Then
                If lote = Mid(NoNulos(GV.Rows(i).Cells("LOTE").Value), 1, 1) Then cantOtras += NoNulosN(GV.Rows(i).Cells("VENTA_HOY").Value)
            End If
        Next

        ' Over the cap, the row keeps only what remains: cap 10, other rows 7, this row 5 gives 12
        ' > 10, so the row becomes 3. If nothing remains, it becomes 0.
        If cantOtras + cantFila > cantMax Then
            If cantMax - cantOtras > 0 Then
                GV.Rows(_fila).Cells("VENTA_HOY").Value = cantMax - cantOtras
            Else
                GV.Rows(_fila).Cells("VENTA_HOY").Value = 0
            End If
            MsgBox("Se ha ajustado la cantidad" & vbCrLf, MsgBoxStyle.Exclamation, "CANTIDAD EXCEDE EL LOTE")
        End If

        ' The selection flag follows the quantity as entered, before capping. A promo containing
        ' "+" sets bonus units from the quantity, through the shared _cantidad and _promo.
        If cantInicial <> 0 Then
            GV.Rows(_fila).Cells("(_)").Value = 1
            _cantidad = NoNulosN(GV.Rows(_fila).Cells("VENTA_HOY").Value)
            _promo = NoNulos(GV.Rows(_fila).Cells("PROMO").Value)
            If InStr(_promo, "+") <> 0 Then GV.Rows(_fila).Cells("C_BONIF").Value = Venta.UDBonificadas(_promo, _cantidad)
        Else
            GV.Rows(_fila).Cells("(_)").Value = 0
        End If
    End Sub

    Private Sub FinCeldaEscalado(ByVal _fila As Integer)
        Dim cantLote As Double = 0
        Dim cant As Double = NoNulosN(GV.Rows(_fila).Cells("VENTA_HOY").Value)
        ' The row counts as selected whenever its quantity is nonzero.
        GV.Rows(_fila).Cells("(_)").Value = IIf(cant <> 0, 1, 0)
        Dim precio As Double = NoNulosN(GV.Rows(_fila).Cells("PRECIO").Value)
        Dim lote As String = NoNulos(GV.Rows(_fila).Cells("LOTE").Value)
        Dim modulo As String = NoNulos(GV.Rows(_fila).Cells("MÓDULO").Value)
        Dim filtro As String = dv.RowFilter

        ' The filter is removed and the grid rebound, so the loop below sees every row of the lot,
        ' including rows the filter hides.
        If filtro.Length > 0 Then
            dv.RowFilter = ""
            GV.DataSource = dv
        End If

        Dim dto As Single
        Dim i As Integer
        ' The lot total matches the full LOTE code and ignores the module. The discount is then
        ' applied only to rows with the same lot and module.
        For i = 0 To GV.Rows.Count - 1
            If lote = NoNulos(GV.Rows(i).Cells("LOTE").Value) Then cantLote += NoNulosN(GV.Rows(i).Cells("VENTA_HOY").Value)
        Next

        ' The tier discount comes from BCEscalados for the user's campaign, module and lot total.
        dto = BCEscalados.GetDtoEscaladosByEscaladoCampana(vvvUsuCampana, modulo, lote, cantLote)

        For j As Integer = 0 To GV.Rows.Count - 1
            If lote = NoNulos(GV.Rows(j).Cells("LOTE").Value) And modulo = NoNulos(GV.Rows(j).Cells("Módulo").Value) Then
                precio = NoNulosN(GV.Rows(j).Cells("PRECIO").Value)
                GV.Rows(j).Cells("DTO_HOY").Value = dto
                If NoNulosN(GV.Rows(j).Cells("VENTA_HOY").Value) = 0 Then
                    GV.Rows(j).Cells("VENTA_HOY").Style.BackColor = Color.White
                    GV.Rows(j).Cells("PRECIO_HOY").Value = 0
                    GV.Rows(j).Cells("IMPORTE_VENTA").Value = 0
                Else
                    ' Each matching row is repriced with the shared discount, using the same
                    ' formula as SumarCantidad. Rows with no sale get zero price and amount.
                    GV.Rows(j).Cells("PRECIO_HOY").Value = IIf(dto <> 0, precio - precio * (dto / 100), precio)
                    GV.Rows(j).Cells("IMPORTE_VENTA").Value = GV.Rows(j).Cells("PRECIO_HOY").Value * GV.Rows(j).Cells("VENTA_HOY").Value
                    GV.Rows(j).Cells("VENTA_HOY").Style.BackColor = Color.Khaki
                End If
            End If
        Next

        ' The user's filter and binding are restored, and the cursor returns to the edited row.
        If filtro.Length > 0 Then
            dv.RowFilter = filtro
            GV.DataSource = dv
            PosicionaLinea(_fila)
        End If
    End Sub


End Class

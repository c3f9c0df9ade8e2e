Imports NorviNor.CRM.BC

Partial Public Class frmCarroCompra
    Inherits System.Windows.Forms.Form

    ''' <summary>Checks a module before it goes to the cart: every required lot ("A...") needs at least its MIN_REQ units. Returns the faults, "" when none.</summary>
    Private Function ValidaModulo() As String
        ' Each lot that falls short adds one line to m, and btnNuevoCarrito_Click stops the whole
        ' load when m is not empty.
        Dim m As String = ""
        ' Rows are grouped by their full lot code, so several rows of one lot count together, and
        ' lots whose code does not start with "A" are never checked.
        For Each lote In GV.Rows.Cast(Of DataGridViewRow).Where(Function(r) Mid(NoNulos(r.Cells("LOTE").Value), 1, 1) = "A").GroupBy(Function(r) NoNulos(r.Cells("LOTE").Value))
            ' The minimum is read from the lot's first row and scaled by the module count, with
            ' zero modules counted as one. For example, MIN_REQ 3 with 2 modules needs 6 units.
            Dim req = NoNulosN(lote.First().Cells("MIN_REQ").Value) * Math.Max(numModulos.Value, 1)
            ' For example, rows of that lot with 2 and 3 units sum to 5, which is below 6, so the
            ' fault reads "Lote A1: 5 de 6".
            Dim cant = lote.Sum(Function(r) NoNulosN(r.Cells("VENTA_HOY").Value))
            If cant < req Then m &= String.Format("Lote {0}: {1} de {2}{3}", lote.Key, cant, req, vbCrLf)
        Next
        Return m
    End Function

    Private Function Ignorarventas() As Boolean
        ' No is the default button, so pressing Enter keeps the pending quantities. The function
        ' returns True only on Yes, and callers leave when it is False.
        Return MsgBox("Hay cantidades que no se han pasado al carro." & vbCrLf & "¿ Ignorarlas ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENCIÓN") = MsgBoxResult.Yes
    End Function

    Private Sub LimpiarGrids()
        ' The columns are cleared along with the source, so the next load builds its columns from
        ' its own table.
        GV.DataSource = Nothing : GV.Columns.Clear()
        GV1.DataSource = Nothing
    End Sub

    ''' <summary>Today's price of row i: the box price, or the unit price (box price / units per box) when sold by unit, less the row's discount.</summary>
    Private Sub PonePrecioCajaUnidad(ByVal i As Long)
        Dim pc As Double = NoNulosN(GV.Rows(i).Cells("PRECIO_CAJA").Value)
        Dim ud As Double = NoNulosN(GV.Rows(i).Cells("UD_CAJA").Value)
        ' Zero units per box counts as 1. For example, box price 24 with 12 units sold by unit
        ' gives 2 before the discount.
        If ud = 0 Then ud = 1
        Dim p As Double = If(NoNulos(GV.Rows(i).Cells("TU").Value) = "C", pc, pc / ud)
        ' Dots become commas before the discount is parsed, as in btnNuevoCarrito_Click, so both
        ' paths read "10.5" alike.
        GV.Rows(i).Cells("PRECIO_HOY").Value = Venta.NetoDesdepDto(p, Venta.pDtoDesdeDescuento(Replace(NoNulos(GV.Rows(i).Cells("DTO_HOY").Value), ".", ",")))
    End Sub

    Private Sub frmCarroCompra_Load(sender As Object, e As EventArgs) Handles Me.Load
        cboEscalado.Items.Clear()
        Dim t As DataTable = BCEscalados.GetEscaladosByEscaladoCampana("", vvvUsuCampana)
        If t IsNot Nothing AndAlso t.Rows.Count > 0 Then
            ' ToTable with distinct set lists each module of the campaign only once, however many
            ' rows it has.
            For Each r As DataRow In t.DefaultView.ToTable(True, "Modulo").Rows
                cboEscalado.Items.Add(NoNulos(r(0)))
            Next
        End If
        ' With no escalados, the combo and its label are both hidden.
        cboEscalado.Visible = cboEscalado.Items.Count > 0
        lblEscalados.Visible = cboEscalado.Visible
    End Sub

    Private Sub GV_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles GV.CellEndEdit
        ' Edits outside data rows are ignored.
        If e.RowIndex < 0 Then Exit Sub
        ' Module and escalado rows use their own handlers and then the footer sum. Plain rows
        ' leave through Exit Sub and rely on SumarCantidad instead.
        If btnVPModulo.Tag = "." Then
            FinCeldaModulo(e.RowIndex)
        ElseIf cboEscalado.Tag = "." Then
            FinCeldaEscalado(e.RowIndex)
        Else
            Dim cant As Double = NoNulosN(GV.Rows(e.RowIndex).Cells("VENTA_HOY").Value)
            Dim promo As String = NoNulos(GV.Rows(e.RowIndex).Cells("PROMO").Value)
            ' Bonus units are recomputed only with both a promotion and a quantity. Otherwise
            ' C_BONIF keeps its value.
            If promo <> "" AndAlso cant <> 0 Then
                ValidarMultiplos(e.RowIndex, promo, cant)
                GV.Rows(e.RowIndex).Cells("C_BONIF").Value = Venta.UDBonificadas(promo, cant)
            End If
            ' A row is checked exactly when it has a quantity, and that check is what
            ' btnNuevoCarrito_Click uses to pick rows.
            GV.Rows(e.RowIndex).Cells("(_)").Value = (cant <> 0)
            ' The discount is validated before the price is recomputed, so PRECIO_HOY uses the
            ' checked discount.
            If GV.Columns(e.ColumnIndex).Name.ToUpper = "DTO_HOY" Then ValidarDescuento(e.RowIndex)
            PonePrecioCajaUnidad(e.RowIndex)
            SumarCantidad(e.RowIndex)
            Exit Sub
        End If
        SumarFooter()
    End Sub

    Private Sub GV_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles GV.ColumnWidthChanged
        ' While GV.Tag is "." width changes are not stored. Otherwise each width is saved under
        ' the form name and column name.
        If GV.Tag = "." Then Exit Sub
        SaveSetting(Me.Name, "GV", e.Column.Name, e.Column.Width.ToString)
    End Sub

    Private Sub GV_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles GV.DataBindingComplete
        ' Stock is shown only when all three stock columns are bound, so other grids bind
        ' unchanged.
        If GV.Columns.Contains("STOCK_C") AndAlso GV.Columns.Contains("STOCK_U") AndAlso GV.Columns.Contains("F_ENTRADA") Then BCPedidos.ShowStockShopingCart(GV)
    End Sub

    Private Sub GV_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles GV.EditingControlShowing
        ' The editing text box selects its content, so typing replaces the cell value.
        If TypeOf e.Control Is TextBox Then CType(e.Control, TextBox).SelectAll()
    End Sub

    Private Sub grid_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles grid.CellEndEdit
        Dim l As Long
        ' l starts at 0 when passed to grabaLinea, and the totals are recomputed after the line is
        ' written.
        grabaLinea(l)
        calcularTotales()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Each tick swaps red with the exit button's colour, so the button blinks until
        ' btnOfertas_Click stops the timer.
        btnOfertas.BackColor = If(btnOfertas.BackColor = Color.Red, btnSalir.BackColor, Color.Red)
    End Sub

    Private Sub btnCerrarMoroso_Click(sender As Object, e As EventArgs) Handles btnCerrarMoroso.Click
        PanelMoroso.Visible = False
        GVDeuda.Visible = False
    End Sub

    Private Sub btnCheckPagos_Click(sender As Object, e As EventArgs) Handles btnCheckPagos.Click
        ControlDeuda()
    End Sub

    Private Sub btnCompStock_Click(sender As Object, e As EventArgs) Handles btnCompStock.Click
        For i As Long = 0 To grid.Rows.Count - 1
            ' Stock is shown for each purchase row before the row is marked.
            MuestraStockPedidoGrid(i)
            Venta.MarcarSinStock(grid, i)
        Next
    End Sub

    Private Sub btnOfertas_Click(sender As Object, e As EventArgs) Handles btnOfertas.Click
        Try
            ' Pending quantities block the switch unless the user agrees to drop them.
            If HayVentas() AndAlso Not Ignorarventas() Then Exit Sub
            ' Grid "A" keeps discount and promotion on the rows after btnNuevoCarrito_Click loads
            ' them.
            vRejillaActual = "A"
            BotonesBloquear()
            BotonesDefecto()
            QuitarFiltro()
            Timer1.Stop()
            btnOfertas.BackColor = Color.Black
            btnOfertas.ForeColor = Color.White
            CargarOfertas()
            PosicionaLinea0()
            GV1.Visible = False
        Catch ex As Exception
            MsgBox("Error catch (frmCarroCompra.btnOfertas): " & ex.Message)
        Finally
            ' Finally unlocks the buttons after an early exit or an error too.
            BotonesDesbloquear()
        End Try
    End Sub

    Private Sub btnPedidos2_Click(sender As Object, e As EventArgs) Handles btnPedidos2.Click
        Try
            If HayVentas() AndAlso Not Ignorarventas() Then Exit Sub
            vRejillaActual = "S"
            BotonesBloquear()
            BotonesDefecto()
            QuitarFiltro()
            LimpiarGrids()
            GV1.Visible = False
            btnPedidos2.BackColor = Color.Black
            btnPedidos2.ForeColor = Color.White
            ' An empty vvvWSemp loads orders per article from CTMK. Otherwise the history comes
            ' from MostrarHistorico2WS.
            If vvvWSemp.Length = 0 Then
                CargarPedidosxArticuloCTMK()
            Else
                MostrarHistorico2WS()
            End If
        Catch ex As Exception
            MsgBox("Error catch (frmCarroCompra.btnPedidos2): " & ex.Message)
        Finally
            BotonesDesbloquear()
        End Try
    End Sub

    Private Sub btnSalvarConf_Click(sender As Object, e As EventArgs) Handles btnSalvarConf.Click
        ' Column order is stored under the form name plus "-E", and widths are saved separately.
        BC.Base.SaveOrderColumnsGrid(Name & "-E", GV)
        SalvarAnchoColumnas()
    End Sub

    Private Sub cboEscalado_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboEscalado.SelectedIndexChanged
        ' Me.Tag "." suppresses the reload, and a negative index means nothing is selected.
        If Me.Tag = "." OrElse cboEscalado.SelectedIndex < 0 Then Exit Sub
        Try
            If HayVentas() AndAlso Not Ignorarventas() Then Exit Sub
            vRejillaActual = "E"
            BotonesBloquear()
            CargarEscalados()
            PosicionaLinea0()
        Finally
            BotonesDesbloquear()
        End Try
    End Sub

    ''' <summary>Required lots ("A...") take their lot quantity times the number of modules.</summary>
    Private Sub numModulos_ValueChanged(sender As Object, e As EventArgs) Handles numModulos.ValueChanged, numModulos.TextChanged
        ' Only module mode rescales quantities.
        If btnVPModulo.Tag <> "." Then Exit Sub
        For Each r As DataGridViewRow In GV.Rows
            If Mid(NoNulos(r.Cells("LOTE").Value), 1, 1) = "A" Then
                ' For example, C_LOTE 4 with 3 modules gives 12 and checks the row. A result of 0
                ' unchecks it.
                r.Cells("VENTA_HOY").Value = NoNulosN(r.Cells("C_LOTE").Value) * numModulos.Value
                r.Cells("(_)").Value = r.Cells("VENTA_HOY").Value <> 0
            End If
        Next
        SumarFooter()
    End Sub

    Private Sub txtCodigo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigo.KeyDown, txtDescripcion.KeyDown
        ' Enter or Down moves from either search box into the grid at its first line.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            GV.Focus()
            PosicionaLinea0()
        End If
    End Sub

    Private Sub txtPortes_GotFocus(sender As Object, e As EventArgs) Handles txtPortes.GotFocus
        txtPortes.BackColor = vvvColorF : txtPortes.SelectAll()
    End Sub

    Private Sub txtPortes_LostFocus(sender As Object, e As EventArgs) Handles txtPortes.LostFocus
        ' A read-only box returns to pale goldenrod instead of the normal colour.
        txtPortes.BackColor = If(txtPortes.ReadOnly, Color.PaleGoldenrod, vvvColorE)
    End Sub

    Private Sub txtPortes_TextChanged(sender As Object, e As EventArgs) Handles txtPortes.TextChanged
        ' Totals follow each change except while grid.Tag is ".", as during the cart load in
        ' btnNuevoCarrito_Click.
        If grid.Tag <> "." Then calcularTotales()
    End Sub
End Class

Partial Public Class frmColaboradoresLiq
    ' The liquidation on screen: a new one has Id 0 until it is saved.
    Private vLq As New ColaboradoresLqCab

    ''' <summary>
    ''' The collaborator rows carry Perfil, FP, IRPF and the six IBAN parts, which the selection
    ''' handler reads through Colaborador() without another query.
    ''' </summary>
    Private Sub frmColaboradoresLiq_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        rcCol = ObtenerDatos("SELECT Codigo, Nombre, Perfil, FP, IRPF, IBAN1, IBAN2, IBAN3, IBAN4, IBAN5, IBAN6 FROM Colaboradores ORDER BY Nombre")
        cboColaborador.DisplayMember = "Nombre"
        cboColaborador.ValueMember = "Codigo"
        cboColaborador.DataSource = rcCol
        ' No collaborator is selected after binding. Nuevo then calls the selection handler, which
        ' exits while Colaborador() is Nothing.
        cboColaborador.SelectedIndex = -1
        Base.CargarFP(cboFP)
        Nuevo()
    End Sub

    ''' <summary>
    ''' Each time the window is activated with no collaborator chosen, focus goes to the
    ''' collaborator combo.
    ''' </summary>
    Private Sub frmColaboradoresLiq_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If cboColaborador.SelectedIndex < 0 Then cboColaborador.Focus()
    End Sub

    ''' <summary>
    ''' Returns the selected combo row, or Nothing when nothing is selected or the item is not a
    ''' DataRowView.
    ''' </summary>
    Private Function Colaborador() As DataRowView
        Return TryCast(cboColaborador.SelectedItem, DataRowView)
    End Function

    ''' <summary>
    ''' Returns False when no collaborator is selected. The flag is passed to the DAO calls for
    ''' searching, saving and deleting.
    ''' </summary>
    Private Function Supervisor() As Boolean
        Return Colaborador() IsNot Nothing AndAlso NoNulos(Colaborador()("Perfil")) = PerfilSupervisor()
    End Function

    ''' <summary>
    ''' Only the exact dd/MM/yyyy form is accepted. An empty mask or an impossible day, such as 31
    ''' in month 02, returns Nothing instead of throwing.
    ''' </summary>
    Private Shared Function LeeFecha(m As MaskedTextBox) As Date?
        Dim d As Date
        If Date.TryParseExact(m.Text, "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d) Then Return d
        Return Nothing
    End Function

    ''' <summary>
    ''' Nothing empties the box, and a date is written back in the same dd/MM/yyyy form that
    ''' LeeFecha parses.
    ''' </summary>
    Private Shared Sub PonFecha(m As MaskedTextBox, d As Date?)
        m.Text = If(d.HasValue, d.Value.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture), "")
    End Sub

    Private Sub cboColaborador_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboColaborador.SelectedIndexChanged
        Dim r = Colaborador()
        If r Is Nothing Then Exit Sub
        lblColaborador.Text = NoNulos(r("Nombre"))
        lblPerfil.Text = NoNulos(r("Perfil"))
        txtIBAN.Text = NoNulos(r("IBAN1")) : txtCCCE.Text = NoNulos(r("IBAN2")) : txtCCCO.Text = NoNulos(r("IBAN3"))
        txtCCCD.Text = NoNulos(r("IBAN4")) : txtCCCC.Text = NoNulos(r("IBAN5")) : txtIBAN6.Text = NoNulos(r("IBAN6"))
        ' The six bank parts are checked as one joined string. Exactly one of the two labels is
        ' visible afterwards.
        lblCtaSI.Visible = CompruebaIBAN(txtIBAN.Text & txtCCCE.Text & txtCCCO.Text & txtCCCD.Text & txtCCCC.Text & txtIBAN6.Text)
        lblCtaNO.Visible = Not lblCtaSI.Visible
        ' Defaults are applied only to an unsaved liquidation. A new one gets the collaborator's
        ' form of payment and IRPF, and lines from a previous collaborator are dropped. A loaded
        ' liquidation keeps its stored values.
        If vLq.Id = 0 Then
            cboFP.SelectedValue = NoNulos(r("FP"))
            ' The collaborator's own IRPF percentage is used when it is above zero. A zero or null
            ' value falls back to vvvPIRPF.
            pIRPFC.Text = Fmt2D(If(NoNulosN(r("IRPF")) > 0, NoNulosN(r("IRPF")), vvvPIRPF))
            GridP.DataSource = Nothing : GridL.DataSource = Nothing : SwP = False : SwL = False
            Recalcular()
        End If
    End Sub

    Private Sub btnColaborador_Click(sender As Object, e As EventArgs) Handles btnColaborador.Click
        Dim F As New frmColaboradoresBuscador
        F.btnEditar.Tag = "."
        ' The selection changes only when the dialog returns OK with a current row. Setting
        ' SelectedValue fires the handler above.
        If F.ShowDialog(Me) = DialogResult.OK AndAlso F.Grid.CurrentRow IsNot Nothing Then
            cboColaborador.SelectedValue = F.Grid.CurrentRow.DataBoundItem("Código").ToString
        End If
        F.Dispose()
    End Sub

    ''' <summary>
    ''' The new ColaboradoresLqCab has Id 0, which the selection handler and btnBorrar rely on. The
    ''' series defaults to the current year and the number is left empty.
    ''' </summary>
    Private Sub Nuevo()
        vLq = New ColaboradoresLqCab
        lblIDLiquidacion.Text = ""
        txtSr.Text = Year(Now).ToString : txtNumero.Text = ""
        PonFecha(Fecha, Today) : PonFecha(FechaPago, Nothing)
        For Each t As Control In {txt1, txt2, txt3, txt4, txt5, txt6, Nota, txtRefPago, Abono, Cargo}
            t.Text = ""
        Next
        GridP.DataSource = Nothing : GridL.DataSource = Nothing : SwP = False : SwL = False
        ' The handler is called directly because the selection does not change here, so no event
        ' would fire. This reapplies the current collaborator's defaults.
        cboColaborador_SelectedIndexChanged(cboColaborador, EventArgs.Empty)
        Recalcular()
    End Sub

    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        Nuevo()
        cboColaborador.Focus()
    End Sub

    ' Pending sales of the collaborator up to the liquidation date.
    Private Sub btnBuscarPdte_Click(sender As Object, e As EventArgs) Handles btnBuscarPdte.Click
        If Colaborador() Is Nothing Then Exit Sub
        GridP.DataSource = DAOColaboradores.VentasLiquidacion(cboColaborador.SelectedValue, Supervisor(), LeeFecha(Fecha))
        SwP = True
        ' An empty copy of the pending table's columns is bound to GridL only when GridL has no
        ' table yet, so Mover has a target table and existing lines stay.
        If GridL.DataSource Is Nothing Then GridL.DataSource = CType(GridP.DataSource, DataTable).Clone()
    End Sub

    ' The liquidation Sr-Numero of the collaborator; without a number, the liquidation search.
    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        ' With no collaborator, or a number that Val reads as 0 (empty or non-numeric), the
        ' liquidation search window opens without blocking. It is preselected with the current
        ' collaborator when there is one.
        If Colaborador() Is Nothing OrElse Val(txtNumero.Text) = 0 Then
            Dim F As New frmColaboradoresBuscarLq
            F.Show()
            If Colaborador() IsNot Nothing Then F.cboColaborador.SelectedValue = cboColaborador.SelectedValue
            Exit Sub
        End If
        ' Val reads leading digits, so "12a" searches number 12.
        Dim lq = DAOColaboradores.GetLiquidacion(cboColaborador.SelectedValue, txtSr.Text, CInt(Val(txtNumero.Text)))
        If lq Is Nothing Then
            MsgBox("No existe la liquidación " & txtSr.Text & "-" & txtNumero.Text)
            Exit Sub
        End If
        ' The loaded liquidation replaces vLq. Its non-zero Id stops later collaborator changes
        ' from resetting its lines and defaults.
        vLq = lq
        lblIDLiquidacion.Text = lq.Id.ToString
        PonFecha(Fecha, lq.Fecha) : PonFecha(FechaPago, lq.FechaPago)
        txt1.Text = lq.txt1 : txt2.Text = lq.txt2 : txt3.Text = lq.txt3 : txt4.Text = lq.txt4 : txt5.Text = lq.txt5 : txt6.Text = lq.txt6
        Nota.Text = lq.Nota : txtRefPago.Text = lq.RefPago : cboFP.SelectedValue = NoNulos(lq.FP)
        Abono.Text = Fmt2D(lq.AbonoI) : Cargo.Text = Fmt2D(lq.CargoI) : pIRPFC.Text = Fmt2D(lq.IRPFP)
        ' The lines are fetched by the liquidation's series and number, with no date limit. A null
        ' Numero is passed as 0.
        GridL.DataSource = DAOColaboradores.VentasLiquidacion(lq.Colaborador, Supervisor(), Nothing, lq.Sr, lq.Numero.GetValueOrDefault)
        SwL = True
        ' The pending grid gets an empty table with the same columns, so lines can be moved back.
        ' Pending sales must be searched again.
        GridP.DataSource = CType(GridL.DataSource, DataTable).Clone() : SwP = False
        Recalcular()
    End Sub

    ' Moves the selected line (or every line) from one grid to the other.
    Private Sub Mover(desde As DataGridView, hacia As DataGridView, todo As Boolean)
        ' Both grids must be bound to DataTables. Otherwise nothing moves.
        Dim o = TryCast(desde.DataSource, DataTable), d = TryCast(hacia.DataSource, DataTable)
        If o Is Nothing OrElse d Is Nothing Then Exit Sub
        Dim filas As New List(Of DataRow)
        If todo Then
            ' Rows are first copied into a list, because removing rows from o.Rows while looping
            ' over it would break the enumeration.
            filas.AddRange(o.Rows.Cast(Of DataRow))
        ElseIf desde.CurrentRow IsNot Nothing Then
            filas.Add(CType(desde.CurrentRow.DataBoundItem, DataRowView).Row)
        End If
        For Each r In filas
            ' The row is copied into the target table and then removed from the source, so each
            ' sale sits in one grid at a time.
            d.ImportRow(r)
            o.Rows.Remove(r)
        Next
        Recalcular()
    End Sub

    Private Sub btnPoner_Click(sender As Object, e As EventArgs) Handles btnPoner.Click
        Mover(GridP, GridL, True)
    End Sub

    Private Sub btnPonerL_Click(sender As Object, e As EventArgs) Handles btnPonerL.Click
        Mover(GridP, GridL, False)
    End Sub

    Private Sub btnQuitarL_Click(sender As Object, e As EventArgs) Handles btnQuitarL.Click
        Mover(GridL, GridP, False)
    End Sub

    Private Sub btnQuitar_Click(sender As Object, e As EventArgs) Handles btnQuitar.Click
        Mover(GridL, GridP, True)
    End Sub

    ' Totals from the liquidation lines, the credit/charge and the IRPF percentage (BCColaboradores.CalcularLiquidacion).
    Private Sub Recalcular()
        ' The credit, the charge and the IRPF percentage are taken from the text boxes on each
        ' call, so the totals reflect what is typed.
        vLq.AbonoI = CDec(NoNulosN(Abono.Text))
        vLq.CargoI = CDec(NoNulosN(Cargo.Text))
        vLq.IRPFP = CSng(NoNulosN(pIRPFC.Text))
        Dim dt = TryCast(GridL.DataSource, DataTable)
        ' When no lines table is bound, a new empty table with the Vendido and Comisión columns is
        ' passed instead, so the calculation still gets a table.
        If dt Is Nothing Then dt = New DataTable : dt.Columns.Add("Vendido") : dt.Columns.Add("Comisión")
        BC.BCColaboradores.CalcularLiquidacion(vLq, dt)
        ' The results are read back from vLq after CalcularLiquidacion has filled them.
        p1.Text = Fmt2D(vLq.VentasP) : VentasP.Text = Fmt2D(vLq.Prima) : VentasI.Text = Fmt2D(vLq.VentasI)
        AnulacionesN.Text = Fmt0D(vLq.AnulacionesP) : AnulacionesI.Text = Fmt2D(vLq.AnulacionesI)
        IRPFBase.Text = Fmt2D(vLq.IRPFB) : IRPFImporte.Text = Fmt2D(vLq.IRPFI) : Total.Text = Fmt2D(vLq.Total)
    End Sub

    Private Sub btnGrabar_Click(sender As Object, e As EventArgs) Handles btnGrabar.Click
        Dim dt = TryCast(GridL.DataSource, DataTable)
        If Colaborador() Is Nothing Then
            MsgBox("Seleccione el colaborador")
            Exit Sub
        End If
        ' A liquidation is saved only with a collaborator and at least one line.
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
            MsgBox("La liquidación no tiene ventas")
            Exit Sub
        End If
        ' Totals are recalculated before saving, so vLq carries figures that match the current
        ' lines and amounts.
        Recalcular()
        vLq.Colaborador = cboColaborador.SelectedValue : vLq.Sr = txtSr.Text : vLq.Numero = CInt(Val(txtNumero.Text))
        ' An empty or invalid date is saved as today.
        vLq.Fecha = If(LeeFecha(Fecha), Today)
        vLq.txt1 = txt1.Text : vLq.txt2 = txt2.Text : vLq.txt3 = txt3.Text : vLq.txt4 = txt4.Text : vLq.txt5 = txt5.Text : vLq.txt6 = txt6.Text
        vLq.Nota = Nota.Text : vLq.FP = NoNulos(cboFP.SelectedValue) : vLq.RefPago = txtRefPago.Text
        ' Each line's Id column is converted to Long and sent with the header.
        DAOColaboradores.GrabarLiquidacion(vLq, dt.Rows.Cast(Of DataRow).Select(Function(r) CLng(r("Id"))), Supervisor())
        ' The number and Id are read back from vLq after saving, so whatever the save assigned
        ' shows on screen.
        txtNumero.Text = vLq.Numero.ToString : lblIDLiquidacion.Text = vLq.Id.ToString
    End Sub

    Private Sub btnBorrar_Click(sender As Object, e As EventArgs) Handles btnBorrar.Click
        ' Only a saved liquidation (Id not 0) can be deleted. After deletion the form resets to a
        ' new one.
        If vLq.Id = 0 Then Exit Sub
        If MsgBox("¿Borrar la liquidación " & vLq.Sr & "-" & vLq.Numero & "?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        DAOColaboradores.BorrarLiquidacion(vLq, Supervisor())
        Nuevo()
    End Sub

    Private Sub btnRegistrarPago_Click(sender As Object, e As EventArgs) Handles btnRegistrarPago.Click
        If vLq.Id = 0 Then
            MsgBox("Grabe la liquidación antes de registrar el pago")
            Exit Sub
        End If
        ' An empty or invalid payment date becomes today before it is read. This way vLq.FechaPago
        ' always gets a date.
        If LeeFecha(FechaPago) Is Nothing Then PonFecha(FechaPago, Today)
        vLq.FechaPago = LeeFecha(FechaPago) : vLq.RefPago = txtRefPago.Text : vLq.FP = NoNulos(cboFP.SelectedValue)
        DAOColaboradores.RegistrarPagoLiquidacion(vLq)
    End Sub

    Private Sub btnFecha_Click(sender As Object, e As EventArgs) Handles btnFecha.Click
        PonFecha(Fecha, Today)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        PonFecha(FechaPago, Today)
    End Sub

    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        Dim dt = TryCast(GridL.DataSource, DataTable)
        ' Printing needs at least one liquidation line.
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Exit Sub
        Dim Imp As New Impresion.Imprimir
        Imp.ImprimirGrid(vvvAplicacion, "Liquidación " & txtSr.Text & "-" & txtNumero.Text, lblColaborador.Text & "  Total: " & Total.Text, dt, GridL)
        Imp = Nothing
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        MostrarManual("Colaboradores", "Lq")
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        MostrarVideo("Colaboradores", "Lq")
    End Sub

    Private Sub GridP_SelectionChanged(sender As Object, e As EventArgs) Handles GridP.SelectionChanged
        btnPonerL.Enabled = GridP.CurrentRow IsNot Nothing
    End Sub

    Private Sub GridP_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles GridP.CellFormatting
        ' Cancellations (negative commission) show in red.
        If sender.Columns(e.ColumnIndex).Name = "Comisión" AndAlso NoNulosN(e.Value) < 0 Then e.CellStyle.ForeColor = Color.Red
    End Sub

    Private Sub GridP_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles GridP.ColumnWidthChanged
        ' A non-empty Tag means widths are being set in code, so nothing is saved.
        If sender.Tag <> "" Then Exit Sub
        For v As Integer = 0 To sender.Columns.Count - 1
            SaveSetting(Me.Name, sender.Name, sender.Columns.Item(v).Name, sender.Columns.Item(v).Width.ToString)
        Next
    End Sub

    ''' <summary>
    ''' Both grids read widths saved under GridP's name, and only GridP saves them, so GridL follows
    ''' GridP's column widths. Tag is raised so the width changes made here are not saved.
    ''' </summary>
    Private Sub GridP_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles GridP.DataBindingComplete, GridL.DataBindingComplete
        sender.Tag = "."
        For v As Integer = 0 To sender.Columns.Count - 1
            sender.Columns.Item(v).Width = GetSetting(Me.Name, GridP.Name, sender.Columns.Item(v).Name, "100")
        Next
        ' The Id check skips tables without that column. When Id is present, Fecha, Vendido and
        ' Comisión are expected to be there too.
        If sender.Columns.Contains("Id") Then
            sender.Columns("Id").Visible = False
            sender.Columns("Fecha").DefaultCellStyle.Format = "d"
            sender.Columns("Vendido").DefaultCellStyle.Format = "c2"
            sender.Columns("Comisión").DefaultCellStyle.Format = "c2"
        End If
        sender.Tag = ""
    End Sub

    Private Sub Campo_GotFocus(sender As Object, e As EventArgs) Handles Abono.GotFocus, Cargo.GotFocus, IRPFBase.GotFocus, IRPFImporte.GotFocus, Nota.GotFocus, p4.GotFocus,
            pIRPFC.GotFocus, txt1.GotFocus, txt2.GotFocus, txt3.GotFocus, txt4.GotFocus, txt5.GotFocus, txt6.GotFocus, txtRefPago.GotFocus
        sender.backcolor = vvvColorF
        sender.selectall()
    End Sub

    Private Sub Campo_LostFocus(sender As Object, e As EventArgs) Handles Abono.LostFocus, Cargo.LostFocus, IRPFBase.LostFocus, IRPFImporte.LostFocus, Nota.LostFocus, p4.LostFocus,
            pIRPFC.LostFocus, txt1.LostFocus, txt2.LostFocus, txt3.LostFocus, txt4.LostFocus, txt5.LostFocus, txt6.LostFocus, txtRefPago.LostFocus
        sender.backcolor = vvvColorE
        ' Only the three amount fields are reformatted on leaving and trigger a recalculation, so
        ' the totals follow each edit.
        If sender Is Abono OrElse sender Is Cargo OrElse sender Is pIRPFC Then
            sender.Text = Fmt2D(sender.Text)
            Recalcular()
        End If
    End Sub

    Private Sub Campo_KeyDown(sender As Object, e As KeyEventArgs) Handles Abono.KeyDown, Cargo.KeyDown, Nota.KeyDown, p4.KeyDown, pIRPFC.KeyDown,
            txt1.KeyDown, txt2.KeyDown, txt3.KeyDown, txt4.KeyDown, txt5.KeyDown, txt6.KeyDown, txtRefPago.KeyDown
        ' Enter moves to the next field (the note keeps Enter for its new lines), Up to the previous one.
        If e.KeyCode = Keys.Enter AndAlso sender IsNot Nota Then
            ' The arguments move forward, through tab stops only, into nested controls, and wrap
            ' from the last field to the first.
            SelectNextControl(sender, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up AndAlso sender IsNot Nota Then
            SelectNextControl(sender, False, True, True, True)
        End If
    End Sub
End Class

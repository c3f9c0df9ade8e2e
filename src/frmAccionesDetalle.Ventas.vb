' Event handlers and helpers of the action-detail form that manage the sale cart grid, the SMS and
' LOPD buttons, automatic dialling, tab switching and note synchronisation. When the form is
' shown, the Shown handler sets up the title and controls, may dial the contact, and chooses the
' opening tab. After that, each tab change goes through MostrarPestanas, which loads that tab's
' data from the DAO classes and usually calls SincronizarNotas so the notes box on the main tab
' and the one on the meeting tab hold the same text. GridI.Tag acts as a shared flag: while it is
' "." the grid is being rebuilt, and GridI_ColumnWidthChanged must not save column widths. The
' dialling code shares state through form fields: vTelefonoMarcado, vTipoNumeroTelefono,
' vFechaInicio and vLlamadaLanzada.
Imports NorviNor
Imports NorviNor.CRM.Dialer

Partial Public Class frmAccionesDetalle
    Inherits Form

#Region " GridI  Cart de la Venta"

    Private Sub txtRefVenta_KeyDown(sender As Object, e As KeyEventArgs) Handles txtRefVenta.KeyDown

        ' Tab or Enter moves forward to the amount field, and Left or Up moves back to the payment
        ' combo, so the reference box can be passed with the keyboard alone.
        Select Case e.KeyCode
            Case Keys.Tab, Keys.Enter
                Me.numImporte.Focus()
            Case Keys.Left, Keys.Up
                Me.cboFP.Focus()
        End Select

    End Sub

    Private Sub txtRefVenta_LostFocus(sender As Object, e As EventArgs) Handles txtRefVenta.LostFocus

        ' Late-bound call on sender, which resets the background of whichever control raised the
        ' event to vvvColorE.
        sender.backcolor = vvvColorE

    End Sub
#End Region

#Region " SMS "
    Private Sub btnSMS_Click(sender As Object, e As EventArgs) Handles btnEnviarSMS.Click

        ' A mobile number is required, so the handler warns, puts the cursor in the mobile box and
        ' stops before any sending is attempted.
        If txtMovil.Text = "" Then
            DigoA("smsaviso1")
            txtMovil.Focus()
            Exit Sub
        End If

        NorviNor.CRM.MailSMS.SMS.EnviarSMS(vvvAplicacion, txtNombre.Text, Me.IDContacto, Me.TipoContacto, Me.txtMovil.Text, "", False, True)

    End Sub
#End Region

#Region " LLAMADA AUTOMÁTICA "
    ''' <summary>
    ''' Chooses the number in a fixed order: first phone, then second phone, then mobile. If all
    ''' three are empty, numero stays "" and vTipoNumeroTelefono keeps its previous value, and the
    ''' empty number is left for LanzarLlamada to reject during validation.
    ''' </summary>
    Private Sub LanzarLlamadaAutomatica()
        '-----------------------------------------------------------------------------
        ' Determina el número que debe marcarse, según el tipo seleccionado,
        ' o si no hay tipo, el primero disponible
        '-----------------------------------------------------------------------------
        Dim numero As String = ""

        If txtTelefono.Text <> "" Then
            numero = txtTelefono.Text
            vTipoNumeroTelefono = "1" '1 = 1º telefono
        ElseIf txtTelefono2.Text <> "" Then
            numero = txtTelefono2.Text
            vTipoNumeroTelefono = "2" '2 = 2º telefono
        ElseIf txtMovil.Text <> "" Then
            numero = txtMovil.Text
            vTipoNumeroTelefono = "M" 'M = móvil
        End If

        vTelefonoMarcado = numero
        LanzarLlamada(numero)

    End Sub

    ''' <summary>
    ''' Validation runs on the bare number, before vvvPrefijo is added. An invalid number returns
    ''' before vLlamadaLanzada is reset, so the flag keeps whatever value it had. With no
    ''' switchboard configured, the flag ends as False and no call is made.
    ''' </summary>
    Private Sub LanzarLlamada(numero As String)

        '-----------------------------------------------------------------------------
        ' Comprueba validez del número
        '-----------------------------------------------------------------------------
        If Not BC.Base.IsValidNumeroTelefono(numero, vvvCampanaSector) Then Exit Sub
        vLlamadaLanzada = False

        '-----------------------------------------------------------------------------
        ' Captura hora de marcación
        '-----------------------------------------------------------------------------
        vFechaInicio = FormatDateTime(Now, DateFormat.ShortDate) & " " & FormatDateTime(Now, DateFormat.ShortTime)

        '-----------------------------------------------------------------------------
        ' Lanza la llamada, y marca el flag vLlamadaLanzada
        '-----------------------------------------------------------------------------
        If vvvCentralitaActiva <> "" Then
            Dim dialer As New clsDialer
            Dim Link As Long
            ' The prefix goes only on the dialled string; vTelefonoMarcado, set by the caller,
            ' keeps the number without it.
            If vvvPrefijo <> "" Then numero = vvvPrefijo & numero

            ' The agent status and the green and azure button colours are set before Llamar, and
            ' they are left unchanged even if the dial returns a negative link.
            PoneEstadoColaborador("Hablando")

            btnLlamar.BackColor = Color.Lime : btnLlamar.Refresh()
            btnColgar.BackColor = Color.Azure : btnColgar.Refresh()

            Link = dialer.Llamar(numero, vvvUsu, vvvAplicacion, vvvCentralitaActiva)

            ' A link of zero or more counts as a placed call; a negative value leaves
            ' vLlamadaLanzada False.
            If Link >= 0 Then vLlamadaLanzada = True
        End If

    End Sub
#End Region ' LLAMADA AUTOMÁTICA ==========================================

#Region " FORMULARIO "
    Private Sub frmAccionesDetalle_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        AvisoEspera("")
        PosicionaNota()
        LeerColaborador()

        vvvNombreCampana = NombreCampana(vvvUsuCampana)
        vvvNombreLista = NombreLista(vvvUsuLista)
        Me.Text = String.Format("Acción Campaña [{0}] {1} Lista [{2}] {3} Agente [{4}] {5}", vvvUsuCampana, vvvNombreCampana, vvvUsuLista, vvvNombreLista, vvvUsu, vvvNombreColaborador)

        Me.Visible = True
        Cursor.Current = Cursors.Default

        Chrono.Start()

        ' The automatic dial happens only for outbound, non-predictive actions with vMarcar set,
        ' and it runs before the rest of the controls are set up.
        If Not Inbound And Not IsPredictiva And vMarcar Then LanzarLlamadaAutomatica()

        SituarUC()

        ' nc is added to the form hidden and closed, then brought to the front so that, once
        ' shown, it draws above the other controls.
        nc.Visible = False
        Me.Controls.Add(nc)
        nc.BringToFront()
        nc.Abierto = False

        ' vFechaInicio is assigned again here, after any automatic dial, so it now holds the time
        ' the form was shown.
        vFechaInicio = Now

        ControlDeuda()

        Timer1.Enabled = True

        If vvvShowBaseIVAinActions Then
            lblTotalPedido.Text = "BASE IVA"
        Else
            lblTotalPedido.Text = "TOTAL C/IVA"
        End If

        txtCampoLibre.MaxLength = vvvAnchoCampoLibre

        SetShowDetail()
        MostrarOcularCategoria()
        LeeTipoResultado()

        ' When the contact has debt rows, the debt tab opens first. Otherwise the list button is
        ' hidden for predictive actions and the cursor goes to the note.
        If GVDeuda.Rows.Count > 0 Then
            Pestanas.SelectedTab = Pestanas.TabPages("tabDeuda")
        Else
            If IsPredictiva Then btnLista.Visible = False
            txtNota.Focus()
        End If

    End Sub
#End Region

#Region " CHECKBOXES "
    Private Sub chkLOPD_CheckedChanged(sender As Object, e As EventArgs) Handles chkLOPD.CheckedChanged
        If chkLOPD.Checked Then
            btnImprimeLOPD.Visible = True
        Else
            btnImprimeLOPD.Visible = False
        End If
    End Sub

    Private Sub btnImprimeLOPD_Click(sender As Object, e As EventArgs) Handles btnImprimeLOPD.Click

        Dim oImprimir As New NorviNor.CRM.Impresion.Imprimir
        Dim sParametros As String

        ' The report gets its parameters as "Tipo;X,ID;n": X is T for vvvTipoContacto, P for
        ' vvvTipoPotencial, and C for any other contact type.
        Select Case cboTipoC.SelectedValue
            Case vvvTipoContacto
                sParametros = "Tipo;T,ID;" & fsqEntero(vIDContacto)
            Case vvvTipoPotencial
                sParametros = "Tipo;P,ID;" & fsqEntero(vIDContacto)
            Case Else
                sParametros = "Tipo;C,ID;" & fsqEntero(vIDContacto)
        End Select

        ' The output file is MiRutaLOPD plus the selected type, a dash, the ID padded to seven
        ' digits and vvvPDFext, so ID 42 becomes "0000042".
        oImprimir.ImprimirRpt(vvvAplicacion, "Informe IRPF", "rptCltesLOPD.rpt", "", sParametros, True, MiRutaLOPD & cboTipoC.SelectedValue & "-" & Format(vIDContacto, "0000000") & vvvPDFext)

    End Sub

    Private Sub chkSMS_CheckedChanged(sender As Object, e As EventArgs) Handles chkSMS.CheckedChanged
        If chkSMS.Checked Then
            btnEnviarSMS.Visible = True
        Else
            btnEnviarSMS.Visible = False
        End If
    End Sub

    Private Sub chkEmails_CheckedChanged(sender As Object, e As EventArgs) Handles chkEmails.CheckedChanged
        If chkEmails.Checked Then
            btnEnviarEmail.Enabled = True
        Else
            btnEnviarEmail.Enabled = False
        End If
        ' Runs the mail text handler again, so whatever it derives from the address is
        ' re-evaluated with the new checkbox state.
        txtMail_TextChanged(txtMail, e)
    End Sub
#End Region

#Region " FILTROS "
    Private Sub txtQAccion_TextChanged(sender As Object, e As EventArgs) Handles txtQAccion.TextChanged
        ' Each keystroke rebinds the combo to a newly filtered table, which resets its list and
        ' selection.
        cboTA.DataSource = TablaAccionesFiltradas(txtQAccion.Text)
    End Sub

    Private Sub txtQArt_TextChanged(sender As Object, e As EventArgs) Handles txtQArt.TextChanged
        cboArticulo.DataSource = TablaArticulosFiltrados(txtQArt.Text)
    End Sub
#End Region

#Region " GRIDS "

    Private Sub LeerVentas()

        NorviNor.CRM.DAO.DAOVentas.LeerHistoricoVentas(GridHV, cboFecHV.Text, cboSrHV.Text, cboNRHV.Text, txtfiltroCodHV.Text, txtFiltroHV.Text, vTipoContacto, vIDContacto)
        ' Columns are only resized when the history query returned rows.
        If GridHV.RowCount > 0 Then DimensionarHV()
        GridHV.Tag = ""

    End Sub

    Private Sub LeerReserva()

        Dim dt As New DataTable
        Dim sSerie As String = txtSr.Text
        Dim lNumero As Long
        ' If the order number does not parse, lNumero stays 0 and the lookup runs with number 0.
        Long.TryParse(txtNumero.Text, lNumero)

        dt = NorviNor.CRM.DAO.DAOPedidos.Reservas_GetbyKey(vIDLista, "C", vIDContacto, vTipoContacto, vvvTipoCarroCompra, sSerie, lNumero)

        NorviNor.CRM.BC.Venta.CalcularTotalesConIVA(gridIVA, numImporte, vComisionO, vComisionOV, vComisions, vComisionSV, Fecha.Text, sSerie, lNumero, "PV", txtPortes.Text, vvvUsuCampana, vvvUsuLista, vIDLista, vIDContacto, vTipoContacto, vClteREQ)

        ' Tag "." marks the grid as rebuilding, so the width changes caused by clearing and
        ' rebinding are not saved to the settings.
        GridI.Tag = "."
        GridI.Visible = False
        GridI.DataSource = Nothing
        GridI.Rows.Clear()
        GridI.Columns.Clear()

        ' A result with more than 500 rows is not bound, so the grid ends up empty and hidden, and
        ' the totals below add up to zero.
        If dt.Rows.Count > 500 Then
            GridI.DataSource = Nothing
        Else
            GridI.DataSource = dt
        End If

        If GridI.Rows.Count > 0 Then
            If vvvTipoCarroCompra = "1" Then
                GridI.Columns("Módulo").Visible = False
                GridI.Columns("Lote").Visible = False
                GridI.Columns("IPV").Visible = False
                GridI.Columns("IBA").Visible = False
            End If

            DimensionaTabla()

            For Each col As DataGridViewColumn In GridI.Columns
                ' Widths come from the per-form "GridI" settings key, with 100 as the default for
                ' any column never resized.
                If col.Visible Then col.Width = CLng(GetSetting(Me.Name, "GridI", col.Name, 100))
                col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                Select Case col.Name.ToUpper
                    Case "ID", "IDLISTA", "PROMO", "DESCUENTO", "GIVA", "ORDEN"
                        col.Visible = False
                    Case "CMINIMA"
                        If vvvTipoCarroCompra = "2" Then col.Visible = False
                    Case "DESCRIPCIÓN"
                        col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    Case "CANTIDAD", "", "CBONIF", "CTOTAL"
                        ' Quantity columns use the "N" format with vvvDecimalesC decimals, so with
                        ' 2 decimals they get "N2", giving 1,234.50 in that culture's separators.
                        col.DefaultCellStyle.Format = "N" & vvvDecimalesC.ToString
                    Case "PRECIO", "BASE", "BRUTO", "I_IVA", "IMPORTE", "IDTO", "IPV", "IBA", "I_REC"
                        ' Money columns use the "C" format with vvvDecimales decimals, so with 2
                        ' decimals they get "C2".
                        col.DefaultCellStyle.Format = "C" & vvvDecimales.ToString
                End Select

                If col.Visible Then col.Width = CLng(GetSetting(Me.Name, "GridI", col.Name, 100))
            Next

            GridI.Visible = True
        Else
            GridI.Visible = False
        End If

        GridI.Tag = ""
        dt.Dispose()

        Digo("")
        calcularTotales()
        DimensionaTabla()
        ' Set last, so it marks that a full reload has finished, including the totals.
        vReservaLeida = True

    End Sub

    Private Sub DimensionaTabla()

    End Sub

    ''' <summary>
    ''' Adds up the grid rows into the footer labels and vImporte, and groups the bases by VAT group
    ''' in vBase and vPiva. The tax and surcharge slots are only reset here, not filled.
    ''' </summary>
    Private Sub calcularTotales()

        Dim i As Integer
        Dim dCantidad#, dBonificacion#, dCTotal#, dBase#
        Dim plMarcadas&

        ' All five slots, 0 to 4, are cleared even though rows only ever fill groups 0 to 3.
        For i = 0 To 4
            vBase(i) = 0
            vPiva(i) = 0
            vPRecargo(i) = 0
            vIva(i) = 0
            vRecargo(i) = 0
            vIncluido(i) = False
        Next i

        For i = 0 To Me.GridI.RowCount - 1
            dCantidad = dCantidad + Me.GridI.Rows(i).Cells("Cantidad").Value
            ' A row counts as marked when its CTotal is non-zero. The label only changes when at
            ' least one row is marked, so with none it keeps its earlier text.
            If Me.GridI.Rows(i).Cells("CTotal").Value <> 0 Then plMarcadas += 1
            dBonificacion = dBonificacion + Me.GridI.Rows(i).Cells("CBonif").Value
            dCTotal = dCTotal + Me.GridI.Rows(i).Cells("CTotal").Value
            Dim NumGIVA% = NoNulosN(GridI.Rows(i).Cells("GIVA").Value)
            ' Groups above 3 fall back to group 0. For example, base 100 in group 1 plus base 50
            ' in group 5 gives vBase(1)=100, vBase(0)=50 and dBase=150.
            If NumGIVA > 3 Then NumGIVA = 0
            dBase = dBase + Me.GridI.Rows(i).Cells("Base").Value
            ' A negative group still counts toward dBase but goes into no vBase slot. vPiva ends
            ' up holding the %IVA of the last row in each group.
            If NumGIVA >= 0 And NumGIVA <= 3 Then
                vBase(NumGIVA) += Me.GridI.Rows(i).Cells("Base").Value
                vPiva(NumGIVA) = CSng(Me.GridI.Rows(i).Cells("%IVA").Value)
            End If
        Next i

        If plMarcadas > 0 Then lblDesPie.Text = "(" & plMarcadas.ToString & ") líneas"

        lblCantP.Text = Fmt0D(dCantidad)
        lblBonfT.Text = Fmt0D(dBonificacion)
        lblCTotalP.Text = Fmt0D(dCTotal)
        lblImporteP.Text = FmtMoneda(dBase)
        vImporte = dBase

    End Sub

    Private Sub GridI_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles GridI.CellFormatting

        ' Only the Pedido cell drives the colour: a positive value paints the whole row
        ' green-yellow, and anything else sets it back to white.
        If sender.Columns(e.ColumnIndex).Name = "Pedido" Then
            If NoNulosN(e.Value) > 0 Then
                sender.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.GreenYellow
            Else
                sender.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.White
            End If
        End If
    End Sub

#End Region

#Region " TEXTBOXES "

    ''' <summary>
    ''' Copies vNota into both note boxes whenever vNota is not Nothing. The reconciling branch
    ''' below only changes anything when vNota is Nothing: it keeps txtNotaC if txtNota is empty,
    ''' otherwise txtNota. For example, txtNota "" and txtNotaC "abc" gives "abc" in both boxes.
    ''' </summary>
    Private Sub SincronizarNotas()

        If Not IsNothing(vNota) Then
            txtNota.Text = vNota
            txtNotaC.Text = vNota
        End If

        If vNota = "" Then
            If txtNota.Text <> txtNotaC.Text Then
                If txtNota.Text = "" And txtNotaC.Text.Length > 0 Then
                    vNota = txtNotaC.Text
                Else
                    vNota = txtNota.Text
                End If
                txtNota.Text = vNota
                txtNotaC.Text = vNota
            End If
        End If
    End Sub

#End Region

#Region " MOSTRAR PESTAÑAS "

    Private Sub MostrarPestanas()

        CerrarCaracteristicas()

        ' Data is loaded each time a tab is selected, not cached, and the features panel is closed
        ' before any tab loads.
        Select Case Pestanas.TabPages(Pestanas.SelectedIndex).Name
            Case "tabVentas"
                LeerReserva()
                SincronizarNotas()
            Case "tabConcertacion"
                SincronizarNotas()
                txtNotaC.Focus()
            Case "tabHistorico"
                LeerHistorico()
                SincronizarNotas()
            Case "tabProximas"
                LeerProximasAcciones()
                SincronizarNotas()
            Case "tabHV"
                LeerVentas()
                SincronizarNotas()
            Case "tabEncuesta"
                ' Tag is "." while the list loads, and it is cleared before index 0 is selected,
                ' so that selection happens with Tag empty.
                cboCuestionario.Tag = "."
                NorviNor.CRM.DAO.DAOCuestionarios.GetCuestionariosCampana(vvvUsuCampana, cboCuestionario)
                If cboCuestionario.Items.Count > 0 Then
                    cboCuestionario.Tag = "" : cboCuestionario.SelectedIndex = 0
                End If
                SincronizarNotas()
            ' This is the only tab whose branch does not call SincronizarNotas.
            Case "tabGrabaciones"

                LeeRutasGrabaciones()
                MostrarGrabaciones()
                MostrarAcreditaciones()
            Case Else
                SincronizarNotas()
                LeerUltimasAcciones()
                txtNota.Focus()

        End Select

    End Sub


    Private Sub LeeRutasGrabaciones()
        Dim Ruta$ = GetSetting("NorviNor", "Configuracion", "RutaLogLlamadas", "")
        Dim File$ = GetSetting("NorviNor", "Configuracion", "FicheroLogLlamadas", "")
        ' Folder and file name are joined with no separator, so the stored folder has to end with
        ' its own path separator.
        Dim PathGrabacion$ = Ruta & File

        If compruebaFichero(PathGrabacion) = True Then
            lblRutaGrabaciones.Text = PathGrabacion & " (ok)"
        Else
            lblRutaGrabaciones.Text = PathGrabacion & " (fichero no encontrado)"
        End If

        lblDestino.Text = CRM.BC.Base.GetPathAccreditationsSale(txtNombre.Text, txtCif.Text, Fecha.Text)

        ' MostrarPestanas calls MostrarAcreditaciones again straight after this method returns.
        MostrarAcreditaciones()

    End Sub

#Region " Cuestionarios "
    Private Sub btnCuestionario_Click(sender As Object, e As EventArgs) Handles btnCuestionario.Click

        Dim c As New NorviNor.CRM.Cuestionarios.clsCuestionarios
        ' The locator is cleared before opening, and btnCuestionario.Tag supplies the
        ' questionnaire to open. A Nothing result skips the combo update and the read.
        vCuestionario.Localizador = ""
        vCuestionario = c.AbrirCuestionario(vCuestionario.Localizador, btnCuestionario.Tag, vIDContacto, vTipoContacto, vIDLista, vvvAplicacion, "", True, True, "")
        c = Nothing

        If Not IsNothing(vCuestionario) Then

            ' The combo is set with Tag "." and cleared right after, so the selection is made with
            ' that marker in place.
            cboCuestionario.Tag = "." : cboCuestionario.SelectedValue = btnCuestionario.Tag : cboCuestionario.Tag = ""

            LeerCuestionario()

        End If

    End Sub
#End Region


    Private Sub PanelVenta_VisibleChanged(sender As Object, e As EventArgs) Handles PanelVenta.VisibleChanged,
                                                                                    PanelCita.VisibleChanged
        ' Panels are exclusive: showing one hides the other, and hiding it raises this same
        ' handler again for that panel.
        If sender.Visible = True Then
            MuestraBotonesVentas()
        Else
            OcultaBotonesVentas()
        End If
        If sender.name = PanelVenta.Name Then
            If PanelVenta.Visible Then PanelCita.Visible = False

        End If
        If sender.name = PanelCita.Name Then
            If PanelCita.Visible Then PanelVenta.Visible = False

        End If

    End Sub

#End Region

    Private Sub GridI_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles GridI.ColumnWidthChanged
        ' Ignores width changes while LeerReserva is rebuilding the grid, so that only changes the
        ' user makes are saved.
        If Me.GridI.Tag = "." Then Exit Sub

        SalvarAnchoColumnas()
        DimensionaTabla()

    End Sub

End Class

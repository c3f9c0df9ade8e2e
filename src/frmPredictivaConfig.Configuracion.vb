Imports NorviNor.CRM.DAO
Imports NorviNor.CRM.BC

Partial Public Class frmPredictivaConfig

    Private Sub frmPredictivaConfig_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Tag "." keeps the list handlers quiet until Shown.
        Me.Tag = "."
        ' Filling the campaign combo can raise the combo change events; while Tag is ".",
        ' cboLista_SelectedIndexChanged still records vLista but returns before loading data.
        Base.CargarCampanas(cboCampana)
        ' LeerLista tests the text of cboTodos for a leading "P" to decide whether to ask only for
        ' pending rows.
        cboTodos.SelectedIndex = 0
    End Sub

    Private Sub frmPredictivaConfig_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Tag is cleared before the saved campaign is read, so the combo selections made by
        ' LeerAsterikCampana do load the list data and its first page.
        Me.Tag = ""
        LeerAsterikConfig()
        LeerAsterikCampana()
    End Sub

    Private Sub frmPredictivaConfig_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Both timers stop first so neither fires into a closing form.
        TimerRefresco.Stop()
        TimerNop.Stop()
        ' Column widths are saved on close as well as each time a column is resized.
        NorviNor.CRM.BC.Utils.GuardarAnchoColumnasGrid(Me.Name, Grid)
        Base.ShowMenuEmpresa()
    End Sub

#Region "Centralita"
    Private Sub LeerAsterikConfig()
        ac = BCAsterisk.LeerAsterikConfig()
        txtServer.Text = ac.Server : txtUserName.Text = ac.UserName : txtSecret.Text = ac.Secret
        txtTimeout.Text = ac.Timeout : txtAsync.Text = ac.Async : txtBaseChannel.Text = ac.BaseChannel
        txtContext.Text = ac.Context : txtExten.Text = ac.Exten : txtDialMode.Text = ac.DialMode
        txtPriority.Text = ac.Priority : txtQueues.Text = ac.Queues
        txtMaxCallsWaiting.Text = ac.MaxCallsWaiting : txtMaxTimeWaiting.Text = ac.MaxTimeWainting
        txtAmiHost.Text = ac.AmiHost : txtAmiPort.Text = ac.AmiPort
    End Sub

    Private Sub GuardarAsteriskConfig()
        ac.Server = txtServer.Text : ac.UserName = txtUserName.Text : ac.Secret = txtSecret.Text
        ac.Timeout = txtTimeout.Text : ac.Async = txtAsync.Text : ac.BaseChannel = txtBaseChannel.Text
        ac.Context = txtContext.Text : ac.Exten = txtExten.Text : ac.DialMode = txtDialMode.Text
        ac.Priority = txtPriority.Text : ac.Queues = txtQueues.Text
        ' Only these two limits go through NoNulosN; every other field is stored exactly as typed.
        ac.MaxCallsWaiting = NoNulosN(txtMaxCallsWaiting.Text) : ac.MaxTimeWainting = NoNulosN(txtMaxTimeWaiting.Text)
        ac.AmiHost = txtAmiHost.Text : ac.AmiPort = txtAmiPort.Text
        ' The status bar shows whatever text the DAO call returns.
        lbStatus.Text = "Configuración centralita: " & DaoAsterisk.InsertUpdateAsterisConfig(ac)
        ' The queue named in txtQueues is passed on so it is inserted if it does not already
        ' exist.
        DaoPredictivaQueues.InsertIfNotExists(ac.Queues)
    End Sub

    Private Sub btnCGrabar_Click(sender As Object, e As EventArgs) Handles btnCGrabar.Click
        GuardarAsteriskConfig()
    End Sub

    Private Sub btnCLeer_Click(sender As Object, e As EventArgs) Handles btnCLeer.Click
        LeerAsterikConfig()
    End Sub

    ''' <summary>Test Connect: logs in to the AMI host typed in; once in, the PBX's events go to BCAsterisk's handlers (PREDICTIVA_CALLS).</summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim puerto As Integer = 0
        ' A port that is not a whole number leaves puerto at 0.
        Integer.TryParse(txtAmiPort.Text, puerto)
        ' vHostConnect becomes "OK" or "KO" after the first attempt, so the handlers are attached
        ' only once; attaching them again would run each handler twice for every PBX event.
        If vHostConnect = "" Then
            AddHandler Manager.UnhandledEvent, AddressOf BCAsterisk.manager_UnhandledEvent
            AddHandler Manager.Dial, AddressOf BCAsterisk.manager_DialEvent
            AddHandler Manager.DialBegin, AddressOf BCAsterisk.manager_DialBeginEvent
            AddHandler Manager.DialEnd, AddressOf BCAsterisk.manager_DialEndEvent
            AddHandler Manager.AgentCalled, AddressOf BCAsterisk.manager_AgentCalled
            AddHandler Manager.AgentComplete, AddressOf BCAsterisk.manager_AgentCompleteEvent
            AddHandler Manager.AgentConnect, AddressOf BCAsterisk.manager_AgentConnectEvent
            AddHandler Manager.QueueEntry, AddressOf BCAsterisk.manager_QueueEntry
            AddHandler Manager.QueueCallerAbandon, AddressOf BCAsterisk.manager_QueueCallerAbandon
            AddHandler Manager.QueueCallerLeave, AddressOf BCAsterisk.manager_QueueCallerLeave
            AddHandler Manager.QueueCallerJoin, AddressOf BCAsterisk.manager_QueueCallerJoin
        End If
        Try
            Manager.Hostname = txtAmiHost.Text
            Manager.Port = puerto
            Manager.Username = txtUserName.Text
            Manager.Password = txtSecret.Text
            Manager.KeepAlive = True
            Manager.Login()
            vHostConnect = "OK"
            lbStatus.Text = String.Format("Conexión y login con host: ({0}) correcta", txtAmiHost.Text)
        Catch ex As Exception
            ' Any exception from the settings or from Login lands here; the status shows its
            ' message, and later clicks still skip reattaching the handlers.
            vHostConnect = "KO"
            lbStatus.Text = "Error de conexión con host:" & ex.Message
        End Try
        ' The result text, success or error, is passed to BCAsterisk.MeDigo in both cases.
        BCAsterisk.MeDigo(lbStatus.Text)
    End Sub
#End Region

#Region "Campaña"
    Private Sub LeerAsterikCampana()
        ca = BCAsterisk.LeerAsterikCampana()
        ' The campaign is selected before the list because selecting a campaign reloads cboLista
        ' through cboCampana_SelectedIndexChanged, which would drop an earlier list selection.
        If Not String.IsNullOrEmpty(ca.Campana) Then cboCampana.SelectedValue = ca.Campana
        If Not String.IsNullOrEmpty(ca.Lista) Then cboLista.SelectedValue = ca.Lista
        txtIntentos.Text = ca.Intentos
        ' Stored dates that are not valid leave the pickers on their current value.
        If IsDate(ca.Desde) Then Desde.Value = CDate(ca.Desde)
        If IsDate(ca.Hasta) Then Hasta.Value = CDate(ca.Hasta)
        HoraI1.Text = NoNulos(ca.HoraI1) : HoraI2.Text = NoNulos(ca.HoraI2) : HoraI3.Text = NoNulos(ca.HoraI3) : HoraI4.Text = NoNulos(ca.HoraI4)
        HoraF1.Text = NoNulos(ca.HoraF1) : HoraF2.Text = NoNulos(ca.HoraF2) : HoraF3.Text = NoNulos(ca.HoraF3) : HoraF4.Text = NoNulos(ca.HoraF4)
        txtExtens1.Text = ca.Extens1 : txtExtens2.Text = ca.Extens2 : txtExtens3.Text = ca.Extens3 : txtExtens4.Text = ca.Extens4
        ' GetDatosLista exits unless the combo handlers have set both vCampana and vLista.
        GetDatosLista()
    End Sub

    Private Sub GuardaAsteriskCampana()
        ' vCampana and vLista are the last values taken from the combos by their handlers, not
        ' read from the combos here.
        ca.Campana = vCampana : ca.Lista = vLista : ca.Intentos = txtIntentos.Text
        ' Dates are saved as dd/MM/yyyy text; LeerAsterikCampana reads them back with IsDate and
        ' CDate.
        ca.Desde = Desde.Value.ToString("dd/MM/yyyy") : ca.Hasta = Hasta.Value.ToString("dd/MM/yyyy")
        ca.HoraI1 = HoraI1.Text : ca.HoraI2 = HoraI2.Text : ca.HoraI3 = HoraI3.Text : ca.HoraI4 = HoraI4.Text
        ca.HoraF1 = HoraF1.Text : ca.HoraF2 = HoraF2.Text : ca.HoraF3 = HoraF3.Text : ca.HoraF4 = HoraF4.Text
        ca.Extens1 = txtExtens1.Text : ca.Extens2 = txtExtens2.Text : ca.Extens3 = txtExtens3.Text : ca.Extens4 = txtExtens4.Text
        lbStatus.Text = "Configuración campaña: " & DaoAsterisk.InsertUpdateAsterisCampana(ca)
    End Sub

    Private Sub GuardarDatosLista()
        ' Nothing is saved until GetDatosLista has loaded or built the row for a campaign and
        ' list.
        If vPredictiva_listas Is Nothing Then Exit Sub
        With vPredictiva_listas
            .CAMPANA = vCampana : .LISTA = vLista
            .INTENTOS = NoNulosN(txtIntentos.Text)
            ' A round that is not numeric is stored as 0, which GetDatosLista then shows as 1.
            .RONDA = If(IsNumeric(txtRonda.Text), CShort(txtRonda.Text), 0S)
            .DESDE = Desde.Value.Date : .HASTA = Hasta.Value.Date
            .T1_DESDE = HoraI1.Text : .T1_HASTA = HoraF1.Text : .T1_EXTENS = txtExtens1.Text
            .T2_DESDE = HoraI2.Text : .T2_HASTA = HoraF2.Text : .T2_EXTENS = txtExtens2.Text
            .T3_DESDE = HoraI3.Text : .T3_HASTA = HoraF3.Text : .T3_EXTENS = txtExtens3.Text
            .T4_DESDE = HoraI4.Text : .T4_HASTA = HoraF4.Text : .T4_EXTENS = txtExtens4.Text
            .MAX_CALLS_COLA = NoNulosN(txtMAX_CALLS_COLA.Text) : .MAX_TIEMPO_ESPERA = NoNulosN(txtMAX_TIEMPO_ESPERA.Text)
            .T_MEDIO_LLAMADA = NoNulosN(txtT_MEDIO_LLAMADA.Text) : .T_MEDIO_ENTRE_LLAMADAS = NoNulosN(txtT_MEDIO_ENTRE_LLAMADAS.Text)
            .MAX_CALL_PARALLEL = NoNulosN(txtMaxCallsParalell.Text)
            .VIEW_STATE = chkVerExtens.Checked
            ' These counts are the ones GetDatosLista last read, not recomputed here.
            .CONTACTOS = vContactos : .CONTACTADOS = vContactados
        End With
        DAOPredictivaLista.InsertUpdate(vPredictiva_listas)
    End Sub

    Private Sub GetDatosLista()
        If String.IsNullOrEmpty(vCampana) OrElse String.IsNullOrEmpty(vLista) Then Exit Sub
        ' Both counts are read for the whole list before the stored row is fetched, so SetNew can
        ' seed a new row with them.
        vContactos = BCListaTrabajo.Lista_GetRowsCountByCampana(vCampana, "*", vLista, False)
        vContactados = BCListaTrabajo.Lista_GetContactadoCount(vCampana, vLista)
        vPredictiva_listas = DAOPredictivaLista.GetByCampanaLista(vCampana, vLista)
        ' With no saved row for this campaign and list, a new one is built from the current counts.
        If vPredictiva_listas.PRE_LISTAS_ID = 0 Then BCPredictivasListas.SetNew(vPredictiva_listas, vCampana, vLista, vContactos, vContactados)
        With vPredictiva_listas
            vPRE_LISTAS_ID = .PRE_LISTAS_ID
            ' A number of attempts already typed is kept; cboLista_SelectedIndexChanged clears the
            ' box first, so picking another list loads that list's stored value.
            If String.IsNullOrEmpty(txtIntentos.Text) Then txtIntentos.Text = NoNulosN(.INTENTOS)
            ' A stored round of 0 is shown as 1.
            txtRonda.Text = IIf(NoNulosN(.RONDA) = 0, 1, .RONDA)
            txtMAX_CALLS_COLA.Text = NoNulosN(.MAX_CALLS_COLA) : txtMAX_TIEMPO_ESPERA.Text = NoNulosN(.MAX_TIEMPO_ESPERA)
            txtT_MEDIO_LLAMADA.Text = NoNulosN(.T_MEDIO_LLAMADA) : txtT_MEDIO_ENTRE_LLAMADAS.Text = NoNulosN(.T_MEDIO_ENTRE_LLAMADAS)
            txtMaxCallsParalell.Text = NoNulosN(.MAX_CALL_PARALLEL)
            ' The box is checked only when the NoNulos text of VIEW_STATE is exactly "True".
            chkVerExtens.Checked = NoNulos(.VIEW_STATE) = "True"
        End With
        ' Maximum is kept at no less than 1, and Value is clamped to it, so more contacted than
        ' contacts cannot push it out of range; with 0 contacts and 3 contacted the bar shows 1 of
        ' 1.
        Avance.Maximum = Math.Max(vContactos, 1)
        Avance.Value = Math.Min(vContactados, Avance.Maximum)
        gpProgreso.Text = String.Format("Ronda | Contactos ({0}) Contactados ({1})", vContactos, vContactados)
        MostrarDatosLista()
    End Sub

    ''' <summary>The monitor labels are named after the PREDICTIVA_LISTAS fields: counts with their share of the list's contacts, T_MEDIO_* in seconds.</summary>
    Private Sub MostrarDatosLista()
        ' Shares are taken over the stored CONTACTOS, so that field itself shows 100% whenever it
        ' is not zero.
        Dim total As Long = NoNulosN(vPredictiva_listas.CONTACTOS)
        For Each p In GetType(PREDICTIVA_LISTAS).GetProperties()
            ' Controls(key) finds a child by name, so properties without a matching lbl label are
            ' skipped.
            Dim l = tableLayoutPanel3.Controls("lbl" & p.Name)
            If l Is Nothing Then Continue For
            Dim n As Long = NoNulosN(p.GetValue(vPredictiva_listas))
            ' For example, a property holding 37 with CONTACTOS at 200 reads "37 (18.5%)", a
            ' T_MEDIO_LLAMADA of 45 reads "45 s", and with a total of 0 every share shows 0%.
            l.Text = If(p.Name.StartsWith("T_MEDIO"), n & " s", String.Format("{0} ({1}%)", n, If(total = 0, 0, Math.Round(n * 100 / total, 1))))
        Next
    End Sub

    Private Sub btnGrabar_Click(sender As Object, e As EventArgs) Handles btnGrabar.Click
        ' Saves the campaign setup and then the list row, and reloads afterwards so the saved row
        ' comes back with its id and fresh counts.
        GuardaAsteriskCampana()
        GuardarDatosLista()
        GetDatosLista()
    End Sub

    Private Sub btnLeerDatosLista_Click(sender As Object, e As EventArgs) Handles btnLeerDatosLista.Click
        GetDatosLista()
    End Sub

    ''' <summary>NOP launch speed: the value of its bar in seconds; 0 stops it.</summary>
    Private Sub btnInicioNOP_Click(sender As Object, e As EventArgs) Handles btnInicioNOP.Click
        ' A bar value of 0 stops marking; any other value is in seconds, so 5 sets an interval of
        ' 5000 ms.
        If tbLlamadas.Value = 0 Then
            TimerNop.Stop()
            lblAyuda.Text = "Marcado NOP detenido"
        Else
            TimerNop.Interval = tbLlamadas.Value * 1000
            TimerNop.Start()
            lblAyuda.Text = String.Format("Marcado NOP cada {0} s", tbLlamadas.Value)
        End If
    End Sub

    Private Sub cboCampana_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCampana.SelectedIndexChanged
        ' Skips the -1 index and the unset value seen while the combo is being filled or cleared.
        If cboCampana.SelectedIndex < 0 OrElse IsNothing(cboCampana.SelectedValue) Then Exit Sub
        vCampana = cboCampana.SelectedValue.ToString()
        ' Reloading cboLista raises its change event, which records the new list.
        Base.CargarListasCampana(vCampana, cboLista)
    End Sub

    Private Sub cboLista_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLista.SelectedIndexChanged
        If IsNothing(cboLista.SelectedValue) Then Exit Sub
        vLista = cboLista.SelectedValue.ToString()
        ' vLista is kept even during loading so the saved list is known; only the reload waits for
        ' Shown.
        If Me.Tag = "." Then Exit Sub
        txtIntentos.Text = ""
        GetDatosLista()
        ' The preview starts again at the first page.
        LeerLista(1)
    End Sub

    Private Sub tabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabControl1.SelectedIndexChanged
        If tabControl1.SelectedTab Is tabMonitor Then
            ' Entering the monitor tab shows its labels and refreshes the counts.
            tableLayoutPanel3.Visible = True
            btnLeerDatosLista.Visible = True
            GetDatosLista()
        ElseIf tabControl1.SelectedTab Is tabCentralita Then
            ' Returning to the centralita tab rereads the saved values and replaces any unsaved
            ' edits in its fields.
            LeerAsterikConfig()
        End If
    End Sub
#End Region

#Region "Vista previa de la lista"
    Private Sub LeerLista(p As Long)
        If String.IsNullOrEmpty(vCampana) OrElse String.IsNullOrEmpty(vLista) Then Exit Sub
        ' Pages are 1-based with 50 rows each, and page 0 is read as page 1.
        If p = 0 Then p = 1
        Dim pendientes As Boolean = cboTodos.Text.StartsWith("P")
        Grid.DataSource = BCListaTrabajo.Lista_GetByCampanaPagerRedux(vCampana, "*", vLista, p, 50, pendientes)
        If Grid.Columns.Contains("ID") Then Grid.Columns("ID").Visible = False
        Dim total As Long = vContactos
        cboPagina.Items.Clear()
        ' The page count comes from vContactos: 120 contacts give Ceiling(2.4) = 3 pages, and 0
        ' contacts still give one page.
        For i As Long = 1 To Math.Max(1, CLng(Math.Ceiling(total / 50)))
            cboPagina.Items.Add(i.ToString())
        Next
        ' A page past the end selects the last entry, so p = 5 with 3 pages selects index 2.
        cboPagina.SelectedIndex = CInt(Math.Min(p, cboPagina.Items.Count)) - 1
    End Sub

    Private Sub btnS_Click(sender As Object, e As EventArgs) Handles btnS.Click
        ' SelectedIndex is zero-based, so the next page is index + 2: from index 0 (page 1) it
        ' asks for page 2. Nothing happens on the last page.
        If cboPagina.SelectedIndex < cboPagina.Items.Count - 1 Then LeerLista(cboPagina.SelectedIndex + 2)
    End Sub

    Private Sub btnR_Click(sender As Object, e As EventArgs) Handles btnR.Click
        ' The previous page number equals the current index: index 2 (page 3) asks for page 2.
        ' Nothing happens on page 1.
        If cboPagina.SelectedIndex > 0 Then LeerLista(cboPagina.SelectedIndex)
    End Sub

    Private Sub Grid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellContentClick
    End Sub

    Private Sub Grid_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles Grid.ColumnWidthChanged
        ' Tag is Nothing before the first binding and "." while saved widths are being applied; in
        ' neither case is anything saved.
        If IsNothing(Grid.Tag) OrElse Grid.Tag = "." Then Exit Sub
        NorviNor.CRM.BC.Utils.GuardarAnchoColumnasGrid(Me.Name, Grid)
    End Sub

    Private Sub Grid_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles Grid.DataBindingComplete
        ' Restoring widths raises ColumnWidthChanged for each column, and the "." Tag stops those
        ' changes from being saved back.
        Grid.Tag = "."
        NorviNor.CRM.BC.Utils.LeerAnchoColumnasGrid(Me.Name, Grid)
        Grid.Tag = ""
    End Sub
#End Region

#Region "Campos"
    Private Sub txt_GotFocus(sender As Object, e As EventArgs) Handles txtAmiHost.GotFocus, txtAmiPort.GotFocus, txtAsync.GotFocus, txtBaseChannel.GotFocus, txtContext.GotFocus,
        txtDialMode.GotFocus, txtExten.GotFocus, txtMaxCallsWaiting.GotFocus, txtMaxTimeWaiting.GotFocus, txtPriority.GotFocus, txtQueues.GotFocus, txtSecret.GotFocus,
        txtServer.GotFocus, txtTimeout.GotFocus, txtUserName.GotFocus
        ' sender is Object, so BackColor and SelectAll are resolved by late binding; only text
        ' boxes are wired to this handler.
        sender.BackColor = vvvColorF
        sender.SelectAll()
    End Sub

    Private Sub txt_LostFocus(sender As Object, e As EventArgs) Handles txtAmiHost.LostFocus, txtAmiPort.LostFocus, txtAsync.LostFocus, txtBaseChannel.LostFocus, txtContext.LostFocus,
        txtDialMode.LostFocus, txtExten.LostFocus, txtMaxCallsWaiting.LostFocus, txtMaxTimeWaiting.LostFocus, txtPriority.LostFocus, txtQueues.LostFocus, txtSecret.LostFocus,
        txtServer.LostFocus, txtTimeout.LostFocus, txtUserName.LostFocus
        ' Restores the colour held in vvvColorE when the field loses focus.
        sender.BackColor = vvvColorE
    End Sub

    ''' <summary>Enter moves to the next field.</summary>
    Private Sub txt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAmiHost.KeyPress, txtAmiPort.KeyPress, txtAsync.KeyPress, txtBaseChannel.KeyPress, txtContext.KeyPress,
        txtDialMode.KeyPress, txtExten.KeyPress, txtMaxCallsWaiting.KeyPress, txtMaxTimeWaiting.KeyPress, txtPriority.KeyPress, txtQueues.KeyPress, txtSecret.KeyPress,
        txtServer.KeyPress, txtTimeout.KeyPress, txtUserName.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' Handled stops the text box from processing the Enter key any further.
            e.Handled = True
            ' Moves forward over tab stops, into nested containers, and wraps from the last field
            ' to the first.
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>Down and Up move to the next and the previous field.</summary>
    Private Sub txt_KeyDown(sender As Object, e As KeyEventArgs) Handles txtAsync.KeyDown, txtBaseChannel.KeyDown, txtContext.KeyDown, txtDialMode.KeyDown, txtExten.KeyDown,
        txtMaxCallsWaiting.KeyDown, txtMaxTimeWaiting.KeyDown, txtPriority.KeyDown, txtQueues.KeyDown, txtSecret.KeyDown, txtServer.KeyDown, txtTimeout.KeyDown, txtUserName.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            e.Handled = True
            ' Down moves forward and Up moves backward, with the same wrapping; txtAmiHost and
            ' txtAmiPort are not wired to this handler.
            Me.SelectNextControl(sender, e.KeyCode = Keys.Down, True, True, True)
        End If
    End Sub
#End Region

End Class

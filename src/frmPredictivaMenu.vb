' Runs an agent's screen for predictive dialing. It shows the agent's state, counts and lists
' scheduled, overdue, completed and received actions, and reacts to the phone component's call
' events. Agent states are written as status text to the agent's record through EstadoColaborador,
' and TimerRevisaLLamadas runs only while the agent is active. One grid is reused for the four
' lists. vTipoAccion, set before each load, decides the query, the column layout, the saved column
' widths and how a clicked row opens. Call events update CallsList entries, first matched by
' dialed number and then by call id, and create or persist Qualify actions. Load must run before
' Shown, and Shown sets Me.Tag only after the dates are set, so the date handlers stay silent
' until the form is ready.
Imports AsterNET
Imports NorviNor
Imports NorviNor.CRM.BC
Imports NorviNor.CRM.DTO
Imports Phoner

Public Class frmPredictivaMenu
    ''' <summary>
    ''' Set in Load from the PBX configuration; btnIniciar and btnPausa only send queue
    ''' pause/unpause when it is True.
    ''' </summary>
    Dim vvvAsteriskActiva As Boolean = False
    Dim idLista As Long = 0 'Lista de la llamada entrante
    Dim idAccion As Long = 0 'Accion de la llamada entrante
#Region " Comp. Declarations "

    Dim po As New PREDICTIVA_OPE
    ''' <summary>
    ''' Contact chosen in btnBuscar_Click; btnNuevaAccion_Click_1 passes ContactoId and ContactoTipo
    ''' on to the new action.
    ''' </summary>
    Dim ContactoTipo As String = ""
    Dim ContactoId As Long = 0
    Dim ContactoNombre As String = ""
    Dim ContactoAlias As String = ""
    ''' <summary>
    ''' Seconds between refreshes of the counters, stored under the "Velocidad" setting; 0 turns
    ''' TimerVencidas off.
    ''' </summary>
    Dim vVelocidad As Integer = 0
    Dim sq As String

    ''' <summary>
    ''' Set to True once a search has produced a contact for a new action.
    ''' </summary>
    Dim HayContactoParaAccion As Boolean = False
    ''' <summary>
    ''' MostrarPanelGrid sets this to True; VisibleEspera then skips MuestraFrm so the list panel is
    ''' not covered.
    ''' </summary>
    Dim vViendoGrid As Boolean = False
    ''' <summary>
    ''' One of "V", "P", "C" or "R". It selects the query in LeerAcciones, the columns hidden, the
    ''' date or hour format, read-only versus editable opening in Grid_CellClick, and the key for
    ''' saved column widths.
    ''' </summary>
    Dim vTipoAccion As String = ""
    Public TipoLlamada As String = ""
    Public IsInbound As Boolean = False
#End Region

    ''' <summary>
    ''' frmPredictivaMenu_Load has no Handles clause, so it is attached here; without this line
    ''' vvvAsteriskActiva would stay False.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AddHandler Load, AddressOf frmPredictivaMenu_Load
    End Sub

    Private Sub btnSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Rellena el formulario para la nueva accion
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub PrepararPanelForm()
    End Sub
    ''' <summary>
    ''' Crea accion de cambio de estado de un agente
    ''' </summary>
    ''' <param name="s"></param>
    ''' <remarks></remarks>
    Private Sub EstadoColaborador(ByVal s As String, ByVal activo As Boolean)
        ' Writes the status text and the active flag for the logged-in user vvvUsu; every
        ' agent-state method goes through here.
        NorviNor.CRM.DAO.DAOColaboradores.UpdateEstado(vvvUsu, s, activo)
    End Sub
    ''' <summary>
    ''' Restore the form
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub MuestraFrm()
    End Sub
    Private Sub VisibleLlamadaEnCurso()
    End Sub
    ''' <summary>
    ''' Pone visible el ring
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub VisibleEspera()
        ' Leaves the form alone while the list grid is showing, then shows the waiting image and
        ' forces a repaint so the change appears at once.
        If Not vViendoGrid Then MuestraFrm()
        imgWait.Visible = True
        lblTitulo.Text = "Esperando llamada ..."
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' While the agent is active this fires every 2000 ms and only clears the state images.
    ''' </summary>
    Private Sub TimerRevisaLLamadas_Tick(sender As Object, e As EventArgs) Handles TimerRevisaLLamadas.Tick
        OcultarImg()
    End Sub
    ''' <summary>
    ''' El agente inicia
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub EstadoEsperaActivo()
        ' Disabling PanelFrm at the end makes PanelFrm_EnabledChanged enable btnPausa, so pausing
        ' becomes possible only in this state.
        btnIniciar.Text = "Activo"
        btnIniciar.Enabled = True
        btnNuevaAccion.Visible = False
        TimerRevisaLLamadas.Interval = 2000 'Prepara para recibir el hilo de llamadas entrantes
        EstadoColaborador("Esperando llamada", True)
        VisibleEspera()
        TimerRevisaLLamadas.Start()
        PanelFrm.Enabled = False
    End Sub
    ''' <summary>
    ''' El agente para el proceso de llamadas
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub EstadoEsperaEsperando()
        btnIniciar.Text = "Iniciar"
        btnIniciar.Enabled = True
        ' Stopping the timer in every non-active state keeps its tick from touching the screen
        ' while the agent is not taking calls.
        TimerRevisaLLamadas.Stop()
        EstadoColaborador("En reposo (no recibe llamadas)", True)
    End Sub
    ''' <summary>
    ''' El agente establece una pausa Detiene el Timer y entra en pausa
    ''' </summary>
    Private Sub EstadoEnPausa(ByVal motivo As String)
        ' An empty reason becomes " s/m", so the stored status reads "En pausa [ s/m]".
        If motivo = "" Then motivo = " s/m"
        btnIniciar.Text = "En pausa"
        btnIniciar.Enabled = True
        TimerRevisaLLamadas.Stop()
        EstadoColaborador($"En pausa [{motivo}]", True)
    End Sub
    ''' <summary>
    ''' El agente inicia la búsqueda, queda disponible para responder solo cuando haga clca en play
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub EstadoBuscando()

        ' Looks like a pause to the agent: the button reads "En pausa" and calls resume only after
        ' Iniciar is clicked again.
        btnIniciar.Text = "En pausa"
        btnIniciar.Enabled = True
        TimerRevisaLLamadas.Stop()
        EstadoColaborador($"En pausa buscando contacto", True)
    End Sub
    Private Sub LlamadaEntranteNueva()
        ' nTelefono must already hold the caller's number; myPhoner_OnChangeState sets it on
        ' Offering just before calling here.
        idLista = NorviNor.CRM.DAO.DAOListasTrabajo.GetIDListaByCampanaListaTelefono(vvvUsuCampana, vvvUsuLista, nTelefono)
        ' The call is answered and an action opened only when a work list matches; otherwise the
        ' offered call is left untouched.
        If idLista > 0 Then
            VisibleLlamadaEnCurso()
            myPhoner.AnswerCall(vIDllamadaActiva)

            Dim c As New Acciones.clsAccion
            ' Opens a new action bound to the matched list, with no contact id.
            c.NuevaAccion(0, 0, idLista, 0, True, vvvAplicacion, True)
            c = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Se produal al cambiar la fecha del grid
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Fecha_ValueChanged(sender As Object, e As EventArgs) Handles Fecha.ValueChanged
        ' Me.Tag stays Nothing until Shown sets it to "", so the date changes made by SetFechas
        ' during Shown do not load a list.
        If IsNothing(Me.Tag) Or Me.Tag = "." Then Exit Sub
        LeerRecibidas()
    End Sub
    ''' <summary>
    ''' Pone el ring
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub AvisoVencidas(n As Long)
        ' With n = 3 the button caption reads "(3)".
        btnVencidas.Text = String.Format("({0})", n)
        btnVencidas.Visible = True
    End Sub
    ''' <summary>
    ''' Quita el ring
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub NoHayVencidas()
        btnVencidas.Visible = False
    End Sub
    ''' <summary>
    ''' Carga los contadores del día 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LeerContadores()
        ' Fills the four counters. Overdue items are counted against Now, the others against their
        ' own date pickers. Each label's Tag keeps the raw count so the click handlers can skip
        ' empty lists. With n = 0 a label reads "Vencidas"; with n = 5 it reads "Vencidas(5)".
        Dim n As Long = 0

        ' vencidas
        n = CRM.DAO.DAOAcciones.FindCountsForPredictiva(Now, vvvUsu, "V")
        lblVencidas.Text = "Vencidas" + IIf(n > 0, "(" & n.ToString & ")", "")
        lblVencidas.Tag = n
        ' Only the overdue count also shows or hides the btnVencidas warning button.
        If n > 0 Then
            AvisoVencidas(n)
        Else
            NoHayVencidas()
        End If
        ' próximas
        n = CRM.DAO.DAOAcciones.FindCountsForPredictiva(FechaP.Value, vvvUsu, "P")
        lblProximas.Text = "Próximas" + IIf(n > 0, "(" & n.ToString & ")", "")
        lblProximas.Tag = n
        'Completadas
        n = CRM.DAO.DAOAcciones.FindCountsForPredictiva(FechaC.Value, vvvUsu, "C")
        lblCompletadas.Text = "Completadas" + IIf(n > 0, "(" & n.ToString & ")", "")
        lblCompletadas.Tag = n
        ' LLamadas
        n = CRM.DAO.DaoPredictivaOpe.FindCountCallsByDate(Fecha.Value, vvvUsu)
        lblLlamadas.Text = "Recibidas" + IIf(n > 0, "(" & n.ToString & ")", "")
        lblLlamadas.Tag = n
    End Sub
    ''' <summary>
    ''' Muestra el pnael de acciones
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub MostrarPanelGrid()
        ' The panel is docked to fill, so BringToFront decides which panel covers the others.
        PanelDerecha.Visible = True
        PanelDerecha.BringToFront()
        vViendoGrid = True
    End Sub
    ''' <summary>
    ''' Binds the grid to one list type. The panels swap and the grid appears only when rows came
    ''' back. With no rows the label is reset to lit without a count, and the current panel stays
    ''' visible. Callers set vTipoAccion to tipo first, because OcultarColumnas and the width
    ''' handlers read the field rather than the parameter.
    ''' </summary>
    Private Sub LeerAcciones(fecha As Date, ByRef lbl As Label, lit As String, ByRef miGrid As DataGridView, tipo As String)
        lbl.Text = lit
        ' Clearing the data source and columns drops the previous list's columns, including the
        ' image column added by PonerColumnaBoton, before the new data binds.
        miGrid.DataSource = Nothing
        miGrid.Columns.Clear()
        Select Case tipo
            Case "V"
                miGrid.DataSource = CRM.DAO.DAOAcciones.FindAccionesVencidadasForPredictiva(fecha, vvvUsu, tipo)
            Case "R"
                miGrid.DataSource = CRM.DAO.DaoPredictivaOpe.FindCallsByDate(fecha, vvvUsu)
            Case Else
                miGrid.DataSource = CRM.DAO.DAOAcciones.FindAccionesForPredictiva(fecha, vvvUsu, tipo)
        End Select
        ' Kept hidden while the layout is applied; it is made visible only in the branch below.
        miGrid.Visible = False

        ' The timer is stopped so its tick does not run while the agent works in the list.
        If miGrid.Rows.Count > 0 Then
            TimerRevisaLLamadas.Stop()
            PonerColumnaBoton()
            OcultarPaneles()
            MostrarPanelGrid()
            miGrid.Visible = True
            If tipo = "V" Then btnVencidas.Visible = True
            ' For 4 rows the label becomes "Próximas(4)", and the panel title copies it.
            lbl.Text += "(" & miGrid.Rows.Count.ToString & ")"
            lblTitPanel.Text = lbl.Text
            OcultarColumnas(miGrid)
            ' Overdue and upcoming lists show the full "Fecha hora" column. Completed lists show
            ' only "Hora". Received calls show "Hora" without hiding anything. The named columns
            ' must exist in each query's result.
            Select Case tipo
                Case "V", "P"
                    PoneFormatoFecha(miGrid)
                    miGrid.Columns("Hora").Visible = False
                Case "C"
                    PoneFormatoHora(miGrid)
                    miGrid.Columns("Fecha hora").Visible = False
                Case Else
                    PoneFormatoHora(miGrid)
            End Select
            ' Every list query is expected to return a "Teléfono" column.
            miGrid.Columns("Teléfono").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End If
    End Sub
    ''' <summary>
    ''' The parameter is typed Object, so these column calls are late-bound and need Option Strict
    ''' off.
    ''' </summary>
    Private Sub PoneFormatoHora(ByRef Migrid As Object)
        Migrid.Columns("Hora").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' "HH" gives a 24-hour clock, so 14:05 displays as "14:05".
        Migrid.Columns("Hora").DefaultCellStyle.Format = "HH:mm"
        Migrid.Columns("Hora").Visible = True
    End Sub
    Private Sub PoneFormatoFecha(ByRef Migrid As Object)
        Migrid.Columns("Fecha hora").DefaultCellStyle.Format = "dd/MM/yyyy HH:mm"
        Migrid.Columns("Fecha hora").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Migrid.Columns("Fecha hora").Visible = True
    End Sub
    ''' <summary>
    ''' Appended after binding, so it lands after the data columns. Grid_CellClick finds it by the
    ''' name "Acciones". It is added to Grid, which is the grid every caller passes.
    ''' </summary>
    Private Sub PonerColumnaBoton()
        Dim c As New System.Windows.Forms.DataGridViewImageColumn
        c.Name = "Acciones"
        c.HeaderText = "Abrir"
        c.Image = My.Resources.small_business1
        c.Width = 64

        c.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns.Add(c)
    End Sub
    ''' <summary>
    ''' The id columns are always hidden. For received calls ("R") the contact and operator columns
    ''' stay visible.
    ''' </summary>
    Private Sub OcultarColumnas(ByRef miGrid As DataGridView)
        miGrid.Columns("IDLista").Visible = False
        miGrid.Columns("IDAccion").Visible = False
        If vTipoAccion <> "R" Then
            miGrid.Columns("ContactoTipo").Visible = False
            miGrid.Columns("ContactoID").Visible = False
            miGrid.Columns("Operador").Visible = False
        End If
    End Sub

    ''' <summary>Queue pause/play goes through the PBX when one is configured.</summary>
    Private Sub frmPredictivaMenu_Load(sender As Object, e As EventArgs)
        ' Load runs before Shown and before any button can be clicked, so the flag is set in time
        ' for btnIniciar and btnPausa.
        vvvAsteriskActiva = NoNulos(BCAsterisk.LeerAsterikConfig().AmiHost) <> ""
    End Sub

    ''' <summary>
    ''' The order matters. SetFechas runs before Me.Tag = "" so no date handler loads a list. The
    ''' speed is read before ActivarTimerVencidas uses it. The agent is recorded as inactive ("En
    ''' menu (sin iniciar)") until Iniciar is clicked.
    ''' </summary>
    Private Sub frmPredictivaMenu_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        OcultarImg()
        SetFechas()
        Me.Tag = ""
        DockFillPaneles()
        MostarPanelEspera()
        sq = GetSetting(Application.ProductName, Me.Name, "Velocidad", "0")
        ' Integer.TryParse writes 0 when the stored text is not a number, for example "OFF", so
        ' the refresh timer stays off.
        Integer.TryParse(sq, vVelocidad)
        LeerContadores()
        btnNuevaAccion.Enabled = False
        MostrarWeb()
        OcultarImg()
        imgWait.Visible = True
        lblTitulo.Text = "Agente en espera, haga clic en Iniciar para recibir llamadas"
        NorviNor.CRM.DAO.DAOColaboradores.UpdateEstado(vvvUsu, "En menu (sin iniciar)", False)
        ActivarTimerVencidas()
    End Sub

    ''' <summary>
    ''' All three panels fill the same area; only visibility and z-order choose which one is seen.
    ''' </summary>
    Private Sub DockFillPaneles()
        PanelDerecha.Dock = DockStyle.Fill
        PanelFrm.Dock = DockStyle.Fill
        PanelEspera.Dock = DockStyle.Fill
    End Sub

    Private Sub SetFechas()
        Fecha.Value = Now
        FechaC.Value = Now
        FechaP.Value = Now
    End Sub

    Private Sub MostarPanelEspera()
        PanelEspera.Visible = True
        PanelEspera.BringToFront()
    End Sub
    ''' <summary>
    ''' A speed of 30 gives a 30000 ms interval. Writing txtVelocidad.Text raises TextChanged only
    ''' when the text changes. For 0 the text becomes "OFF", which is saved and parsed back to 0.
    ''' The nested call then writes "OFF" again, no event fires, and the chain ends.
    ''' </summary>
    Private Sub ActivarTimerVencidas()
        TimerVencidas.Stop()
        If vVelocidad > 0 Then
            txtVelocidad.Text = vVelocidad.ToString
            TimerVencidas.Interval = vVelocidad * 1000
            TimerVencidas.Start()
        Else
            txtVelocidad.Text = "OFF"
            TimerVencidas.Stop()
        End If
    End Sub

    Private Sub btnNormal_Click(sender As Object, e As EventArgs) Handles btnNormal.Click
        ' Swaps the buttons so the agent can bring the working panel back with btnDesplazar.
        Me.WindowState = FormWindowState.Normal
        btnNormal.Visible = False
        btnDesplazar.Visible = True
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Clears all three state images so the caller can then show exactly one.
    ''' </summary>
    Private Sub OcultarImg()
        imgContacto.Visible = False
        imgHablando.Visible = False
        imgWait.Visible = False
    End Sub
    ''' <summary>
    ''' Lee completadas
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FechaComplet_ValueChanged(sender As Object, e As EventArgs) Handles FechaC.ValueChanged
        ' Same Tag guard as Fecha_ValueChanged: no reload before Shown has finished.
        If IsNothing(Me.Tag) Or Me.Tag = "." Then Exit Sub
        LeerCompletadas()
    End Sub
    ''' <summary>
    ''' Lee proximas
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FechaP_ValueChanged(sender As Object, e As EventArgs) Handles FechaP.ValueChanged
        If IsNothing(Me.Tag) Or Me.Tag = "." Then Exit Sub
        If Me.Tag = "." Then Exit Sub
        LeerProximas()
    End Sub
    ''' <summary>
    ''' Mira si hay vencidas al vencer el timer
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub TimerVencidas_Tick(sender As Object, e As EventArgs) Handles TimerVencidas.Tick
        ' Refreshes all counters at the interval set by ActivarTimerVencidas.
        LeerContadores()
    End Sub
    ''' <summary>
    ''' Cambia la velocidad de ring
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tbVelocidad_Scroll(sender As Object, e As EventArgs) Handles tbVelocidad.Scroll
        ' The "." tag tells SetVelocidad that the change came from the trackbar, so it does not
        ' write the value back to the trackbar being dragged.
        tbVelocidad.Tag = "."
        ' Writing the text raises txtVelocidad_TextChanged, which saves the value and runs
        ' SetVelocidad once with the tag still set.
        txtVelocidad.Text = NoNulosN(tbVelocidad.Value)
        SetVelocidad()
        tbVelocidad.Tag = ""

    End Sub

    Private Sub txtVelocidad_TextChanged(sender As Object, e As EventArgs) Handles txtVelocidad.TextChanged
        ' Every text change is saved, including "OFF", which reads back later as speed 0.
        SaveSetting(Application.ProductName, Me.Name, "Velocidad", txtVelocidad.Text)
        SetVelocidad()
    End Sub
    Private Sub SetVelocidad()
        Integer.TryParse(txtVelocidad.Text, vVelocidad)
        ' Moves the trackbar into its range without changing vVelocidad. If the Maximum were 60,
        ' typing 90 would put the bar at 60 while the timer still uses 90 seconds.
        If tbVelocidad.Tag <> "." Then tbVelocidad.Value = Math.Min(Math.Max(vVelocidad, tbVelocidad.Minimum), tbVelocidad.Maximum)
        ActivarTimerVencidas()

    End Sub

    Private Sub btnRegistro_Click(sender As Object, e As EventArgs)
        MsgBox("Opción no disponible en esta licencia", vbInformation + vbOKOnly, "Módulo no activado")
    End Sub

    Private Sub btnVencidas_Click(sender As Object, e As EventArgs) Handles btnVencidas.Click
        ' Opened without a modal wait, so this form keeps running alongside it.
        Dim F As New frmLlamadasAgendadas
        F.Show()
    End Sub

    Private Sub btnAgenda_Click(sender As Object, e As EventArgs)
        NorviNor.CRM.Agenda.cslAgenda.Abrir(vvvUsu, vvvAplicacion, False)
    End Sub
    ''' <summary>
    ''' Oculta todos los paneles
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub OcultarPaneles()
        ' Called before showing a single panel so that only one of the three is visible.
        PanelDerecha.Visible = False
        PanelEspera.Visible = False
        PanelFrm.Visible = False

    End Sub

    Private Sub MostrarWeb()
        ' Sets the browser emulation mode before the first navigation so the page renders in the
        ' chosen engine mode.
        WBEmulator.SetBrowserEmulationVersion()

        ' A new Guid in the query string makes each navigation request a different address.
        Dim s As String = $"https://newsletters.example/NewsLetters/news.html?Guid={Guid.NewGuid().ToString()}"

        wb.Navigate(s, False)
    End Sub

    Private Sub GridV_SelectionChanged(sender As Object, e As EventArgs) Handles Grid.SelectionChanged
        ' Selection events can arrive while the grid is rebinding and has no current row, so those
        ' cases are skipped.
        If IsNothing(Grid) Then Exit Sub
        If IsNothing(Grid.CurrentRow) Then Exit Sub
        ' Follows the selected row so idAccion matches the highlighted action.
        idAccion = NoNulosN(Grid.CurrentRow.Cells("IdAccion").Value).ToString
    End Sub

    Private Sub frmPredictivaMenu_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Marks the agent inactive on every close path of this form.
        EstadoColaborador("Sale de aplicación", False)
    End Sub

    Private Sub btnMinimizar_Click(sender As Object, e As EventArgs) Handles btnMinimizar.Click
        Me.WindowState = FormWindowState.Minimized
        btnNormal.Visible = False
        btnDesplazar.Visible = True
    End Sub

    Private Sub btnNuevaAccion_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub frmPredictivaMenu_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Agents with profile "1" close the whole application; other profiles return to the
        ' company menu.
        If vvvTipoPerfil = "1" Then
            NorviNor.CRM.BC.Base.CerrarAplicacion(Me.Name)
        Else
            NorviNor.CRM.BC.Base.ShowMenuEmpresa()
        End If

    End Sub

    Private Sub PanelFrm_EnabledChanged(sender As Object, e As EventArgs) Handles PanelFrm.EnabledChanged
        ' The pause button is enabled exactly when the working panel is disabled, which is the
        ' active waiting state set by EstadoEsperaActivo.
        If PanelFrm.Enabled Then
            btnPausa.Enabled = False
        Else
            btnPausa.Enabled = True
        End If
    End Sub

    Private Sub lblVencidas_Click(sender As Object, e As EventArgs) Handles lblVencidas.Click
        ' The Tag holds the count from LeerContadores; a zero count means there is no list to
        ' open.
        If NoNulosN(lblVencidas.Tag) = 0 Then Exit Sub
        ' Set before LeerAcciones because the column hiding and the saved-width key read
        ' vTipoAccion during the load.
        vTipoAccion = "V"
        idAccion = 0
        LeerAcciones(Now, lblVencidas, "Vencidas", Grid, vTipoAccion)
        ' LeerAcciones sets the panel title only when rows exist, so it is set here for the empty
        ' case too.
        lblTitPanel.Text = lblVencidas.Text
    End Sub

    Private Sub LeerProximas()

        vTipoAccion = "P"
        idAccion = 0
        LeerAcciones(FechaP.Value, lblProximas, "Próximas", Grid, vTipoAccion)
        lblTitPanel.Text = lblProximas.Text
    End Sub

    Private Sub lblProximas_Click(sender As Object, e As EventArgs) Handles lblProximas.Click
        If NoNulosN(lblProximas.Tag) = 0 Then Exit Sub
        LeerProximas()
    End Sub

    Private Sub PanelFrm_Resize(sender As Object, e As EventArgs) Handles PanelFrm.Resize
        ' When the working panel has been shrunk to zero width, the button that restores it is
        ' shown.
        If PanelFrm.Width = 0 Then
            btnDesplazar.Visible = True
        End If
    End Sub

    Private Sub LeerCompletadas()
        vTipoAccion = "C"
        idAccion = 0
        ' FechaC chooses the day, so changing that picker reloads this list through
        ' FechaComplet_ValueChanged.
        LeerAcciones(FechaC.Value, lblCompletadas, "Completadas", Grid, vTipoAccion)
        lblTitPanel.Text = lblCompletadas.Text
    End Sub

    Private Sub lblCompletadas_Click(sender As Object, e As EventArgs) Handles lblCompletadas.Click
        If NoNulosN(lblCompletadas.Tag) = 0 Then Exit Sub
        LeerCompletadas()
    End Sub

    Private Sub lblLlamadas_Click(sender As Object, e As EventArgs) Handles lblLlamadas.Click
        If NoNulosN(lblLlamadas.Tag) = 0 Then Exit Sub
        LeerRecibidas()
    End Sub

    Private Sub LeerRecibidas()
        vTipoAccion = "R"
        idAccion = 0
        ' Received calls come from the calls table rather than the actions table; see the "R"
        ' branch in LeerAcciones.
        LeerAcciones(Fecha.Value, lblLlamadas, "Recibidas", Grid, vTipoAccion)
        lblTitPanel.Text = lblLlamadas.Text
    End Sub

    Private Sub MostrarPanelFrm()
        ' Hides the list and waiting panels first so the working panel is the only one shown.
        OcultarPaneles()

        PanelFrm.Visible = True
        PanelFrm.BringToFront()

    End Sub

    Private Sub btnDesplazar_Click(sender As Object, e As EventArgs) Handles btnDesplazar.Click
        MostrarPanelFrm()
    End Sub

    Private Sub Grid_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles Grid.ColumnWidthChanged
        ' The "." tag is set while saved widths are applied in DataBindingComplete, so restoring
        ' widths does not save them again. A Nothing tag before the first binding also skips the
        ' save.
        If IsNothing(Grid.Tag) Or Grid.Tag = "." Then Exit Sub
        ' Widths are kept per list type, for example under the key "frmPredictivaMenu_V" for
        ' overdue items.
        NorviNor.CRM.BC.Utils.GuardarAnchoColumnasGrid(Me.Name & "_" & vTipoAccion, Grid)
    End Sub

    Private Sub Grid_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles Grid.DataBindingComplete
        Grid.Tag = "."
        NorviNor.CRM.BC.Utils.LeerAnchoColumnasGrid(Me.Name & "_" & vTipoAccion, Grid)
        Grid.Tag = ""
    End Sub

    Private Sub Grid_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellClick
        ' Only clicks on a data row in the "Acciones" image column open an action; header clicks
        ' have RowIndex -1.
        If e.RowIndex < 0 Or e.ColumnIndex <> Grid.Columns("Acciones").Index Then Exit Sub
        ' Reads the id from the hidden IDAccion column of the clicked row.
        idAccion = Grid(Grid.Columns("IDAccion").Index, e.RowIndex).Value
        If idAccion > 0 Then
            ' The user, campaign and list are saved here and restored after the editor returns, so
            ' the editor's use of these shared values does not carry into this form.
            Dim vU As String = vvvUsu
            Dim vC As String = vvvUsuCampana
            Dim vL As String = vvvUsuLista
            ' Completed actions and received calls open read-only; overdue and upcoming ones open
            ' in the scheduled-action editor.
            If vTipoAccion = "C" Or vTipoAccion = "R" Then
                NorviNor.CRM.Acciones.clsAccion.EditarSoloLectura(idAccion, vvvAplicacion, False, 0, False, True)
            Else
                NorviNor.CRM.Acciones.clsAccion.EditarAgendada(idAccion, vvvAplicacion, False, 0, False, True)
            End If
            vvvUsu = vU
            vvvUsuCampana = vC
            vvvUsuLista = vL
            ' Counters are read again because the edit may have moved the action between lists.
            LeerContadores()
        End If
    End Sub

    Private Sub Grid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellContentClick
    End Sub

    Private Sub PanelFrm_Paint(sender As Object, e As PaintEventArgs) Handles PanelFrm.Paint
    End Sub


    ''' <summary>
    ''' WithEvents lets myPhoner_OnChangeState receive this component's state-change events.
    ''' </summary>
    Public WithEvents myPhoner As New CPhoner
    ''' <summary>
    ''' Filled by reference in GetCallInfo. If that call fails, these keep the values from the
    ''' previous event.
    ''' </summary>
    Dim Status As TCallState
    Dim Direction As TDirection
    Dim _IDLlamada As String
    Dim CallerID As String
    Dim CalledID As String
    ''' <summary>
    ''' Hay cmabio de estado en llamada
    ''' </summary>
    ''' <param name="CallID"></param>
    ''' <remarks></remarks>
    Private Sub myPhoner_OnChangeState(CallID As Integer) Handles myPhoner.OnChangeState
        ' Lets pending UI messages run before the event is handled.
        Application.DoEvents()
        ' A call id of 0 carries no call, so the event is ignored.
        If CallID = 0 Then Exit Sub
        Dim s As String = ""

        ' Remembered as the active call so btnResponder and btnColgar act on the most recent call
        ' that raised an event.
        vIDllamadaActiva = CallID
        _IDLlamada = vIDllamadaActiva
        vlblIDCall = fsqEntero(CallID)
        Dim nCurrentCalls As Long = NoNulosN(CallsList.Count)

        If myPhoner.GetCallInfo(CallID, Status, Direction, CallerID, CalledID) Then
            Dim ss As String = NoNuloS(myPhoner(CallID))

            ' Logs state, direction, both numbers, the launch counter, the CallOut result and
            ' state from DameStatus, and the phone's status text for this call.
            MeDigo(String.Format("[{4}] ({5}-{6}) CalledID ({3}) CallerID ({2}) Direccción ({1}) ({0}) {7}", Status.ToString(), Direction.ToString(), CallerID, CalledID, CallID, vCurrentLaunchCalls, DameStatus(CallID), ss))
            Select Case Direction
                ' Only incoming-direction events update CallsList or answer calls; the outgoing
                ' and other branches only set the label text.
                Case TDirection.Incoming
                    s = "Entrante <-:"

                    Select Case Status
                        ' The raw states 11 and 12 are matched before the named states and mapped
                        ' to end-of-call results in TrataResultado.
                        Case 11
                            s += $"({CalledID}) Status 11 "
                            TrataResultado(CallID, "11")
                        Case 12
                            s += $"({CalledID}) Status 12 "
                            TrataResultado(CallID, "12")
                        Case TCallState.Idle ' Idle
                            s += $"({CallerID}) Termina llamada "
                            ' One launched call fewer once a call goes idle; the entry is then
                            ' saved and removed in TrataResultado.
                            vCurrentLaunchCalls -= 1
                            TrataResultado(CallID, "Idle")
                        Case TCallState.Offering
                            ' A caller id of "0" or blank is shown as unidentified.
                            If CallerID = "0" Or Trim(CallerID) = "" Then
                                vlblIDCall = "Nº No Identificado"
                            Else
                                vlblIDCall = CallerID
                            End If
                            ' Any host part is dropped: "1001@pbx" gives nTelefono "1001" for the
                            ' list lookup.
                            If InStr(CallerID, "@") <> 0 Then
                                nTelefono = Mid(CallerID, 1, InStr(CallerID, "@") - 1)
                            Else
                                nTelefono = CallerID
                            End If
                            LlamadaEntranteNueva()
                        Case TCallState.Connecting ' Entrante Conectando
                            ' Binds the call id to the first CallOut with the dialed number that
                            ' has no id yet. That entry is marked "D" and a Qualify action is
                            ' created for it. Later events find it by id.
                            If Not IsNothing(CallsList) AndAlso CallsList.Count > 0 Then
                                For Each c As CallOut In CallsList
                                    If c.Numero = CalledID AndAlso NoNulosN(c.CallId) = 0 Then
                                        c.CallId = CallID
                                        c.State = "D"
                                        s += $"({CalledID}) Llamando "
                                        NuevaAccionQualify(c)
                                        Exit For
                                    End If
                                Next
                            End If
                        Case TCallState.Connected ' Conected
                            s += $"({CalledID}) Conectado "
                            ' A connected call whose called number reads as 0 is hung up, and
                            ' TrataResultado is not run for it.
                            If NoNulosN(CalledID) = 0 Then
                                myPhoner.DisconnectCall(CallID)
                                Exit Sub
                            End If
                            TrataResultado(CallID, "Connected")
                        Case TCallState.Disconnecting
                        Case TCallState.Disconnected
                        Case TCallState.Parked
                        Case TCallState.Hold
                        Case TCallState.Holding
                        Case TCallState.Unholding
                        Case TCallState.Conferenced
                    End Select
                Case TDirection.Outgoing
                    s = "Saliente ->:"
                Case Else
                    s = "Indeter <->"
            End Select

        End If

        ' Reset on every event.
        AnnahmeID = 0
        If Status = TCallState.Offering And Direction = TDirection.Incoming Then
        End If
        If Status = TCallState.Connecting And Direction = TDirection.Outgoing Then
        End If
        If Status = TCallState.Connected And Direction = TDirection.Outgoing Then
        End If
        If Status = TCallState.Disconnected And Direction = TDirection.Outgoing Then
        End If

    End Sub
    ''' <summary>
    ''' Escribe mensajes de debug 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub MeDigo(s As String)
        ' Every state change is written at INFO level to the Qualify log.
        GrabarLogQualify("INFO", s, False)
    End Sub
    ''' <summary>
    ''' Actualiza el estado de la llamada en la cola
    ''' </summary>
    ''' <param name="idllamada"></param>
    ''' <param name="s"></param>
    ''' <remarks></remarks>
    Private Sub TrataResultado(ByRef idllamada As Long, s As String, Optional colgar As Boolean = False)
        ' Applies a call event to the CallOut with that id. "11" gives TE/QE. "12" hangs up an
        ' already answered call (QR) and otherwise gives TF/QF. "Connected" gives TR/QR, and "QA"
        ' gives TA/QA and hangs up. "Idle" saves the recording and result, then removes the entry.
        ' colgar forces a hangup for "11" and for "12" on unanswered calls.
        For Each c In CallsList
            If c.CallId = idllamada Then
                Select Case s
                    Case "11" 'fin llamada
                        c.State = "TE"
                        c.Resultado = "QE" ' Finalizada entrante
                        If colgar Then myPhoner.DisconnectCall(c.CallId)
                    Case "12" 'estado final saliente
                        If c.Resultado = "QR" Then
                            'cuando se produce este estado por una respuesta, se cuelga
                            myPhoner.DisconnectCall(c.CallId)
                        Else
                            c.State = "TF" 'finaliza saliente
                            c.Resultado = "QF" ' Finalizada saliente
                            If colgar Then myPhoner.DisconnectCall(c.CallId)

                        End If
                    Case "Idle"
                        ' Copies the call's recording into the file named by c.Fichero before the
                        ' result is saved.
                        myPhoner.GetRecordedWAVE(c.CallId, c.Fichero)
                        Dim ss As String = NoNuloS(myPhoner(c.CallId))
                        ' The status text is split at the colon. "486:Busy Here" gives code "486",
                        ' and the exact match below sets result QC. "603:Decline" gives "603",
                        ' which starts with 6, so the raw code becomes the result.
                        Dim sss() As String = ss.Split(":")
                        Dim s3 As String = ""
                        If sss.Length > 1 Then s3 = sss(0).Trim
                        If ss = "486:Busy Here" Then c.Resultado = "QC" 'Busy
                        If s3.Length > 0 Then
                            If s3.Substring(0, 1) = "6" Then
                                c.Resultado = s3
                            End If
                        End If
                        ' Saved with vCampanaL and vListaL, while NuevaAccionQualify inserts with
                        ' vCampana and vLista.
                        DAO.DAOAcciones.AccionesQualifyUpdateResultado(c, vCampanaL, vListaL)
                        ' The entry is removed inside the For Each, so the loop exits at once;
                        ' moving on in a changed List would throw.
                        EliminarLlamada(idllamada)
                        Exit For
                    Case "Connected" 'conectada
                        c.State = "TR" 'CONECTADA
                        c.Resultado = "QR" 'respuesta
                    Case "Disconect"

                    Case "QA" 'Abandono
                        c.State = "TA" 'Finalizada con abandono
                        c.Resultado = "QA" 'respuesta
                        myPhoner.DisconnectCall(c.CallId)

                End Select
            End If
        Next
    End Sub
    ''' <summary>
    ''' Gives a text such as "(R:QR-S:TR)" for the log, or "" when no entry has that id.
    ''' </summary>
    Private Function DameStatus(ByRef idllamada As Long) As String
        For Each c In CallsList
            If c.CallId = idllamada Then
                Return $"(R:{c.Resultado}-S:{c.State})"
            End If
        Next
        Return ""
    End Function
    ''' <summary>
    ''' Elimina la llamada en la cola
    ''' </summary>
    ''' <param name="idllamada"></param>
    ''' <remarks></remarks>
    Private Sub EliminarLlamada(ByRef idllamada As Long)
        ' At most one entry is removed, namely the first whose CallId equals idllamada.
        Dim p As Short = -1
        ' p stays -1 when the list is missing, empty or has no match, and then nothing is removed.
        If Not IsNothing(CallsList) AndAlso CallsList.Count > 0 Then
            For i As Short = 0 To CallsList.Count - 1
                If CallsList(i).CallId = idllamada Then
                    p = i
                    Exit For
                End If
            Next
        End If
        If p < 0 Then Exit Sub
        CallsList.RemoveAt(p)
    End Sub
    ''' <summary>
    ''' Crea una accion tipo M
    ''' </summary>
    ''' <param name="c"></param>
    ''' <remarks></remarks>
    Private Sub NuevaAccionQualify(ByRef c As CallOut)
        ' Inserts the Qualify action and stores its id on the CallOut so later updates can refer
        ' to it.
        c.IdAccion = DAO.DAOAcciones.AccionesInsertQualify(c, vCampana, vLista)
    End Sub

    Private Sub btnIniciar_Click(sender As Object, e As EventArgs) Handles btnIniciar.Click
        PanelEspera.Visible = False
        ' Stopped first so EstadoEsperaActivo restarts it with the 2000 ms interval.
        TimerRevisaLLamadas.Stop()
        EstadoEsperaActivo()
        If vvvAsteriskActiva Then
            ' The last argument is the pause flag: False here, True in btnPausa_Click_1.
            BCAsterisk.QueuePausePlay(vvvUsuExt, "1212", False)
        End If

    End Sub

    Private Sub btnPausa_Click_1(sender As Object, e As EventArgs) Handles btnPausa.Click
        'Si es botón
        PanelFrm.Enabled = False
        TimerRevisaLLamadas.Stop()
        If vvvAsteriskActiva Then
            BCAsterisk.QueuePausePlay(vvvUsuExt, "1212", True)
            ' Lets the UI process pending messages after the queue pause request, before the modal
            ' dialog opens.
            Application.DoEvents()
        End If
        Dim F As New frmDescanso
        F.isAsterisk = vvvAsteriskActiva
        EstadoEnPausa("")
        ' ShowDialog blocks until the break ends; EstadoEsperaActivo then restores the active
        ' state and restarts the timer.
        F.ShowDialog()
        F.Dispose()
        EstadoEsperaActivo() 'Reanuda el ring

    End Sub

    Private Sub btnAgenda_Click_1(sender As Object, e As EventArgs) Handles btnAgenda.Click
        NorviNor.CRM.Agenda.cslAgenda.Abrir(vvvUsu, vvvAplicacion, False)
    End Sub

    Private Sub btnBuscar_Click_1(sender As Object, e As EventArgs) Handles btnBuscar.Click
        ' Stops without changing state if the search is cancelled, returns type "X" or id 0, or
        ' the contact cannot be loaded. Otherwise the agent moves to the searching pause and the
        ' contact shows as "[type] Nombre|Alias".
        Dim classCliente As DTOCliente = New DTOCliente()
        Dim classBuscador As IDTipoContacto = New IDTipoContacto()
        classBuscador = NorviNor.CRM.Contactos.Contactos.BuscarContacto(vvvShowByDefaultInBuscador, False, vvvAplicacion)

        If IsNothing(classBuscador) Then Exit Sub
        If classBuscador.Tipo = "X" Or classBuscador.ID = 0 Then Exit Sub
        classCliente = NorviNor.CRM.DAO.DAOContactos.GetByIDandType(classBuscador.ID, classBuscador.Tipo)

        If IsNothing(classCliente) Then Exit Sub
        EstadoBuscando()
        ContactoTipo = classBuscador.Tipo
        ContactoId = classCliente.ID
        ContactoNombre = classCliente.Nombre
        ContactoAlias = classCliente.AliasC
        HayContactoParaAccion = True
        lblTitulo.Text = String.Format("[{0}] {1}|{2}", BCContactos.ReturnLiteralByContactType(ContactoTipo), ContactoNombre, ContactoAlias)
        lblTitulo.Tag = classBuscador.Tipo
        OcultarImg()
        imgContacto.Visible = True
        btnNuevaAccion.Enabled = True
        btnNuevaAccion.Visible = True

    End Sub

    Private Sub btnNuevaAccion_Click_1(sender As Object, e As EventArgs) Handles btnNuevaAccion.Click
        Dim n As New Acciones.clsAccion

        ' Creates the action for the contact chosen in btnBuscar_Click_1, with no list id.
        n.NuevaAccion(ContactoId, ContactoTipo, 0, 0, True, vvvAplicacion, False)

    End Sub

    Private Sub btnMSG_Click(sender As Object, e As EventArgs) Handles btnMSG.Click
        NorviNor.CRM.BC.BCMensajes.VerMensajes()

    End Sub

    Private Sub btnEnviarMSG_Click(sender As Object, e As EventArgs) Handles btnEnviarMSG.Click
        NorviNor.CRM.BC.BCMensajes.VerMensajesSend("")

    End Sub

    Private Sub btnRecibidas_Click(sender As Object, e As EventArgs) Handles btnResponder.Click
        ' Works only after a call event has recorded an id in vIDllamadaActiva.
        If vIDllamadaActiva > 0 Then
            myPhoner.AnswerCall(vIDllamadaActiva)
        End If
    End Sub

    Private Sub btnColgar_Click(sender As Object, e As EventArgs) Handles btnColgar.Click
        If vIDllamadaActiva > 0 Then
            myPhoner.DisconnectCall(vIDllamadaActiva)
        End If
    End Sub

    ''' <summary>
    ''' Entries are matched by Numero at Connecting and by CallId after that; each is removed after
    ''' it is saved on Idle.
    ''' </summary>
    Dim CallsList As New List(Of CallOut)

    Dim AnnahmeID As Long = 0
    ''' <summary>
    ''' Last call id from myPhoner_OnChangeState, kept as text.
    ''' </summary>
    Dim vIDllamadaActiva As String
    Dim vlblIDCall As String
    Dim vlblTipoCall As String
    Dim vCurrentLaunchCalls As Long
    ''' <summary>
    ''' vCampana and vLista are used when Qualify actions are inserted; vCampanaL and vListaL are
    ''' used when results are saved.
    ''' </summary>
    Dim vCampana As String
    Dim vCampanaL As String
    Dim vLista As String
    Dim vListaL As String
    Dim nTelefono As String
End Class

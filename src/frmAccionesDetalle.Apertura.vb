' Opens the action-detail form in one of several modes: editing a call, read-only consultation, a
' scheduled action, a predictive or received call, a new contact, or plain display. Every entry
' point calls SaveUser, which snapshots the current user, campaign and list globals so that
' RestoreUser can put them back later. Some entry points also run ProcesoInicial, which loads the
' window layout, settings and combos on the first call only. After that each routine reads the
' list or call and the contact record, sets up the controls, and shows the form. Each routine
' checks IsModal to choose between modal and modeless display, except EditarAccion, which always
' opens modally. LeerPedido fills the order fields from Ventas for the typed number and series.
Imports NorviNor.CRM.DAO
Imports NorviNor.CRM.BC
Imports NorviNor.CRM.Enumeraciones
Imports NorviNor.CRM.Definiciones

Partial Public Class frmAccionesDetalle
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The _Edicion guard means only the first call on this form instance takes the snapshot. Later
    ''' calls keep the original values even if the globals have changed since.
    ''' </summary>
    Private Sub SaveUser()
        If _Edicion Then Exit Sub

        _Edicion = True
        _Usuario = vvvUsu
        _Campana = vvvUsuCampana
        _Lista = vvvUsuLista

    End Sub
    ''' <summary>
    ''' Copies the snapshot back into the globals but leaves _Edicion set, so a later SaveUser on
    ''' the same instance will not take a new snapshot.
    ''' </summary>
    Private Sub RestoreUser()
        vvvUsu = _Usuario
        vvvUsuCampana = _Campana
        vvvUsuLista = _Lista
    End Sub

    ''' <summary>
    ''' IDLlamada must be set before calling. If it is zero, or LeerAccion returns False, nothing is
    ''' shown. The stopwatch is started before the blocking ShowDialog, so the time the dialog stays
    ''' open is counted.
    ''' </summary>
    Public Sub EditarAccion()
        SaveUser()
        If Not IDLlamada = 0 Then
            If LeerAccion() Then
                Chrono.Start()
                Me.ShowDialog()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Loads the action, then locks it for viewing: saving is disabled, the phone label is hidden,
    ''' and the inbound panel shows a consultation message instead.
    ''' </summary>
    Public Sub EditarAccionSoloLectura()
        SaveUser()
        ProcesoInicial()
        If Not IDLlamada = 0 Then
            If LeerAccion() Then
                btnLista.Visible = True
                btnLista.Tag = "R"
                btnGrabaOperacion.Enabled = False
                lblPhone.Visible = False
                lblInbound.Text = "Acción en modo consulta"
                PanelInbound.Visible = True

                Chrono.Start()
                If IsModal Then
                    Me.ShowDialog()
                Else
                    Me.Show()
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Unlike the other edit routines, SaveUser runs only when IDLlamada is non-zero. The action is
    ''' then reset for a fresh attempt: current date and start time, first article and result, and
    ''' the action option checked.
    ''' </summary>
    Public Sub EditarAccionAgendada()
        If Not IDLlamada = 0 Then
            SaveUser()
            If LeerAccion() Then
                ' Building the value from ShortDate and ShortTime drops the seconds, so at
                ' 14:35:52 the field gets 14:35.
                FechaAccion.Value = (FormatDateTime(Now, DateFormat.ShortDate) + " " + FormatDateTime(Now, DateFormat.ShortTime))
                vFechaInicio = Now
                ' An empty combo gets index -1, which clears any selection instead of failing on
                ' index 0.
                If cboArticulo.Items.Count > 0 Then
                    cboArticulo.SelectedIndex = 0
                Else
                    cboArticulo.SelectedIndex = -1
                End If
                If cboResultado.Items.Count > 0 Then
                    cboResultado.SelectedIndex = 0
                Else
                    cboResultado.SelectedIndex = -1
                End If
                opcAccion.Checked = True
                Chrono.Start()
                If IsModal Then
                    Me.ShowDialog()
                Else
                    Me.Show()
                    Me.BringToFront()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' A list id of zero or less returns before anything changes. Otherwise the list, vencidas and
    ''' NA buttons are hidden and the overdue timer stopped. The work list, campaign, combos and
    ''' contact are then loaded, the collaborator state is published, and the clock is restarted.
    ''' </summary>
    Public Sub NewAccionPredictiva(pIdLista As Long, Salir As Boolean, pIdPredictivaOpe As Long, channel As String, telefono As String)
        If Not pIdLista > 0 Then Exit Sub
        TelefonoActual = telefono
        IsPredictiva = True
        PredictivaEditMode = True
        IDLista = pIdLista
        IdPredictivaOpe = pIdPredictivaOpe
        btnLista.Visible = False
        btnNA.Visible = False
        btnVencidas.Visible = False
        vChanel = channel
        TimerVencidas.Stop()
        FechaAccion.Value = (FormatDateTime(Now, DateFormat.ShortDate) + " " + FormatDateTime(Now, DateFormat.ShortTime))
        Fecha.Text = Now.ToString("dd/MM/yyyy HH:mm")
        ' SaveUser runs only after the predictive fields are set, but before any data is loaded.
        SaveUser()
        LeerListaTrabajoPredictiva()
        LeerDatosCampana()
        Base.CargarTA(cboTA, vvvUsuCampana)
        Base.CargarShop(cboTienda)
        CargarArticulos()
        ' Processes pending window messages after loading the combos, before the counter labels
        ' are compared.
        System.Windows.Forms.Application.DoEvents()
        ' Fewer calls than attempts selects the first TA entry. Otherwise the TA whose value is
        ' "T" plus the attempts text is selected, so with lblIntentos "3" the value "T3" is
        ' chosen.
        If CLng(NoNulosN(lblLlamadas.Text)) < CLng(NoNulosN(lblIntentos.Text)) Then
            If cboTA.Items.Count > 0 Then
                cboTA.SelectedIndex = 0
            Else
                cboTA.SelectedIndex = -1
            End If
        Else
            cboTA.SelectedValue = $"T{lblIntentos.Text}"
        End If
        LeerFichaContacto()
        System.Windows.Forms.Application.DoEvents()
        ' The form is made visible instead of being shown with Show or ShowDialog, so this routine
        ' returns right away without blocking.
        Me.Visible = True
        ' The state text combines phone, contact type in brackets and name, for example "600111222
        ' [type] name", and marks the collaborator active.
        EstadoColaborador($"{txtTelefono.Text} [{cboTipoC.Text}] {txtNombre.Text}", True)
        btnColgar.Visible = True
        txtNota.Text = ""
        txtNota.Focus()
        IniciarReloj()


    End Sub

    ''' <summary>
    ''' Follows the same steps as NewAccionPredictiva, but with no predictive operation
    ''' (IdPredictivaOpe = -1) and an empty channel.
    ''' </summary>
    Public Sub NewAccionRecibida(pIdLista As Long, Salir As Boolean, telefono As String)
        If Not pIdLista > 0 Then Exit Sub
        TelefonoActual = telefono
        IsPredictiva = True
        PredictivaEditMode = True
        IDLista = pIdLista
        IdPredictivaOpe = -1
        btnLista.Visible = False
        btnNA.Visible = False
        btnVencidas.Visible = False
        vChanel = ""
        TimerVencidas.Stop()
        FechaAccion.Value = (FormatDateTime(Now, DateFormat.ShortDate) + " " + FormatDateTime(Now, DateFormat.ShortTime))
        Fecha.Text = Now.ToString("dd/MM/yyyy HH:mm")
        SaveUser()
        LeerListaTrabajoPredictiva()
        LeerDatosCampana()
        Base.CargarTA(cboTA, vvvUsuCampana)
        Base.CargarShop(cboTienda)
        CargarArticulos()
        System.Windows.Forms.Application.DoEvents()
        If CLng(NoNulosN(lblLlamadas.Text)) < CLng(NoNulosN(lblIntentos.Text)) Then
            If cboTA.Items.Count > 0 Then
                cboTA.SelectedIndex = 0
            Else
                cboTA.SelectedIndex = -1
            End If
        Else
            cboTA.SelectedValue = $"T{lblIntentos.Text}"
        End If
        LeerFichaContacto()
        System.Windows.Forms.Application.DoEvents()
        Me.Visible = True
        EstadoColaborador($"{txtTelefono.Text} [{cboTipoC.Text}] {txtNombre.Text}", True)
        btnColgar.Visible = True
        txtNota.Text = ""
        txtNota.Focus()
        IniciarReloj()

    End Sub


    ''' <summary>
    ''' Always reports the state for the current global user vvvUsu.
    ''' </summary>
    Private Sub EstadoColaborador(s As String, activo As Boolean)
        DAOColaboradores.UpdateEstado(vvvUsu, s, activo)
    End Sub
    ''' <summary>
    ''' Restart sets the elapsed time back to zero, unlike the Start used by the edit routines,
    ''' which keeps adding to any time already counted.
    ''' </summary>
    Private Sub IniciarReloj()
        Chrono.Restart()
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' The form is shown modelessly first. Then the contact type is set to vvvTipoContacto and the
    ''' new-record button is clicked from code, so those steps act on a loaded form.
    ''' </summary>
    Public Sub NuevoContacto()

        SaveUser()
        ProcesoInicial()
        Chrono.Start()
        Me.Show()
        cboTipoC.SelectedValue = vvvTipoContacto
        btnNuevo.PerformClick()
        txtNombre.Focus()
    End Sub

    Public Sub Mostrar()
        SaveUser()
        ProcesoInicial()
        ' With no list id, only the contact is read and the order series and number are cleared,
        ' so no earlier order is left on screen.
        If Not IDLista = 0 Then
            LeerListaTrabajo()
            LeerFichaContacto()
        Else
            LeerFichaContacto()
            txtSr.Text = ""
            txtNumero.Text = ""
        End If

        ' The Robinson flag is checked after the reads. A flagged contact gets a message and the
        ' form is not shown.
        If Not vRobinson Then
            txtNota.Focus()
            If IsModal Then
                Me.ShowDialog()
            Else
                Me.Show()
                Me.BringToFront()
            End If
        Else
            MsgBox("Contacto marcado como Robinson, no puede llamarse")
        End If

    End Sub

    ''' <summary>
    ''' Reads one sale from Ventas matching the typed order number and series. If it finds one, it
    ''' fills the payment, bank, card and wholesaler fields; if none is found, it clears them.
    ''' </summary>
    Private Sub LeerPedido()
        Dim sSql As String
        Dim dt As New DataTable

        sSql = "select "
        sSql = sSql & "IDLista,Accion,Campana,Lista,"
        sSql = sSql & "IdCliente, Nota, Refventa, Mayorista, Codmay, FP, "
        sSql = sSql & "IBAN1,"
        sSql = sSql & "IBAN2,"
        sSql = sSql & "IBAN3,"
        sSql = sSql & "IBAN4,"
        sSql = sSql & "IBAN5,"
        sSql = sSql & "IBAN6,Tarjeta,Validez,CCCE"
        sSql = sSql & " from Ventas "
        sSql = sSql & " Where 1=1  "
        ' Input that is not a whole number is replaced with 0, and only the parsed value is
        ' concatenated, so the SQL always gets a number. With 0 and an empty series, the isnull
        ' defaults match sales that have no order number or series.
        Dim nPedido As Long
        If Not Long.TryParse(txtNumero.Text, nPedido) Then
            nPedido = 0
            txtNumero.Text = "0"
        End If
        ' The series has its single quotes doubled, so "A'B" becomes 'A''B'. A number such as
        ' "12a" fails to parse and becomes 0, and the box is reset to "0".
        sSql = sSql & " and  (" & "isnull(pedidonr,0)=" & nPedido.ToString(System.Globalization.CultureInfo.InvariantCulture) & " and isnull(PedidoSr,'')='" & Replace(txtSr.Text, "'", "''") & "')"

        dt = ObtenerDatos(sSql)

        ' If several rows match, only the first is used.
        If dt.Rows.Count > 0 Then
            cboFP.SelectedValue = NoNulos(dt.Rows(0).Item("FP"))
            txtNotaPedido.Text = NoNulos(dt.Rows(0).Item("Nota"))
            txtRefVenta.Text = NoNulos(dt.Rows(0).Item("RefVenta"))
            txtIBAN1.Text = NoNulos(dt.Rows(0).Item("iban1"))
            txtIBAN2.Text = NoNulos(dt.Rows(0).Item("iban2"))
            txtIBAN3.Text = NoNulos(dt.Rows(0).Item("iban3"))
            txtIBAN4.Text = NoNulos(dt.Rows(0).Item("iban4"))
            txtIBAN5.Text = NoNulos(dt.Rows(0).Item("iban5"))
            txtIBAN6.Text = NoNulos(dt.Rows(0).Item("iban6"))
            txtTarjeta.Text = NoNulos(dt.Rows(0).Item("Tarjeta"))
            txtValidez.Text = NoNulos(dt.Rows(0).Item("Validez"))
            txtCCV.Text = NoNulos(dt.Rows(0).Item("CCCE"))

            cboMayor.SelectedValue = NoNulos(dt.Rows(0).Item("Mayorista"))
            txtMayor.Text = NoNulos(dt.Rows(0).Item("CodMay"))
        Else
            cboFP.SelectedIndex = -1
            txtNotaPedido.Text = ""
            txtRefVenta.Text = ""
            txtIBAN1.Text = ""
            txtIBAN2.Text = ""
            txtIBAN3.Text = ""
            txtIBAN4.Text = ""
            txtIBAN5.Text = ""
            txtIBAN6.Text = ""
            txtTarjeta.Text = ""
            txtValidez.Text = ""
            txtCCV.Text = ""
            cboMayor.SelectedIndex = -1
            txtMayor.Text = ""
        End If

        dt.Dispose()
    End Sub

    ''' <summary>
    ''' Attempt visibility and the action date are refreshed on every call. Everything after the
    ''' SWProcesoInicial check runs only until it succeeds once.
    ''' </summary>
    Public Sub ProcesoInicial()

        lblIntentos.Visible = BCAcciones.VisibleIntentos()
        Intento.Visible = BCAcciones.VisibleIntentos()
        lblLlamadas.Visible = BCAcciones.VisibleIntentos()
        FechaAccion.Value = (FormatDateTime(Now, DateFormat.ShortDate) + " " + FormatDateTime(Now, DateFormat.ShortTime))
        Application.DoEvents()
        If SWProcesoInicial Then Exit Sub
        Try
            ' Saved sizes under 40 fall back to the defaults, so a stored width of 20 becomes
            ' 1024. Left and Top are used as stored.
            Me.Width = GetSetting(Me.Name, "frm", "Width", "1024")
            Me.Height = GetSetting(Me.Name, "frm", "Height", "768")
            Me.Left = GetSetting(Me.Name, "frm", "Left", "0")
            Me.Top = GetSetting(Me.Name, "frm", "Top", "0")
            If Me.Width < 40 Then Me.Width = 1024
            If Me.Height < 40 Then Me.Height = 768
            LeerDatosCampana()
            Base.CargarTA(cboTA, vvvUsuCampana)
            Base.CargarShop(cboTienda)
            CargarArticulos()
            CargarCombos()
            ' Each configuration flag defaults to False when it has no saved value.
            vMarcar = GetSetting("NorviNor", "Configuracion", "Marcar", False)
            vImprimirVenta = GetSetting("NorviNor", "Configuracion", "Imprimir", False)
            vImprimirLead = GetSetting("NorviNor", "Configuracion", "ImprimirLead", False)
            vArchivarVenta = GetSetting("NorviNor", "Configuracion", "Archivar", False)
            vArchivarLead = GetSetting("NorviNor", "Configuracion", "ArchivarLead", False)

            vEnviarVenta = GetSetting("NorviNor", "Configuracion", "Emails", False)
            vEnviarLeadCliente = GetSetting("NorviNor", "Configuracion", "EmailsLeadCl", False)
            vSMSVEntaCliente = GetSetting("NorviNor", "Configuracion", "SMS", False)
            vSMSLeadColaborador = GetSetting("NorviNor", "Configuracion", "SMSLeadC", False)
            vSMSLeadCliente = GetSetting("NorviNor", "Configuracion", "SMSLeadCl", False)
            vEnviarLeadColaborador = GetSetting("NorviNor", "Configuracion", "EmailsLeadC", False)

            vLeadCalendar = GetSetting("NorviNor", "Configuracion", "Calendar", False)
            vLeadOutLook = GetSetting("NorviNor", "Configuracion", "OutLook", False)

            ' Positions 1 to 5 in Definiciones give each quick-result button its caption, its Tag
            ' code and its tooltip.
            btnSinRpta.Text = Definiciones.vvvAccBtnL1
            btnErrorNumero.Text = Definiciones.vvvAccBtnL2
            btnErrorFax.Text = Definiciones.vvvAccBtnL3
            btnNoInteresa.Text = Definiciones.vvvAccBtnL4
            btnRobinson.Text = Definiciones.vvvAccBtnL5
            btnSinRpta.Tag = Definiciones.vvvAccBtnC1
            btnErrorNumero.Tag = Definiciones.vvvAccBtnC2
            btnErrorFax.Tag = Definiciones.vvvAccBtnC3
            btnNoInteresa.Tag = Definiciones.vvvAccBtnC4
            btnRobinson.Tag = Definiciones.vvvAccBtnC5

            ToolTip1.SetToolTip(btnSinRpta, Definiciones.vvvAccBtnT1)
            ToolTip1.SetToolTip(btnErrorNumero, Definiciones.vvvAccBtnT2)
            ToolTip1.SetToolTip(btnErrorFax, Definiciones.vvvAccBtnT3)
            ToolTip1.SetToolTip(btnNoInteresa, Definiciones.vvvAccBtnT4)
            ToolTip1.SetToolTip(btnRobinson, Definiciones.vvvAccBtnT5)

            btnColgar.BackColor = Color.Azure
            btnColgar.Refresh()

            ' The flag is set only at the end of the Try. If any step throws, the message is shown
            ' and the next call runs the whole setup again.
            SWProcesoInicial = True
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Fills the remaining lookup combos from Base, plus payment methods and job titles. It is
    ''' called only from the one-time part of ProcesoInicial.
    ''' </summary>
    Private Sub CargarCombos()
        CargarFP()
        CargarCargos()

        Base.CargarRutas(cboRutas)
        Base.CargarActividades(cboActividad)
        Base.CargarOrigenes(cboOrigen)
        Base.CargarTCltes(cboTipoClte)
        Base.CargarTipoC(cboTipoC)
        Base.CargarZonas(cboZona)
        Base.CargarCategorias(cboCategoria)
        Base.CargarPrioridades(cboPrioridad)
        Base.CargarEC(cboSituacion)
        Base.CargarEtiquetas(cboEtiqueta)
    End Sub

    Public Property IDLista() As Long
        Get
            Return vIDLista
        End Get
        Set(ByVal value As Long)
            vIDLista = value
        End Set
    End Property

    ''' <summary>
    ''' The edit routines treat a value of zero as having no call to open.
    ''' </summary>
    Public Property IDLlamada() As Long
        Get
            Return vIDLlamada
        End Get
        Set(ByVal value As Long)
            vIDLlamada = value
        End Set
    End Property

    Public Property IDContacto() As Long
        Get
            Return vIDContacto
        End Get
        Set(ByVal value As Long)
            vIDContacto = value
        End Set
    End Property

    Public Property TipoContacto As String
        Get
            Return vTipoContacto
        End Get
        Set(ByVal value As String)
            vTipoContacto = value
        End Set
    End Property
End Class

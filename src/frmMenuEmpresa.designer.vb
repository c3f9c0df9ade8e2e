Partial Class frmMenuEmpresa
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMenuEmpresa))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblL2 = New System.Windows.Forms.Label()
        Me.lblL3 = New System.Windows.Forms.Label()
        Me.lblL4 = New System.Windows.Forms.Label()
        Me.lblL5 = New System.Windows.Forms.Label()
        Me.lblL6 = New System.Windows.Forms.Label()
        Me.lblL7 = New System.Windows.Forms.Label()
        Me.lblL8 = New System.Windows.Forms.Label()
        Me.lblL9 = New System.Windows.Forms.Label()
        Me.lblDiasC = New System.Windows.Forms.Label()
        Me.lblL1 = New System.Windows.Forms.Label()
        Me.lblR1 = New System.Windows.Forms.Label()
        Me.lblR2 = New System.Windows.Forms.Label()
        Me.lblR3 = New System.Windows.Forms.Label()
        Me.lblR9 = New System.Windows.Forms.Label()
        Me.lblR8 = New System.Windows.Forms.Label()
        Me.lblR7 = New System.Windows.Forms.Label()
        Me.lblR6 = New System.Windows.Forms.Label()
        Me.lblR5 = New System.Windows.Forms.Label()
        Me.lblOLLP = New System.Windows.Forms.Label()
        Me.lblOLLD = New System.Windows.Forms.Label()
        Me.lblPa = New System.Windows.Forms.Label()
        Me.lblPF = New System.Windows.Forms.Label()
        Me.lblR4 = New System.Windows.Forms.Label()
        Me.lblAVC = New System.Windows.Forms.Label()
        Me.lblAVP = New System.Windows.Forms.Label()
        Me.lblP9 = New System.Windows.Forms.Label()
        Me.lblP8 = New System.Windows.Forms.Label()
        Me.lblP6 = New System.Windows.Forms.Label()
        Me.lblP7 = New System.Windows.Forms.Label()
        Me.lblP5 = New System.Windows.Forms.Label()
        Me.lblP4 = New System.Windows.Forms.Label()
        Me.lblP3 = New System.Windows.Forms.Label()
        Me.lblP2 = New System.Windows.Forms.Label()
        Me.lblP1 = New System.Windows.Forms.Label()
        Me.lblColaborador = New System.Windows.Forms.Label()
        Me.btnCuadro = New System.Windows.Forms.Button()
        Me.linkNorvinor = New System.Windows.Forms.PictureBox()
        Me.btnEnvianUnSMS = New System.Windows.Forms.Button()
        Me.btnEnviarEmail = New System.Windows.Forms.Button()
        Me.btnCuestionarios = New System.Windows.Forms.Button()
        Me.btnMovimientos = New System.Windows.Forms.Button()
        Me.btnBuscarN = New System.Windows.Forms.Button()
        Me.btnAccion = New System.Windows.Forms.Button()
        Me.btnAbrir = New System.Windows.Forms.Button()
        Me.lblEstadoRed = New System.Windows.Forms.Label()
        Me.btnSelecccionar = New System.Windows.Forms.Button()
        Me.btnDetener = New System.Windows.Forms.Button()
        Me.btnVerActividad = New System.Windows.Forms.Button()
        Me.cboNivel = New System.Windows.Forms.ComboBox()
        Me.cboEntidad = New System.Windows.Forms.ComboBox()
        Me.cboREsultados = New System.Windows.Forms.ComboBox()
        Me.btnAddtoLW = New System.Windows.Forms.Button()
        Me.lblP11 = New System.Windows.Forms.Label()
        Me.lblR44 = New System.Windows.Forms.Label()
        Me.lblP22 = New System.Windows.Forms.Label()
        Me.lblP33 = New System.Windows.Forms.Label()
        Me.lblP44 = New System.Windows.Forms.Label()
        Me.lblP55 = New System.Windows.Forms.Label()
        Me.lblP66 = New System.Windows.Forms.Label()
        Me.lblP77 = New System.Windows.Forms.Label()
        Me.lblP88 = New System.Windows.Forms.Label()
        Me.lblP99 = New System.Windows.Forms.Label()
        Me.lblR11 = New System.Windows.Forms.Label()
        Me.lblR22 = New System.Windows.Forms.Label()
        Me.lblR33 = New System.Windows.Forms.Label()
        Me.lblR55 = New System.Windows.Forms.Label()
        Me.lblR66 = New System.Windows.Forms.Label()
        Me.lblR77 = New System.Windows.Forms.Label()
        Me.lblR88 = New System.Windows.Forms.Label()
        Me.lblR99 = New System.Windows.Forms.Label()
        Me.lblL22 = New System.Windows.Forms.Label()
        Me.lblL33 = New System.Windows.Forms.Label()
        Me.lblL44 = New System.Windows.Forms.Label()
        Me.lblL55 = New System.Windows.Forms.Label()
        Me.lblL66 = New System.Windows.Forms.Label()
        Me.lblL77 = New System.Windows.Forms.Label()
        Me.lblL88 = New System.Windows.Forms.Label()
        Me.lblL99 = New System.Windows.Forms.Label()
        Me.MenuLateral = New System.Windows.Forms.ToolStrip()
        Me.btnConfiguracionGeneral = New System.Windows.Forms.ToolStripSplitButton()
        Me.btnConfiguracion = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.GeneralToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormasDePago = New System.Windows.Forms.ToolStripMenuItem()
        Me.Perfiles = New System.Windows.Forms.ToolStripMenuItem()
        Me.OficinasTiendas = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator()
        Me.LocalizaciónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TiposDeVias = New System.Windows.Forms.ToolStripMenuItem()
        Me.CodigosPostales = New System.Windows.Forms.ToolStripMenuItem()
        Me.Provincias = New System.Windows.Forms.ToolStripMenuItem()
        Me.Paises = New System.Windows.Forms.ToolStripMenuItem()
        Me.TiposIVAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActividadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListasDeTrabajo = New System.Windows.Forms.ToolStripMenuItem()
        Me.AccionesTipos = New System.Windows.Forms.ToolStripMenuItem()
        Me.MotivosArtículos = New System.Windows.Forms.ToolStripMenuItem()
        Me.Resultados = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpedientesCuestionarios = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDefinicionCamposCuestionarios = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnMotivosNA = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCategorias = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnPrioridades = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnEtiquetas = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnRutas = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnModificarRutas = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnRutasexcepciones = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnPlanificador = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnLotes = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnEscalados = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCaracteristicas = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.ContactosTablasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Tratamientos = New System.Windows.Forms.ToolStripMenuItem()
        Me.C1Actividades = New System.Windows.Forms.ToolStripMenuItem()
        Me.C2Origenes = New System.Windows.Forms.ToolStripMenuItem()
        Me.C3Tipos = New System.Windows.Forms.ToolStripMenuItem()
        Me.C4Zonas = New System.Windows.Forms.ToolStripMenuItem()
        Me.Cargos = New System.Windows.Forms.ToolStripMenuItem()
        Me.Relaciones = New System.Windows.Forms.ToolStripMenuItem()
        Me.Departamentos = New System.Windows.Forms.ToolStripMenuItem()
        Me.Situaciones = New System.Windows.Forms.ToolStripMenuItem()
        Me.TiposC = New System.Windows.Forms.ToolStripMenuItem()
        Me.TiposGD = New System.Windows.Forms.ToolStripMenuItem()
        Me.SituacionContacto = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTiposBloqueos = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnListaRobinson = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.SistemaadminToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Centralitas = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigurarSMSWS = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSMSEsendexConfigTest = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnMensatekSMSConfig = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigurarSMS = New System.Windows.Forms.ToolStripMenuItem()
        Me.Manuales = New System.Windows.Forms.ToolStripMenuItem()
        Me.Videos = New System.Windows.Forms.ToolStripMenuItem()
        Me.TiposComision = New System.Windows.Forms.ToolStripMenuItem()
        Me.sysCaptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.SysMSG = New System.Windows.Forms.ToolStripMenuItem()
        Me.SysTab = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnBorrarDuplicados = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnActListas = New System.Windows.Forms.ToolStripMenuItem()
        Me.PruebaWSBRGToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnPruebasWSBGR = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnConfInbound = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnParametrica = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnServicioEmails = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCallaRiaSAT = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCallaRiaFAC = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnConocimiento = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnEmpresas = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnColaboradores = New System.Windows.Forms.ToolStripSplitButton()
        Me.mnuColFicha = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuColLq = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuColCuenta = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuColIRPF = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCltes = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnPotenciales = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnContactos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCampanas = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnListaTrabajo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnImportaciones = New System.Windows.Forms.ToolStripSplitButton()
        Me.btnImportar = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnImportarArt = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnImportarVentas = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExportar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnListaT = New System.Windows.Forms.ToolStripSplitButton()
        Me.btnLista = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnMasInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelVentas = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnPanelVentasTotales = New System.Windows.Forms.ToolStripMenuItem()
        Me.PbtnPanelConcertaciones = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnPipe = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnPanel = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnEditorPedidos = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnGrabaciones = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnProductividad = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnAdmin = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnLlamadasRecibidas = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnPredictiva = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnPredictivaAgente = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnLeadsReacibidos = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCiTiqualify = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSesiones = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnMensajes = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnBuscadorAvanzado = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAgenda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnEmailMasivo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSMS = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnInformes = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnVencidas = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnMsg = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnMsgSend = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnComboAyuda = New System.Windows.Forms.ToolStripSplitButton()
        Me.btnDocWiki = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnVideos = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnContacto = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.WB = New System.Windows.Forms.WebBrowser()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.pbL9 = New System.Windows.Forms.ProgressBar()
        Me.pbL8 = New System.Windows.Forms.ProgressBar()
        Me.pbL7 = New System.Windows.Forms.ProgressBar()
        Me.pbL6 = New System.Windows.Forms.ProgressBar()
        Me.pbL2 = New System.Windows.Forms.ProgressBar()
        Me.pbL3 = New System.Windows.Forms.ProgressBar()
        Me.pbL4 = New System.Windows.Forms.ProgressBar()
        Me.pbL5 = New System.Windows.Forms.ProgressBar()
        Me.pbR9 = New System.Windows.Forms.ProgressBar()
        Me.pbR8 = New System.Windows.Forms.ProgressBar()
        Me.pbR7 = New System.Windows.Forms.ProgressBar()
        Me.pbR6 = New System.Windows.Forms.ProgressBar()
        Me.pbR5 = New System.Windows.Forms.ProgressBar()
        Me.pbR3 = New System.Windows.Forms.ProgressBar()
        Me.pbR2 = New System.Windows.Forms.ProgressBar()
        Me.pbR1 = New System.Windows.Forms.ProgressBar()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.pbMiC = New System.Windows.Forms.ProgressBar()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cboCuestionarios = New System.Windows.Forms.ComboBox()
        Me.pbMiP = New System.Windows.Forms.ProgressBar()
        Me.lblTodaslasFechas = New System.Windows.Forms.Label()
        Me.Fecha = New System.Windows.Forms.DateTimePicker()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblLista = New System.Windows.Forms.Label()
        Me.pbR4 = New System.Windows.Forms.ProgressBar()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.pb9 = New System.Windows.Forms.ProgressBar()
        Me.pb8 = New System.Windows.Forms.ProgressBar()
        Me.pb7 = New System.Windows.Forms.ProgressBar()
        Me.pb6 = New System.Windows.Forms.ProgressBar()
        Me.pb5 = New System.Windows.Forms.ProgressBar()
        Me.pb4 = New System.Windows.Forms.ProgressBar()
        Me.pb3 = New System.Windows.Forms.ProgressBar()
        Me.pb2 = New System.Windows.Forms.ProgressBar()
        Me.pb1 = New System.Windows.Forms.ProgressBar()
        Me.Lista = New System.Windows.Forms.DataGridView()
        Me.cboLista = New System.Windows.Forms.ComboBox()
        Me.pbLista = New System.Windows.Forms.ProgressBar()
        Me.cboCampana = New System.Windows.Forms.ComboBox()
        Me.pbCam = New System.Windows.Forms.ProgressBar()
        Me.cboOperador = New System.Windows.Forms.ComboBox()
        Me.lblR = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txtBuscar = New System.Windows.Forms.TextBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.lblCampana = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.StatusStrip2 = New System.Windows.Forms.StatusStrip()
        Me.lblUsuario = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblLicencia = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblAyuda = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblPerfil = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblUsu = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblUsuNombre = New System.Windows.Forms.ToolStripStatusLabel()
        CType(Me.linkNorvinor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuLateral.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.Lista, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label6.Location = New System.Drawing.Point(252, 201)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 35)
        Me.Label6.TabIndex = 69
        Me.Label6.Tag = "Ventas"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip.SetToolTip(Me.Label6, "Ventas")
        '
        'lblL2
        '
        Me.lblL2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblL2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblL2.Location = New System.Drawing.Point(252, 131)
        Me.lblL2.Name = "lblL2"
        Me.lblL2.Size = New System.Drawing.Size(80, 35)
        Me.lblL2.TabIndex = 128
        Me.lblL2.Tag = "Ventas"
        Me.lblL2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip.SetToolTip(Me.lblL2, "Agendado")
        '
        'lblL3
        '
        Me.lblL3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblL3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblL3.Location = New System.Drawing.Point(252, 166)
        Me.lblL3.Name = "lblL3"
        Me.lblL3.Size = New System.Drawing.Size(80, 35)
        Me.lblL3.TabIndex = 129
        Me.lblL3.Tag = "Ventas"
        Me.lblL3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip.SetToolTip(Me.lblL3, "Concertaciones -Leads")
        '
        'lblL4
        '
        Me.lblL4.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblL4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblL4.Location = New System.Drawing.Point(252, 201)
        Me.lblL4.Name = "lblL4"
        Me.lblL4.Size = New System.Drawing.Size(80, 35)
        Me.lblL4.TabIndex = 130
        Me.lblL4.Tag = "Ventas"
        Me.lblL4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip.SetToolTip(Me.lblL4, "Ventas")
        '
        'lblL5
        '
        Me.lblL5.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblL5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblL5.Location = New System.Drawing.Point(252, 236)
        Me.lblL5.Name = "lblL5"
        Me.lblL5.Size = New System.Drawing.Size(80, 35)
        Me.lblL5.TabIndex = 131
        Me.lblL5.Tag = "Ventas"
        Me.lblL5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip.SetToolTip(Me.lblL5, "No Interesa")
        '
        'lblL6
        '
        Me.lblL6.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblL6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblL6.Location = New System.Drawing.Point(252, 271)
        Me.lblL6.Name = "lblL6"
        Me.lblL6.Size = New System.Drawing.Size(80, 35)
        Me.lblL6.TabIndex = 132
        Me.lblL6.Tag = "Ventas"
        Me.lblL6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip.SetToolTip(Me.lblL6, "Robinson")
        '
        'lblL7
        '
        Me.lblL7.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblL7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblL7.Location = New System.Drawing.Point(252, 306)
        Me.lblL7.Name = "lblL7"
        Me.lblL7.Size = New System.Drawing.Size(80, 35)
        Me.lblL7.TabIndex = 133
        Me.lblL7.Tag = "Ventas"
        Me.lblL7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip.SetToolTip(Me.lblL7, "Sin Respuesta")
        '
        'lblL8
        '
        Me.lblL8.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblL8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblL8.Location = New System.Drawing.Point(252, 341)
        Me.lblL8.Name = "lblL8"
        Me.lblL8.Size = New System.Drawing.Size(80, 35)
        Me.lblL8.TabIndex = 134
        Me.lblL8.Tag = "Ventas"
        Me.lblL8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip.SetToolTip(Me.lblL8, "Error de Nº")
        '
        'lblL9
        '
        Me.lblL9.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblL9.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblL9.Location = New System.Drawing.Point(252, 376)
        Me.lblL9.Name = "lblL9"
        Me.lblL9.Size = New System.Drawing.Size(80, 35)
        Me.lblL9.TabIndex = 135
        Me.lblL9.Tag = "Ventas"
        Me.lblL9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip.SetToolTip(Me.lblL9, "Error de Fax")
        '
        'lblDiasC
        '
        Me.lblDiasC.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiasC.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDiasC.Location = New System.Drawing.Point(42, 38)
        Me.lblDiasC.Name = "lblDiasC"
        Me.lblDiasC.Size = New System.Drawing.Size(195, 20)
        Me.lblDiasC.TabIndex = 137
        Me.lblDiasC.Tag = "Días efectivos campaña"
        Me.lblDiasC.Text = "Días efectivos campaña"
        Me.lblDiasC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip.SetToolTip(Me.lblDiasC, "Días efectivos de la campaña")
        '
        'lblL1
        '
        Me.lblL1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblL1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.lblL1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblL1.Location = New System.Drawing.Point(356, 64)
        Me.lblL1.Name = "lblL1"
        Me.lblL1.Size = New System.Drawing.Size(107, 32)
        Me.lblL1.TabIndex = 136
        Me.lblL1.Tag = ""
        Me.lblL1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip.SetToolTip(Me.lblL1, "Realizadas ")
        '
        'lblR1
        '
        Me.lblR1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblR1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR1.Image = CType(resources.GetObject("lblR1.Image"), System.Drawing.Image)
        Me.lblR1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblR1.Location = New System.Drawing.Point(589, 96)
        Me.lblR1.Name = "lblR1"
        Me.lblR1.Size = New System.Drawing.Size(121, 35)
        Me.lblR1.TabIndex = 108
        Me.lblR1.Tag = "Realizado"
        Me.lblR1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip.SetToolTip(Me.lblR1, "Realizado")
        '
        'lblR2
        '
        Me.lblR2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblR2.BackColor = System.Drawing.Color.White
        Me.lblR2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR2.Image = CType(resources.GetObject("lblR2.Image"), System.Drawing.Image)
        Me.lblR2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblR2.Location = New System.Drawing.Point(589, 131)
        Me.lblR2.Name = "lblR2"
        Me.lblR2.Size = New System.Drawing.Size(121, 35)
        Me.lblR2.TabIndex = 107
        Me.lblR2.Tag = "Agendado"
        Me.lblR2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip.SetToolTip(Me.lblR2, "Agendado")
        '
        'lblR3
        '
        Me.lblR3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblR3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR3.Image = CType(resources.GetObject("lblR3.Image"), System.Drawing.Image)
        Me.lblR3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblR3.Location = New System.Drawing.Point(589, 166)
        Me.lblR3.Name = "lblR3"
        Me.lblR3.Size = New System.Drawing.Size(121, 35)
        Me.lblR3.TabIndex = 106
        Me.lblR3.Tag = "Concertaciones -Leads"
        Me.lblR3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip.SetToolTip(Me.lblR3, "Concertaciones -Leads")
        '
        'lblR9
        '
        Me.lblR9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblR9.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR9.Image = CType(resources.GetObject("lblR9.Image"), System.Drawing.Image)
        Me.lblR9.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblR9.Location = New System.Drawing.Point(589, 376)
        Me.lblR9.Name = "lblR9"
        Me.lblR9.Size = New System.Drawing.Size(121, 35)
        Me.lblR9.TabIndex = 105
        Me.lblR9.Tag = "Error de Fax"
        Me.lblR9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip.SetToolTip(Me.lblR9, "Error de Fax")
        '
        'lblR8
        '
        Me.lblR8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblR8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR8.Image = CType(resources.GetObject("lblR8.Image"), System.Drawing.Image)
        Me.lblR8.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblR8.Location = New System.Drawing.Point(589, 341)
        Me.lblR8.Name = "lblR8"
        Me.lblR8.Size = New System.Drawing.Size(121, 35)
        Me.lblR8.TabIndex = 104
        Me.lblR8.Tag = "Error de Nº"
        Me.lblR8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip.SetToolTip(Me.lblR8, "Error de Nº")
        '
        'lblR7
        '
        Me.lblR7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblR7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR7.Image = CType(resources.GetObject("lblR7.Image"), System.Drawing.Image)
        Me.lblR7.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblR7.Location = New System.Drawing.Point(589, 306)
        Me.lblR7.Name = "lblR7"
        Me.lblR7.Size = New System.Drawing.Size(121, 35)
        Me.lblR7.TabIndex = 103
        Me.lblR7.Tag = "Sin Respuesta"
        Me.lblR7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip.SetToolTip(Me.lblR7, "Sin Respuesta")
        '
        'lblR6
        '
        Me.lblR6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblR6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR6.Image = CType(resources.GetObject("lblR6.Image"), System.Drawing.Image)
        Me.lblR6.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblR6.Location = New System.Drawing.Point(589, 271)
        Me.lblR6.Name = "lblR6"
        Me.lblR6.Size = New System.Drawing.Size(121, 35)
        Me.lblR6.TabIndex = 102
        Me.lblR6.Tag = "Robinson"
        Me.lblR6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip.SetToolTip(Me.lblR6, "Robinson")
        '
        'lblR5
        '
        Me.lblR5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblR5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR5.Image = CType(resources.GetObject("lblR5.Image"), System.Drawing.Image)
        Me.lblR5.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblR5.Location = New System.Drawing.Point(589, 236)
        Me.lblR5.Name = "lblR5"
        Me.lblR5.Size = New System.Drawing.Size(121, 35)
        Me.lblR5.TabIndex = 101
        Me.lblR5.Tag = "No Interesa"
        Me.lblR5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip.SetToolTip(Me.lblR5, "No Interesa")
        '
        'lblOLLP
        '
        Me.lblOLLP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOLLP.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.lblOLLP.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOLLP.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblOLLP.Location = New System.Drawing.Point(602, 64)
        Me.lblOLLP.Name = "lblOLLP"
        Me.lblOLLP.Size = New System.Drawing.Size(107, 32)
        Me.lblOLLP.TabIndex = 75
        Me.lblOLLP.Tag = ""
        Me.lblOLLP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip.SetToolTip(Me.lblOLLP, "Objetivo Acciones diarias Recurso")
        '
        'lblOLLD
        '
        Me.lblOLLD.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.lblOLLD.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOLLD.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblOLLD.Location = New System.Drawing.Point(126, 64)
        Me.lblOLLD.Name = "lblOLLD"
        Me.lblOLLD.Size = New System.Drawing.Size(118, 32)
        Me.lblOLLD.TabIndex = 74
        Me.lblOLLD.Tag = ""
        Me.lblOLLD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip.SetToolTip(Me.lblOLLD, "Objetivo Acciones diarias Campaña")
        '
        'lblPa
        '
        Me.lblPa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPa.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPa.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPa.Location = New System.Drawing.Point(42, 17)
        Me.lblPa.Name = "lblPa"
        Me.lblPa.Size = New System.Drawing.Size(193, 21)
        Me.lblPa.TabIndex = 32
        Me.lblPa.Tag = "Posiciones activas ahora"
        Me.lblPa.Text = "Posiciones activas ahora"
        Me.lblPa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip.SetToolTip(Me.lblPa, "Posiciones activas hoy")
        '
        'lblPF
        '
        Me.lblPF.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblPF.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPF.Location = New System.Drawing.Point(147, 28)
        Me.lblPF.Name = "lblPF"
        Me.lblPF.Size = New System.Drawing.Size(208, 29)
        Me.lblPF.TabIndex = 30
        Me.lblPF.Tag = "Posiciones activas fecha"
        Me.lblPF.Text = "Posiciones activas fecha"
        Me.lblPF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip.SetToolTip(Me.lblPF, "Posiciones activas el día seleccionado")
        '
        'lblR4
        '
        Me.lblR4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblR4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR4.Image = CType(resources.GetObject("lblR4.Image"), System.Drawing.Image)
        Me.lblR4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblR4.Location = New System.Drawing.Point(589, 201)
        Me.lblR4.Name = "lblR4"
        Me.lblR4.Size = New System.Drawing.Size(121, 35)
        Me.lblR4.TabIndex = 66
        Me.lblR4.Tag = "Ventas"
        Me.lblR4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip.SetToolTip(Me.lblR4, "Ventas")
        '
        'lblAVC
        '
        Me.lblAVC.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAVC.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAVC.Location = New System.Drawing.Point(3, 411)
        Me.lblAVC.Name = "lblAVC"
        Me.lblAVC.Size = New System.Drawing.Size(115, 35)
        Me.lblAVC.TabIndex = 63
        Me.lblAVC.Tag = "Acciones Vencidas"
        Me.lblAVC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip.SetToolTip(Me.lblAVC, "Acciones Vencidas Campaña")
        '
        'lblAVP
        '
        Me.lblAVP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAVP.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAVP.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAVP.Location = New System.Drawing.Point(593, 421)
        Me.lblAVP.Name = "lblAVP"
        Me.lblAVP.Size = New System.Drawing.Size(114, 35)
        Me.lblAVP.TabIndex = 62
        Me.lblAVP.Tag = "Acciones Vencidas"
        Me.lblAVP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip.SetToolTip(Me.lblAVP, "Acciones Vencidas")
        '
        'lblP9
        '
        Me.lblP9.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP9.Image = CType(resources.GetObject("lblP9.Image"), System.Drawing.Image)
        Me.lblP9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblP9.Location = New System.Drawing.Point(3, 376)
        Me.lblP9.Name = "lblP9"
        Me.lblP9.Size = New System.Drawing.Size(115, 35)
        Me.lblP9.TabIndex = 39
        Me.lblP9.Tag = "Error de Fax"
        Me.lblP9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip.SetToolTip(Me.lblP9, "Error de Fax")
        '
        'lblP8
        '
        Me.lblP8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP8.Image = CType(resources.GetObject("lblP8.Image"), System.Drawing.Image)
        Me.lblP8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblP8.Location = New System.Drawing.Point(3, 341)
        Me.lblP8.Name = "lblP8"
        Me.lblP8.Size = New System.Drawing.Size(115, 35)
        Me.lblP8.TabIndex = 38
        Me.lblP8.Tag = "Error de Nº"
        Me.lblP8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip.SetToolTip(Me.lblP8, "Error de Nº")
        '
        'lblP6
        '
        Me.lblP6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP6.Image = CType(resources.GetObject("lblP6.Image"), System.Drawing.Image)
        Me.lblP6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblP6.Location = New System.Drawing.Point(3, 271)
        Me.lblP6.Name = "lblP6"
        Me.lblP6.Size = New System.Drawing.Size(115, 35)
        Me.lblP6.TabIndex = 37
        Me.lblP6.Tag = "Robinson"
        Me.lblP6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip.SetToolTip(Me.lblP6, "Robinson")
        '
        'lblP7
        '
        Me.lblP7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP7.Image = CType(resources.GetObject("lblP7.Image"), System.Drawing.Image)
        Me.lblP7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblP7.Location = New System.Drawing.Point(3, 306)
        Me.lblP7.Name = "lblP7"
        Me.lblP7.Size = New System.Drawing.Size(115, 35)
        Me.lblP7.TabIndex = 36
        Me.lblP7.Tag = "Sin Respuesta"
        Me.lblP7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip.SetToolTip(Me.lblP7, "Sin Respuesta")
        '
        'lblP5
        '
        Me.lblP5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP5.Image = CType(resources.GetObject("lblP5.Image"), System.Drawing.Image)
        Me.lblP5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblP5.Location = New System.Drawing.Point(3, 236)
        Me.lblP5.Name = "lblP5"
        Me.lblP5.Size = New System.Drawing.Size(115, 35)
        Me.lblP5.TabIndex = 35
        Me.lblP5.Tag = "No Interesa"
        Me.lblP5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip.SetToolTip(Me.lblP5, "No Interesa")
        '
        'lblP4
        '
        Me.lblP4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP4.Image = CType(resources.GetObject("lblP4.Image"), System.Drawing.Image)
        Me.lblP4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblP4.Location = New System.Drawing.Point(3, 201)
        Me.lblP4.Name = "lblP4"
        Me.lblP4.Size = New System.Drawing.Size(115, 35)
        Me.lblP4.TabIndex = 34
        Me.lblP4.Tag = "Ventas"
        Me.lblP4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip.SetToolTip(Me.lblP4, "Ventas")
        '
        'lblP3
        '
        Me.lblP3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP3.Image = CType(resources.GetObject("lblP3.Image"), System.Drawing.Image)
        Me.lblP3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblP3.Location = New System.Drawing.Point(3, 166)
        Me.lblP3.Name = "lblP3"
        Me.lblP3.Size = New System.Drawing.Size(115, 35)
        Me.lblP3.TabIndex = 33
        Me.lblP3.Tag = "Concertaciones -Leads"
        Me.lblP3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip.SetToolTip(Me.lblP3, "Concertaciones -Leads")
        '
        'lblP2
        '
        Me.lblP2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP2.Image = CType(resources.GetObject("lblP2.Image"), System.Drawing.Image)
        Me.lblP2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblP2.Location = New System.Drawing.Point(3, 131)
        Me.lblP2.Name = "lblP2"
        Me.lblP2.Size = New System.Drawing.Size(115, 35)
        Me.lblP2.TabIndex = 32
        Me.lblP2.Tag = "Agendado"
        Me.lblP2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip.SetToolTip(Me.lblP2, "Agendado")
        '
        'lblP1
        '
        Me.lblP1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP1.Image = CType(resources.GetObject("lblP1.Image"), System.Drawing.Image)
        Me.lblP1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblP1.Location = New System.Drawing.Point(3, 96)
        Me.lblP1.Name = "lblP1"
        Me.lblP1.Size = New System.Drawing.Size(115, 35)
        Me.lblP1.TabIndex = 30
        Me.lblP1.Tag = "Realizado"
        Me.lblP1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip.SetToolTip(Me.lblP1, "Realizado")
        '
        'lblColaborador
        '
        Me.lblColaborador.BackColor = System.Drawing.SystemColors.Control
        Me.lblColaborador.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblColaborador.Image = CType(resources.GetObject("lblColaborador.Image"), System.Drawing.Image)
        Me.lblColaborador.Location = New System.Drawing.Point(756, 4)
        Me.lblColaborador.Name = "lblColaborador"
        Me.lblColaborador.Size = New System.Drawing.Size(41, 37)
        Me.lblColaborador.TabIndex = 12
        Me.lblColaborador.Tag = "Recurso"
        Me.lblColaborador.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.lblColaborador, "Recurso")
        '
        'btnCuadro
        '
        Me.btnCuadro.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCuadro.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnCuadro.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnCuadro.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCuadro.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCuadro.Image = CType(resources.GetObject("btnCuadro.Image"), System.Drawing.Image)
        Me.btnCuadro.Location = New System.Drawing.Point(756, 42)
        Me.btnCuadro.Name = "btnCuadro"
        Me.btnCuadro.Size = New System.Drawing.Size(41, 39)
        Me.btnCuadro.TabIndex = 29
        Me.ToolTip.SetToolTip(Me.btnCuadro, "Mostrar cuadro de mando")
        Me.btnCuadro.UseVisualStyleBackColor = True
        '
        'linkNorvinor
        '
        Me.linkNorvinor.Image = CType(resources.GetObject("linkNorvinor.Image"), System.Drawing.Image)
        Me.linkNorvinor.Location = New System.Drawing.Point(0, 0)
        Me.linkNorvinor.Name = "linkNorvinor"
        Me.linkNorvinor.Size = New System.Drawing.Size(160, 80)
        Me.linkNorvinor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.linkNorvinor.TabIndex = 24
        Me.linkNorvinor.TabStop = False
        Me.ToolTip.SetToolTip(Me.linkNorvinor, "Tamaño del Logo 180x60 (milogo.png)")
        '
        'btnEnvianUnSMS
        '
        Me.btnEnvianUnSMS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnvianUnSMS.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnEnvianUnSMS.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnEnvianUnSMS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnvianUnSMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEnvianUnSMS.Image = CType(resources.GetObject("btnEnvianUnSMS.Image"), System.Drawing.Image)
        Me.btnEnvianUnSMS.Location = New System.Drawing.Point(970, 42)
        Me.btnEnvianUnSMS.Name = "btnEnvianUnSMS"
        Me.btnEnvianUnSMS.Size = New System.Drawing.Size(41, 39)
        Me.btnEnvianUnSMS.TabIndex = 16
        Me.ToolTip.SetToolTip(Me.btnEnvianUnSMS, "Enviar un email al contacto")
        Me.btnEnvianUnSMS.UseVisualStyleBackColor = True
        Me.btnEnvianUnSMS.Visible = False
        '
        'btnEnviarEmail
        '
        Me.btnEnviarEmail.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnviarEmail.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnEnviarEmail.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnEnviarEmail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnviarEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEnviarEmail.Image = CType(resources.GetObject("btnEnviarEmail.Image"), System.Drawing.Image)
        Me.btnEnviarEmail.Location = New System.Drawing.Point(928, 42)
        Me.btnEnviarEmail.Name = "btnEnviarEmail"
        Me.btnEnviarEmail.Size = New System.Drawing.Size(41, 39)
        Me.btnEnviarEmail.TabIndex = 15
        Me.ToolTip.SetToolTip(Me.btnEnviarEmail, "Enviar un email al contacto")
        Me.btnEnviarEmail.UseVisualStyleBackColor = True
        Me.btnEnviarEmail.Visible = False
        '
        'btnCuestionarios
        '
        Me.btnCuestionarios.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCuestionarios.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnCuestionarios.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnCuestionarios.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCuestionarios.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCuestionarios.Image = CType(resources.GetObject("btnCuestionarios.Image"), System.Drawing.Image)
        Me.btnCuestionarios.Location = New System.Drawing.Point(297, 14)
        Me.btnCuestionarios.Name = "btnCuestionarios"
        Me.btnCuestionarios.Size = New System.Drawing.Size(41, 39)
        Me.btnCuestionarios.TabIndex = 13
        Me.ToolTip.SetToolTip(Me.btnCuestionarios, "Nuevo Cuestionario")
        Me.btnCuestionarios.UseVisualStyleBackColor = True
        Me.btnCuestionarios.Visible = False
        '
        'btnMovimientos
        '
        Me.btnMovimientos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMovimientos.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnMovimientos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnMovimientos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMovimientos.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMovimientos.Image = CType(resources.GetObject("btnMovimientos.Image"), System.Drawing.Image)
        Me.btnMovimientos.Location = New System.Drawing.Point(885, 42)
        Me.btnMovimientos.Name = "btnMovimientos"
        Me.btnMovimientos.Size = New System.Drawing.Size(41, 39)
        Me.btnMovimientos.TabIndex = 14
        Me.ToolTip.SetToolTip(Me.btnMovimientos, "Ver histórico del contacto")
        Me.btnMovimientos.UseVisualStyleBackColor = True
        Me.btnMovimientos.Visible = False
        '
        'btnBuscarN
        '
        Me.btnBuscarN.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBuscarN.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnBuscarN.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnBuscarN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBuscarN.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuscarN.Image = CType(resources.GetObject("btnBuscarN.Image"), System.Drawing.Image)
        Me.btnBuscarN.Location = New System.Drawing.Point(712, 42)
        Me.btnBuscarN.Name = "btnBuscarN"
        Me.btnBuscarN.Size = New System.Drawing.Size(41, 39)
        Me.btnBuscarN.TabIndex = 7
        Me.ToolTip.SetToolTip(Me.btnBuscarN, "Busca en la BD por el término introducido (% hace de comodín)")
        Me.btnBuscarN.UseVisualStyleBackColor = True
        '
        'btnAccion
        '
        Me.btnAccion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAccion.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnAccion.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnAccion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAccion.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAccion.Image = CType(resources.GetObject("btnAccion.Image"), System.Drawing.Image)
        Me.btnAccion.Location = New System.Drawing.Point(842, 42)
        Me.btnAccion.Name = "btnAccion"
        Me.btnAccion.Size = New System.Drawing.Size(41, 39)
        Me.btnAccion.TabIndex = 11
        Me.ToolTip.SetToolTip(Me.btnAccion, "Registrar nueva acción a Contacto")
        Me.btnAccion.UseVisualStyleBackColor = True
        Me.btnAccion.Visible = False
        '
        'btnAbrir
        '
        Me.btnAbrir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbrir.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnAbrir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnAbrir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAbrir.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAbrir.Image = CType(resources.GetObject("btnAbrir.Image"), System.Drawing.Image)
        Me.btnAbrir.Location = New System.Drawing.Point(799, 42)
        Me.btnAbrir.Name = "btnAbrir"
        Me.btnAbrir.Size = New System.Drawing.Size(41, 39)
        Me.btnAbrir.TabIndex = 10
        Me.ToolTip.SetToolTip(Me.btnAbrir, "Ir a ficha de Contacto")
        Me.btnAbrir.UseVisualStyleBackColor = True
        Me.btnAbrir.Visible = False
        '
        'lblEstadoRed
        '
        Me.lblEstadoRed.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEstadoRed.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblEstadoRed.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEstadoRed.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstadoRed.ForeColor = System.Drawing.Color.White
        Me.lblEstadoRed.Image = CType(resources.GetObject("lblEstadoRed.Image"), System.Drawing.Image)
        Me.lblEstadoRed.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblEstadoRed.Location = New System.Drawing.Point(162, 2)
        Me.lblEstadoRed.Name = "lblEstadoRed"
        Me.lblEstadoRed.Size = New System.Drawing.Size(852, 81)
        Me.lblEstadoRed.TabIndex = 137
        Me.lblEstadoRed.Text = "Conexión a Red o Internet no disponible"
        Me.lblEstadoRed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.lblEstadoRed, "Haga clic para comprobar disponibilidad")
        Me.lblEstadoRed.Visible = False
        '
        'btnSelecccionar
        '
        Me.btnSelecccionar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelecccionar.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnSelecccionar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnSelecccionar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelecccionar.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelecccionar.Image = CType(resources.GetObject("btnSelecccionar.Image"), System.Drawing.Image)
        Me.btnSelecccionar.Location = New System.Drawing.Point(928, 4)
        Me.btnSelecccionar.Name = "btnSelecccionar"
        Me.btnSelecccionar.Size = New System.Drawing.Size(41, 37)
        Me.btnSelecccionar.TabIndex = 139
        Me.ToolTip.SetToolTip(Me.btnSelecccionar, "Seleccionar Campaña, lista Colaborador(a) ")
        Me.btnSelecccionar.UseVisualStyleBackColor = True
        '
        'btnDetener
        '
        Me.btnDetener.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDetener.BackColor = System.Drawing.Color.Red
        Me.btnDetener.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnDetener.FlatAppearance.BorderSize = 0
        Me.btnDetener.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnDetener.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDetener.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDetener.ForeColor = System.Drawing.Color.White
        Me.btnDetener.Image = CType(resources.GetObject("btnDetener.Image"), System.Drawing.Image)
        Me.btnDetener.Location = New System.Drawing.Point(241, 17)
        Me.btnDetener.Name = "btnDetener"
        Me.btnDetener.Size = New System.Drawing.Size(42, 42)
        Me.btnDetener.TabIndex = 138
        Me.ToolTip.SetToolTip(Me.btnDetener, "Detener refresco de acciones vencidas")
        Me.btnDetener.UseVisualStyleBackColor = False
        '
        'btnVerActividad
        '
        Me.btnVerActividad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVerActividad.BackColor = System.Drawing.Color.SpringGreen
        Me.btnVerActividad.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnVerActividad.FlatAppearance.BorderSize = 0
        Me.btnVerActividad.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnVerActividad.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVerActividad.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVerActividad.ForeColor = System.Drawing.Color.White
        Me.btnVerActividad.Image = CType(resources.GetObject("btnVerActividad.Image"), System.Drawing.Image)
        Me.btnVerActividad.Location = New System.Drawing.Point(285, 17)
        Me.btnVerActividad.Name = "btnVerActividad"
        Me.btnVerActividad.Size = New System.Drawing.Size(41, 42)
        Me.btnVerActividad.TabIndex = 139
        Me.ToolTip.SetToolTip(Me.btnVerActividad, "Activar refresco de acciones vencidas")
        Me.btnVerActividad.UseVisualStyleBackColor = False
        '
        'cboNivel
        '
        Me.cboNivel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNivel.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cboNivel.FormattingEnabled = True
        Me.cboNivel.Location = New System.Drawing.Point(297, 49)
        Me.cboNivel.Name = "cboNivel"
        Me.cboNivel.Size = New System.Drawing.Size(143, 26)
        Me.cboNivel.TabIndex = 9
        Me.ToolTip.SetToolTip(Me.cboNivel, "Seleccionar el tipo de datos a buscar")
        '
        'cboEntidad
        '
        Me.cboEntidad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEntidad.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cboEntidad.FormattingEnabled = True
        Me.cboEntidad.Items.AddRange(New Object() {"TODO", "CLIENTES", "POTENCIALES", "CONTACTOS"})
        Me.cboEntidad.Location = New System.Drawing.Point(166, 49)
        Me.cboEntidad.Name = "cboEntidad"
        Me.cboEntidad.Size = New System.Drawing.Size(129, 26)
        Me.cboEntidad.TabIndex = 140
        Me.ToolTip.SetToolTip(Me.cboEntidad, "Seleccionar Entidad de búsqueda")
        '
        'cboREsultados
        '
        Me.cboREsultados.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboREsultados.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboREsultados.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cboREsultados.FormattingEnabled = True
        Me.cboREsultados.Items.AddRange(New Object() {"TODO", "100", "500", "1000", "2500", "5000"})
        Me.cboREsultados.Location = New System.Drawing.Point(638, 50)
        Me.cboREsultados.Name = "cboREsultados"
        Me.cboREsultados.Size = New System.Drawing.Size(73, 26)
        Me.cboREsultados.TabIndex = 141
        Me.ToolTip.SetToolTip(Me.cboREsultados, "Limitar el Nº de Filas de la consulta")
        '
        'btnAddtoLW
        '
        Me.btnAddtoLW.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddtoLW.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnAddtoLW.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnAddtoLW.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddtoLW.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddtoLW.Image = CType(resources.GetObject("btnAddtoLW.Image"), System.Drawing.Image)
        Me.btnAddtoLW.Location = New System.Drawing.Point(970, 4)
        Me.btnAddtoLW.Name = "btnAddtoLW"
        Me.btnAddtoLW.Size = New System.Drawing.Size(41, 37)
        Me.btnAddtoLW.TabIndex = 142
        Me.ToolTip.SetToolTip(Me.btnAddtoLW, "Añadir los contactos seleccionados a la lista de Trabajo")
        Me.btnAddtoLW.UseVisualStyleBackColor = True
        '
        'lblP11
        '
        Me.lblP11.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblP11.Location = New System.Drawing.Point(189, 99)
        Me.lblP11.Name = "lblP11"
        Me.lblP11.Size = New System.Drawing.Size(53, 28)
        Me.lblP11.TabIndex = 64
        Me.lblP11.Tag = "Ventas"
        Me.lblP11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblR44
        '
        Me.lblR44.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblR44.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR44.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblR44.Location = New System.Drawing.Point(464, 203)
        Me.lblR44.Name = "lblR44"
        Me.lblR44.Size = New System.Drawing.Size(56, 28)
        Me.lblR44.TabIndex = 68
        Me.lblR44.Tag = "Ventas"
        Me.lblR44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblP22
        '
        Me.lblP22.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP22.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblP22.Location = New System.Drawing.Point(189, 131)
        Me.lblP22.Name = "lblP22"
        Me.lblP22.Size = New System.Drawing.Size(53, 28)
        Me.lblP22.TabIndex = 76
        Me.lblP22.Tag = "Ventas"
        Me.lblP22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblP33
        '
        Me.lblP33.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP33.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblP33.Location = New System.Drawing.Point(189, 170)
        Me.lblP33.Name = "lblP33"
        Me.lblP33.Size = New System.Drawing.Size(53, 28)
        Me.lblP33.TabIndex = 77
        Me.lblP33.Tag = "Ventas"
        Me.lblP33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblP44
        '
        Me.lblP44.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP44.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblP44.Location = New System.Drawing.Point(189, 203)
        Me.lblP44.Name = "lblP44"
        Me.lblP44.Size = New System.Drawing.Size(53, 28)
        Me.lblP44.TabIndex = 78
        Me.lblP44.Tag = "Ventas"
        Me.lblP44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblP55
        '
        Me.lblP55.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP55.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblP55.Location = New System.Drawing.Point(189, 234)
        Me.lblP55.Name = "lblP55"
        Me.lblP55.Size = New System.Drawing.Size(53, 28)
        Me.lblP55.TabIndex = 79
        Me.lblP55.Tag = "Ventas"
        Me.lblP55.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblP66
        '
        Me.lblP66.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP66.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblP66.Location = New System.Drawing.Point(190, 269)
        Me.lblP66.Name = "lblP66"
        Me.lblP66.Size = New System.Drawing.Size(53, 28)
        Me.lblP66.TabIndex = 80
        Me.lblP66.Tag = "Ventas"
        Me.lblP66.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblP77
        '
        Me.lblP77.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP77.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblP77.Location = New System.Drawing.Point(190, 304)
        Me.lblP77.Name = "lblP77"
        Me.lblP77.Size = New System.Drawing.Size(53, 28)
        Me.lblP77.TabIndex = 81
        Me.lblP77.Tag = "Ventas"
        Me.lblP77.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblP88
        '
        Me.lblP88.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP88.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblP88.Location = New System.Drawing.Point(189, 339)
        Me.lblP88.Name = "lblP88"
        Me.lblP88.Size = New System.Drawing.Size(53, 28)
        Me.lblP88.TabIndex = 82
        Me.lblP88.Tag = "Ventas"
        Me.lblP88.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblP99
        '
        Me.lblP99.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP99.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblP99.Location = New System.Drawing.Point(190, 374)
        Me.lblP99.Name = "lblP99"
        Me.lblP99.Size = New System.Drawing.Size(53, 28)
        Me.lblP99.TabIndex = 83
        Me.lblP99.Tag = "Ventas"
        Me.lblP99.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblR11
        '
        Me.lblR11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblR11.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblR11.Location = New System.Drawing.Point(464, 99)
        Me.lblR11.Name = "lblR11"
        Me.lblR11.Size = New System.Drawing.Size(56, 28)
        Me.lblR11.TabIndex = 84
        Me.lblR11.Tag = "Ventas"
        Me.lblR11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblR22
        '
        Me.lblR22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblR22.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR22.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblR22.Location = New System.Drawing.Point(464, 131)
        Me.lblR22.Name = "lblR22"
        Me.lblR22.Size = New System.Drawing.Size(56, 28)
        Me.lblR22.TabIndex = 85
        Me.lblR22.Tag = "Ventas"
        Me.lblR22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblR33
        '
        Me.lblR33.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblR33.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR33.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblR33.Location = New System.Drawing.Point(464, 170)
        Me.lblR33.Name = "lblR33"
        Me.lblR33.Size = New System.Drawing.Size(56, 28)
        Me.lblR33.TabIndex = 86
        Me.lblR33.Tag = "Ventas"
        Me.lblR33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblR55
        '
        Me.lblR55.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblR55.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR55.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblR55.Location = New System.Drawing.Point(464, 234)
        Me.lblR55.Name = "lblR55"
        Me.lblR55.Size = New System.Drawing.Size(56, 28)
        Me.lblR55.TabIndex = 88
        Me.lblR55.Tag = "Ventas"
        Me.lblR55.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblR66
        '
        Me.lblR66.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblR66.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR66.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblR66.Location = New System.Drawing.Point(464, 269)
        Me.lblR66.Name = "lblR66"
        Me.lblR66.Size = New System.Drawing.Size(56, 28)
        Me.lblR66.TabIndex = 89
        Me.lblR66.Tag = "Ventas"
        Me.lblR66.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblR77
        '
        Me.lblR77.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblR77.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR77.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblR77.Location = New System.Drawing.Point(464, 304)
        Me.lblR77.Name = "lblR77"
        Me.lblR77.Size = New System.Drawing.Size(56, 28)
        Me.lblR77.TabIndex = 90
        Me.lblR77.Tag = "Ventas"
        Me.lblR77.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblR88
        '
        Me.lblR88.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblR88.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR88.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblR88.Location = New System.Drawing.Point(464, 339)
        Me.lblR88.Name = "lblR88"
        Me.lblR88.Size = New System.Drawing.Size(56, 28)
        Me.lblR88.TabIndex = 91
        Me.lblR88.Tag = "Ventas"
        Me.lblR88.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblR99
        '
        Me.lblR99.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblR99.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR99.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblR99.Location = New System.Drawing.Point(464, 374)
        Me.lblR99.Name = "lblR99"
        Me.lblR99.Size = New System.Drawing.Size(56, 28)
        Me.lblR99.TabIndex = 92
        Me.lblR99.Tag = "Ventas"
        Me.lblR99.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblL22
        '
        Me.lblL22.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblL22.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL22.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblL22.Location = New System.Drawing.Point(399, 131)
        Me.lblL22.Name = "lblL22"
        Me.lblL22.Size = New System.Drawing.Size(56, 28)
        Me.lblL22.TabIndex = 110
        Me.lblL22.Tag = "Ventas"
        Me.lblL22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblL33
        '
        Me.lblL33.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblL33.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL33.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblL33.Location = New System.Drawing.Point(399, 170)
        Me.lblL33.Name = "lblL33"
        Me.lblL33.Size = New System.Drawing.Size(56, 28)
        Me.lblL33.TabIndex = 111
        Me.lblL33.Tag = "Ventas"
        Me.lblL33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblL44
        '
        Me.lblL44.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblL44.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL44.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblL44.Location = New System.Drawing.Point(399, 203)
        Me.lblL44.Name = "lblL44"
        Me.lblL44.Size = New System.Drawing.Size(56, 28)
        Me.lblL44.TabIndex = 112
        Me.lblL44.Tag = "Ventas"
        Me.lblL44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblL55
        '
        Me.lblL55.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblL55.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL55.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblL55.Location = New System.Drawing.Point(399, 234)
        Me.lblL55.Name = "lblL55"
        Me.lblL55.Size = New System.Drawing.Size(56, 28)
        Me.lblL55.TabIndex = 113
        Me.lblL55.Tag = "Ventas"
        Me.lblL55.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblL66
        '
        Me.lblL66.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblL66.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL66.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblL66.Location = New System.Drawing.Point(399, 269)
        Me.lblL66.Name = "lblL66"
        Me.lblL66.Size = New System.Drawing.Size(56, 28)
        Me.lblL66.TabIndex = 114
        Me.lblL66.Tag = "Ventas"
        Me.lblL66.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblL77
        '
        Me.lblL77.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblL77.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL77.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblL77.Location = New System.Drawing.Point(399, 304)
        Me.lblL77.Name = "lblL77"
        Me.lblL77.Size = New System.Drawing.Size(56, 28)
        Me.lblL77.TabIndex = 115
        Me.lblL77.Tag = "Ventas"
        Me.lblL77.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblL88
        '
        Me.lblL88.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblL88.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL88.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblL88.Location = New System.Drawing.Point(399, 339)
        Me.lblL88.Name = "lblL88"
        Me.lblL88.Size = New System.Drawing.Size(56, 28)
        Me.lblL88.TabIndex = 116
        Me.lblL88.Tag = "Ventas"
        Me.lblL88.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblL99
        '
        Me.lblL99.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblL99.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL99.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblL99.Location = New System.Drawing.Point(399, 374)
        Me.lblL99.Name = "lblL99"
        Me.lblL99.Size = New System.Drawing.Size(56, 28)
        Me.lblL99.TabIndex = 117
        Me.lblL99.Tag = "Ventas"
        Me.lblL99.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MenuLateral
        '
        Me.MenuLateral.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MenuLateral.AutoSize = False
        Me.MenuLateral.BackColor = System.Drawing.SystemColors.Control
        Me.MenuLateral.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuLateral.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.MenuLateral.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.MenuLateral.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnConfiguracionGeneral, Me.ToolStripSeparator12, Me.btnEmpresas, Me.ToolStripSeparator11, Me.btnColaboradores, Me.ToolStripSeparator9, Me.btnCltes, Me.ToolStripSeparator3, Me.btnPotenciales, Me.ToolStripSeparator4, Me.btnContactos, Me.ToolStripSeparator8, Me.btnCampanas, Me.ToolStripSeparator2, Me.btnListaTrabajo, Me.ToolStripSeparator6, Me.btnImportaciones, Me.ToolStripSeparator5, Me.btnExportar, Me.ToolStripSeparator1})
        Me.MenuLateral.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.MenuLateral.Location = New System.Drawing.Point(0, 83)
        Me.MenuLateral.Name = "MenuLateral"
        Me.MenuLateral.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MenuLateral.Size = New System.Drawing.Size(160, 645)
        Me.MenuLateral.TabIndex = 0
        Me.MenuLateral.Text = "ToolStrip1"
        '
        'btnConfiguracionGeneral
        '
        Me.btnConfiguracionGeneral.AutoSize = False
        Me.btnConfiguracionGeneral.DropDownButtonWidth = 20
        Me.btnConfiguracionGeneral.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnConfiguracion, Me.ToolStripSeparator13, Me.GeneralToolStripMenuItem, Me.ToolStripSeparator26, Me.LocalizaciónToolStripMenuItem, Me.ToolStripSeparator24, Me.ActividadToolStripMenuItem, Me.ToolStripSeparator15, Me.ContactosTablasToolStripMenuItem, Me.ToolStripSeparator14, Me.SistemaadminToolStripMenuItem, Me.ToolStripSeparator25, Me.btnServicioEmails, Me.btnCallaRiaSAT, Me.btnCallaRiaFAC, Me.btnConocimiento})
        Me.btnConfiguracionGeneral.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConfiguracionGeneral.Image = CType(resources.GetObject("btnConfiguracionGeneral.Image"), System.Drawing.Image)
        Me.btnConfiguracionGeneral.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnConfiguracionGeneral.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnConfiguracionGeneral.Name = "btnConfiguracionGeneral"
        Me.btnConfiguracionGeneral.Size = New System.Drawing.Size(146, 55)
        Me.btnConfiguracionGeneral.Text = "Archivos"
        Me.btnConfiguracionGeneral.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnConfiguracion
        '
        Me.btnConfiguracion.Name = "btnConfiguracion"
        Me.btnConfiguracion.Size = New System.Drawing.Size(267, 26)
        Me.btnConfiguracion.Text = "Configuración y Parámetos"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(264, 6)
        '
        'GeneralToolStripMenuItem
        '
        Me.GeneralToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FormasDePago, Me.Perfiles, Me.OficinasTiendas})
        Me.GeneralToolStripMenuItem.Name = "GeneralToolStripMenuItem"
        Me.GeneralToolStripMenuItem.Size = New System.Drawing.Size(267, 26)
        Me.GeneralToolStripMenuItem.Text = "General"
        '
        'FormasDePago
        '
        Me.FormasDePago.Name = "FormasDePago"
        Me.FormasDePago.Size = New System.Drawing.Size(203, 26)
        Me.FormasDePago.Text = "Formas de Pago"
        '
        'Perfiles
        '
        Me.Perfiles.Name = "Perfiles"
        Me.Perfiles.Size = New System.Drawing.Size(203, 26)
        Me.Perfiles.Text = "Perfiles"
        '
        'OficinasTiendas
        '
        Me.OficinasTiendas.Name = "OficinasTiendas"
        Me.OficinasTiendas.Size = New System.Drawing.Size(203, 26)
        Me.OficinasTiendas.Text = "Oficinas - Tiendas"
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripSeparator26.Size = New System.Drawing.Size(264, 6)
        '
        'LocalizaciónToolStripMenuItem
        '
        Me.LocalizaciónToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TiposDeVias, Me.CodigosPostales, Me.Provincias, Me.Paises, Me.TiposIVAToolStripMenuItem})
        Me.LocalizaciónToolStripMenuItem.Name = "LocalizaciónToolStripMenuItem"
        Me.LocalizaciónToolStripMenuItem.Size = New System.Drawing.Size(267, 26)
        Me.LocalizaciónToolStripMenuItem.Text = "Localización"
        '
        'TiposDeVias
        '
        Me.TiposDeVias.Name = "TiposDeVias"
        Me.TiposDeVias.Size = New System.Drawing.Size(210, 26)
        Me.TiposDeVias.Text = "Tipos de vías"
        '
        'CodigosPostales
        '
        Me.CodigosPostales.Name = "CodigosPostales"
        Me.CodigosPostales.Size = New System.Drawing.Size(210, 26)
        Me.CodigosPostales.Text = "Códigos Postales"
        '
        'Provincias
        '
        Me.Provincias.Name = "Provincias"
        Me.Provincias.Size = New System.Drawing.Size(210, 26)
        Me.Provincias.Text = "Provincias/Estados"
        '
        'Paises
        '
        Me.Paises.Name = "Paises"
        Me.Paises.Size = New System.Drawing.Size(210, 26)
        Me.Paises.Text = "Países"
        '
        'TiposIVAToolStripMenuItem
        '
        Me.TiposIVAToolStripMenuItem.Name = "TiposIVAToolStripMenuItem"
        Me.TiposIVAToolStripMenuItem.Size = New System.Drawing.Size(210, 26)
        Me.TiposIVAToolStripMenuItem.Text = "Tipos IVA"
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(264, 6)
        '
        'ActividadToolStripMenuItem
        '
        Me.ActividadToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListasDeTrabajo, Me.AccionesTipos, Me.MotivosArtículos, Me.Resultados, Me.ExpedientesCuestionarios, Me.btnMotivosNA, Me.btnCategorias, Me.btnPrioridades, Me.btnEtiquetas, Me.btnRutas, Me.btnModificarRutas, Me.btnRutasexcepciones, Me.btnPlanificador, Me.btnLotes, Me.btnEscalados, Me.btnCaracteristicas})
        Me.ActividadToolStripMenuItem.Name = "ActividadToolStripMenuItem"
        Me.ActividadToolStripMenuItem.Size = New System.Drawing.Size(267, 26)
        Me.ActividadToolStripMenuItem.Text = "Actividad"
        '
        'ListasDeTrabajo
        '
        Me.ListasDeTrabajo.Name = "ListasDeTrabajo"
        Me.ListasDeTrabajo.Size = New System.Drawing.Size(263, 26)
        Me.ListasDeTrabajo.Text = "Listas de Trabajo"
        '
        'AccionesTipos
        '
        Me.AccionesTipos.Name = "AccionesTipos"
        Me.AccionesTipos.Size = New System.Drawing.Size(263, 26)
        Me.AccionesTipos.Text = "Acciones"
        '
        'MotivosArtículos
        '
        Me.MotivosArtículos.Name = "MotivosArtículos"
        Me.MotivosArtículos.Size = New System.Drawing.Size(263, 26)
        Me.MotivosArtículos.Text = "Motivos-Artículos"
        '
        'Resultados
        '
        Me.Resultados.Name = "Resultados"
        Me.Resultados.Size = New System.Drawing.Size(263, 26)
        Me.Resultados.Text = "Resultados"
        '
        'ExpedientesCuestionarios
        '
        Me.ExpedientesCuestionarios.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnDefinicionCamposCuestionarios})
        Me.ExpedientesCuestionarios.Name = "ExpedientesCuestionarios"
        Me.ExpedientesCuestionarios.Size = New System.Drawing.Size(263, 26)
        Me.ExpedientesCuestionarios.Text = "Expedientes-Cuestionarios"
        '
        'btnDefinicionCamposCuestionarios
        '
        Me.btnDefinicionCamposCuestionarios.Name = "btnDefinicionCamposCuestionarios"
        Me.btnDefinicionCamposCuestionarios.Size = New System.Drawing.Size(229, 26)
        Me.btnDefinicionCamposCuestionarios.Text = "Definición de campos"
        '
        'btnMotivosNA
        '
        Me.btnMotivosNA.Name = "btnMotivosNA"
        Me.btnMotivosNA.Size = New System.Drawing.Size(263, 26)
        Me.btnMotivosNA.Text = "Motivos NA"
        '
        'btnCategorias
        '
        Me.btnCategorias.Name = "btnCategorias"
        Me.btnCategorias.Size = New System.Drawing.Size(263, 26)
        Me.btnCategorias.Text = "Categorias"
        '
        'btnPrioridades
        '
        Me.btnPrioridades.Name = "btnPrioridades"
        Me.btnPrioridades.Size = New System.Drawing.Size(263, 26)
        Me.btnPrioridades.Text = "Prioridades"
        '
        'btnEtiquetas
        '
        Me.btnEtiquetas.Name = "btnEtiquetas"
        Me.btnEtiquetas.Size = New System.Drawing.Size(263, 26)
        Me.btnEtiquetas.Text = "Etiquetas"
        '
        'btnRutas
        '
        Me.btnRutas.Name = "btnRutas"
        Me.btnRutas.Size = New System.Drawing.Size(263, 26)
        Me.btnRutas.Text = "Rutas"
        '
        'btnModificarRutas
        '
        Me.btnModificarRutas.Name = "btnModificarRutas"
        Me.btnModificarRutas.Size = New System.Drawing.Size(263, 26)
        Me.btnModificarRutas.Text = "Rutas (cambios)"
        '
        'btnRutasexcepciones
        '
        Me.btnRutasexcepciones.Name = "btnRutasexcepciones"
        Me.btnRutasexcepciones.Size = New System.Drawing.Size(263, 26)
        Me.btnRutasexcepciones.Text = "Rutas (excepciones)"
        '
        'btnPlanificador
        '
        Me.btnPlanificador.Name = "btnPlanificador"
        Me.btnPlanificador.Size = New System.Drawing.Size(263, 26)
        Me.btnPlanificador.Text = "Planificación de Llamadas"
        '
        'btnLotes
        '
        Me.btnLotes.Name = "btnLotes"
        Me.btnLotes.Size = New System.Drawing.Size(263, 26)
        Me.btnLotes.Text = "Lotes"
        '
        'btnEscalados
        '
        Me.btnEscalados.Name = "btnEscalados"
        Me.btnEscalados.Size = New System.Drawing.Size(263, 26)
        Me.btnEscalados.Text = "Escalados"
        '
        'btnCaracteristicas
        '
        Me.btnCaracteristicas.Name = "btnCaracteristicas"
        Me.btnCaracteristicas.Size = New System.Drawing.Size(263, 26)
        Me.btnCaracteristicas.Text = "Características"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(264, 6)
        '
        'ContactosTablasToolStripMenuItem
        '
        Me.ContactosTablasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tratamientos, Me.C1Actividades, Me.C2Origenes, Me.C3Tipos, Me.C4Zonas, Me.Cargos, Me.Relaciones, Me.Departamentos, Me.Situaciones, Me.TiposC, Me.TiposGD, Me.SituacionContacto, Me.btnTiposBloqueos, Me.btnListaRobinson})
        Me.ContactosTablasToolStripMenuItem.Name = "ContactosTablasToolStripMenuItem"
        Me.ContactosTablasToolStripMenuItem.Size = New System.Drawing.Size(267, 26)
        Me.ContactosTablasToolStripMenuItem.Text = "Contactos"
        '
        'Tratamientos
        '
        Me.Tratamientos.Name = "Tratamientos"
        Me.Tratamientos.Size = New System.Drawing.Size(245, 26)
        Me.Tratamientos.Text = "Tratamientos"
        '
        'C1Actividades
        '
        Me.C1Actividades.Name = "C1Actividades"
        Me.C1Actividades.Size = New System.Drawing.Size(245, 26)
        Me.C1Actividades.Text = "C1. Actividades"
        '
        'C2Origenes
        '
        Me.C2Origenes.Name = "C2Origenes"
        Me.C2Origenes.Size = New System.Drawing.Size(245, 26)
        Me.C2Origenes.Text = "C2. Orígenes"
        '
        'C3Tipos
        '
        Me.C3Tipos.Name = "C3Tipos"
        Me.C3Tipos.Size = New System.Drawing.Size(245, 26)
        Me.C3Tipos.Text = "C3. Tipos"
        '
        'C4Zonas
        '
        Me.C4Zonas.Name = "C4Zonas"
        Me.C4Zonas.Size = New System.Drawing.Size(245, 26)
        Me.C4Zonas.Text = "C4. Zonas"
        '
        'Cargos
        '
        Me.Cargos.Name = "Cargos"
        Me.Cargos.Size = New System.Drawing.Size(245, 26)
        Me.Cargos.Text = "Cargos"
        '
        'Relaciones
        '
        Me.Relaciones.Name = "Relaciones"
        Me.Relaciones.Size = New System.Drawing.Size(245, 26)
        Me.Relaciones.Text = "Relaciones"
        '
        'Departamentos
        '
        Me.Departamentos.Name = "Departamentos"
        Me.Departamentos.Size = New System.Drawing.Size(245, 26)
        Me.Departamentos.Text = "Departamentos"
        '
        'Situaciones
        '
        Me.Situaciones.Name = "Situaciones"
        Me.Situaciones.Size = New System.Drawing.Size(245, 26)
        Me.Situaciones.Text = "Situaciones Expedientes"
        '
        'TiposC
        '
        Me.TiposC.Name = "TiposC"
        Me.TiposC.Size = New System.Drawing.Size(245, 26)
        Me.TiposC.Text = "Tipos C"
        '
        'TiposGD
        '
        Me.TiposGD.Name = "TiposGD"
        Me.TiposGD.Size = New System.Drawing.Size(245, 26)
        Me.TiposGD.Text = "Tipos GD"
        '
        'SituacionContacto
        '
        Me.SituacionContacto.Name = "SituacionContacto"
        Me.SituacionContacto.Size = New System.Drawing.Size(245, 26)
        Me.SituacionContacto.Text = "Situación Contacto"
        '
        'btnTiposBloqueos
        '
        Me.btnTiposBloqueos.Name = "btnTiposBloqueos"
        Me.btnTiposBloqueos.Size = New System.Drawing.Size(245, 26)
        Me.btnTiposBloqueos.Text = "Tipos de Bloqueos"
        '
        'btnListaRobinson
        '
        Me.btnListaRobinson.Name = "btnListaRobinson"
        Me.btnListaRobinson.Size = New System.Drawing.Size(245, 26)
        Me.btnListaRobinson.Text = "Lista Robinson"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(264, 6)
        '
        'SistemaadminToolStripMenuItem
        '
        Me.SistemaadminToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Centralitas, Me.ConfigurarSMSWS, Me.ConfigurarSMS, Me.Manuales, Me.Videos, Me.TiposComision, Me.sysCaptions, Me.SysMSG, Me.SysTab, Me.btnBorrarDuplicados, Me.btnActListas, Me.PruebaWSBRGToolStripMenuItem, Me.btnConfInbound, Me.btnParametrica})
        Me.SistemaadminToolStripMenuItem.Name = "SistemaadminToolStripMenuItem"
        Me.SistemaadminToolStripMenuItem.Size = New System.Drawing.Size(267, 26)
        Me.SistemaadminToolStripMenuItem.Text = "Sistema (admin)"
        '
        'Centralitas
        '
        Me.Centralitas.Name = "Centralitas"
        Me.Centralitas.Size = New System.Drawing.Size(241, 26)
        Me.Centralitas.Text = "Centralitas"
        '
        'ConfigurarSMSWS
        '
        Me.ConfigurarSMSWS.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSMSEsendexConfigTest, Me.btnMensatekSMSConfig})
        Me.ConfigurarSMSWS.Name = "ConfigurarSMSWS"
        Me.ConfigurarSMSWS.Size = New System.Drawing.Size(241, 26)
        Me.ConfigurarSMSWS.Text = "SMS WS"
        '
        'btnSMSEsendexConfigTest
        '
        Me.btnSMSEsendexConfigTest.Name = "btnSMSEsendexConfigTest"
        Me.btnSMSEsendexConfigTest.Size = New System.Drawing.Size(263, 26)
        Me.btnSMSEsendexConfigTest.Text = "SMS Esendex Config Test"
        '
        'btnMensatekSMSConfig
        '
        Me.btnMensatekSMSConfig.Name = "btnMensatekSMSConfig"
        Me.btnMensatekSMSConfig.Size = New System.Drawing.Size(263, 26)
        Me.btnMensatekSMSConfig.Text = "SMS Mensatek Config Test"
        '
        'ConfigurarSMS
        '
        Me.ConfigurarSMS.Name = "ConfigurarSMS"
        Me.ConfigurarSMS.Size = New System.Drawing.Size(241, 26)
        Me.ConfigurarSMS.Text = "SMS Integrado"
        '
        'Manuales
        '
        Me.Manuales.Name = "Manuales"
        Me.Manuales.Size = New System.Drawing.Size(241, 26)
        Me.Manuales.Text = "Manuales"
        '
        'Videos
        '
        Me.Videos.Name = "Videos"
        Me.Videos.Size = New System.Drawing.Size(241, 26)
        Me.Videos.Text = "Vídeos"
        '
        'TiposComision
        '
        Me.TiposComision.Name = "TiposComision"
        Me.TiposComision.Size = New System.Drawing.Size(241, 26)
        Me.TiposComision.Text = "Tipos Comisión"
        '
        'sysCaptions
        '
        Me.sysCaptions.Name = "sysCaptions"
        Me.sysCaptions.Size = New System.Drawing.Size(241, 26)
        Me.sysCaptions.Text = "sys Captions"
        '
        'SysMSG
        '
        Me.SysMSG.Name = "SysMSG"
        Me.SysMSG.Size = New System.Drawing.Size(241, 26)
        Me.SysMSG.Text = "sys MSG"
        '
        'SysTab
        '
        Me.SysTab.Name = "SysTab"
        Me.SysTab.Size = New System.Drawing.Size(241, 26)
        Me.SysTab.Text = "sys Tab"
        '
        'btnBorrarDuplicados
        '
        Me.btnBorrarDuplicados.Name = "btnBorrarDuplicados"
        Me.btnBorrarDuplicados.Size = New System.Drawing.Size(241, 26)
        Me.btnBorrarDuplicados.Text = "Control Listas"
        '
        'btnActListas
        '
        Me.btnActListas.Name = "btnActListas"
        Me.btnActListas.Size = New System.Drawing.Size(241, 26)
        Me.btnActListas.Text = "Actualizar Estado Listas"
        '
        'PruebaWSBRGToolStripMenuItem
        '
        Me.PruebaWSBRGToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnPruebasWSBGR})
        Me.PruebaWSBRGToolStripMenuItem.Name = "PruebaWSBRGToolStripMenuItem"
        Me.PruebaWSBRGToolStripMenuItem.Size = New System.Drawing.Size(241, 26)
        Me.PruebaWSBRGToolStripMenuItem.Text = "Prueba WS Integración"
        '
        'btnPruebasWSBGR
        '
        Me.btnPruebasWSBGR.Name = "btnPruebasWSBGR"
        Me.btnPruebasWSBGR.Size = New System.Drawing.Size(110, 26)
        Me.btnPruebasWSBGR.Text = "BGR"
        '
        'btnConfInbound
        '
        Me.btnConfInbound.Name = "btnConfInbound"
        Me.btnConfInbound.Size = New System.Drawing.Size(241, 26)
        Me.btnConfInbound.Text = "Configurador Inbound"
        '
        'btnParametrica
        '
        Me.btnParametrica.Name = "btnParametrica"
        Me.btnParametrica.Size = New System.Drawing.Size(241, 26)
        Me.btnParametrica.Text = "Paramétrica"
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripSeparator25.Size = New System.Drawing.Size(264, 6)
        '
        'btnServicioEmails
        '
        Me.btnServicioEmails.Name = "btnServicioEmails"
        Me.btnServicioEmails.Size = New System.Drawing.Size(267, 26)
        Me.btnServicioEmails.Text = "Servicio Integración Emails"
        '
        'btnCallaRiaSAT
        '
        Me.btnCallaRiaSAT.Name = "btnCallaRiaSAT"
        Me.btnCallaRiaSAT.Size = New System.Drawing.Size(267, 26)
        Me.btnCallaRiaSAT.Text = "CallaRiaSAT"
        '
        'btnCallaRiaFAC
        '
        Me.btnCallaRiaFAC.Name = "btnCallaRiaFAC"
        Me.btnCallaRiaFAC.Size = New System.Drawing.Size(267, 26)
        Me.btnCallaRiaFAC.Text = "CallaRiaFAC"
        '
        'btnConocimiento
        '
        Me.btnConocimiento.Name = "btnConocimiento"
        Me.btnConocimiento.Size = New System.Drawing.Size(267, 26)
        Me.btnConocimiento.Text = "Conocimiento"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(158, 6)
        '
        'btnEmpresas
        '
        Me.btnEmpresas.AutoSize = False
        Me.btnEmpresas.BackColor = System.Drawing.SystemColors.Control
        Me.btnEmpresas.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEmpresas.ForeColor = System.Drawing.Color.Black
        Me.btnEmpresas.Image = CType(resources.GetObject("btnEmpresas.Image"), System.Drawing.Image)
        Me.btnEmpresas.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnEmpresas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEmpresas.Margin = New System.Windows.Forms.Padding(0)
        Me.btnEmpresas.Name = "btnEmpresas"
        Me.btnEmpresas.Size = New System.Drawing.Size(120, 55)
        Me.btnEmpresas.Text = "Empresas"
        Me.btnEmpresas.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEmpresas.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(158, 6)
        '
        'btnColaboradores
        '
        Me.btnColaboradores.AutoSize = False
        Me.btnColaboradores.BackColor = System.Drawing.SystemColors.Control
        Me.btnColaboradores.DropDownButtonWidth = 20
        Me.btnColaboradores.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuColFicha, Me.mnuColLq, Me.mnuColCuenta, Me.mnuColIRPF})
        Me.btnColaboradores.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnColaboradores.ForeColor = System.Drawing.Color.Black
        Me.btnColaboradores.Image = CType(resources.GetObject("btnColaboradores.Image"), System.Drawing.Image)
        Me.btnColaboradores.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnColaboradores.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnColaboradores.Margin = New System.Windows.Forms.Padding(0)
        Me.btnColaboradores.Name = "btnColaboradores"
        Me.btnColaboradores.Size = New System.Drawing.Size(146, 55)
        Me.btnColaboradores.Text = "Colaboradores"
        Me.btnColaboradores.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnColaboradores.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'mnuColFicha
        '
        Me.mnuColFicha.Name = "mnuColFicha"
        Me.mnuColFicha.Size = New System.Drawing.Size(158, 24)
        Me.mnuColFicha.Text = "Ficha"
        '
        'mnuColLq
        '
        Me.mnuColLq.Name = "mnuColLq"
        Me.mnuColLq.Size = New System.Drawing.Size(158, 24)
        Me.mnuColLq.Text = "Liquidación"
        '
        'mnuColCuenta
        '
        Me.mnuColCuenta.Name = "mnuColCuenta"
        Me.mnuColCuenta.Size = New System.Drawing.Size(158, 24)
        Me.mnuColCuenta.Text = "Cuenta"
        '
        'mnuColIRPF
        '
        Me.mnuColIRPF.Name = "mnuColIRPF"
        Me.mnuColIRPF.Size = New System.Drawing.Size(158, 24)
        Me.mnuColIRPF.Text = "IRPF"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(158, 6)
        '
        'btnCltes
        '
        Me.btnCltes.AutoSize = False
        Me.btnCltes.BackColor = System.Drawing.SystemColors.Control
        Me.btnCltes.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCltes.ForeColor = System.Drawing.Color.Black
        Me.btnCltes.Image = CType(resources.GetObject("btnCltes.Image"), System.Drawing.Image)
        Me.btnCltes.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCltes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCltes.Margin = New System.Windows.Forms.Padding(0)
        Me.btnCltes.Name = "btnCltes"
        Me.btnCltes.Size = New System.Drawing.Size(135, 55)
        Me.btnCltes.Text = "Clientes"
        Me.btnCltes.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCltes.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(158, 6)
        '
        'btnPotenciales
        '
        Me.btnPotenciales.AutoSize = False
        Me.btnPotenciales.BackColor = System.Drawing.SystemColors.Control
        Me.btnPotenciales.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPotenciales.ForeColor = System.Drawing.Color.Black
        Me.btnPotenciales.Image = CType(resources.GetObject("btnPotenciales.Image"), System.Drawing.Image)
        Me.btnPotenciales.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPotenciales.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPotenciales.Margin = New System.Windows.Forms.Padding(0)
        Me.btnPotenciales.Name = "btnPotenciales"
        Me.btnPotenciales.Size = New System.Drawing.Size(135, 55)
        Me.btnPotenciales.Text = "Potenciales"
        Me.btnPotenciales.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPotenciales.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(158, 6)
        '
        'btnContactos
        '
        Me.btnContactos.AutoSize = False
        Me.btnContactos.BackColor = System.Drawing.SystemColors.Control
        Me.btnContactos.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnContactos.ForeColor = System.Drawing.Color.Black
        Me.btnContactos.Image = CType(resources.GetObject("btnContactos.Image"), System.Drawing.Image)
        Me.btnContactos.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnContactos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnContactos.Margin = New System.Windows.Forms.Padding(0)
        Me.btnContactos.Name = "btnContactos"
        Me.btnContactos.Size = New System.Drawing.Size(135, 55)
        Me.btnContactos.Text = "Contactos"
        Me.btnContactos.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnContactos.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(158, 6)
        '
        'btnCampanas
        '
        Me.btnCampanas.AutoSize = False
        Me.btnCampanas.BackColor = System.Drawing.SystemColors.Control
        Me.btnCampanas.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCampanas.ForeColor = System.Drawing.Color.Black
        Me.btnCampanas.Image = CType(resources.GetObject("btnCampanas.Image"), System.Drawing.Image)
        Me.btnCampanas.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCampanas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCampanas.Margin = New System.Windows.Forms.Padding(0)
        Me.btnCampanas.Name = "btnCampanas"
        Me.btnCampanas.Size = New System.Drawing.Size(135, 55)
        Me.btnCampanas.Text = "Campañas"
        Me.btnCampanas.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCampanas.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(158, 6)
        '
        'btnListaTrabajo
        '
        Me.btnListaTrabajo.AutoSize = False
        Me.btnListaTrabajo.BackColor = System.Drawing.SystemColors.Control
        Me.btnListaTrabajo.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnListaTrabajo.ForeColor = System.Drawing.Color.Black
        Me.btnListaTrabajo.Image = CType(resources.GetObject("btnListaTrabajo.Image"), System.Drawing.Image)
        Me.btnListaTrabajo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnListaTrabajo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnListaTrabajo.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListaTrabajo.Name = "btnListaTrabajo"
        Me.btnListaTrabajo.Size = New System.Drawing.Size(135, 55)
        Me.btnListaTrabajo.Text = "Listas de Trabajo"
        Me.btnListaTrabajo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnListaTrabajo.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(158, 6)
        '
        'btnImportaciones
        '
        Me.btnImportaciones.AutoSize = False
        Me.btnImportaciones.DropDownButtonWidth = 20
        Me.btnImportaciones.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnImportar, Me.btnImportarArt, Me.btnImportarVentas})
        Me.btnImportaciones.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImportaciones.Image = CType(resources.GetObject("btnImportaciones.Image"), System.Drawing.Image)
        Me.btnImportaciones.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnImportaciones.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnImportaciones.Name = "btnImportaciones"
        Me.btnImportaciones.Size = New System.Drawing.Size(146, 55)
        Me.btnImportaciones.Text = "Importaciones"
        Me.btnImportaciones.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnImportaciones.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'btnImportar
        '
        Me.btnImportar.Image = CType(resources.GetObject("btnImportar.Image"), System.Drawing.Image)
        Me.btnImportar.Name = "btnImportar"
        Me.btnImportar.Size = New System.Drawing.Size(632, 24)
        Me.btnImportar.Text = "Clientes - Potenciales - Contactos - Listas de Trabajo - Expedientes"
        '
        'btnImportarArt
        '
        Me.btnImportarArt.Image = CType(resources.GetObject("btnImportarArt.Image"), System.Drawing.Image)
        Me.btnImportarArt.Name = "btnImportarArt"
        Me.btnImportarArt.Size = New System.Drawing.Size(632, 24)
        Me.btnImportarArt.Text = "Televenta (Artículos, Tarifas, Promociones, Ofertas, Días Inhábiles, Escalados)"
        '
        'btnImportarVentas
        '
        Me.btnImportarVentas.Image = Global.NorviNor.CRM.My.Resources.Resources.more_imports
        Me.btnImportarVentas.Name = "btnImportarVentas"
        Me.btnImportarVentas.Size = New System.Drawing.Size(632, 24)
        Me.btnImportarVentas.Text = "Integración de ventas externas"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(158, 6)
        '
        'btnExportar
        '
        Me.btnExportar.AutoSize = False
        Me.btnExportar.BackColor = System.Drawing.SystemColors.Control
        Me.btnExportar.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExportar.ForeColor = System.Drawing.Color.Black
        Me.btnExportar.Image = CType(resources.GetObject("btnExportar.Image"), System.Drawing.Image)
        Me.btnExportar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnExportar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExportar.Margin = New System.Windows.Forms.Padding(0)
        Me.btnExportar.Name = "btnExportar"
        Me.btnExportar.Size = New System.Drawing.Size(120, 55)
        Me.btnExportar.Text = "Exportaciones"
        Me.btnExportar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnExportar.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnExportar.ToolTipText = "Exportaciones"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(158, 6)
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnListaT, Me.ToolStripSeparator7, Me.btnBuscadorAvanzado, Me.ToolStripSeparator23, Me.btnAgenda, Me.ToolStripSeparator19, Me.btnEmailMasivo, Me.ToolStripSeparator10, Me.btnSMS, Me.ToolStripSeparator17, Me.btnInformes, Me.ToolStripSeparator16, Me.btnVencidas, Me.ToolStripSeparator20, Me.btnMsg, Me.ToolStripSeparator21, Me.btnMsgSend, Me.ToolStripSeparator22, Me.btnComboAyuda, Me.ToolStripSeparator18})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(874, 83)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(140, 645)
        Me.ToolStrip1.TabIndex = 5
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnListaT
        '
        Me.btnListaT.AutoSize = False
        Me.btnListaT.DropDownButtonWidth = 20
        Me.btnListaT.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnLista, Me.btnMasInfo, Me.PanelVentas, Me.btnPanelVentasTotales, Me.PbtnPanelConcertaciones, Me.btnPipe, Me.btnPanel, Me.btnEditorPedidos, Me.btnGrabaciones, Me.btnProductividad, Me.btnAdmin, Me.btnLlamadasRecibidas, Me.btnPredictiva, Me.btnPredictivaAgente, Me.btnLeadsReacibidos, Me.btnCiTiqualify, Me.btnSesiones, Me.btnMensajes})
        Me.btnListaT.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnListaT.Image = CType(resources.GetObject("btnListaT.Image"), System.Drawing.Image)
        Me.btnListaT.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnListaT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnListaT.Name = "btnListaT"
        Me.btnListaT.Size = New System.Drawing.Size(135, 55)
        Me.btnListaT.Text = "Administración"
        Me.btnListaT.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnListaT.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'btnLista
        '
        Me.btnLista.Image = CType(resources.GetObject("btnLista.Image"), System.Drawing.Image)
        Me.btnLista.Name = "btnLista"
        Me.btnLista.Size = New System.Drawing.Size(297, 38)
        Me.btnLista.Text = "Lista Trabajo"
        '
        'btnMasInfo
        '
        Me.btnMasInfo.Image = CType(resources.GetObject("btnMasInfo.Image"), System.Drawing.Image)
        Me.btnMasInfo.Name = "btnMasInfo"
        Me.btnMasInfo.Size = New System.Drawing.Size(297, 38)
        Me.btnMasInfo.Text = "Cuadro de mando"
        '
        'PanelVentas
        '
        Me.PanelVentas.Image = CType(resources.GetObject("PanelVentas.Image"), System.Drawing.Image)
        Me.PanelVentas.Name = "PanelVentas"
        Me.PanelVentas.Size = New System.Drawing.Size(297, 38)
        Me.PanelVentas.Text = "Panel de Ventas"
        '
        'btnPanelVentasTotales
        '
        Me.btnPanelVentasTotales.Image = Global.NorviNor.CRM.My.Resources.Resources.total_plan_cost
        Me.btnPanelVentasTotales.Name = "btnPanelVentasTotales"
        Me.btnPanelVentasTotales.Size = New System.Drawing.Size(297, 38)
        Me.btnPanelVentasTotales.Text = "Panel de Ventas (Importes)"
        '
        'PbtnPanelConcertaciones
        '
        Me.PbtnPanelConcertaciones.Image = CType(resources.GetObject("PbtnPanelConcertaciones.Image"), System.Drawing.Image)
        Me.PbtnPanelConcertaciones.Name = "PbtnPanelConcertaciones"
        Me.PbtnPanelConcertaciones.Size = New System.Drawing.Size(297, 38)
        Me.PbtnPanelConcertaciones.Text = "Panel de Citas concertadas"
        '
        'btnPipe
        '
        Me.btnPipe.Image = CType(resources.GetObject("btnPipe.Image"), System.Drawing.Image)
        Me.btnPipe.Name = "btnPipe"
        Me.btnPipe.Size = New System.Drawing.Size(297, 38)
        Me.btnPipe.Text = "Panel Oportunidades (Pipe)"
        '
        'btnPanel
        '
        Me.btnPanel.Image = CType(resources.GetObject("btnPanel.Image"), System.Drawing.Image)
        Me.btnPanel.Name = "btnPanel"
        Me.btnPanel.Size = New System.Drawing.Size(297, 38)
        Me.btnPanel.Text = "Panel Estado Campañas"
        '
        'btnEditorPedidos
        '
        Me.btnEditorPedidos.Image = CType(resources.GetObject("btnEditorPedidos.Image"), System.Drawing.Image)
        Me.btnEditorPedidos.Name = "btnEditorPedidos"
        Me.btnEditorPedidos.Size = New System.Drawing.Size(297, 38)
        Me.btnEditorPedidos.Text = "Editor de Pedidos"
        '
        'btnGrabaciones
        '
        Me.btnGrabaciones.Image = CType(resources.GetObject("btnGrabaciones.Image"), System.Drawing.Image)
        Me.btnGrabaciones.Name = "btnGrabaciones"
        Me.btnGrabaciones.Size = New System.Drawing.Size(297, 38)
        Me.btnGrabaciones.Text = "Grabaciones"
        '
        'btnProductividad
        '
        Me.btnProductividad.Image = CType(resources.GetObject("btnProductividad.Image"), System.Drawing.Image)
        Me.btnProductividad.Name = "btnProductividad"
        Me.btnProductividad.Size = New System.Drawing.Size(297, 38)
        Me.btnProductividad.Text = "Productividad"
        '
        'btnAdmin
        '
        Me.btnAdmin.Image = CType(resources.GetObject("btnAdmin.Image"), System.Drawing.Image)
        Me.btnAdmin.Name = "btnAdmin"
        Me.btnAdmin.Size = New System.Drawing.Size(297, 38)
        Me.btnAdmin.Text = "Administrador Llamadas"
        '
        'btnLlamadasRecibidas
        '
        Me.btnLlamadasRecibidas.Image = Global.NorviNor.CRM.My.Resources.Resources.phone_handset1
        Me.btnLlamadasRecibidas.Name = "btnLlamadasRecibidas"
        Me.btnLlamadasRecibidas.Size = New System.Drawing.Size(297, 38)
        Me.btnLlamadasRecibidas.Text = "Llamadas recibidas"
        '
        'btnPredictiva
        '
        Me.btnPredictiva.AutoSize = False
        Me.btnPredictiva.Image = Global.NorviNor.CRM.My.Resources.Resources.cohete
        Me.btnPredictiva.Name = "btnPredictiva"
        Me.btnPredictiva.Size = New System.Drawing.Size(274, 38)
        Me.btnPredictiva.Text = "Predictiva Admin"
        '
        'btnPredictivaAgente
        '
        Me.btnPredictivaAgente.Image = Global.NorviNor.CRM.My.Resources.Resources.headphone_mic
        Me.btnPredictivaAgente.Name = "btnPredictivaAgente"
        Me.btnPredictivaAgente.Size = New System.Drawing.Size(297, 38)
        Me.btnPredictivaAgente.Text = "Predictiva Agente"
        '
        'btnLeadsReacibidos
        '
        Me.btnLeadsReacibidos.Image = Global.NorviNor.CRM.My.Resources.Resources.premium_support
        Me.btnLeadsReacibidos.Name = "btnLeadsReacibidos"
        Me.btnLeadsReacibidos.Size = New System.Drawing.Size(297, 38)
        Me.btnLeadsReacibidos.Text = "Leads Recibidos"
        '
        'btnCiTiqualify
        '
        Me.btnCiTiqualify.Image = Global.NorviNor.CRM.My.Resources.Resources.check_box
        Me.btnCiTiqualify.Name = "btnCiTiqualify"
        Me.btnCiTiqualify.Size = New System.Drawing.Size(297, 38)
        Me.btnCiTiqualify.Text = "CiTiqualify"
        '
        'btnSesiones
        '
        Me.btnSesiones.Image = Global.NorviNor.CRM.My.Resources.Resources.reghorario
        Me.btnSesiones.Name = "btnSesiones"
        Me.btnSesiones.Size = New System.Drawing.Size(297, 38)
        Me.btnSesiones.Text = "Registro tiempos Colaboradores"
        '
        'btnMensajes
        '
        Me.btnMensajes.Image = Global.NorviNor.CRM.My.Resources.Resources.comment_box
        Me.btnMensajes.Name = "btnMensajes"
        Me.btnMensajes.Size = New System.Drawing.Size(297, 38)
        Me.btnMensajes.Text = "Mensajes"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(138, 6)
        '
        'btnBuscadorAvanzado
        '
        Me.btnBuscadorAvanzado.AutoSize = False
        Me.btnBuscadorAvanzado.BackColor = System.Drawing.SystemColors.Control
        Me.btnBuscadorAvanzado.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuscadorAvanzado.ForeColor = System.Drawing.Color.Black
        Me.btnBuscadorAvanzado.Image = CType(resources.GetObject("btnBuscadorAvanzado.Image"), System.Drawing.Image)
        Me.btnBuscadorAvanzado.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnBuscadorAvanzado.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBuscadorAvanzado.Margin = New System.Windows.Forms.Padding(0)
        Me.btnBuscadorAvanzado.Name = "btnBuscadorAvanzado"
        Me.btnBuscadorAvanzado.Size = New System.Drawing.Size(120, 55)
        Me.btnBuscadorAvanzado.Text = "Avanzado"
        Me.btnBuscadorAvanzado.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnBuscadorAvanzado.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnBuscadorAvanzado.ToolTipText = "Pulse para enviar email"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(138, 6)
        '
        'btnAgenda
        '
        Me.btnAgenda.AutoSize = False
        Me.btnAgenda.BackColor = System.Drawing.SystemColors.Control
        Me.btnAgenda.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAgenda.ForeColor = System.Drawing.Color.Black
        Me.btnAgenda.Image = CType(resources.GetObject("btnAgenda.Image"), System.Drawing.Image)
        Me.btnAgenda.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAgenda.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAgenda.Margin = New System.Windows.Forms.Padding(0)
        Me.btnAgenda.Name = "btnAgenda"
        Me.btnAgenda.Size = New System.Drawing.Size(120, 55)
        Me.btnAgenda.Text = "Agenda"
        Me.btnAgenda.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAgenda.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(138, 6)
        '
        'btnEmailMasivo
        '
        Me.btnEmailMasivo.AutoSize = False
        Me.btnEmailMasivo.BackColor = System.Drawing.SystemColors.Control
        Me.btnEmailMasivo.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEmailMasivo.ForeColor = System.Drawing.Color.Black
        Me.btnEmailMasivo.Image = CType(resources.GetObject("btnEmailMasivo.Image"), System.Drawing.Image)
        Me.btnEmailMasivo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnEmailMasivo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEmailMasivo.Margin = New System.Windows.Forms.Padding(0)
        Me.btnEmailMasivo.Name = "btnEmailMasivo"
        Me.btnEmailMasivo.Size = New System.Drawing.Size(120, 55)
        Me.btnEmailMasivo.Text = "Emails"
        Me.btnEmailMasivo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEmailMasivo.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(138, 6)
        '
        'btnSMS
        '
        Me.btnSMS.AutoSize = False
        Me.btnSMS.BackColor = System.Drawing.SystemColors.Control
        Me.btnSMS.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSMS.ForeColor = System.Drawing.Color.Black
        Me.btnSMS.Image = CType(resources.GetObject("btnSMS.Image"), System.Drawing.Image)
        Me.btnSMS.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSMS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSMS.Margin = New System.Windows.Forms.Padding(0)
        Me.btnSMS.Name = "btnSMS"
        Me.btnSMS.Size = New System.Drawing.Size(120, 55)
        Me.btnSMS.Text = "SMS"
        Me.btnSMS.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSMS.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnSMS.ToolTipText = "Pulse para enviar SMS"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(138, 6)
        '
        'btnInformes
        '
        Me.btnInformes.AutoSize = False
        Me.btnInformes.BackColor = System.Drawing.SystemColors.Control
        Me.btnInformes.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInformes.ForeColor = System.Drawing.Color.Black
        Me.btnInformes.Image = CType(resources.GetObject("btnInformes.Image"), System.Drawing.Image)
        Me.btnInformes.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnInformes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnInformes.Margin = New System.Windows.Forms.Padding(0)
        Me.btnInformes.Name = "btnInformes"
        Me.btnInformes.Size = New System.Drawing.Size(120, 55)
        Me.btnInformes.Text = "Informes"
        Me.btnInformes.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnInformes.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(138, 6)
        '
        'btnVencidas
        '
        Me.btnVencidas.AutoSize = False
        Me.btnVencidas.BackColor = System.Drawing.SystemColors.Control
        Me.btnVencidas.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVencidas.ForeColor = System.Drawing.Color.Black
        Me.btnVencidas.Image = CType(resources.GetObject("btnVencidas.Image"), System.Drawing.Image)
        Me.btnVencidas.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnVencidas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnVencidas.Margin = New System.Windows.Forms.Padding(0)
        Me.btnVencidas.Name = "btnVencidas"
        Me.btnVencidas.Size = New System.Drawing.Size(120, 55)
        Me.btnVencidas.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnVencidas.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnVencidas.ToolTipText = "Se muestran las acciones vencidas"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(138, 6)
        '
        'btnMsg
        '
        Me.btnMsg.AutoSize = False
        Me.btnMsg.BackColor = System.Drawing.SystemColors.Control
        Me.btnMsg.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMsg.ForeColor = System.Drawing.Color.Black
        Me.btnMsg.Image = Global.NorviNor.CRM.My.Resources.Resources.comment_box
        Me.btnMsg.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnMsg.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnMsg.Margin = New System.Windows.Forms.Padding(0)
        Me.btnMsg.Name = "btnMsg"
        Me.btnMsg.Size = New System.Drawing.Size(120, 55)
        Me.btnMsg.Text = "Chat"
        Me.btnMsg.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMsg.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnMsg.ToolTipText = "Acceso a chat de mensajes internos"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(138, 6)
        '
        'btnMsgSend
        '
        Me.btnMsgSend.AutoSize = False
        Me.btnMsgSend.BackColor = System.Drawing.SystemColors.Control
        Me.btnMsgSend.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMsgSend.ForeColor = System.Drawing.Color.Black
        Me.btnMsgSend.Image = Global.NorviNor.CRM.My.Resources.Resources.comment_add
        Me.btnMsgSend.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnMsgSend.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnMsgSend.Margin = New System.Windows.Forms.Padding(0)
        Me.btnMsgSend.Name = "btnMsgSend"
        Me.btnMsgSend.Size = New System.Drawing.Size(120, 55)
        Me.btnMsgSend.Text = "Nuevo Msg"
        Me.btnMsgSend.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMsgSend.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnMsgSend.ToolTipText = "Pulse enviar nuevos mensaje"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(138, 6)
        '
        'btnComboAyuda
        '
        Me.btnComboAyuda.AutoSize = False
        Me.btnComboAyuda.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnComboAyuda.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnDocWiki, Me.btnVideos, Me.btnContacto})
        Me.btnComboAyuda.Image = Global.NorviNor.CRM.My.Resources.Resources.health
        Me.btnComboAyuda.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnComboAyuda.Name = "btnComboAyuda"
        Me.btnComboAyuda.Size = New System.Drawing.Size(130, 50)
        Me.btnComboAyuda.Text = "Ayuda"
        '
        'btnDocWiki
        '
        Me.btnDocWiki.Image = Global.NorviNor.CRM.My.Resources.Resources.file_extension_pdf
        Me.btnDocWiki.Name = "btnDocWiki"
        Me.btnDocWiki.Size = New System.Drawing.Size(129, 22)
        Me.btnDocWiki.Text = "Doc - Wiki"
        '
        'btnVideos
        '
        Me.btnVideos.Image = Global.NorviNor.CRM.My.Resources.Resources.youtube32
        Me.btnVideos.Name = "btnVideos"
        Me.btnVideos.Size = New System.Drawing.Size(129, 22)
        Me.btnVideos.Text = "Vídeos"
        '
        'btnContacto
        '
        Me.btnContacto.Image = Global.NorviNor.CRM.My.Resources.Resources.Help
        Me.btnContacto.Name = "btnContacto"
        Me.btnContacto.Size = New System.Drawing.Size(129, 22)
        Me.btnContacto.Text = "Contacto"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(138, 6)
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.WB)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Location = New System.Drawing.Point(160, 84)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(714, 609)
        Me.Panel1.TabIndex = 16
        '
        'WB
        '
        Me.WB.AllowNavigation = False
        Me.WB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WB.IsWebBrowserContextMenuEnabled = False
        Me.WB.Location = New System.Drawing.Point(0, 0)
        Me.WB.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WB.Name = "WB"
        Me.WB.Size = New System.Drawing.Size(710, 605)
        Me.WB.TabIndex = 9
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblL1)
        Me.Panel2.Controls.Add(Me.lblL9)
        Me.Panel2.Controls.Add(Me.lblL8)
        Me.Panel2.Controls.Add(Me.lblL7)
        Me.Panel2.Controls.Add(Me.lblL6)
        Me.Panel2.Controls.Add(Me.lblL5)
        Me.Panel2.Controls.Add(Me.lblL4)
        Me.Panel2.Controls.Add(Me.lblL3)
        Me.Panel2.Controls.Add(Me.lblL2)
        Me.Panel2.Controls.Add(Me.pbL9)
        Me.Panel2.Controls.Add(Me.pbL8)
        Me.Panel2.Controls.Add(Me.pbL7)
        Me.Panel2.Controls.Add(Me.pbL6)
        Me.Panel2.Controls.Add(Me.pbL2)
        Me.Panel2.Controls.Add(Me.pbL3)
        Me.Panel2.Controls.Add(Me.pbL4)
        Me.Panel2.Controls.Add(Me.pbL5)
        Me.Panel2.Controls.Add(Me.lblL99)
        Me.Panel2.Controls.Add(Me.lblL88)
        Me.Panel2.Controls.Add(Me.lblL77)
        Me.Panel2.Controls.Add(Me.lblL66)
        Me.Panel2.Controls.Add(Me.lblL55)
        Me.Panel2.Controls.Add(Me.lblL44)
        Me.Panel2.Controls.Add(Me.lblL33)
        Me.Panel2.Controls.Add(Me.lblL22)
        Me.Panel2.Controls.Add(Me.lblR1)
        Me.Panel2.Controls.Add(Me.lblR2)
        Me.Panel2.Controls.Add(Me.lblR3)
        Me.Panel2.Controls.Add(Me.lblR9)
        Me.Panel2.Controls.Add(Me.lblR8)
        Me.Panel2.Controls.Add(Me.lblR7)
        Me.Panel2.Controls.Add(Me.lblR6)
        Me.Panel2.Controls.Add(Me.lblR5)
        Me.Panel2.Controls.Add(Me.pbR9)
        Me.Panel2.Controls.Add(Me.pbR8)
        Me.Panel2.Controls.Add(Me.pbR7)
        Me.Panel2.Controls.Add(Me.pbR6)
        Me.Panel2.Controls.Add(Me.pbR5)
        Me.Panel2.Controls.Add(Me.pbR3)
        Me.Panel2.Controls.Add(Me.pbR2)
        Me.Panel2.Controls.Add(Me.pbR1)
        Me.Panel2.Controls.Add(Me.lblR99)
        Me.Panel2.Controls.Add(Me.lblR88)
        Me.Panel2.Controls.Add(Me.lblR77)
        Me.Panel2.Controls.Add(Me.lblR66)
        Me.Panel2.Controls.Add(Me.lblR55)
        Me.Panel2.Controls.Add(Me.lblR33)
        Me.Panel2.Controls.Add(Me.lblR22)
        Me.Panel2.Controls.Add(Me.lblR11)
        Me.Panel2.Controls.Add(Me.lblP99)
        Me.Panel2.Controls.Add(Me.lblP88)
        Me.Panel2.Controls.Add(Me.lblP77)
        Me.Panel2.Controls.Add(Me.lblP66)
        Me.Panel2.Controls.Add(Me.lblP55)
        Me.Panel2.Controls.Add(Me.lblP44)
        Me.Panel2.Controls.Add(Me.lblP33)
        Me.Panel2.Controls.Add(Me.lblP22)
        Me.Panel2.Controls.Add(Me.lblOLLP)
        Me.Panel2.Controls.Add(Me.lblOLLD)
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Controls.Add(Me.GroupBox3)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.lblLista)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.lblR44)
        Me.Panel2.Controls.Add(Me.pbR4)
        Me.Panel2.Controls.Add(Me.lblR4)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.lblP11)
        Me.Panel2.Controls.Add(Me.lblAVC)
        Me.Panel2.Controls.Add(Me.lblAVP)
        Me.Panel2.Controls.Add(Me.pb9)
        Me.Panel2.Controls.Add(Me.pb8)
        Me.Panel2.Controls.Add(Me.pb7)
        Me.Panel2.Controls.Add(Me.pb6)
        Me.Panel2.Controls.Add(Me.pb5)
        Me.Panel2.Controls.Add(Me.pb4)
        Me.Panel2.Controls.Add(Me.pb3)
        Me.Panel2.Controls.Add(Me.pb2)
        Me.Panel2.Controls.Add(Me.lblP9)
        Me.Panel2.Controls.Add(Me.lblP8)
        Me.Panel2.Controls.Add(Me.lblP6)
        Me.Panel2.Controls.Add(Me.lblP7)
        Me.Panel2.Controls.Add(Me.lblP5)
        Me.Panel2.Controls.Add(Me.lblP4)
        Me.Panel2.Controls.Add(Me.lblP3)
        Me.Panel2.Controls.Add(Me.lblP2)
        Me.Panel2.Controls.Add(Me.lblP1)
        Me.Panel2.Controls.Add(Me.pb1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(710, 605)
        Me.Panel2.TabIndex = 8
        Me.Panel2.Visible = False
        '
        'pbL9
        '
        Me.pbL9.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pbL9.Location = New System.Drawing.Point(333, 376)
        Me.pbL9.Name = "pbL9"
        Me.pbL9.Size = New System.Drawing.Size(62, 26)
        Me.pbL9.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pbL9.TabIndex = 126
        '
        'pbL8
        '
        Me.pbL8.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pbL8.Location = New System.Drawing.Point(333, 341)
        Me.pbL8.Name = "pbL8"
        Me.pbL8.Size = New System.Drawing.Size(62, 26)
        Me.pbL8.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pbL8.TabIndex = 125
        '
        'pbL7
        '
        Me.pbL7.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pbL7.Location = New System.Drawing.Point(333, 306)
        Me.pbL7.Name = "pbL7"
        Me.pbL7.Size = New System.Drawing.Size(62, 26)
        Me.pbL7.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pbL7.TabIndex = 124
        '
        'pbL6
        '
        Me.pbL6.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pbL6.Location = New System.Drawing.Point(333, 271)
        Me.pbL6.Name = "pbL6"
        Me.pbL6.Size = New System.Drawing.Size(62, 26)
        Me.pbL6.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pbL6.TabIndex = 123
        '
        'pbL2
        '
        Me.pbL2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pbL2.Location = New System.Drawing.Point(333, 133)
        Me.pbL2.Name = "pbL2"
        Me.pbL2.Size = New System.Drawing.Size(62, 26)
        Me.pbL2.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pbL2.TabIndex = 121
        '
        'pbL3
        '
        Me.pbL3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pbL3.Location = New System.Drawing.Point(333, 172)
        Me.pbL3.Name = "pbL3"
        Me.pbL3.Size = New System.Drawing.Size(62, 26)
        Me.pbL3.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pbL3.TabIndex = 120
        '
        'pbL4
        '
        Me.pbL4.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pbL4.Location = New System.Drawing.Point(333, 205)
        Me.pbL4.Name = "pbL4"
        Me.pbL4.Size = New System.Drawing.Size(62, 26)
        Me.pbL4.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pbL4.TabIndex = 119
        '
        'pbL5
        '
        Me.pbL5.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pbL5.Location = New System.Drawing.Point(333, 237)
        Me.pbL5.Name = "pbL5"
        Me.pbL5.Size = New System.Drawing.Size(62, 26)
        Me.pbL5.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pbL5.TabIndex = 118
        '
        'pbR9
        '
        Me.pbR9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbR9.Location = New System.Drawing.Point(521, 376)
        Me.pbR9.Name = "pbR9"
        Me.pbR9.Size = New System.Drawing.Size(62, 26)
        Me.pbR9.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pbR9.TabIndex = 100
        '
        'pbR8
        '
        Me.pbR8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbR8.Location = New System.Drawing.Point(521, 341)
        Me.pbR8.Name = "pbR8"
        Me.pbR8.Size = New System.Drawing.Size(62, 26)
        Me.pbR8.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pbR8.TabIndex = 99
        '
        'pbR7
        '
        Me.pbR7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbR7.Location = New System.Drawing.Point(521, 306)
        Me.pbR7.Name = "pbR7"
        Me.pbR7.Size = New System.Drawing.Size(62, 26)
        Me.pbR7.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pbR7.TabIndex = 98
        '
        'pbR6
        '
        Me.pbR6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbR6.Location = New System.Drawing.Point(521, 271)
        Me.pbR6.Name = "pbR6"
        Me.pbR6.Size = New System.Drawing.Size(62, 26)
        Me.pbR6.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pbR6.TabIndex = 97
        '
        'pbR5
        '
        Me.pbR5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbR5.Location = New System.Drawing.Point(521, 236)
        Me.pbR5.Name = "pbR5"
        Me.pbR5.Size = New System.Drawing.Size(62, 26)
        Me.pbR5.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pbR5.TabIndex = 96
        '
        'pbR3
        '
        Me.pbR3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbR3.Location = New System.Drawing.Point(521, 172)
        Me.pbR3.Name = "pbR3"
        Me.pbR3.Size = New System.Drawing.Size(62, 26)
        Me.pbR3.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pbR3.TabIndex = 95
        '
        'pbR2
        '
        Me.pbR2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbR2.Location = New System.Drawing.Point(521, 133)
        Me.pbR2.Name = "pbR2"
        Me.pbR2.Size = New System.Drawing.Size(62, 26)
        Me.pbR2.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pbR2.TabIndex = 94
        '
        'pbR1
        '
        Me.pbR1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbR1.Location = New System.Drawing.Point(521, 101)
        Me.pbR1.Name = "pbR1"
        Me.pbR1.Size = New System.Drawing.Size(62, 26)
        Me.pbR1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pbR1.TabIndex = 93
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnVerActividad)
        Me.GroupBox1.Controls.Add(Me.btnDetener)
        Me.GroupBox1.Controls.Add(Me.lblDiasC)
        Me.GroupBox1.Controls.Add(Me.pbMiC)
        Me.GroupBox1.Controls.Add(Me.lblPa)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(7, -3)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(330, 63)
        Me.GroupBox1.TabIndex = 73
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Hoy"
        '
        'pbMiC
        '
        Me.pbMiC.Location = New System.Drawing.Point(45, 6)
        Me.pbMiC.Name = "pbMiC"
        Me.pbMiC.Size = New System.Drawing.Size(281, 10)
        Me.pbMiC.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pbMiC.TabIndex = 33
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.btnCuestionarios)
        Me.GroupBox3.Controls.Add(Me.cboCuestionarios)
        Me.GroupBox3.Controls.Add(Me.pbMiP)
        Me.GroupBox3.Controls.Add(Me.lblTodaslasFechas)
        Me.GroupBox3.Controls.Add(Me.Fecha)
        Me.GroupBox3.Controls.Add(Me.lblPF)
        Me.GroupBox3.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(349, -2)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox3.Size = New System.Drawing.Size(361, 63)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Día"
        '
        'cboCuestionarios
        '
        Me.cboCuestionarios.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboCuestionarios.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCuestionarios.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCuestionarios.FormattingEnabled = True
        Me.cboCuestionarios.Location = New System.Drawing.Point(172, 21)
        Me.cboCuestionarios.Name = "cboCuestionarios"
        Me.cboCuestionarios.Size = New System.Drawing.Size(123, 26)
        Me.cboCuestionarios.TabIndex = 12
        Me.cboCuestionarios.Visible = False
        '
        'pbMiP
        '
        Me.pbMiP.Location = New System.Drawing.Point(96, 5)
        Me.pbMiP.Name = "pbMiP"
        Me.pbMiP.Size = New System.Drawing.Size(259, 10)
        Me.pbMiP.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pbMiP.TabIndex = 34
        '
        'lblTodaslasFechas
        '
        Me.lblTodaslasFechas.BackColor = System.Drawing.Color.White
        Me.lblTodaslasFechas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblTodaslasFechas.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTodaslasFechas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTodaslasFechas.Location = New System.Drawing.Point(37, 0)
        Me.lblTodaslasFechas.Name = "lblTodaslasFechas"
        Me.lblTodaslasFechas.Size = New System.Drawing.Size(53, 24)
        Me.lblTodaslasFechas.TabIndex = 31
        Me.lblTodaslasFechas.Text = "~"
        Me.lblTodaslasFechas.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Fecha
        '
        Me.Fecha.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Fecha.Location = New System.Drawing.Point(11, 28)
        Me.Fecha.Name = "Fecha"
        Me.Fecha.Size = New System.Drawing.Size(126, 29)
        Me.Fecha.TabIndex = 29
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Image = CType(resources.GetObject("Label7.Image"), System.Drawing.Image)
        Me.Label7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label7.Location = New System.Drawing.Point(470, 64)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(131, 32)
        Me.Label7.TabIndex = 72
        Me.Label7.Tag = "Recurso"
        Me.Label7.Text = "Recurso"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLista
        '
        Me.lblLista.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblLista.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.lblLista.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblLista.ForeColor = System.Drawing.Color.White
        Me.lblLista.Image = CType(resources.GetObject("lblLista.Image"), System.Drawing.Image)
        Me.lblLista.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblLista.Location = New System.Drawing.Point(249, 64)
        Me.lblLista.Name = "lblLista"
        Me.lblLista.Size = New System.Drawing.Size(106, 32)
        Me.lblLista.TabIndex = 12
        Me.lblLista.Text = "Lista"
        Me.lblLista.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pbR4
        '
        Me.pbR4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbR4.Location = New System.Drawing.Point(521, 204)
        Me.pbR4.Name = "pbR4"
        Me.pbR4.Size = New System.Drawing.Size(62, 26)
        Me.pbR4.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pbR4.TabIndex = 67
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Label15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Image = CType(resources.GetObject("Label15.Image"), System.Drawing.Image)
        Me.Label15.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label15.Location = New System.Drawing.Point(6, 64)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(119, 32)
        Me.Label15.TabIndex = 65
        Me.Label15.Tag = "Campaña"
        Me.Label15.Text = "Campaña"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pb9
        '
        Me.pb9.Location = New System.Drawing.Point(121, 376)
        Me.pb9.Name = "pb9"
        Me.pb9.Size = New System.Drawing.Size(62, 26)
        Me.pb9.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pb9.TabIndex = 47
        '
        'pb8
        '
        Me.pb8.Location = New System.Drawing.Point(121, 341)
        Me.pb8.Name = "pb8"
        Me.pb8.Size = New System.Drawing.Size(62, 26)
        Me.pb8.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pb8.TabIndex = 46
        '
        'pb7
        '
        Me.pb7.Location = New System.Drawing.Point(121, 306)
        Me.pb7.Name = "pb7"
        Me.pb7.Size = New System.Drawing.Size(62, 26)
        Me.pb7.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pb7.TabIndex = 45
        '
        'pb6
        '
        Me.pb6.Location = New System.Drawing.Point(121, 271)
        Me.pb6.Name = "pb6"
        Me.pb6.Size = New System.Drawing.Size(62, 26)
        Me.pb6.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pb6.TabIndex = 44
        '
        'pb5
        '
        Me.pb5.Location = New System.Drawing.Point(121, 236)
        Me.pb5.Name = "pb5"
        Me.pb5.Size = New System.Drawing.Size(62, 26)
        Me.pb5.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pb5.TabIndex = 43
        '
        'pb4
        '
        Me.pb4.Location = New System.Drawing.Point(121, 204)
        Me.pb4.Name = "pb4"
        Me.pb4.Size = New System.Drawing.Size(62, 26)
        Me.pb4.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pb4.TabIndex = 42
        '
        'pb3
        '
        Me.pb3.Location = New System.Drawing.Point(121, 172)
        Me.pb3.Name = "pb3"
        Me.pb3.Size = New System.Drawing.Size(62, 26)
        Me.pb3.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pb3.TabIndex = 41
        '
        'pb2
        '
        Me.pb2.Location = New System.Drawing.Point(121, 133)
        Me.pb2.Name = "pb2"
        Me.pb2.Size = New System.Drawing.Size(62, 26)
        Me.pb2.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pb2.TabIndex = 40
        '
        'pb1
        '
        Me.pb1.Location = New System.Drawing.Point(121, 101)
        Me.pb1.Name = "pb1"
        Me.pb1.Size = New System.Drawing.Size(62, 26)
        Me.pb1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pb1.TabIndex = 1
        '
        'Lista
        '
        Me.Lista.AllowUserToAddRows = False
        Me.Lista.AllowUserToDeleteRows = False
        Me.Lista.AllowUserToOrderColumns = True
        Me.Lista.AllowUserToResizeRows = False
        Me.Lista.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lista.BackgroundColor = System.Drawing.Color.White
        Me.Lista.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Lista.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.Lista.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.Lista.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Lista.GridColor = System.Drawing.Color.White
        Me.Lista.Location = New System.Drawing.Point(12, 0)
        Me.Lista.Margin = New System.Windows.Forms.Padding(0)
        Me.Lista.Name = "Lista"
        Me.Lista.ReadOnly = True
        Me.Lista.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lista.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.Lista.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Lista.Size = New System.Drawing.Size(58, 96)
        Me.Lista.TabIndex = 1
        Me.Lista.Visible = False
        '
        'cboLista
        '
        Me.cboLista.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLista.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLista.FormattingEnabled = True
        Me.cboLista.Location = New System.Drawing.Point(476, 4)
        Me.cboLista.Name = "cboLista"
        Me.cboLista.Size = New System.Drawing.Size(277, 29)
        Me.cboLista.TabIndex = 10
        '
        'pbLista
        '
        Me.pbLista.Location = New System.Drawing.Point(476, 33)
        Me.pbLista.Name = "pbLista"
        Me.pbLista.Size = New System.Drawing.Size(277, 8)
        Me.pbLista.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pbLista.TabIndex = 2
        Me.pbLista.Visible = False
        '
        'cboCampana
        '
        Me.cboCampana.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCampana.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCampana.FormattingEnabled = True
        Me.cboCampana.Location = New System.Drawing.Point(209, 4)
        Me.cboCampana.Name = "cboCampana"
        Me.cboCampana.Size = New System.Drawing.Size(222, 29)
        Me.cboCampana.TabIndex = 10
        '
        'pbCam
        '
        Me.pbCam.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pbCam.Location = New System.Drawing.Point(209, 33)
        Me.pbCam.Name = "pbCam"
        Me.pbCam.Size = New System.Drawing.Size(222, 8)
        Me.pbCam.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pbCam.TabIndex = 5
        Me.pbCam.Visible = False
        '
        'cboOperador
        '
        Me.cboOperador.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboOperador.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOperador.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOperador.FormattingEnabled = True
        Me.cboOperador.Location = New System.Drawing.Point(799, 4)
        Me.cboOperador.Name = "cboOperador"
        Me.cboOperador.Size = New System.Drawing.Size(127, 29)
        Me.cboOperador.TabIndex = 10
        '
        'lblR
        '
        Me.lblR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblR.Location = New System.Drawing.Point(12, 21)
        Me.lblR.Name = "lblR"
        Me.lblR.Size = New System.Drawing.Size(118, 27)
        Me.lblR.TabIndex = 3
        Me.lblR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblR.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(90, 12)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(60, 45)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'txtBuscar
        '
        Me.txtBuscar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBuscar.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBuscar.Location = New System.Drawing.Point(442, 49)
        Me.txtBuscar.Name = "txtBuscar"
        Me.txtBuscar.Size = New System.Drawing.Size(195, 27)
        Me.txtBuscar.TabIndex = 6
        '
        'Timer1
        '
        Me.Timer1.Interval = 20000
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(23, 23)
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'lblCampana
        '
        Me.lblCampana.BackColor = System.Drawing.SystemColors.Control
        Me.lblCampana.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblCampana.Image = CType(resources.GetObject("lblCampana.Image"), System.Drawing.Image)
        Me.lblCampana.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCampana.Location = New System.Drawing.Point(166, 4)
        Me.lblCampana.Name = "lblCampana"
        Me.lblCampana.Size = New System.Drawing.Size(41, 37)
        Me.lblCampana.TabIndex = 11
        Me.lblCampana.Tag = "Campaña"
        Me.lblCampana.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(433, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 37)
        Me.Label1.TabIndex = 138
        Me.Label1.Tag = "Campaña"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StatusStrip2
        '
        Me.StatusStrip2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblUsuario, Me.lblLicencia, Me.lblAyuda, Me.lblPerfil, Me.lblUsu, Me.lblUsuNombre})
        Me.StatusStrip2.Location = New System.Drawing.Point(0, 691)
        Me.StatusStrip2.Name = "StatusStrip2"
        Me.StatusStrip2.Size = New System.Drawing.Size(1014, 29)
        Me.StatusStrip2.TabIndex = 143
        Me.StatusStrip2.Text = "StatusStrip2"
        '
        'lblUsuario
        '
        Me.lblUsuario.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblUsuario.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedOuter
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUsuario.Name = "lblUsuario"
        Me.lblUsuario.Size = New System.Drawing.Size(84, 24)
        Me.lblUsuario.Text = "<usuario>"
        '
        'lblLicencia
        '
        Me.lblLicencia.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblLicencia.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedOuter
        Me.lblLicencia.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblLicencia.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLicencia.Name = "lblLicencia"
        Me.lblLicencia.Size = New System.Drawing.Size(84, 24)
        Me.lblLicencia.Text = "<licencia>"
        '
        'lblAyuda
        '
        Me.lblAyuda.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblAyuda.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.lblAyuda.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblAyuda.Name = "lblAyuda"
        Me.lblAyuda.Size = New System.Drawing.Size(645, 24)
        Me.lblAyuda.Spring = True
        '
        'lblPerfil
        '
        Me.lblPerfil.Name = "lblPerfil"
        Me.lblPerfil.Size = New System.Drawing.Size(54, 24)
        Me.lblPerfil.Text = "(perfil)"
        '
        'lblUsu
        '
        Me.lblUsu.Name = "lblUsu"
        Me.lblUsu.Size = New System.Drawing.Size(51, 24)
        Me.lblUsu.Text = "<usu>"
        '
        'lblUsuNombre
        '
        Me.lblUsuNombre.Name = "lblUsuNombre"
        Me.lblUsuNombre.Size = New System.Drawing.Size(81, 24)
        Me.lblUsuNombre.Text = "<nombre>"
        '
        'frmMenuEmpresa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1014, 720)
        Me.Controls.Add(Me.StatusStrip2)
        Me.Controls.Add(Me.btnAddtoLW)
        Me.Controls.Add(Me.cboREsultados)
        Me.Controls.Add(Me.cboEntidad)
        Me.Controls.Add(Me.btnSelecccionar)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Lista)
        Me.Controls.Add(Me.lblColaborador)
        Me.Controls.Add(Me.pbLista)
        Me.Controls.Add(Me.cboOperador)
        Me.Controls.Add(Me.cboLista)
        Me.Controls.Add(Me.pbCam)
        Me.Controls.Add(Me.cboCampana)
        Me.Controls.Add(Me.btnCuadro)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.lblCampana)
        Me.Controls.Add(Me.lblR)
        Me.Controls.Add(Me.linkNorvinor)
        Me.Controls.Add(Me.btnEnvianUnSMS)
        Me.Controls.Add(Me.MenuLateral)
        Me.Controls.Add(Me.btnEnviarEmail)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.btnMovimientos)
        Me.Controls.Add(Me.cboNivel)
        Me.Controls.Add(Me.txtBuscar)
        Me.Controls.Add(Me.btnBuscarN)
        Me.Controls.Add(Me.btnAccion)
        Me.Controls.Add(Me.btnAbrir)
        Me.Controls.Add(Me.lblEstadoRed)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmMenuEmpresa"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CallaRiaTelemarketing"
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        CType(Me.linkNorvinor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuLateral.ResumeLayout(False)
        Me.MenuLateral.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.Lista, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip2.ResumeLayout(False)
        Me.StatusStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

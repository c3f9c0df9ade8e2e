Partial Class frmFicha2
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuSuperior As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents txt_Direccion1 As System.Windows.Forms.TextBox
    Friend WithEvents txt_CIF As System.Windows.Forms.TextBox
    Friend WithEvents cboFP As System.Windows.Forms.ComboBox
    Friend WithEvents cboZona As System.Windows.Forms.ComboBox
    Friend WithEvents cboTclte As System.Windows.Forms.ComboBox
    Friend WithEvents cboTipo1 As System.Windows.Forms.ComboBox
    Friend WithEvents txt_Telefono1 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Telefono As System.Windows.Forms.TextBox
    Friend WithEvents txt_Nombre As System.Windows.Forms.TextBox
    Friend WithEvents txt_Email As System.Windows.Forms.TextBox
    Friend WithEvents txt_Poblacion As System.Windows.Forms.TextBox
    Friend WithEvents txt_Provincia As System.Windows.Forms.TextBox
    Friend WithEvents txt_CPostal As System.Windows.Forms.TextBox
    Friend WithEvents txt_Direccion As System.Windows.Forms.TextBox
    Friend WithEvents btnFP As System.Windows.Forms.Button
    Friend WithEvents btnZona As System.Windows.Forms.Button
    Friend WithEvents btnTipoClte As System.Windows.Forms.Button
    Friend WithEvents lblIDClte As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnPrimero As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnAnterior As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblNumCltes As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnSiguiente As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnUltimo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnBuscar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnBorrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnGrabar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblRegistro As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnTratamiento As System.Windows.Forms.Button
    Friend WithEvents btnCPostal As System.Windows.Forms.Button
    Friend WithEvents btnActividad As System.Windows.Forms.Button
    Friend WithEvents btnRelacion As System.Windows.Forms.Button
    Friend WithEvents cboActividad As System.Windows.Forms.ComboBox
    Friend WithEvents cboRelacion As System.Windows.Forms.ComboBox

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Tip = New ToolTip(Me.components)
        Me.lblIDIntercambio = New ToolStripLabel()
        Me.lblAyuda = New StatusStrip()
        Me.Ayuda = New ToolStripStatusLabel()
        Me.btnEntidad = New Button()
        Me.lblCtaSI = New Label()
        Me.lblCtaNO = New Label()
        Me.btnAyuda = New ToolStripButton()
        Me.txtFax = New TextBox()
        Me.chkLOPD = New CheckBox()
        Me.lblTipoID = New Label()
        Me.CboCia = New DataGridViewComboBoxColumn()
        Me.FPago = New TabPage()
        Me.Notas = New TabPage()
        Me.Pestanas = New TabControl()
        Me.txtIBAN3 = New TextBox()
        Me.txtIBAN5 = New TextBox()
        Me.txtIBAN4 = New TextBox()
        Me.txtIBAN1 = New TextBox()
        Me.chkPC = New CheckBox()
        Me.GridC = New DataGridView()
        Me.lblEntidadC = New Label()
        Me.txtIBAN2 = New TextBox()
        Me.CboTipoVia = New ComboBox()
        Me.btnEnviarEmail = New Button()
        Me.btnWeb = New Button()
        Me.txtWeb = New TextBox()
        Me.Button6 = New Button()
        Me.btnTel1 = New Button()
        Me.btnTalk = New Button()
        Me.btnSkype = New Button()
        Me.btnTwitter = New Button()
        Me.btnFacebook = New Button()
        Me.TableLayoutPanel1 = New TableLayoutPanel()
        Me.txtTalk = New TextBox()
        Me.txtSkype = New TextBox()
        Me.txttwitter = New TextBox()
        Me.txtFacebook = New TextBox()
        Me.btnTel2 = New Button()
        Me.btnBuevaC = New Button()
        Me.lblIDCta = New Label()
        Me.btnYouTube = New ToolStripButton()
        Me.chkEmails = New CheckBox()
        Me.chkSMS = New CheckBox()
        Me.chkCorreo = New CheckBox()
        Me.txtMovil = New TextBox()
        Me.btnMovil = New Button()
        Me.Historico = New TabPage()
        Me.GridH = New DataGridView()
        Me.frameTarjeta = New GroupBox()
        Me.Label1 = New Label()
        Me.txtValidez = New MaskedTextBox()
        Me.Label3 = New Label()
        Me.txtTarjeta = New TextBox()
        Me.cboColaboradores = New ComboBox()
        Me.btnColaborador = New Button()
        Me.frameCta = New GroupBox()
        Me.btnConvertirClte = New ToolStripButton()
        Me.ToolStripSeparator2 = New ToolStripSeparator()
        Me.ToolStripSeparator3 = New ToolStripSeparator()
        Me.ToolStripSeparator4 = New ToolStripSeparator()
        Me.ToolStripSeparator1 = New ToolStripSeparator()
        Me.ToolStripSeparator5 = New ToolStripSeparator()
        Me.ToolStripSeparator6 = New ToolStripSeparator()
        Me.ToolStripSeparator7 = New ToolStripSeparator()
        Me.barraAyuda = New ToolStripSeparator()
        Me.ToolStripSeparator10 = New ToolStripSeparator()
        Me.btnAlternar = New ToolStripDropDownButton()
        Me.btnClientes = New ToolStripMenuItem()
        Me.btnPotenciales = New ToolStripMenuItem()
        Me.btnContactos = New ToolStripMenuItem()
        Me.ToolStripSeparator11 = New ToolStripSeparator()
        Me.Nacimiento = New MaskedTextBox()
        Me.btnSMS = New Button()
        Me.Edad = New MaskedTextBox()
        Me.btnAccion = New ToolStripButton()
        Me.Ventas = New TabPage()
        Me.GridV = New DataGridView()
        Me.btnVerVenta = New Button()
        Me.chkRobinson = New CheckBox()
        Me.Hasta = New MaskedTextBox()
        Me.Cuestionarios = New TabPage()
        Me.GridCueR = New DataGridView()
        Me.GridCue = New DataGridView()
        Me.cboPais = New ComboBox()
        Me.btnPais = New Button()
        Me.txtAlias = New TextBox()
        Me.PestanaFechas = New TabPage()
        Me.GroupBox2 = New GroupBox()
        Me.cboTipoCM = New ComboBox()
        Me.FechaC = New MaskedTextBox()
        Me.cboTipoCC = New ComboBox()
        Me.FechaM = New MaskedTextBox()
        Me.GroupBox1 = New GroupBox()
        Me.EdadA = New MaskedTextBox()
        Me.cboEC = New ComboBox()
        Me.lblSexo = New Label()
        Me.btnDNIR = New Button()
        Me.btnFotoTomador = New RadioButton()
        Me.chkENIF1 = New RadioButton()
        Me.FotoTomador = New PictureBox()
        Me.PestanaGD = New TabPage()
        Me.btnEnlaceGD = New Button()
        Me.GridGD = New DataGridView()
        Me.txtRuta = New TextBox()
        Me.txtDirectorio = New TextBox()
        Me.txtVersion = New TextBox()
        Me.txtContenido = New TextBox()
        Me.cboTipoGD = New ComboBox()
        Me.btnPdfGD = New Button()
        Me.btnGDActualizar = New Button()
        Me.btnGDBorrar = New Button()
        Me.btnGDNuevo = New Button()
        Me.btnGDGrabar = New Button()
        Me.DataGridViewTextBoxColumn8 = New DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New DataGridViewTextBoxColumn()
        Me.ImageList1 = New ImageList(Me.components)
        Me.PestanaO1 = New TabPage()
        Me.NumFotoOp1 = New NumericUpDown()
        Me.btnFotoOp1 = New Button()
        Me.FotoOp1 = New PictureBox()
        Me.GridR1 = New DataGridView()
        Me.GridOP1 = New DataGridView()
        Me.PestanaO2 = New TabPage()
        Me.GridR2 = New DataGridView()
        Me.GridOp2 = New DataGridView()
        Me.PestanaO3 = New TabPage()
        Me.GridR3 = New DataGridView()
        Me.GridOp3 = New DataGridView()
        Me.txtLocalizador1 = New TextBox()
        Me.txtLocalizador2 = New TextBox()
        Me.txtLocalizador3 = New TextBox()
        Me.NumFotoOp3 = New NumericUpDown()
        Me.FotoOp3 = New PictureBox()
        Me.NumFotoOp2 = New NumericUpDown()
        Me.FotoOp2 = New PictureBox()
        Me.btnImprimeLOPD = New Button()
        Me.lblID = New ToolStripLabel()
        Me.btnBorrar3 = New Button()
        Me.btnRefresca3 = New Button()
        Me.btnPDF3 = New Button()
        Me.btnNuevo3 = New Button()
        Me.PestanaO4 = New TabPage()
        Me.btnBorrar1 = New Button()
        Me.btnRefresca1 = New Button()
        Me.btnPDF1 = New Button()
        Me.btnNuevo1 = New Button()
        Me.btnBorrar2 = New Button()
        Me.btnRefresca2 = New Button()
        Me.btnPDF2 = New Button()
        Me.btnNuevo2 = New Button()
        Me.btnBorrar4 = New Button()
        Me.btnRefresca4 = New Button()
        Me.btnPDF4 = New Button()
        Me.btnNuevo4 = New Button()
        Me.txtLocalizador4 = New TextBox()
        Me.NumFotoOp4 = New NumericUpDown()
        Me.FotoOp4 = New PictureBox()
        Me.GridR4 = New DataGridView()
        Me.GridOp4 = New DataGridView()
        Me.fecOp1Sit = New MaskedTextBox()
        Me.cboOp1Stit = New ComboBox()
        Me.btnOpc1FS = New Button()
        Me.btnBorrarCuest = New Button()
        Me.btnVerC = New Button()
        Me.btnPDFC = New Button()
        Me.btnNuevoC = New Button()
        Me.txtLocalizadorC = New TextBox()
        Me.btnEditar = New Button()
        Me.btnVerC1 = New Button()
        Me.btnVerC2 = New Button()
        Me.btnFotoOp2 = New Button()
        Me.btnOpc2FS = New Button()
        Me.fecOp2Sit = New MaskedTextBox()
        Me.cboOp2Stit = New ComboBox()
        Me.btnOpc3FS = New Button()
        Me.fecOp3Sit = New MaskedTextBox()
        Me.cboOp3Stit = New ComboBox()
        Me.btnVerC3 = New Button()
        Me.btnFotoOp3 = New Button()
        Me.btnVerC4 = New Button()
        Me.btnFotoOp4 = New Button()
        Me.btnOpc4FS = New Button()
        Me.fecOp4Sit = New MaskedTextBox()
        Me.cboOp4Stit = New ComboBox()
        Me.chkPDF1 = New CheckBox()
        Me.chkPDF4 = New CheckBox()
        Me.lblBandera = New Label()
        Me.btnSituacion = New Button()
        Me.GroupBox7 = New GroupBox()
        Me.txtAbreviado = New TextBox()
        Me.Saldo = New TextBox()
        Me.MenuC = New ContextMenuStrip(Me.components)
        Me.MenuCEditar = New ToolStripMenuItem()
        Me.MenuCBorrar = New ToolStripMenuItem()
        Me.Button3 = New Button()
        Me.MenuCExpediente = New ToolStripMenuItem()
        Me.MenuCAdjunto = New ToolStripMenuItem()
        Me.OpcionesToolStripMenuItem = New ToolStripMenuItem()
        Me.ToolStripSeparator12 = New ToolStripSeparator()
        Me.ToolStripSeparator9 = New ToolStripSeparator()
        Me.Grabaciones = New TabPage()
        Me.btnM = New Button()
        Me.btnT2 = New Button()
        Me.btnT1 = New Button()
        Me.lblT = New Label()
        Me.ListaT = New ListBox()
        Me.btnOir = New Button()
        Me.GroupBox9 = New GroupBox()
        Me.ValorA = New MaskedTextBox()
        Me.Patrimonio = New MaskedTextBox()
        Me.Resultado = New MaskedTextBox()
        Me.Ebitda = New MaskedTextBox()
        Me.Capital = New MaskedTextBox()
        Me.Empleados = New MaskedTextBox()
        Me.Facturacion = New MaskedTextBox()
        Me.DatosAno = New MaskedTextBox()
        Me.cboSIC = New ComboBox()
        Me.Button5 = New Button()
        Me.Button4 = New Button()
        Me.cboCNAE = New ComboBox()
        Me.Nota = New RichTextBox()
        Me.NotaHistorico = New RichTextBox()
        Me.ToolStripSeparator13 = New ToolStripSeparator()
        Me.btnMover = New ToolStripButton()
        Me.txtIBAN6 = New TextBox()
        Me.IBAN1 = New DataGridViewTextBoxColumn()
        Me.IBAN2 = New DataGridViewTextBoxColumn()
        Me.IDCta = New DataGridViewTextBoxColumn()
        Me.IDCLTE = New DataGridViewTextBoxColumn()
        Me.NEntidad = New DataGridViewTextBoxColumn()
        Me.IBAN3 = New DataGridViewTextBoxColumn()
        Me.IBAN4 = New DataGridViewTextBoxColumn()
        Me.IBAN5 = New DataGridViewTextBoxColumn()
        Me.IBAN6 = New DataGridViewTextBoxColumn()
        Me.Activa = New DataGridViewCheckBoxColumn()
        Me.chkFax = New CheckBox()
        Me.cboCargo = New ComboBox()
        Me.txtContacto = New TextBox()
        Me.txtTratamiento = New TextBox()
        Me.txtNombrePropio = New TextBox()
        Me.Recurrente = New TabPage()
        Me.GroupBox14 = New GroupBox()
        Me.GridR = New DataGridView()
        Me.btnFirmaMandato = New Button()
        Me.txtFirmaMandato = New TextBox()
        Me.cboMandato = New ComboBox()
        Me.txtDeudor = New TextBox()
        Me.FechaMandato = New MaskedTextBox()
        Me.btnAbrirMandato = New Button()
        Me.CMDLG = New OpenFileDialog()
        Me.lblExtras = New Label()
        Me.lblRecuRente = New Label()
        Me.lblTotalR = New Label()
        Me.Label14 = New Label()
        Me.btnNuevoCargo = New Button()
        Me.Button7 = New Button()
        Me.btnVerMail = New ToolStripMenuItem()
        Me.Direcciones = New TabPage()
        Me.SplitContainer1 = New SplitContainer()
        Me.TreeDir = New TreeView()
        Me.Panel1 = New Panel()
        Me.TableLayoutPanel4 = New TableLayoutPanel()
        Me.txtEmailD = New TextBox()
        Me.txtFD = New TextBox()
        Me.cboTipoD = New ComboBox()
        Me.btnFD = New Button()
        Me.txtTipoD = New TextBox()
        Me.btnTMD = New Button()
        Me.txtTMD = New TextBox()
        Me.btnT1D = New Button()
        Me.txtT1D = New TextBox()
        Me.btnT2D = New Button()
        Me.txtT2D = New TextBox()
        Me.btnEmailD = New Button()
        Me.TableLayoutPanel2 = New TableLayoutPanel()
        Me.btnVerD = New Button()
        Me.btnBorrarD = New Button()
        Me.btnNuevaDireccion = New Button()
        Me.btnGrabarD = New Button()
        Me.GrupoAutorizaciones = New GroupBox()
        Me.Label15 = New Label()
        Me.GrupoProhibiciones = New GroupBox()
        Me.Label20 = New Label()
        Me.btnTiPoD = New Button()
        Me.chkDPN = New CheckBox()
        Me.chkCPF = New CheckBox()
        Me.chkEND = New CheckBox()
        Me.chkEFD = New CheckBox()
        Me.ImageList2 = New ImageList(Me.components)
        Me.chkFac = New CheckBox()
        Me.Personas = New TabPage()
        Me.SplitContainer2 = New SplitContainer()
        Me.TreeCon = New TreeView()
        Me.Panel3 = New Panel()
        Me.chkRobinsonC = New CheckBox()
        Me.btnVerCon = New Button()
        Me.btnBorrarCon = New Button()
        Me.btnNuevoCon = New Button()
        Me.btnGrabarCon = New Button()
        Me.PanelContacto = New TableLayoutPanel()
        Me.chkEmailC = New CheckBox()
        Me.chkSMSC = New CheckBox()
        Me.txtEmailC = New TextBox()
        Me.cboTratamientoC = New ComboBox()
        Me.Label29 = New Label()
        Me.txtNIFC = New TextBox()
        Me.txtFaxC = New TextBox()
        Me.btnC6 = New Button()
        Me.txtNombreC = New TextBox()
        Me.cboCargoC = New ComboBox()
        Me.btnC1 = New Button()
        Me.btnC4 = New Button()
        Me.txtT2C = New TextBox()
        Me.txtNombrePC = New TextBox()
        Me.btnC5 = New Button()
        Me.txtTMC = New TextBox()
        Me.btnC3 = New Button()
        Me.txtT1C = New TextBox()
        Me.txtExtension = New TextBox()
        Me.FecNacC = New MaskedTextBox()
        Me.btnEmailP = New Button()
        Me.chkFaxC = New CheckBox()
        Me.txtC2 = New TextBox()
        Me.txtC4 = New TextBox()
        Me.txtC1 = New TextBox()
        Me.txtC3 = New TextBox()
        Me.txtC5 = New TextBox()
        Me.chkLOPDC = New CheckBox()
        Me.Button14 = New Button()
        Me.Button9 = New Button()
        Me.TableLayoutPanel3 = New TableLayoutPanel()
        Me.DiaP = New MaskedTextBox()
        Me.lblUltNota = New RichTextBox()
        Me.lblUltR = New Label()
        Me.lblUltL = New Label()
        Me.lblUltC = New Label()
        Me.lblUltA = New Label()
        Me.txtLat = New TextBox()
        Me.Label42 = New Label()
        Me.Label44 = New Label()
        Me.Label43 = New Label()
        Me.Label45 = New Label()
        Me.txtODom = New TextBox()
        Me.txtOSab = New TextBox()
        Me.txtOVie = New TextBox()
        Me.txtOJue = New TextBox()
        Me.txtOMie = New TextBox()
        Me.txtOMar = New TextBox()
        Me.chkTLun = New CheckBox()
        Me.chkTMar = New CheckBox()
        Me.chkTMie = New CheckBox()
        Me.chkTJue = New CheckBox()
        Me.chkTVie = New CheckBox()
        Me.chkTSab = New CheckBox()
        Me.chkTDom = New CheckBox()
        Me.chkEMar = New CheckBox()
        Me.chkEMie = New CheckBox()
        Me.chkEJue = New CheckBox()
        Me.chkEVie = New CheckBox()
        Me.chkESab = New CheckBox()
        Me.chkEDom = New CheckBox()
        Me.chkELun = New CheckBox()
        Me.txtOLun = New TextBox()
        Me.cboOperadorU = New ComboBox()
        Me.Label46 = New Label()
        Me.cboListaU = New ComboBox()
        Me.cboCampanaU = New ComboBox()
        Me.btnRuta = New Button()
        Me.cboRutas = New ComboBox()
        Me.chkPendientes = New CheckBox()
        Me.GroupBox6 = New GroupBox()
        Me.FecVacHasta = New MaskedTextBox()
        Me.FecVacDesde = New MaskedTextBox()
        Me.PanelCuerpo = New Panel()
        Me.Panel2 = New Panel()
        Me.btnCaracteristicas = New Button()
        Me.Desde = New MaskedTextBox()
        Me.TableLayoutPanel6 = New TableLayoutPanel()
        Me.PanelCodigo = New Panel()
        Me.PanelSaldo = New Panel()
        Me.cboOficinas = New ComboBox()
        Me.lblTienda = New Label()
        Me.GroupBox8 = New GroupBox()
        Me.btnRutaDescarga = New Button()
        Me.btnDescargar = New Button()
        Me.txtRutaDescarga = New TextBox()
        Me.FolderBrowserDialog1 = New FolderBrowserDialog()
        Me.lblGrabacion = New Label()
        Me.btnT3 = New Button()
        Me.MenuSuperior = New ToolStrip()
        Me.btnSalir = New ToolStripButton()
        Me.txt_Direccion1 = New TextBox()
        Me.txt_CIF = New TextBox()
        Me.cboFP = New ComboBox()
        Me.cboZona = New ComboBox()
        Me.cboTclte = New ComboBox()
        Me.cboTipo1 = New ComboBox()
        Me.txt_Telefono1 = New TextBox()
        Me.txt_Telefono = New TextBox()
        Me.txt_Nombre = New TextBox()
        Me.txt_Email = New TextBox()
        Me.txt_Poblacion = New TextBox()
        Me.txt_Provincia = New TextBox()
        Me.txt_CPostal = New TextBox()
        Me.txt_Direccion = New TextBox()
        Me.btnFP = New Button()
        Me.btnZona = New Button()
        Me.btnTipoClte = New Button()
        Me.lblIDClte = New ToolStripLabel()
        Me.btnPrimero = New ToolStripButton()
        Me.btnAnterior = New ToolStripButton()
        Me.lblNumCltes = New ToolStripLabel()
        Me.btnSiguiente = New ToolStripButton()
        Me.btnUltimo = New ToolStripButton()
        Me.btnBuscar = New ToolStripButton()
        Me.btnBorrar = New ToolStripButton()
        Me.btnGrabar = New ToolStripButton()
        Me.btnImprimir = New ToolStripButton()
        Me.btnNuevo = New ToolStripButton()
        Me.lblRegistro = New ToolStripLabel()
        Me.btnTratamiento = New Button()
        Me.btnCPostal = New Button()
        Me.btnActividad = New Button()
        Me.btnRelacion = New Button()
        Me.cboActividad = New ComboBox()
        Me.cboRelacion = New ComboBox()
        Me.txtLong = New TextBox()
        Me.btnCoordenadas = New Button()
        Me.Hasta2 = New MaskedTextBox()
        Me.Desde2 = New MaskedTextBox()
        Me.Label39 = New Label()
        Me.GrupoBloqueo = New GroupBox()
        Me.GroupBox11 = New GroupBox()
        Me.cboMotivoBloq = New ComboBox()
        Me.FechaBloqueo = New MaskedTextBox()
        Me.lblBloqueo = New Label()
        Me.chkBloqueado = New CheckBox()
        Me.TabControl1 = New TabControl()
        Me.TabPage1 = New TabPage()
        Me.TabPage2 = New TabPage()
        Me.lblLitSaldo = New Label()
        Me.GridHV = New DataGridView()
        Me.tblHV = New TableLayoutPanel()
        Me.txtfiltroCodHV = New TextBox()
        Me.cboNRHV = New ComboBox()
        Me.cboSrHV = New ComboBox()
        Me.cboFecHV = New ComboBox()
        Me.txtFiltroHV = New TextBox()
        Me.btnBuscarHVentas = New Button()
        Me.btnLimpiarHV = New Button()
        Me.Label27 = New Label()
        Me.txtNemonico = New TextBox()
        Me.btnGrabarC1 = New Button()
        Me.btnBorrarC1 = New Button()
        Me.btnActualizarC1 = New Button()
        Me.lblAlta = New Label()
        Me.Alta = New MaskedTextBox()
        Me.Button1 = New Button()
        Me.barraConvertir = New ToolStripSeparator()
        Me.btnWS = New ToolStripButton()
        Me.ToolStripSeparator15 = New ToolStripSeparator()
        Me.btnCHWS = New ToolStripButton()
        Me.ToolStripSeparator16 = New ToolStripSeparator()
        Me.cboPrioridad = New ComboBox()
        Me.cboCategoria = New ComboBox()
        Me.btnCategoria = New Button()
        Me.btnPrioridad = New Button()
        Me.txtCampoLibre = New TextBox()
        Me.lblCL = New Label()
        Me.Social = New TabPage()
        Me.GroupBox4 = New GroupBox()
        Me.numPortes = New MaskedTextBox()
        Me.GroupBox3 = New GroupBox()
        Me.numDTOESP = New MaskedTextBox()
        Me.numDTOPP = New MaskedTextBox()
        Me.GroupBox5 = New GroupBox()
        Me.txtRE = New MaskedTextBox()
        Me.PanelPlanif = New Panel()
        Me.TableLayoutPanel5 = New TableLayoutPanel()
        Me.txtPerCampoLibre = New TextBox()
        Me.txtAfiliacion = New TextBox()
        Me.txtGrupoCotizacion = New TextBox()
        Me.txtCampoLibrePlus = New TextBox()
        Me.txtCtaTitular = New TextBox()
        Me.txtGestoria = New TextBox()
        Me.txtCtaCotizacionSS = New TextBox()
        Me.txtNifRL = New TextBox()
        Me.txtRepLegal = New TextBox()
        Me.btnOir2 = New Button()
        Me.lblC1 = New Label()
        Me.lblC2 = New Label()
        Me.lblC3 = New Label()
        Me.lblC4 = New Label()
        Me.lblC5 = New Label()
        Me.btnContactos3 = New ToolStripButton()
        Me.ToolStripSeparator8 = New ToolStripSeparator()
        Me.PanelUltimaA = New Panel()
        Me.ToolStripSeparator14 = New ToolStripSeparator()
        Me.SuspendLayout()
        modFichaDiseno.Nombrar(Me)
        Me.lblCtaSI.Text = "SI"
        Me.lblCtaNO.Text = "NO"
        Me.btnAyuda.Text = "Ayuda"
        Me.chkLOPD.Text = "LOPD"
        Me.lblTipoID.Text = "CIF/NIF"
        Me.FPago.Text = "Forma de pago"
        Me.Notas.Text = "Notas"
        Me.txtIBAN3.Width = 45
        Me.txtIBAN5.Width = 45
        Me.txtIBAN4.Width = 45
        Me.txtIBAN1.Width = 45
        Me.chkPC.Text = "Principal"
        Me.txtIBAN2.Width = 45
        Me.btnEnviarEmail.Text = "@"
        Me.btnBuevaC.Text = "Nueva"
        Me.btnYouTube.Text = "Vídeo"
        Me.chkEmails.Text = "Emails"
        Me.chkSMS.Text = "SMS"
        Me.chkCorreo.Text = "Correo"
        Me.Historico.Text = "Histórico"
        Me.frameTarjeta.Text = "Tarjeta"
        Me.Label1.Text = "Tarjeta"
        Me.Label3.Text = "Validez"
        Me.frameCta.Text = "Cuenta"
        Me.btnConvertirClte.Text = "Convertir a Cliente"
        Me.btnAlternar.Text = "Tipo"
        Me.btnClientes.Text = "Clientes"
        Me.btnPotenciales.Text = "Potenciales"
        Me.btnContactos.Text = "Contactos"
        Me.btnSMS.Text = "SMS"
        Me.btnAccion.Text = "Acción"
        Me.Ventas.Text = "Ventas"
        Me.btnVerVenta.Text = "Ver venta"
        Me.chkRobinson.Text = "Robinson"
        Me.Cuestionarios.Text = "Cuestionarios"
        Me.PestanaFechas.Text = "Fechas"
        Me.GroupBox2.Text = "Carnés"
        Me.GroupBox1.Text = "Personales"
        Me.btnFotoTomador.Text = "Foto"
        Me.chkENIF1.Text = "NIF"
        Me.PestanaGD.Text = "Documentos"
        Me.btnEnlaceGD.Text = "Enlace"
        Me.txtRuta.Width = 200
        Me.txtDirectorio.Width = 300
        Me.txtContenido.Width = 250
        Me.btnPdfGD.Text = "PDF"
        Me.btnGDActualizar.Text = "Actualizar"
        Me.btnGDBorrar.Text = "Borrar"
        Me.btnGDNuevo.Text = "Nuevo"
        Me.btnGDGrabar.Text = "Grabar"
        Me.PestanaO1.Text = "Opción 1"
        Me.PestanaO2.Text = "Opción 2"
        Me.PestanaO3.Text = "Opción 3"
        Me.btnImprimeLOPD.Text = "Imprimir LOPD"
        Me.btnBorrar3.Text = "Borrar"
        Me.btnRefresca3.Text = "Refrescar"
        Me.btnPDF3.Text = "PDF"
        Me.btnNuevo3.Text = "Nuevo"
        Me.PestanaO4.Text = "Opción 4"
        Me.btnBorrar1.Text = "Borrar"
        Me.btnRefresca1.Text = "Refrescar"
        Me.btnPDF1.Text = "PDF"
        Me.btnNuevo1.Text = "Nuevo"
        Me.btnBorrar2.Text = "Borrar"
        Me.btnRefresca2.Text = "Refrescar"
        Me.btnPDF2.Text = "PDF"
        Me.btnNuevo2.Text = "Nuevo"
        Me.btnBorrar4.Text = "Borrar"
        Me.btnRefresca4.Text = "Refrescar"
        Me.btnPDF4.Text = "PDF"
        Me.btnNuevo4.Text = "Nuevo"
        Me.btnOpc1FS.Text = "Grabar"
        Me.btnBorrarCuest.Text = "Borrar"
        Me.btnVerC.Text = "Ver"
        Me.btnPDFC.Text = "PDF"
        Me.btnNuevoC.Text = "Nuevo"
        Me.btnEditar.Text = "Editar"
        Me.btnVerC1.Text = "Ver"
        Me.btnVerC2.Text = "Ver"
        Me.btnOpc2FS.Text = "Grabar"
        Me.btnOpc3FS.Text = "Grabar"
        Me.btnVerC3.Text = "Ver"
        Me.btnVerC4.Text = "Ver"
        Me.btnOpc4FS.Text = "Grabar"
        Me.MenuCEditar.Text = "Editar"
        Me.MenuCBorrar.Text = "Borrar"
        Me.Button3.Text = "Ver"
        Me.MenuCExpediente.Text = "Expediente"
        Me.MenuCAdjunto.Text = "Adjunto"
        Me.OpcionesToolStripMenuItem.Text = "Opciones"
        Me.Grabaciones.Text = "Grabaciones"
        Me.btnM.Text = "Móvil"
        Me.btnT2.Text = "Tel.2"
        Me.btnT1.Text = "Tel.1"
        Me.btnOir.Text = "Oír"
        Me.GroupBox9.Text = "Datos económicos"
        Me.btnMover.Text = "Mover"
        Me.txtIBAN6.Width = 45
        Me.chkFax.Text = "Fax"
        Me.txtTratamiento.Width = 50
        Me.txtNombrePropio.Width = 160
        Me.Recurrente.Text = "Recurrente"
        Me.GroupBox14.Text = "Mandato SEPA"
        Me.btnFirmaMandato.Text = "Firma"
        Me.btnAbrirMandato.Text = "Abrir"
        Me.Label14.Text = "Cargos"
        Me.btnNuevoCargo.Text = "Nuevo cargo"
        Me.Button7.Text = "Actualizar"
        Me.btnVerMail.Text = "Ver mail"
        Me.Direcciones.Text = "Direcciones"
        Me.btnVerD.Text = "Ver"
        Me.btnBorrarD.Text = "Borrar"
        Me.btnNuevaDireccion.Text = "Nueva"
        Me.btnGrabarD.Text = "Grabar"
        Me.GrupoAutorizaciones.Text = "Autorizaciones"
        Me.Label15.Text = "Autoriza"
        Me.GrupoProhibiciones.Text = "Prohibiciones"
        Me.Label20.Text = "Prohíbe"
        Me.chkDPN.Text = "Datos"
        Me.chkCPF.Text = "Comercial"
        Me.chkEND.Text = "No envíos"
        Me.chkEFD.Text = "No llamar"
        Me.chkFac.Text = "Factura"
        Me.Personas.Text = "Personas"
        Me.chkRobinsonC.Text = "Robinson"
        Me.btnVerCon.Text = "Ver"
        Me.btnBorrarCon.Text = "Borrar"
        Me.btnNuevoCon.Text = "Nueva"
        Me.btnGrabarCon.Text = "Grabar"
        Me.chkEmailC.Text = "Email"
        Me.chkSMSC.Text = "SMS"
        Me.txtEmailC.Width = 200
        Me.Label29.Text = "NIF"
        Me.txtNombreC.Width = 160
        Me.txtNombrePC.Width = 200
        Me.txtExtension.Width = 50
        Me.chkFaxC.Text = "Fax"
        Me.chkLOPDC.Text = "LOPD"
        Me.lblUltNota.Width = 400
        Me.Label42.Text = "Llamar"
        Me.Label44.Text = "Orden"
        Me.Label43.Text = "Enviar"
        Me.txtODom.Width = 35
        Me.txtOSab.Width = 35
        Me.txtOVie.Width = 35
        Me.txtOJue.Width = 35
        Me.txtOMie.Width = 35
        Me.txtOMar.Width = 35
        Me.txtOLun.Width = 35
        Me.Label46.Text = "Operador"
        Me.chkPendientes.Text = "Pendientes"
        Me.GroupBox6.Text = "Vacaciones"
        Me.btnCaracteristicas.Text = "Características"
        Me.lblTienda.Text = "Oficina"
        Me.GroupBox8.Text = "Descarga"
        Me.btnRutaDescarga.Text = "..."
        Me.btnDescargar.Text = "Descargar"
        Me.txtRutaDescarga.Width = 300
        Me.btnT3.Text = "Tel.3"
        Me.btnSalir.Text = "Salir"
        Me.txt_Direccion1.Width = 200
        Me.txt_Nombre.Width = 260
        Me.txt_Email.Width = 200
        Me.txt_CPostal.Width = 60
        Me.txt_Direccion.Width = 260
        Me.btnPrimero.Text = "|<"
        Me.btnAnterior.Text = "<"
        Me.btnSiguiente.Text = ">"
        Me.btnUltimo.Text = ">|"
        Me.btnBuscar.Text = "Buscar"
        Me.btnBorrar.Text = "Borrar"
        Me.btnGrabar.Text = "Grabar"
        Me.btnImprimir.Text = "Imprimir"
        Me.btnNuevo.Text = "Nuevo"
        Me.btnCoordenadas.Text = "Mapa"
        Me.Label39.Text = "y"
        Me.GrupoBloqueo.Text = "Bloqueo"
        Me.GroupBox11.Text = "Última gestión"
        Me.chkBloqueado.Text = "Bloqueado"
        Me.TabPage1.Text = "Ventas"
        Me.TabPage2.Text = "Líneas de venta"
        Me.lblLitSaldo.Text = "Saldo"
        Me.btnBuscarHVentas.Text = "Buscar"
        Me.btnLimpiarHV.Text = "Limpiar"
        Me.Label27.Text = "Código"
        Me.btnGrabarC1.Text = "Grabar"
        Me.btnBorrarC1.Text = "Borrar"
        Me.btnActualizarC1.Text = "Actualizar"
        Me.lblAlta.Text = "Alta"
        Me.Alta.Width = 120
        Me.Button1.Text = "Ahora"
        Me.btnWS.Text = "ERP"
        Me.btnCHWS.Text = "Histórico ERP"
        Me.lblCL.Text = "Campo libre"
        Me.Social.Text = "Social"
        Me.GroupBox4.Text = "Portes"
        Me.GroupBox3.Text = "Descuentos"
        Me.GroupBox5.Text = "Recargo"
        Me.btnOir2.Text = "Oír 2"
        Me.btnContactos3.Text = "Contratos"
        Me.MenuSuperior.Items.AddRange(New ToolStripItem() {Me.btnSalir, Me.ToolStripSeparator1, Me.btnNuevo, Me.btnGrabar, Me.btnBorrar, Me.btnImprimir, Me.ToolStripSeparator2, Me.btnPrimero, Me.btnAnterior, Me.lblRegistro, Me.lblNumCltes, Me.btnSiguiente, Me.btnUltimo, Me.ToolStripSeparator3, Me.btnBuscar, Me.btnAlternar, Me.ToolStripSeparator4, Me.btnAccion, Me.btnConvertirClte, Me.barraConvertir, Me.btnMover, Me.btnContactos3, Me.ToolStripSeparator8, Me.btnWS, Me.btnCHWS, Me.lblIDClte, Me.lblID, Me.lblIDIntercambio, Me.btnAyuda, Me.btnYouTube, Me.ToolStripSeparator5, Me.ToolStripSeparator6, Me.ToolStripSeparator7, Me.barraAyuda, Me.ToolStripSeparator10, Me.ToolStripSeparator11, Me.ToolStripSeparator13, Me.ToolStripSeparator15, Me.ToolStripSeparator16, Me.ToolStripSeparator14})
        Me.btnAlternar.DropDownItems.AddRange(New ToolStripItem() {Me.btnClientes, Me.btnPotenciales, Me.btnContactos})
        Me.MenuC.Items.AddRange(New ToolStripItem() {Me.MenuCEditar, Me.MenuCBorrar, Me.ToolStripSeparator9, Me.MenuCExpediente, Me.MenuCAdjunto, Me.btnVerMail, Me.ToolStripSeparator12, Me.OpcionesToolStripMenuItem})
        Me.GridH.ContextMenuStrip = Me.MenuC
        Me.lblAyuda.Items.Add(Me.Ayuda)
        Me.PanelCuerpo.Dock = DockStyle.Fill
        Me.Pestanas.Dock = DockStyle.Fill
        Me.PanelCuerpo.Controls.Add(Me.Pestanas)
        Me.Pestanas.TabPages.AddRange(New TabPage() {Me.Notas, Me.FPago, Me.Historico, Me.Ventas, Me.Cuestionarios, Me.Personas, Me.Direcciones, Me.PestanaFechas, Me.Social, Me.PestanaGD, Me.PestanaO1, Me.PestanaO2, Me.PestanaO3, Me.PestanaO4, Me.Recurrente, Me.Grabaciones})
        Me.TabControl1.TabPages.AddRange(New TabPage() {Me.TabPage1, Me.TabPage2})
        Me.tblHV.ColumnCount = 7 : Me.tblHV.RowCount = 1 : Me.tblHV.Size = New Size(900, 30)
        For Each c As Control In New Control() {Me.cboFecHV, Me.cboSrHV, Me.cboNRHV, Me.txtfiltroCodHV, Me.txtFiltroHV, Me.btnBuscarHVentas, Me.btnLimpiarHV}
            Me.tblHV.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 120)) : c.Dock = DockStyle.Fill : Me.tblHV.Controls.Add(c)
        Next
        Me.SplitContainer1.Size = New Size(1100, 400) : Me.SplitContainer1.SplitterDistance = 250 : Me.SplitContainer1.FixedPanel = FixedPanel.Panel1 : Me.SplitContainer1.Dock = DockStyle.Fill
        Me.TreeDir.Dock = DockStyle.Fill : Me.Panel1.Dock = DockStyle.Fill
        Me.SplitContainer1.Panel1.Controls.Add(Me.TreeDir) : Me.SplitContainer1.Panel2.Controls.Add(Me.Panel1)
        Me.Direcciones.Controls.Add(Me.SplitContainer1)
        Me.SplitContainer2.Size = New Size(1100, 400) : Me.SplitContainer2.SplitterDistance = 250 : Me.SplitContainer2.FixedPanel = FixedPanel.Panel1 : Me.SplitContainer2.Dock = DockStyle.Fill
        Me.TreeCon.Dock = DockStyle.Fill : Me.Panel3.Dock = DockStyle.Fill
        Me.SplitContainer2.Panel1.Controls.Add(Me.TreeCon) : Me.SplitContainer2.Panel2.Controls.Add(Me.Panel3)
        Me.Personas.Controls.Add(Me.SplitContainer2)
        modFichaDiseno.Poner(Me.PanelCodigo, -1, Me.Label27, Me.txtNemonico)
        modFichaDiseno.Poner(Me.PanelSaldo, -1, Me.lblLitSaldo, Me.Saldo)
        modFichaDiseno.Poner(Me.GroupBox7, -1)
        modFichaDiseno.Poner(Me.GrupoBloqueo, -1, Me.chkBloqueado, Me.lblBloqueo, Me.FechaBloqueo, Me.cboMotivoBloq)
        modFichaDiseno.Poner(Me.GroupBox11, -1, "Campaña", Me.cboCampanaU, "Lista", Me.cboListaU, Me.Label46, Me.cboOperadorU)
        modFichaDiseno.Poner(Me.PanelUltimaA, -1, Me.lblUltA, Me.lblUltC, Me.lblUltL, Me.lblUltR, Me.lblUltNota)
        modFichaDiseno.Poner(Me.Notas, 0, Me.Nota, "|", Me.FotoTomador, Me.btnFotoTomador, Me.chkENIF1, Me.Button3, "|", Me.TableLayoutPanel1)
        modFichaDiseno.Poner(Me.TableLayoutPanel1, -1, "Web", Me.txtWeb, Me.btnWeb, "Facebook", Me.txtFacebook, Me.btnFacebook, "Twitter", Me.txttwitter, Me.btnTwitter, "|", "Skype", Me.txtSkype, Me.btnSkype, "Talk", Me.txtTalk, Me.btnTalk)
        modFichaDiseno.Poner(Me.FPago, 0, "Forma de pago", Me.cboFP, Me.btnFP, "|", Me.frameCta, Me.frameTarjeta, "|", Me.GridC, "|", Me.GroupBox3, Me.GroupBox4, Me.GroupBox5)
        modFichaDiseno.Poner(Me.frameCta, -1, "IBAN", Me.txtIBAN1, Me.txtIBAN2, Me.txtIBAN3, Me.txtIBAN4, Me.txtIBAN5, Me.txtIBAN6, Me.btnEntidad, Me.lblCtaSI, Me.lblCtaNO, "|", Me.lblEntidadC, Me.lblIDCta, Me.chkPC, "|", Me.btnBuevaC, Me.btnGrabarC1, Me.btnActualizarC1, Me.btnBorrarC1)
        modFichaDiseno.Poner(Me.frameTarjeta, -1, Me.Label1, Me.txtTarjeta, Me.Label3, Me.txtValidez)
        modFichaDiseno.Poner(Me.GroupBox3, -1, "Dto.PP", Me.numDTOPP, "Dto.Esp", Me.numDTOESP)
        modFichaDiseno.Poner(Me.GroupBox4, -1, "Portes", Me.numPortes)
        modFichaDiseno.Poner(Me.GroupBox5, -1, "R.E.", Me.txtRE)
        Me.GridH.Dock = DockStyle.Fill : Me.Historico.Controls.Add(Me.GridH)
        Me.GridH.ReadOnly = True : Me.GridH.AllowUserToAddRows = False : Me.GridH.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        modFichaDiseno.Poner(Me.Historico, 40, Me.chkPendientes, Me.NotaHistorico)
        Me.TabControl1.Dock = DockStyle.Fill : Me.Ventas.Controls.Add(Me.TabControl1)
        Me.GridV.Dock = DockStyle.Fill : Me.TabPage1.Controls.Add(Me.GridV)
        Me.GridV.ReadOnly = True : Me.GridV.AllowUserToAddRows = False : Me.GridV.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        modFichaDiseno.Poner(Me.TabPage1, 40, Me.btnVerVenta)
        Me.GridHV.Dock = DockStyle.Fill : Me.TabPage2.Controls.Add(Me.GridHV)
        Me.GridHV.ReadOnly = True : Me.GridHV.AllowUserToAddRows = False : Me.GridHV.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        modFichaDiseno.Poner(Me.TabPage2, 60, Me.tblHV)
        modFichaDiseno.Poner(Me.Cuestionarios, 0, "Localizador", Me.txtLocalizadorC, Me.btnNuevoC, Me.btnVerC, Me.btnPDFC, Me.btnEditar, Me.btnBorrarCuest, "|", Me.GridCue, "|", Me.GridCueR)
        modFichaDiseno.Poner(Me.PestanaFechas, 0, Me.GroupBox1, Me.GroupBox2, "|", "Horario", Me.Desde, Me.Hasta, Me.Label39, Me.Desde2, Me.Hasta2, "|", Me.GroupBox6, "Día pago", Me.DiaP, "|", Me.PanelPlanif)
        modFichaDiseno.Poner(Me.GroupBox1, -1, "Nacimiento", Me.Nacimiento, "Edad", Me.Edad, Me.EdadA, Me.lblSexo, "|", "Estado civil", Me.cboEC, Me.btnSituacion)
        modFichaDiseno.Poner(Me.GroupBox2, -1, "Carné C", Me.cboTipoCC, Me.FechaC, "|", "Carné M", Me.cboTipoCM, Me.FechaM)
        modFichaDiseno.Poner(Me.GroupBox6, -1, "Vacaciones", Me.FecVacDesde, Me.FecVacHasta)
        modFichaDiseno.Poner(Me.PanelPlanif, -1, Me.TableLayoutPanel6)
        modFichaDiseno.Poner(Me.TableLayoutPanel6, -1, Me.Label42, Me.chkTLun, Me.chkTMar, Me.chkTMie, Me.chkTJue, Me.chkTVie, Me.chkTSab, Me.chkTDom, "|", Me.Label43, Me.chkELun, Me.chkEMar, Me.chkEMie, Me.chkEJue, Me.chkEVie, Me.chkESab, Me.chkEDom, "|", Me.Label44, Me.txtOLun, Me.txtOMar, Me.txtOMie, Me.txtOJue, Me.txtOVie, Me.txtOSab, Me.txtODom, Me.Label45)
        modFichaDiseno.Poner(Me.PestanaGD, 0, "Tipo", Me.cboTipoGD, "Contenido", Me.txtContenido, "Versión", Me.txtVersion, "|", "Archivo", Me.txtDirectorio, Me.txtRuta, Me.btnEnlaceGD, Me.btnPdfGD, "|", Me.btnGDNuevo, Me.btnGDGrabar, Me.btnGDActualizar, Me.btnGDBorrar, "|", Me.GridGD)
        modFichaDiseno.Poner(Me.PestanaO1, 0, "Localizador", Me.txtLocalizador1, Me.btnNuevo1, Me.btnVerC1, Me.btnPDF1, Me.chkPDF1, Me.btnRefresca1, Me.btnBorrar1, "|", "Situación", Me.cboOp1Stit, Me.fecOp1Sit, Me.btnOpc1FS, "|", Me.GridOP1, Me.FotoOp1, "|", Me.GridR1, Me.NumFotoOp1, Me.btnFotoOp1)
        modFichaDiseno.Poner(Me.PestanaO2, 0, "Localizador", Me.txtLocalizador2, Me.btnNuevo2, Me.btnVerC2, Me.btnPDF2, Me.btnRefresca2, Me.btnBorrar2, "|", "Situación", Me.cboOp2Stit, Me.fecOp2Sit, Me.btnOpc2FS, "|", Me.GridOp2, Me.FotoOp2, "|", Me.GridR2, Me.NumFotoOp2, Me.btnFotoOp2)
        modFichaDiseno.Poner(Me.PestanaO3, 0, "Localizador", Me.txtLocalizador3, Me.btnNuevo3, Me.btnVerC3, Me.btnPDF3, Me.btnRefresca3, Me.btnBorrar3, "|", "Situación", Me.cboOp3Stit, Me.fecOp3Sit, Me.btnOpc3FS, "|", Me.GridOp3, Me.FotoOp3, "|", Me.GridR3, Me.NumFotoOp3, Me.btnFotoOp3)
        modFichaDiseno.Poner(Me.PestanaO4, 0, "Localizador", Me.txtLocalizador4, Me.btnNuevo4, Me.btnVerC4, Me.btnPDF4, Me.chkPDF4, Me.btnRefresca4, Me.btnBorrar4, "|", "Situación", Me.cboOp4Stit, Me.fecOp4Sit, Me.btnOpc4FS, "|", Me.GridOp4, Me.FotoOp4, "|", Me.GridR4, Me.NumFotoOp4, Me.btnFotoOp4)
        modFichaDiseno.Poner(Me.Grabaciones, 0, Me.lblT, Me.btnT1, Me.btnT2, Me.btnT3, Me.btnM, "|", Me.ListaT, Me.btnOir, Me.btnOir2, Me.lblGrabacion, "|", Me.GroupBox8)
        modFichaDiseno.Poner(Me.GroupBox8, -1, Me.txtRutaDescarga, Me.btnRutaDescarga, Me.btnDescargar)
        modFichaDiseno.Poner(Me.Recurrente, 0, Me.btnNuevoCargo, Me.Button7, Me.Label14, Me.lblRecuRente, Me.lblExtras, Me.lblTotalR, "|", Me.GridR, "|", Me.GroupBox14)
        modFichaDiseno.Poner(Me.GroupBox14, -1, "Mandato", Me.cboMandato, "Deudor", Me.txtDeudor, "Fecha", Me.FechaMandato, "|", "Firma", Me.txtFirmaMandato, Me.btnFirmaMandato, Me.btnAbrirMandato)
        modFichaDiseno.Poner(Me.Panel1, 0, Me.TableLayoutPanel4, "|", Me.GrupoAutorizaciones, Me.GrupoProhibiciones, "|", Me.TableLayoutPanel2)
        modFichaDiseno.Poner(Me.TableLayoutPanel4, -1, "Tipo", Me.cboTipoD, Me.txtTipoD, Me.btnTiPoD, "|", "Contacto", Me.txtFD, Me.btnFD, "|", "Teléfono 1", Me.txtT1D, Me.btnT1D, "|", "Teléfono 2", Me.txtT2D, Me.btnT2D, "|", "Móvil", Me.txtTMD, Me.btnTMD, "|", "Email", Me.txtEmailD, Me.btnEmailD)
        modFichaDiseno.Poner(Me.GrupoAutorizaciones, -1, Me.Label15, Me.chkDPN, Me.chkCPF, Me.chkFac)
        modFichaDiseno.Poner(Me.GrupoProhibiciones, -1, Me.Label20, Me.chkEND, Me.chkEFD)
        modFichaDiseno.Poner(Me.TableLayoutPanel2, -1, Me.btnNuevaDireccion, Me.btnGrabarD, Me.btnBorrarD, Me.btnVerD)
        modFichaDiseno.Poner(Me.Panel3, 0, Me.PanelContacto, "|", Me.TableLayoutPanel3)
        modFichaDiseno.Poner(Me.PanelContacto, -1, "Tratam.", Me.cboTratamientoC, Me.Button9, "Nombre", Me.txtNombreC, "Apellidos", Me.txtNombrePC, "|", "Cargo", Me.cboCargoC, Me.btnC1, Me.Label29, Me.txtNIFC, "Nacimiento", Me.FecNacC, "|", "Teléfono 1", Me.txtT1C, Me.btnC3, "Ext.", Me.txtExtension, "Teléfono 2", Me.txtT2C, Me.btnC4, "|", "Móvil", Me.txtTMC, Me.btnC5, "Fax", Me.txtFaxC, Me.btnC6, Me.chkFaxC, "|", "Email", Me.txtEmailC, Me.btnEmailP, Me.chkEmailC, Me.chkSMSC, Me.chkLOPDC, Me.chkRobinsonC, "|", Me.lblC1, Me.txtC1, Me.lblC2, Me.txtC2, Me.lblC3, Me.txtC3, "|", Me.lblC4, Me.txtC4, Me.lblC5, Me.txtC5)
        modFichaDiseno.Poner(Me.TableLayoutPanel3, -1, Me.btnNuevoCon, Me.btnGrabarCon, Me.btnBorrarCon, Me.btnVerCon)
        modFichaDiseno.Poner(Me.Social, 0, Me.TableLayoutPanel5, "|", Me.GroupBox9, "|", "CNAE", Me.cboCNAE, Me.Button4, "SIC", Me.cboSIC, Me.Button5, "|", "Latitud", Me.txtLat, "Longitud", Me.txtLong, Me.btnCoordenadas, Me.Panel2)
        modFichaDiseno.Poner(Me.TableLayoutPanel5, -1, "Rep.legal", Me.txtRepLegal, "NIF RL", Me.txtNifRL, "Cta.cotización SS", Me.txtCtaCotizacionSS, "|", "Gestoría", Me.txtGestoria, "Titular cta.", Me.txtCtaTitular, "Campo libre", Me.txtCampoLibrePlus, "|", "Afiliación", Me.txtAfiliacion, "Grupo cotiz.", Me.txtGrupoCotizacion, "Campo libre pers.", Me.txtPerCampoLibre)
        modFichaDiseno.Poner(Me.GroupBox9, -1, "Año", Me.DatosAno, "Empleados", Me.Empleados, "Facturación", Me.Facturacion, "Capital", Me.Capital, "|", "Ebitda", Me.Ebitda, "Resultado", Me.Resultado, "Patrimonio", Me.Patrimonio, "Valor añadido", Me.ValorA)
        modFichaDiseno.Poner(Me.Panel2, -1)
        modFichaDiseno.Poner(Me.PanelCuerpo, 300, Me.PanelCodigo, Me.lblTipoID, Me.txt_CIF, Me.btnDNIR, "Alias", Me.txtAlias, "Abreviado", Me.txtAbreviado, Me.PanelSaldo, Me.lblAlta, Me.Alta, Me.Button1, "|", "Tratam.", Me.txtTratamiento, Me.btnTratamiento, Me.cboTipo1, "Nombre", Me.txtNombrePropio, "Razón social", Me.txt_Nombre, "|", Me.CboTipoVia, "Dirección", Me.txt_Direccion, Me.txt_Direccion1, "C.P.", Me.txt_CPostal, Me.btnCPostal, "|", "Población", Me.txt_Poblacion, "Provincia", Me.txt_Provincia, "País", Me.cboPais, Me.btnPais, Me.lblBandera, "|", "Teléfonos", Me.txt_Telefono, Me.btnTel1, Me.txt_Telefono1, Me.btnTel2, Me.Button6, "Móvil", Me.txtMovil, Me.btnMovil, "Fax", Me.txtFax, Me.chkFax, "|", "Email", Me.txt_Email, Me.btnEnviarEmail, Me.chkEmails, Me.chkSMS, Me.btnSMS, Me.chkCorreo, Me.chkLOPD, Me.btnImprimeLOPD, Me.chkRobinson, Me.btnCaracteristicas, "|", "Tipo", Me.cboTclte, Me.btnTipoClte, "Zona", Me.cboZona, Me.btnZona, "Actividad", Me.cboActividad, Me.btnActividad, "Origen", Me.cboRelacion, Me.btnRelacion, "|", "Colaborador", Me.cboColaboradores, Me.btnColaborador, "Prioridad", Me.cboPrioridad, Me.btnPrioridad, "Categoría", Me.cboCategoria, Me.btnCategoria, "|", "Ruta", Me.cboRutas, Me.btnRuta, Me.lblTienda, Me.cboOficinas, Me.lblCL, Me.txtCampoLibre, "Contacto", Me.txtContacto, Me.cboCargo, Me.Button14, Me.GroupBox7, "|", Me.GrupoBloqueo, Me.GroupBox11, Me.PanelUltimaA)
        Me.Controls.Add(Me.PanelCuerpo)
        Me.MenuSuperior.Dock = DockStyle.Top : Me.Controls.Add(Me.MenuSuperior)
        Me.lblAyuda.Dock = DockStyle.Bottom : Me.Controls.Add(Me.lblAyuda)
        Me.ClientSize = New Size(1150, 820)
        Me.KeyPreview = True
        Me.Name = "frmFicha2"
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Text = "Ficha"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class

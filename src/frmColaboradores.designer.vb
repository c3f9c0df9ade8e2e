Partial Class frmColaboradores
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Label3 As System.Windows.Forms.Label
        Dim Label24 As System.Windows.Forms.Label
        Dim Label32 As System.Windows.Forms.Label
        Dim Label25 As System.Windows.Forms.Label
        Dim ComponentResourceManager As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmColaboradores))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.MenuSuperior = New System.Windows.Forms.ToolStrip()
        Me.btnSalir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnBorrar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnPrimero = New System.Windows.Forms.ToolStripButton()
        Me.btnAnterior = New System.Windows.Forms.ToolStripButton()
        Me.lblRegistro = New System.Windows.Forms.ToolStripLabel()
        Me.lblID = New System.Windows.Forms.ToolStripLabel()
        Me.lblNumCltes = New System.Windows.Forms.ToolStripLabel()
        Me.btnSiguiente = New System.Windows.Forms.ToolStripButton()
        Me.btnUltimo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnBuscar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnNuevo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnGrabar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnImprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.lblIDIntercambio = New System.Windows.Forms.ToolStripLabel()
        Me.btnLiquidar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCta = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnIRPF = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.lblOrigen = New System.Windows.Forms.ToolStripLabel()
        Me.frame2 = New System.Windows.Forms.GroupBox()
        Me.chkFindAllContacts = New System.Windows.Forms.CheckBox()
        Me.cboZonas = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtPIN = New System.Windows.Forms.TextBox()
        Me.txtPWD = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.Button5 = New System.Windows.Forms.Button()
        Me.txtNuevoCColor = New System.Windows.Forms.TextBox()
        Me.btCalendarioColor = New System.Windows.Forms.Button()
        Me.FoTo = New System.Windows.Forms.PictureBox()
        Me.FechaBaja = New System.Windows.Forms.MaskedTextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtExtension = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.chkModo = New System.Windows.Forms.CheckBox()
        Me.btnEnviarEmail = New System.Windows.Forms.Button()
        Me.numIRPF = New System.Windows.Forms.MaskedTextBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.txtFax = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtTelefono1 = New System.Windows.Forms.TextBox()
        Me.txtTelefono = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnNIns = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.FechaAlta = New System.Windows.Forms.MaskedTextBox()
        Me.btnInspector = New System.Windows.Forms.Button()
        Me.cboInspector = New System.Windows.Forms.ComboBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.CboTipoVia = New System.Windows.Forms.ComboBox()
        Me.txtDireccion = New System.Windows.Forms.TextBox()
        Me.txtDireccion1 = New System.Windows.Forms.TextBox()
        Me.txtCPostal = New System.Windows.Forms.TextBox()
        Me.txtPoblacion = New System.Windows.Forms.TextBox()
        Me.btnCPostal = New System.Windows.Forms.Button()
        Me.txtProvincia = New System.Windows.Forms.TextBox()
        Me.cboPerfil = New System.Windows.Forms.ComboBox()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.txtCIF = New System.Windows.Forms.TextBox()
        Me.lblTipoID = New System.Windows.Forms.Label()
        Me.cboTratamiento = New System.Windows.Forms.ComboBox()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.cboFP = New System.Windows.Forms.ComboBox()
        Me.btnFP = New System.Windows.Forms.Button()
        Me.Tip = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtNota = New System.Windows.Forms.TextBox()
        Me.GridL = New System.Windows.Forms.DataGridView()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Base = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IRPF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Importe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fechap = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RefPago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnVerCta = New System.Windows.Forms.Button()
        Me.btnActualizarC = New System.Windows.Forms.Button()
        Me.btnCampana = New System.Windows.Forms.Button()
        Me.btnEntidad = New System.Windows.Forms.Button()
        Me.lblUltL = New System.Windows.Forms.Label()
        Me.lblUltC = New System.Windows.Forms.Label()
        Me.lblUltNombre = New System.Windows.Forms.Label()
        Me.lblUltTel = New System.Windows.Forms.Label()
        Me.lblFecEstado = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblAyuda = New System.Windows.Forms.StatusStrip()
        Me.Ayuda = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Ventas = New System.Windows.Forms.TabPage()
        Me.btnImprimirVentas = New System.Windows.Forms.Button()
        Me.numPLqEI = New System.Windows.Forms.MaskedTextBox()
        Me.numPLqEn = New System.Windows.Forms.MaskedTextBox()
        Me.numPLiqI = New System.Windows.Forms.MaskedTextBox()
        Me.numPLqN = New System.Windows.Forms.MaskedTextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lblCarteraPnP = New System.Windows.Forms.MaskedTextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lblCarteraPIP = New System.Windows.Forms.MaskedTextBox()
        Me.GridV = New System.Windows.Forms.DataGridView()
        Me.btnPolizaPDF = New System.Windows.Forms.Button()
        Me.Notas = New System.Windows.Forms.TabPage()
        Me.grpEstado = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.cboAccionA = New System.Windows.Forms.ComboBox()
        Me.cboListaA = New System.Windows.Forms.ComboBox()
        Me.cboCampanaA = New System.Windows.Forms.ComboBox()
        Me.Pestanas = New System.Windows.Forms.TabControl()
        Me.Articulos = New System.Windows.Forms.TabPage()
        Me.chkCerradas = New System.Windows.Forms.CheckBox()
        Me.cboCampana = New System.Windows.Forms.ComboBox()
        Me.GridO = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Liquidaciones = New System.Windows.Forms.TabPage()
        Me.btnVerLiq = New System.Windows.Forms.Button()
        Me.Cuenta = New System.Windows.Forms.TabPage()
        Me.GridCta = New System.Windows.Forms.DataGridView()
        Me.Fecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Numero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Operacion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Documento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Debe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Haber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Saldo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Productividad = New System.Windows.Forms.TabPage()
        Me.GridP = New System.Windows.Forms.DataGridView()
        Me.Agenda = New System.Windows.Forms.TabPage()
        Me.chkAgendaE = New System.Windows.Forms.CheckBox()
        Me.opCal = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.EmailUsu = New System.Windows.Forms.TextBox()
        Me.btnGmail = New System.Windows.Forms.Button()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.EmailDireccion = New System.Windows.Forms.TextBox()
        Me.EmailPwd = New System.Windows.Forms.TextBox()
        Me.EmailSSL = New System.Windows.Forms.CheckBox()
        Me.EmailPuerto = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.EmailServidor = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.EmailCta = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.EmailCalendario = New System.Windows.Forms.TextBox()
        Me.btnTalk = New System.Windows.Forms.Button()
        Me.FP = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblCtaSI = New System.Windows.Forms.Label()
        Me.lblCtaNO = New System.Windows.Forms.Label()
        Me.lblBIC = New System.Windows.Forms.Label()
        Me.txtIBAN6 = New System.Windows.Forms.TextBox()
        Me.txtIBAN1 = New System.Windows.Forms.TextBox()
        Me.txtIBAN2 = New System.Windows.Forms.TextBox()
        Me.txtIBAN3 = New System.Windows.Forms.TextBox()
        Me.txtIBAN4 = New System.Windows.Forms.TextBox()
        Me.txtIBAN5 = New System.Windows.Forms.TextBox()
        Me.lblEntidad = New System.Windows.Forms.Label()
        Me.lblIBAN = New System.Windows.Forms.Label()
        Me.GD = New System.Windows.Forms.TabPage()
        Me.btnEnlaceGD = New System.Windows.Forms.Button()
        Me.btnPdfGD = New System.Windows.Forms.Button()
        Me.btnGDActualizar = New System.Windows.Forms.Button()
        Me.btnGDBorrar = New System.Windows.Forms.Button()
        Me.btnGDNuevo = New System.Windows.Forms.Button()
        Me.btnGDGrabar = New System.Windows.Forms.Button()
        Me.txtRuta = New System.Windows.Forms.TextBox()
        Me.GridGD = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtDirectorio = New System.Windows.Forms.TextBox()
        Me.txtVersion = New System.Windows.Forms.TextBox()
        Me.txtContenido = New System.Windows.Forms.TextBox()
        Me.cboTipoGD = New System.Windows.Forms.ComboBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.dlColor = New System.Windows.Forms.ColorDialog()
        Label3 = New System.Windows.Forms.Label()
        Label24 = New System.Windows.Forms.Label()
        Label32 = New System.Windows.Forms.Label()
        Label25 = New System.Windows.Forms.Label()
        Me.MenuSuperior.SuspendLayout()
        Me.frame2.SuspendLayout()
        CType(Me.FoTo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.GridL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.lblAyuda.SuspendLayout()
        Me.Ventas.SuspendLayout()
        CType(Me.GridV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Notas.SuspendLayout()
        Me.grpEstado.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.Pestanas.SuspendLayout()
        Me.Articulos.SuspendLayout()
        CType(Me.GridO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Liquidaciones.SuspendLayout()
        Me.Cuenta.SuspendLayout()
        CType(Me.GridCta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Productividad.SuspendLayout()
        CType(Me.GridP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Agenda.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.FP.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GD.SuspendLayout()
        CType(Me.GridGD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label3
        '
        Label3.Location = New System.Drawing.Point(6, 101)
        Label3.Name = "PoblacionLabel"
        Label3.Size = New System.Drawing.Size(149, 18)
        Label3.TabIndex = 7
        Label3.Text = "Población. . . . . . . . . ."
        '
        'Label24
        '
        Label24.AutoSize = True
        Label24.Location = New System.Drawing.Point(235, 75)
        Label24.Name = "ProvinciaLabel"
        Label24.Size = New System.Drawing.Size(69, 18)
        Label24.TabIndex = 5
        Label24.Text = "Provincia"
        '
        'Label32
        '
        Label32.Location = New System.Drawing.Point(6, 50)
        Label32.Name = "Label8"
        Label32.Size = New System.Drawing.Size(140, 18)
        Label32.TabIndex = 158
        Label32.Text = "Dirección 2 . . . . . . . ."
        '
        'Label25
        '
        Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label25.Location = New System.Drawing.Point(0, 17)
        Label25.Name = "Label4"
        Label25.Size = New System.Drawing.Size(160, 26)
        Label25.TabIndex = 161
        Label25.Text = "Código . . . . . . . . . . . ."
        '
        'MenuSuperior
        '
        Me.MenuSuperior.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MenuSuperior.AutoSize = False
        Me.MenuSuperior.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MenuSuperior.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuSuperior.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.MenuSuperior.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSalir, Me.ToolStripSeparator1, Me.btnBorrar, Me.ToolStripSeparator2, Me.btnPrimero, Me.btnAnterior, Me.lblRegistro, Me.lblID, Me.lblNumCltes, Me.btnSiguiente, Me.btnUltimo, Me.ToolStripSeparator3, Me.btnBuscar, Me.ToolStripSeparator4, Me.btnNuevo, Me.ToolStripSeparator5, Me.btnGrabar, Me.ToolStripSeparator6, Me.btnImprimir, Me.ToolStripSeparator7, Me.lblIDIntercambio, Me.btnLiquidar, Me.ToolStripSeparator8, Me.btnCta, Me.ToolStripSeparator11, Me.btnIRPF, Me.ToolStripSeparator12, Me.btnAyuda, Me.ToolStripSeparator9, Me.lblOrigen})
        Me.MenuSuperior.Location = New System.Drawing.Point(0, 0)
        Me.MenuSuperior.Name = "MenuSuperior"
        Me.MenuSuperior.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MenuSuperior.Size = New System.Drawing.Size(1008, 60)
        Me.MenuSuperior.TabIndex = 0
        Me.MenuSuperior.Text = "ToolStrip1"
        '
        'btnSalir
        '
        Me.btnSalir.AutoSize = False
        Me.btnSalir.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalir.ForeColor = System.Drawing.Color.White
        Me.btnSalir.Image = Global.NorviNor.CRM.My.Resources.Resources.salir
        Me.btnSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(60, 57)
        Me.btnSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSalir.ToolTipText = "Salir"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 60)
        '
        'btnBorrar
        '
        Me.btnBorrar.AutoSize = False
        Me.btnBorrar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBorrar.ForeColor = System.Drawing.Color.White
        Me.btnBorrar.Image = Global.NorviNor.CRM.My.Resources.Resources.database_delete
        Me.btnBorrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBorrar.Name = "btnBorrar"
        Me.btnBorrar.Size = New System.Drawing.Size(60, 57)
        Me.btnBorrar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnBorrar.ToolTipText = "Borrar"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 60)
        '
        'btnPrimero
        '
        Me.btnPrimero.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnPrimero.Image = CType(ComponentResourceManager.GetObject("btnPrimero.Image"), System.Drawing.Image)
        Me.btnPrimero.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPrimero.Name = "btnPrimero"
        Me.btnPrimero.Size = New System.Drawing.Size(36, 57)
        Me.btnPrimero.Text = "Primer Registro"
        '
        'btnAnterior
        '
        Me.btnAnterior.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAnterior.Image = CType(ComponentResourceManager.GetObject("btnAnterior.Image"), System.Drawing.Image)
        Me.btnAnterior.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAnterior.Name = "btnAnterior"
        Me.btnAnterior.Size = New System.Drawing.Size(36, 57)
        Me.btnAnterior.Text = "Anterior Registro"
        '
        'lblRegistro
        '
        Me.lblRegistro.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegistro.Name = "lblRegistro"
        Me.lblRegistro.Size = New System.Drawing.Size(16, 57)
        Me.lblRegistro.Text = "0"
        '
        'lblID
        '
        Me.lblID.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblID.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(18, 57)
        Me.lblID.Text = "0"
        '
        'lblNumCltes
        '
        Me.lblNumCltes.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumCltes.Name = "lblNumCltes"
        Me.lblNumCltes.Size = New System.Drawing.Size(16, 57)
        Me.lblNumCltes.Text = "0"
        '
        'btnSiguiente
        '
        Me.btnSiguiente.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSiguiente.Image = CType(ComponentResourceManager.GetObject("btnSiguiente.Image"), System.Drawing.Image)
        Me.btnSiguiente.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSiguiente.Name = "btnSiguiente"
        Me.btnSiguiente.Size = New System.Drawing.Size(36, 57)
        Me.btnSiguiente.Text = "Siguiente Registro"
        '
        'btnUltimo
        '
        Me.btnUltimo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnUltimo.Image = CType(ComponentResourceManager.GetObject("btnUltimo.Image"), System.Drawing.Image)
        Me.btnUltimo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnUltimo.Name = "btnUltimo"
        Me.btnUltimo.Size = New System.Drawing.Size(36, 57)
        Me.btnUltimo.Text = "Último Registro"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 60)
        '
        'btnBuscar
        '
        Me.btnBuscar.AutoSize = False
        Me.btnBuscar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuscar.ForeColor = System.Drawing.Color.White
        Me.btnBuscar.Image = Global.NorviNor.CRM.My.Resources.Resources.find
        Me.btnBuscar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(60, 57)
        Me.btnBuscar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnBuscar.ToolTipText = "Buscar"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 60)
        '
        'btnNuevo
        '
        Me.btnNuevo.AutoSize = False
        Me.btnNuevo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNuevo.ForeColor = System.Drawing.Color.White
        Me.btnNuevo.Image = Global.NorviNor.CRM.My.Resources.Resources.page
        Me.btnNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNuevo.Name = "btnNuevo"
        Me.btnNuevo.Size = New System.Drawing.Size(60, 57)
        Me.btnNuevo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnNuevo.ToolTipText = "Nuevo"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 60)
        '
        'btnGrabar
        '
        Me.btnGrabar.AutoSize = False
        Me.btnGrabar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGrabar.ForeColor = System.Drawing.Color.White
        Me.btnGrabar.Image = Global.NorviNor.CRM.My.Resources.Resources.database_save
        Me.btnGrabar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnGrabar.Name = "btnGrabar"
        Me.btnGrabar.Size = New System.Drawing.Size(60, 57)
        Me.btnGrabar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnGrabar.ToolTipText = "Grabar"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 60)
        '
        'btnImprimir
        '
        Me.btnImprimir.AutoSize = False
        Me.btnImprimir.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImprimir.ForeColor = System.Drawing.Color.White
        Me.btnImprimir.Image = CType(ComponentResourceManager.GetObject("btnImprimir.Image"), System.Drawing.Image)
        Me.btnImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(60, 57)
        Me.btnImprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 60)
        '
        'lblIDIntercambio
        '
        Me.lblIDIntercambio.Name = "lblIDIntercambio"
        Me.lblIDIntercambio.Size = New System.Drawing.Size(0, 57)
        '
        'btnLiquidar
        '
        Me.btnLiquidar.AutoSize = False
        Me.btnLiquidar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLiquidar.ForeColor = System.Drawing.Color.White
        Me.btnLiquidar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnLiquidar.Name = "btnLiquidar"
        Me.btnLiquidar.Size = New System.Drawing.Size(75, 57)
        Me.btnLiquidar.Text = "Liquidar"
        Me.btnLiquidar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 60)
        '
        'btnCta
        '
        Me.btnCta.AutoSize = False
        Me.btnCta.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCta.ForeColor = System.Drawing.Color.White
        Me.btnCta.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCta.Name = "btnCta"
        Me.btnCta.Size = New System.Drawing.Size(59, 57)
        Me.btnCta.Text = "Cuenta"
        Me.btnCta.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 60)
        '
        'btnIRPF
        '
        Me.btnIRPF.AutoSize = False
        Me.btnIRPF.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIRPF.ForeColor = System.Drawing.Color.White
        Me.btnIRPF.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnIRPF.Name = "btnIRPF"
        Me.btnIRPF.Size = New System.Drawing.Size(59, 57)
        Me.btnIRPF.Text = "IRPF"
        Me.btnIRPF.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 60)
        '
        'btnAyuda
        '
        Me.btnAyuda.AutoSize = False
        Me.btnAyuda.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAyuda.ForeColor = System.Drawing.Color.White
        Me.btnAyuda.Image = CType(ComponentResourceManager.GetObject("btnAyuda.Image"), System.Drawing.Image)
        Me.btnAyuda.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAyuda.Name = "btnAyuda"
        Me.btnAyuda.Size = New System.Drawing.Size(63, 57)
        Me.btnAyuda.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 60)
        '
        'lblOrigen
        '
        Me.lblOrigen.Name = "lblOrigen"
        Me.lblOrigen.Size = New System.Drawing.Size(12, 57)
        Me.lblOrigen.Text = "-"
        Me.lblOrigen.Visible = False
        '
        'frame2
        '
        Me.frame2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frame2.BackColor = System.Drawing.Color.White
        Me.frame2.Controls.Add(Me.chkFindAllContacts)
        Me.frame2.Controls.Add(Me.cboZonas)
        Me.frame2.Controls.Add(Me.Label16)
        Me.frame2.Controls.Add(Me.Label12)
        Me.frame2.Controls.Add(Me.txtPIN)
        Me.frame2.Controls.Add(Me.txtPWD)
        Me.frame2.Controls.Add(Me.Label7)
        Me.frame2.Controls.Add(Me.Button6)
        Me.frame2.Controls.Add(Me.Button5)
        Me.frame2.Controls.Add(Me.txtNuevoCColor)
        Me.frame2.Controls.Add(Me.btCalendarioColor)
        Me.frame2.Controls.Add(Me.FoTo)
        Me.frame2.Controls.Add(Me.FechaBaja)
        Me.frame2.Controls.Add(Me.Button3)
        Me.frame2.Controls.Add(Me.Label1)
        Me.frame2.Controls.Add(Me.txtExtension)
        Me.frame2.Controls.Add(Me.Button2)
        Me.frame2.Controls.Add(Me.Button4)
        Me.frame2.Controls.Add(Me.chkModo)
        Me.frame2.Controls.Add(Me.btnEnviarEmail)
        Me.frame2.Controls.Add(Me.numIRPF)
        Me.frame2.Controls.Add(Me.txtEmail)
        Me.frame2.Controls.Add(Me.txtFax)
        Me.frame2.Controls.Add(Me.Label2)
        Me.frame2.Controls.Add(Me.txtTelefono1)
        Me.frame2.Controls.Add(Me.txtTelefono)
        Me.frame2.Controls.Add(Me.Button1)
        Me.frame2.Controls.Add(Me.btnNIns)
        Me.frame2.Controls.Add(Me.FechaAlta)
        Me.frame2.Controls.Add(Me.btnInspector)
        Me.frame2.Controls.Add(Me.cboInspector)
        Me.frame2.Controls.Add(Me.GroupBox4)
        Me.frame2.Controls.Add(Me.cboPerfil)
        Me.frame2.Controls.Add(Me.txtCodigo)
        Me.frame2.Controls.Add(Label25)
        Me.frame2.Controls.Add(Me.txtCIF)
        Me.frame2.Controls.Add(Me.lblTipoID)
        Me.frame2.Controls.Add(Me.cboTratamiento)
        Me.frame2.Controls.Add(Me.txtNombre)
        Me.frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frame2.Location = New System.Drawing.Point(5, 63)
        Me.frame2.Name = "frame2"
        Me.frame2.Size = New System.Drawing.Size(999, 313)
        Me.frame2.TabIndex = 61
        Me.frame2.TabStop = False
        '
        'chkFindAllContacts
        '
        Me.chkFindAllContacts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkFindAllContacts.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkFindAllContacts.Location = New System.Drawing.Point(775, 252)
        Me.chkFindAllContacts.Name = "chkFindAllContacts"
        Me.chkFindAllContacts.Size = New System.Drawing.Size(212, 28)
        Me.chkFindAllContacts.TabIndex = 313
        Me.chkFindAllContacts.Text = "Acceso libre a Contactos"
        Me.chkFindAllContacts.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Tip.SetToolTip(Me.chkFindAllContacts, "Permitir el acceso a TODOS los contactos")
        Me.chkFindAllContacts.UseVisualStyleBackColor = True
        '
        'cboZonas
        '
        Me.cboZonas.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboZonas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboZonas.FormattingEnabled = True
        Me.cboZonas.Location = New System.Drawing.Point(652, 281)
        Me.cboZonas.Name = "cboZonas"
        Me.cboZonas.Size = New System.Drawing.Size(335, 26)
        Me.cboZonas.TabIndex = 312
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.Location = New System.Drawing.Point(564, 284)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(85, 18)
        Me.Label16.TabIndex = 311
        Me.Label16.Text = "Zona"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.Location = New System.Drawing.Point(789, 190)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(78, 26)
        Me.Label12.TabIndex = 310
        Me.Label12.Text = "PIN"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPIN
        '
        Me.txtPIN.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPIN.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPIN.Location = New System.Drawing.Point(870, 190)
        Me.txtPIN.MaxLength = 6
        Me.txtPIN.Name = "txtPIN"
        Me.txtPIN.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPIN.Size = New System.Drawing.Size(117, 26)
        Me.txtPIN.TabIndex = 309
        '
        'txtPWD
        '
        Me.txtPWD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPWD.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPWD.Location = New System.Drawing.Point(652, 162)
        Me.txtPWD.MaxLength = 8
        Me.txtPWD.Name = "txtPWD"
        Me.txtPWD.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPWD.Size = New System.Drawing.Size(117, 26)
        Me.txtPWD.TabIndex = 308
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.Location = New System.Drawing.Point(518, 167)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(131, 18)
        Me.Label7.TabIndex = 307
        Me.Label7.Text = "Contraseña"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button6
        '
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button6.ImageIndex = 4
        Me.Button6.ImageList = Me.ImageList2
        Me.Button6.Location = New System.Drawing.Point(517, 107)
        Me.Button6.Margin = New System.Windows.Forms.Padding(2)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(132, 27)
        Me.Button6.TabIndex = 306
        Me.Button6.Text = "Fax"
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button6.UseVisualStyleBackColor = True
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(ComponentResourceManager.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "mail-arrow-icon.png")
        Me.ImageList2.Images.SetKeyName(1, "23.ICO")
        Me.ImageList2.Images.SetKeyName(2, "cascos 24.png")
        Me.ImageList2.Images.SetKeyName(3, "phone-icon.png")
        Me.ImageList2.Images.SetKeyName(4, "telephone-fax-icon.png")
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button5.ImageIndex = 1
        Me.Button5.ImageList = Me.ImageList2
        Me.Button5.Location = New System.Drawing.Point(4, 107)
        Me.Button5.Margin = New System.Windows.Forms.Padding(2)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(147, 27)
        Me.Button5.TabIndex = 289
        Me.Button5.Text = "Perfil"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button5.UseVisualStyleBackColor = True
        '
        'txtNuevoCColor
        '
        Me.txtNuevoCColor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNuevoCColor.Location = New System.Drawing.Point(652, 254)
        Me.txtNuevoCColor.MaxLength = 30
        Me.txtNuevoCColor.Name = "txtNuevoCColor"
        Me.txtNuevoCColor.Size = New System.Drawing.Size(117, 24)
        Me.txtNuevoCColor.TabIndex = 3
        '
        'btCalendarioColor
        '
        Me.btCalendarioColor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btCalendarioColor.Location = New System.Drawing.Point(517, 252)
        Me.btCalendarioColor.Name = "btCalendarioColor"
        Me.btCalendarioColor.Size = New System.Drawing.Size(132, 26)
        Me.btCalendarioColor.TabIndex = 4
        Me.btCalendarioColor.Text = "Color"
        Me.btCalendarioColor.UseVisualStyleBackColor = True
        '
        'FoTo
        '
        Me.FoTo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FoTo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FoTo.Image = CType(ComponentResourceManager.GetObject("FoTo.Image"), System.Drawing.Image)
        Me.FoTo.Location = New System.Drawing.Point(827, 15)
        Me.FoTo.Name = "FoTo"
        Me.FoTo.Size = New System.Drawing.Size(160, 160)
        Me.FoTo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.FoTo.TabIndex = 288
        Me.FoTo.TabStop = False
        Me.Tip.SetToolTip(Me.FoTo, "Recomendación de tamaño 180 x 180, Formato PNG o JPG")
        '
        'FechaBaja
        '
        Me.FechaBaja.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FechaBaja.Location = New System.Drawing.Point(652, 220)
        Me.FechaBaja.Mask = "00/00/0000"
        Me.FechaBaja.Name = "FechaBaja"
        Me.FechaBaja.Size = New System.Drawing.Size(117, 24)
        Me.FechaBaja.TabIndex = 287
        Me.FechaBaja.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.FechaBaja.ValidatingType = GetType(Date)
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.Location = New System.Drawing.Point(517, 218)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(132, 28)
        Me.Button3.TabIndex = 286
        Me.Button3.Text = "Fecha Baja"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Location = New System.Drawing.Point(518, 139)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(131, 18)
        Me.Label1.TabIndex = 285
        Me.Label1.Text = "Extensión"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtExtension
        '
        Me.txtExtension.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtExtension.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExtension.Location = New System.Drawing.Point(652, 134)
        Me.txtExtension.MaxLength = 6
        Me.txtExtension.Name = "txtExtension"
        Me.txtExtension.Size = New System.Drawing.Size(117, 26)
        Me.txtExtension.TabIndex = 284
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.ImageIndex = 3
        Me.Button2.ImageList = Me.ImageList2
        Me.Button2.Location = New System.Drawing.Point(517, 78)
        Me.Button2.Margin = New System.Windows.Forms.Padding(0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(132, 28)
        Me.Button2.TabIndex = 283
        Me.Button2.Text = "Móvil"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.ImageKey = "cascos 24.png"
        Me.Button4.ImageList = Me.ImageList2
        Me.Button4.Location = New System.Drawing.Point(517, 47)
        Me.Button4.Margin = New System.Windows.Forms.Padding(0)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(132, 29)
        Me.Button4.TabIndex = 282
        Me.Button4.Text = "Teléfono"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button4.UseVisualStyleBackColor = True
        '
        'chkModo
        '
        Me.chkModo.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkModo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkModo.Location = New System.Drawing.Point(470, 106)
        Me.chkModo.Name = "chkModo"
        Me.chkModo.Size = New System.Drawing.Size(42, 27)
        Me.chkModo.TabIndex = 42
        Me.chkModo.Text = "<>"
        Me.chkModo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkModo.UseVisualStyleBackColor = True
        '
        'btnEnviarEmail
        '
        Me.btnEnviarEmail.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEnviarEmail.ImageIndex = 0
        Me.btnEnviarEmail.ImageList = Me.ImageList2
        Me.btnEnviarEmail.Location = New System.Drawing.Point(4, 78)
        Me.btnEnviarEmail.Margin = New System.Windows.Forms.Padding(2)
        Me.btnEnviarEmail.Name = "btnEnviarEmail"
        Me.btnEnviarEmail.Size = New System.Drawing.Size(147, 27)
        Me.btnEnviarEmail.TabIndex = 281
        Me.btnEnviarEmail.Text = "Email"
        Me.btnEnviarEmail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEnviarEmail.UseVisualStyleBackColor = True
        '
        'numIRPF
        '
        Me.numIRPF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numIRPF.Location = New System.Drawing.Point(381, 107)
        Me.numIRPF.Name = "numIRPF"
        Me.numIRPF.Size = New System.Drawing.Size(86, 26)
        Me.numIRPF.TabIndex = 41
        Me.numIRPF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(155, 79)
        Me.txtEmail.MaxLength = 50
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(357, 24)
        Me.txtEmail.TabIndex = 5
        '
        'txtFax
        '
        Me.txtFax.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFax.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFax.Location = New System.Drawing.Point(652, 107)
        Me.txtFax.MaxLength = 15
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(169, 26)
        Me.txtFax.TabIndex = 142
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(315, 110)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 20)
        Me.Label2.TabIndex = 40
        Me.Label2.Text = "%IRPF"
        '
        'txtTelefono1
        '
        Me.txtTelefono1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTelefono1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelefono1.Location = New System.Drawing.Point(652, 47)
        Me.txtTelefono1.MaxLength = 15
        Me.txtTelefono1.Name = "txtTelefono1"
        Me.txtTelefono1.Size = New System.Drawing.Size(169, 26)
        Me.txtTelefono1.TabIndex = 61
        '
        'txtTelefono
        '
        Me.txtTelefono.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTelefono.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelefono.Location = New System.Drawing.Point(652, 79)
        Me.txtTelefono.MaxLength = 15
        Me.txtTelefono.Name = "txtTelefono"
        Me.txtTelefono.Size = New System.Drawing.Size(169, 26)
        Me.txtTelefono.TabIndex = 60
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(517, 190)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(132, 26)
        Me.Button1.TabIndex = 174
        Me.Button1.Text = "Fecha Alta"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnNIns
        '
        Me.btnNIns.ImageKey = "Erase02.ico"
        Me.btnNIns.ImageList = Me.ImageList1
        Me.btnNIns.Location = New System.Drawing.Point(470, 139)
        Me.btnNIns.Name = "btnNIns"
        Me.btnNIns.Size = New System.Drawing.Size(42, 28)
        Me.btnNIns.TabIndex = 173
        Me.Tip.SetToolTip(Me.btnNIns, "Quitar")
        Me.btnNIns.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(ComponentResourceManager.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Anouncement.ico")
        Me.ImageList1.Images.SetKeyName(1, "Eye.ico")
        Me.ImageList1.Images.SetKeyName(2, "Refresh.ico")
        Me.ImageList1.Images.SetKeyName(3, "Erase02.ico")
        Me.ImageList1.Images.SetKeyName(4, "Save.ico")
        Me.ImageList1.Images.SetKeyName(5, "Blank-Alt.ico")
        Me.ImageList1.Images.SetKeyName(6, "pdficon_large.gif")
        Me.ImageList1.Images.SetKeyName(7, "Plus.ico")
        '
        'FechaAlta
        '
        Me.FechaAlta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FechaAlta.Location = New System.Drawing.Point(652, 190)
        Me.FechaAlta.Mask = "00/00/0000"
        Me.FechaAlta.Name = "FechaAlta"
        Me.FechaAlta.Size = New System.Drawing.Size(117, 24)
        Me.FechaAlta.TabIndex = 172
        Me.FechaAlta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.FechaAlta.ValidatingType = GetType(Date)
        '
        'btnInspector
        '
        Me.btnInspector.Font = New System.Drawing.Font("MS Reference Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInspector.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInspector.ImageIndex = 1
        Me.btnInspector.ImageList = Me.ImageList2
        Me.btnInspector.Location = New System.Drawing.Point(5, 139)
        Me.btnInspector.Margin = New System.Windows.Forms.Padding(2)
        Me.btnInspector.Name = "btnInspector"
        Me.btnInspector.Size = New System.Drawing.Size(146, 29)
        Me.btnInspector.TabIndex = 170
        Me.btnInspector.Text = "Supervisor (a)"
        Me.btnInspector.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnInspector.UseVisualStyleBackColor = True
        '
        'cboInspector
        '
        Me.cboInspector.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboInspector.FormattingEnabled = True
        Me.cboInspector.Location = New System.Drawing.Point(155, 140)
        Me.cboInspector.Name = "cboInspector"
        Me.cboInspector.Size = New System.Drawing.Size(312, 26)
        Me.cboInspector.TabIndex = 169
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.CboTipoVia)
        Me.GroupBox4.Controls.Add(Me.txtDireccion)
        Me.GroupBox4.Controls.Add(Me.txtDireccion1)
        Me.GroupBox4.Controls.Add(Label32)
        Me.GroupBox4.Controls.Add(Me.txtCPostal)
        Me.GroupBox4.Controls.Add(Label24)
        Me.GroupBox4.Controls.Add(Me.txtPoblacion)
        Me.GroupBox4.Controls.Add(Me.btnCPostal)
        Me.GroupBox4.Controls.Add(Label3)
        Me.GroupBox4.Controls.Add(Me.txtProvincia)
        Me.GroupBox4.Location = New System.Drawing.Point(5, 170)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(506, 137)
        Me.GroupBox4.TabIndex = 167
        Me.GroupBox4.TabStop = False
        '
        'CboTipoVia
        '
        Me.CboTipoVia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboTipoVia.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboTipoVia.FormattingEnabled = True
        Me.CboTipoVia.Items.AddRange(New Object() {"Hombre", "Mujer", "N/A"})
        Me.CboTipoVia.Location = New System.Drawing.Point(9, 23)
        Me.CboTipoVia.Name = "CboTipoVia"
        Me.CboTipoVia.Size = New System.Drawing.Size(135, 23)
        Me.CboTipoVia.TabIndex = 157
        Me.Tip.SetToolTip(Me.CboTipoVia, "Tipo de Via")
        '
        'txtDireccion
        '
        Me.txtDireccion.Location = New System.Drawing.Point(150, 22)
        Me.txtDireccion.MaxLength = 50
        Me.txtDireccion.Name = "txtDireccion"
        Me.txtDireccion.Size = New System.Drawing.Size(350, 24)
        Me.txtDireccion.TabIndex = 1
        '
        'txtDireccion1
        '
        Me.txtDireccion1.Location = New System.Drawing.Point(150, 47)
        Me.txtDireccion1.MaxLength = 50
        Me.txtDireccion1.Name = "txtDireccion1"
        Me.txtDireccion1.Size = New System.Drawing.Size(350, 24)
        Me.txtDireccion1.TabIndex = 91
        '
        'txtCPostal
        '
        Me.txtCPostal.Location = New System.Drawing.Point(150, 72)
        Me.txtCPostal.MaxLength = 10
        Me.txtCPostal.Name = "txtCPostal"
        Me.txtCPostal.Size = New System.Drawing.Size(77, 24)
        Me.txtCPostal.TabIndex = 2
        '
        'txtPoblacion
        '
        Me.txtPoblacion.Location = New System.Drawing.Point(150, 98)
        Me.txtPoblacion.MaxLength = 50
        Me.txtPoblacion.Name = "txtPoblacion"
        Me.txtPoblacion.Size = New System.Drawing.Size(350, 24)
        Me.txtPoblacion.TabIndex = 4
        '
        'btnCPostal
        '
        Me.btnCPostal.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCPostal.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCPostal.ImageIndex = 1
        Me.btnCPostal.ImageList = Me.ImageList2
        Me.btnCPostal.Location = New System.Drawing.Point(7, 70)
        Me.btnCPostal.Margin = New System.Windows.Forms.Padding(2)
        Me.btnCPostal.Name = "btnCPostal"
        Me.btnCPostal.Size = New System.Drawing.Size(138, 28)
        Me.btnCPostal.TabIndex = 116
        Me.btnCPostal.Text = "C. Postal"
        Me.btnCPostal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCPostal.UseVisualStyleBackColor = True
        '
        'txtProvincia
        '
        Me.txtProvincia.Location = New System.Drawing.Point(314, 72)
        Me.txtProvincia.MaxLength = 30
        Me.txtProvincia.Name = "txtProvincia"
        Me.txtProvincia.Size = New System.Drawing.Size(186, 24)
        Me.txtProvincia.TabIndex = 3
        '
        'cboPerfil
        '
        Me.cboPerfil.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPerfil.FormattingEnabled = True
        Me.cboPerfil.Location = New System.Drawing.Point(155, 108)
        Me.cboPerfil.Name = "cboPerfil"
        Me.cboPerfil.Size = New System.Drawing.Size(154, 26)
        Me.cboPerfil.TabIndex = 164
        '
        'txtCodigo
        '
        Me.txtCodigo.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigo.Location = New System.Drawing.Point(155, 14)
        Me.txtCodigo.MaxLength = 6
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(154, 29)
        Me.txtCodigo.TabIndex = 162
        '
        'txtCIF
        '
        Me.txtCIF.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCIF.Location = New System.Drawing.Point(652, 19)
        Me.txtCIF.MaxLength = 15
        Me.txtCIF.Name = "txtCIF"
        Me.txtCIF.Size = New System.Drawing.Size(169, 24)
        Me.txtCIF.TabIndex = 90
        '
        'lblTipoID
        '
        Me.lblTipoID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTipoID.Location = New System.Drawing.Point(470, 17)
        Me.lblTipoID.Name = "lblTipoID"
        Me.lblTipoID.Size = New System.Drawing.Size(176, 26)
        Me.lblTipoID.TabIndex = 150
        Me.lblTipoID.Text = "CIF/NIF"
        Me.lblTipoID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboTratamiento
        '
        Me.cboTratamiento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTratamiento.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTratamiento.FormattingEnabled = True
        Me.cboTratamiento.Items.AddRange(New Object() {"", "D.", "Dña", "Sr.", "Sra.", "Empresa", "Autónomo", "Profesional", "-"})
        Me.cboTratamiento.Location = New System.Drawing.Point(4, 47)
        Me.cboTratamiento.MaxLength = 5
        Me.cboTratamiento.Name = "cboTratamiento"
        Me.cboTratamiento.Size = New System.Drawing.Size(147, 24)
        Me.cboTratamiento.TabIndex = 82
        '
        'txtNombre
        '
        Me.txtNombre.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNombre.Location = New System.Drawing.Point(155, 47)
        Me.txtNombre.MaxLength = 50
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(357, 26)
        Me.txtNombre.TabIndex = 54
        '
        'cboFP
        '
        Me.cboFP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFP.FormattingEnabled = True
        Me.cboFP.Location = New System.Drawing.Point(323, 46)
        Me.cboFP.Name = "cboFP"
        Me.cboFP.Size = New System.Drawing.Size(364, 24)
        Me.cboFP.TabIndex = 87
        '
        'btnFP
        '
        Me.btnFP.Image = CType(ComponentResourceManager.GetObject("btnFP.Image"), System.Drawing.Image)
        Me.btnFP.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFP.Location = New System.Drawing.Point(185, 44)
        Me.btnFP.Name = "btnFP"
        Me.btnFP.Size = New System.Drawing.Size(132, 27)
        Me.btnFP.TabIndex = 175
        Me.btnFP.Text = "F. de Pago"
        Me.btnFP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Tip.SetToolTip(Me.btnFP, "Abrir Tabla de Formas de Pago")
        Me.btnFP.UseVisualStyleBackColor = True
        '
        'txtNota
        '
        Me.txtNota.AcceptsReturn = True
        Me.txtNota.AcceptsTab = True
        Me.txtNota.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNota.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNota.Location = New System.Drawing.Point(3, 3)
        Me.txtNota.Multiline = True
        Me.txtNota.Name = "txtNota"
        Me.txtNota.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNota.Size = New System.Drawing.Size(605, 283)
        Me.txtNota.TabIndex = 63
        Me.Tip.SetToolTip(Me.txtNota, "Escriba Nota")
        Me.txtNota.WordWrap = False
        '
        'GridL
        '
        Me.GridL.AllowUserToAddRows = False
        Me.GridL.AllowUserToDeleteRows = False
        Me.GridL.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        Me.GridL.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.GridL.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridL.BackgroundColor = System.Drawing.SystemColors.Control
        Me.GridL.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridL.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        Me.GridL.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridL.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.GridL.ColumnHeadersHeight = 32
        Me.GridL.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GridL.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.Base, Me.IRPF, Me.Importe, Me.Fechap, Me.RefPago})
        Me.GridL.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GridL.Location = New System.Drawing.Point(3, 3)
        Me.GridL.Name = "GridL"
        Me.GridL.ReadOnly = True
        Me.GridL.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        Me.GridL.RowHeadersVisible = False
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridL.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.GridL.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridL.Size = New System.Drawing.Size(989, 285)
        Me.GridL.TabIndex = 63
        Me.Tip.SetToolTip(Me.GridL, "Ver Liquidación")
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Visible = False
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "Fecha"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn8.HeaderText = "Fecha"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 120
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "Sr"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn9.HeaderText = "Sr"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 60
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "Numero"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.Format = "N0"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn10.HeaderText = "Número"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        '
        'Base
        '
        Me.Base.DataPropertyName = "IRPFB"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.Base.DefaultCellStyle = DataGridViewCellStyle7
        Me.Base.HeaderText = "Base"
        Me.Base.Name = "Base"
        Me.Base.ReadOnly = True
        Me.Base.Width = 120
        '
        'IRPF
        '
        Me.IRPF.DataPropertyName = "IRPFI"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.IRPF.DefaultCellStyle = DataGridViewCellStyle8
        Me.IRPF.HeaderText = "IRPF"
        Me.IRPF.Name = "IRPF"
        Me.IRPF.ReadOnly = True
        Me.IRPF.Width = 120
        '
        'Importe
        '
        Me.Importe.DataPropertyName = "Total"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.Importe.DefaultCellStyle = DataGridViewCellStyle9
        Me.Importe.HeaderText = "Importe"
        Me.Importe.Name = "Importe"
        Me.Importe.ReadOnly = True
        Me.Importe.Width = 120
        '
        'Fechap
        '
        Me.Fechap.DataPropertyName = "FechaPago"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.Format = "d"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.Fechap.DefaultCellStyle = DataGridViewCellStyle10
        Me.Fechap.HeaderText = "Fecha pago"
        Me.Fechap.Name = "Fechap"
        Me.Fechap.ReadOnly = True
        Me.Fechap.Width = 120
        '
        'RefPago
        '
        Me.RefPago.DataPropertyName = "RefPago"
        Me.RefPago.HeaderText = "Ref. Pago"
        Me.RefPago.Name = "RefPago"
        Me.RefPago.ReadOnly = True
        Me.RefPago.Width = 200
        '
        'btnVerCta
        '
        Me.btnVerCta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVerCta.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVerCta.ImageKey = "Eye.ico"
        Me.btnVerCta.ImageList = Me.ImageList1
        Me.btnVerCta.Location = New System.Drawing.Point(949, 4)
        Me.btnVerCta.Name = "btnVerCta"
        Me.btnVerCta.Size = New System.Drawing.Size(44, 31)
        Me.btnVerCta.TabIndex = 210
        Me.Tip.SetToolTip(Me.btnVerCta, "Ver Operación")
        Me.btnVerCta.UseVisualStyleBackColor = True
        '
        'btnActualizarC
        '
        Me.btnActualizarC.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnActualizarC.ImageIndex = 2
        Me.btnActualizarC.ImageList = Me.ImageList1
        Me.btnActualizarC.Location = New System.Drawing.Point(535, 3)
        Me.btnActualizarC.Margin = New System.Windows.Forms.Padding(2)
        Me.btnActualizarC.Name = "btnActualizarC"
        Me.btnActualizarC.Size = New System.Drawing.Size(43, 54)
        Me.btnActualizarC.TabIndex = 249
        Me.btnActualizarC.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.Tip.SetToolTip(Me.btnActualizarC, "Actualizar vista")
        Me.btnActualizarC.UseVisualStyleBackColor = True
        '
        'btnCampana
        '
        Me.btnCampana.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCampana.ImageIndex = 0
        Me.btnCampana.ImageList = Me.ImageList1
        Me.btnCampana.Location = New System.Drawing.Point(53, 8)
        Me.btnCampana.Name = "btnCampana"
        Me.btnCampana.Size = New System.Drawing.Size(131, 49)
        Me.btnCampana.TabIndex = 286
        Me.btnCampana.Text = "Campaña"
        Me.btnCampana.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Tip.SetToolTip(Me.btnCampana, "Abrir Tabla de Formas de Pago")
        Me.btnCampana.UseVisualStyleBackColor = True
        '
        'btnEntidad
        '
        Me.btnEntidad.Image = CType(ComponentResourceManager.GetObject("btnEntidad.Image"), System.Drawing.Image)
        Me.btnEntidad.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEntidad.Location = New System.Drawing.Point(22, 94)
        Me.btnEntidad.Name = "btnEntidad"
        Me.btnEntidad.Size = New System.Drawing.Size(132, 27)
        Me.btnEntidad.TabIndex = 176
        Me.btnEntidad.Text = "BIC (SWIFT)"
        Me.btnEntidad.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Tip.SetToolTip(Me.btnEntidad, "Abrir Tabla de Formas de Pago")
        Me.btnEntidad.UseVisualStyleBackColor = True
        '
        'lblUltL
        '
        Me.lblUltL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUltL.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUltL.Image = Global.NorviNor.CRM.My.Resources.Resources.text_list_numbers1
        Me.lblUltL.Location = New System.Drawing.Point(7, 54)
        Me.lblUltL.Name = "lblUltL"
        Me.lblUltL.Size = New System.Drawing.Size(35, 25)
        Me.lblUltL.TabIndex = 67
        Me.lblUltL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Tip.SetToolTip(Me.lblUltL, "Última Lista de trabajo / Lista de trabajo  entrantes")
        '
        'lblUltC
        '
        Me.lblUltC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUltC.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUltC.Image = Global.NorviNor.CRM.My.Resources.Resources.events1
        Me.lblUltC.Location = New System.Drawing.Point(7, 26)
        Me.lblUltC.Name = "lblUltC"
        Me.lblUltC.Size = New System.Drawing.Size(36, 25)
        Me.lblUltC.TabIndex = 66
        Me.lblUltC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Tip.SetToolTip(Me.lblUltC, "Última Campaña / Campaña Entrantes ")
        '
        'lblUltNombre
        '
        Me.lblUltNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUltNombre.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUltNombre.Image = Global.NorviNor.CRM.My.Resources.Resources.group1
        Me.lblUltNombre.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblUltNombre.Location = New System.Drawing.Point(7, 25)
        Me.lblUltNombre.Name = "lblUltNombre"
        Me.lblUltNombre.Size = New System.Drawing.Size(366, 22)
        Me.lblUltNombre.TabIndex = 66
        Me.lblUltNombre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Tip.SetToolTip(Me.lblUltNombre, "Última Campaña")
        '
        'lblUltTel
        '
        Me.lblUltTel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUltTel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUltTel.Image = Global.NorviNor.CRM.My.Resources.Resources.headphone_mic1
        Me.lblUltTel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblUltTel.Location = New System.Drawing.Point(7, 51)
        Me.lblUltTel.Name = "lblUltTel"
        Me.lblUltTel.Size = New System.Drawing.Size(366, 23)
        Me.lblUltTel.TabIndex = 67
        Me.lblUltTel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Tip.SetToolTip(Me.lblUltTel, "Última Lista de trabajo")
        '
        'lblFecEstado
        '
        Me.lblFecEstado.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFecEstado.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFecEstado.Image = CType(ComponentResourceManager.GetObject("lblFecEstado.Image"), System.Drawing.Image)
        Me.lblFecEstado.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFecEstado.Location = New System.Drawing.Point(7, 25)
        Me.lblFecEstado.Name = "lblFecEstado"
        Me.lblFecEstado.Size = New System.Drawing.Size(366, 43)
        Me.lblFecEstado.TabIndex = 66
        Me.lblFecEstado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Tip.SetToolTip(Me.lblFecEstado, "Última Campaña")
        '
        'Label6
        '
        Me.Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Image = Global.NorviNor.CRM.My.Resources.Resources.small_business1
        Me.Label6.Location = New System.Drawing.Point(6, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 25)
        Me.Label6.TabIndex = 71
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Tip.SetToolTip(Me.Label6, "Última acción / Acción entrantes")
        '
        'lblAyuda
        '
        Me.lblAyuda.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Ayuda})
        Me.lblAyuda.Location = New System.Drawing.Point(0, 708)
        Me.lblAyuda.Name = "lblAyuda"
        Me.lblAyuda.Size = New System.Drawing.Size(1008, 22)
        Me.lblAyuda.TabIndex = 63
        '
        'Ayuda
        '
        Me.Ayuda.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.Ayuda.Name = "Ayuda"
        Me.Ayuda.Size = New System.Drawing.Size(993, 17)
        Me.Ayuda.Spring = True
        '
        'Ventas
        '
        Me.Ventas.BackColor = System.Drawing.Color.White
        Me.Ventas.Controls.Add(Me.btnImprimirVentas)
        Me.Ventas.Controls.Add(Me.numPLqEI)
        Me.Ventas.Controls.Add(Me.numPLqEn)
        Me.Ventas.Controls.Add(Me.numPLiqI)
        Me.Ventas.Controls.Add(Me.numPLqN)
        Me.Ventas.Controls.Add(Me.Label20)
        Me.Ventas.Controls.Add(Me.Label21)
        Me.Ventas.Controls.Add(Me.lblCarteraPnP)
        Me.Ventas.Controls.Add(Me.Label22)
        Me.Ventas.Controls.Add(Me.lblCarteraPIP)
        Me.Ventas.Controls.Add(Me.GridV)
        Me.Ventas.Controls.Add(Me.btnPolizaPDF)
        Me.Ventas.Location = New System.Drawing.Point(4, 28)
        Me.Ventas.Name = "Ventas"
        Me.Ventas.Padding = New System.Windows.Forms.Padding(3)
        Me.Ventas.Size = New System.Drawing.Size(995, 289)
        Me.Ventas.TabIndex = 1
        Me.Ventas.Text = "Ventas"
        '
        'btnImprimirVentas
        '
        Me.btnImprimirVentas.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnImprimirVentas.Location = New System.Drawing.Point(3, 260)
        Me.btnImprimirVentas.Name = "btnImprimirVentas"
        Me.btnImprimirVentas.Size = New System.Drawing.Size(105, 32)
        Me.btnImprimirVentas.TabIndex = 67
        Me.btnImprimirVentas.Text = "Imprimir"
        Me.btnImprimirVentas.UseVisualStyleBackColor = True
        '
        'numPLqEI
        '
        Me.numPLqEI.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.numPLqEI.BackColor = System.Drawing.Color.Coral
        Me.numPLqEI.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numPLqEI.Location = New System.Drawing.Point(635, 262)
        Me.numPLqEI.Name = "numPLqEI"
        Me.numPLqEI.Size = New System.Drawing.Size(92, 26)
        Me.numPLqEI.TabIndex = 31
        Me.numPLqEI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numPLqEn
        '
        Me.numPLqEn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.numPLqEn.BackColor = System.Drawing.Color.Coral
        Me.numPLqEn.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numPLqEn.Location = New System.Drawing.Point(506, 262)
        Me.numPLqEn.Name = "numPLqEn"
        Me.numPLqEn.Size = New System.Drawing.Size(49, 26)
        Me.numPLqEn.TabIndex = 30
        Me.numPLqEn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'numPLiqI
        '
        Me.numPLiqI.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.numPLiqI.BackColor = System.Drawing.Color.Lime
        Me.numPLiqI.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numPLiqI.Location = New System.Drawing.Point(898, 262)
        Me.numPLiqI.Name = "numPLiqI"
        Me.numPLiqI.Size = New System.Drawing.Size(92, 26)
        Me.numPLiqI.TabIndex = 29
        Me.numPLiqI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numPLqN
        '
        Me.numPLqN.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.numPLqN.BackColor = System.Drawing.Color.Lime
        Me.numPLqN.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numPLqN.Location = New System.Drawing.Point(761, 263)
        Me.numPLqN.Name = "numPLqN"
        Me.numPLqN.Size = New System.Drawing.Size(49, 26)
        Me.numPLqN.TabIndex = 28
        Me.numPLqN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(561, 267)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(75, 16)
        Me.Label20.TabIndex = 27
        Me.Label20.Text = "Liquidadas"
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(816, 268)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(76, 16)
        Me.Label21.TabIndex = 26
        Me.Label21.Text = "Pendientes"
        '
        'lblCarteraPnP
        '
        Me.lblCarteraPnP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCarteraPnP.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblCarteraPnP.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCarteraPnP.Location = New System.Drawing.Point(295, 262)
        Me.lblCarteraPnP.Name = "lblCarteraPnP"
        Me.lblCarteraPnP.Size = New System.Drawing.Size(49, 26)
        Me.lblCarteraPnP.TabIndex = 25
        Me.lblCarteraPnP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label22
        '
        Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(350, 267)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(54, 16)
        Me.Label22.TabIndex = 24
        Me.Label22.Text = "Totales"
        '
        'lblCarteraPIP
        '
        Me.lblCarteraPIP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCarteraPIP.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblCarteraPIP.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCarteraPIP.Location = New System.Drawing.Point(410, 262)
        Me.lblCarteraPIP.Name = "lblCarteraPIP"
        Me.lblCarteraPIP.Size = New System.Drawing.Size(92, 26)
        Me.lblCarteraPIP.TabIndex = 21
        Me.lblCarteraPIP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GridV
        '
        Me.GridV.AllowUserToAddRows = False
        Me.GridV.AllowUserToDeleteRows = False
        Me.GridV.AllowUserToResizeRows = False
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridV.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.GridV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridV.BackgroundColor = System.Drawing.SystemColors.Control
        Me.GridV.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridV.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SunkenVertical
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.GridV.ColumnHeadersHeight = 30
        Me.GridV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GridV.Location = New System.Drawing.Point(3, 3)
        Me.GridV.Name = "GridV"
        Me.GridV.ReadOnly = True
        Me.GridV.RowHeadersVisible = False
        Me.GridV.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.GridV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridV.Size = New System.Drawing.Size(989, 253)
        Me.GridV.TabIndex = 0
        '
        'btnPolizaPDF
        '
        Me.btnPolizaPDF.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPolizaPDF.BackColor = System.Drawing.SystemColors.Control
        Me.btnPolizaPDF.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPolizaPDF.Image = CType(ComponentResourceManager.GetObject("btnPolizaPDF.Image"), System.Drawing.Image)
        Me.btnPolizaPDF.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPolizaPDF.Location = New System.Drawing.Point(167, 260)
        Me.btnPolizaPDF.Name = "btnPolizaPDF"
        Me.btnPolizaPDF.Size = New System.Drawing.Size(96, 32)
        Me.btnPolizaPDF.TabIndex = 66
        Me.btnPolizaPDF.Text = "Ver PDF"
        Me.btnPolizaPDF.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPolizaPDF.UseVisualStyleBackColor = True
        Me.btnPolizaPDF.Visible = False
        '
        'Notas
        '
        Me.Notas.Controls.Add(Me.grpEstado)
        Me.Notas.Controls.Add(Me.GroupBox6)
        Me.Notas.Controls.Add(Me.GroupBox5)
        Me.Notas.Controls.Add(Me.txtNota)
        Me.Notas.Location = New System.Drawing.Point(4, 28)
        Me.Notas.Name = "Notas"
        Me.Notas.Size = New System.Drawing.Size(995, 289)
        Me.Notas.TabIndex = 7
        Me.Notas.Text = "Notas"
        Me.Notas.UseVisualStyleBackColor = True
        '
        'grpEstado
        '
        Me.grpEstado.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpEstado.Controls.Add(Me.lblFecEstado)
        Me.grpEstado.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpEstado.Location = New System.Drawing.Point(614, 202)
        Me.grpEstado.Name = "grpEstado"
        Me.grpEstado.Size = New System.Drawing.Size(378, 80)
        Me.grpEstado.TabIndex = 72
        Me.grpEstado.TabStop = False
        Me.grpEstado.Text = "Estado"
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.lblUltNombre)
        Me.GroupBox6.Controls.Add(Me.lblUltTel)
        Me.GroupBox6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(614, 122)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(378, 80)
        Me.GroupBox6.TabIndex = 71
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Último Contacto"
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Controls.Add(Me.cboAccionA)
        Me.GroupBox5.Controls.Add(Me.cboListaA)
        Me.GroupBox5.Controls.Add(Me.cboCampanaA)
        Me.GroupBox5.Controls.Add(Me.lblUltC)
        Me.GroupBox5.Controls.Add(Me.lblUltL)
        Me.GroupBox5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(614, 3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(378, 113)
        Me.GroupBox5.TabIndex = 70
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Campaña | Lista | Acción"
        '
        'cboAccionA
        '
        Me.cboAccionA.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAccionA.FormattingEnabled = True
        Me.cboAccionA.Location = New System.Drawing.Point(49, 80)
        Me.cboAccionA.Name = "cboAccionA"
        Me.cboAccionA.Size = New System.Drawing.Size(320, 25)
        Me.cboAccionA.TabIndex = 70
        '
        'cboListaA
        '
        Me.cboListaA.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboListaA.FormattingEnabled = True
        Me.cboListaA.Location = New System.Drawing.Point(49, 53)
        Me.cboListaA.Name = "cboListaA"
        Me.cboListaA.Size = New System.Drawing.Size(320, 25)
        Me.cboListaA.TabIndex = 69
        '
        'cboCampanaA
        '
        Me.cboCampanaA.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCampanaA.FormattingEnabled = True
        Me.cboCampanaA.Location = New System.Drawing.Point(49, 26)
        Me.cboCampanaA.Name = "cboCampanaA"
        Me.cboCampanaA.Size = New System.Drawing.Size(320, 25)
        Me.cboCampanaA.TabIndex = 68
        '
        'Pestanas
        '
        Me.Pestanas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pestanas.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.Pestanas.Controls.Add(Me.Notas)
        Me.Pestanas.Controls.Add(Me.Articulos)
        Me.Pestanas.Controls.Add(Me.Ventas)
        Me.Pestanas.Controls.Add(Me.Liquidaciones)
        Me.Pestanas.Controls.Add(Me.Cuenta)
        Me.Pestanas.Controls.Add(Me.Productividad)
        Me.Pestanas.Controls.Add(Me.Agenda)
        Me.Pestanas.Controls.Add(Me.FP)
        Me.Pestanas.Controls.Add(Me.GD)
        Me.Pestanas.Location = New System.Drawing.Point(5, 384)
        Me.Pestanas.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.Pestanas.Name = "Pestanas"
        Me.Pestanas.SelectedIndex = 0
        Me.Pestanas.Size = New System.Drawing.Size(1003, 321)
        Me.Pestanas.TabIndex = 62
        '
        'Articulos
        '
        Me.Articulos.BackColor = System.Drawing.Color.White
        Me.Articulos.Controls.Add(Me.chkCerradas)
        Me.Articulos.Controls.Add(Me.btnCampana)
        Me.Articulos.Controls.Add(Me.cboCampana)
        Me.Articulos.Controls.Add(Me.GridO)
        Me.Articulos.Controls.Add(Me.Label33)
        Me.Articulos.Controls.Add(Me.Label9)
        Me.Articulos.Controls.Add(Me.Label3)
        Me.Articulos.Controls.Add(Me.Label5)
        Me.Articulos.Controls.Add(Me.btnActualizarC)
        Me.Articulos.Location = New System.Drawing.Point(4, 28)
        Me.Articulos.Name = "Articulos"
        Me.Articulos.Padding = New System.Windows.Forms.Padding(3)
        Me.Articulos.Size = New System.Drawing.Size(995, 289)
        Me.Articulos.TabIndex = 8
        Me.Articulos.Text = "Tabla de Comisiones"
        '
        'chkCerradas
        '
        Me.chkCerradas.AutoSize = True
        Me.chkCerradas.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCerradas.Location = New System.Drawing.Point(409, 7)
        Me.chkCerradas.Name = "chkCerradas"
        Me.chkCerradas.Size = New System.Drawing.Size(120, 20)
        Me.chkCerradas.TabIndex = 287
        Me.chkCerradas.Text = "Incluir Cerradas"
        Me.chkCerradas.UseVisualStyleBackColor = True
        '
        'cboCampana
        '
        Me.cboCampana.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCampana.FormattingEnabled = True
        Me.cboCampana.Location = New System.Drawing.Point(190, 32)
        Me.cboCampana.Name = "cboCampana"
        Me.cboCampana.Size = New System.Drawing.Size(340, 24)
        Me.cboCampana.TabIndex = 285
        '
        'GridO
        '
        Me.GridO.AllowUserToAddRows = False
        Me.GridO.AllowUserToDeleteRows = False
        Me.GridO.AllowUserToResizeRows = False
        Me.GridO.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridO.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.GridO.BackgroundColor = System.Drawing.Color.White
        Me.GridO.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridO.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridO.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.GridO.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridO.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewCheckBoxColumn1, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12})
        Me.GridO.GridColor = System.Drawing.Color.DarkGray
        Me.GridO.Location = New System.Drawing.Point(3, 60)
        Me.GridO.Name = "GridO"
        Me.GridO.ReadOnly = True
        Me.GridO.RowHeadersWidth = 75
        Me.GridO.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridO.Size = New System.Drawing.Size(986, 226)
        Me.GridO.TabIndex = 282
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Articulo"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 112
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Descripcion"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Descripción"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 390
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "COpeV"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.Format = "N2"
        DataGridViewCellStyle14.NullValue = Nothing
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridViewTextBoxColumn4.HeaderText = "Venta"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 62
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "COpeL"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.Format = "N2"
        DataGridViewCellStyle15.NullValue = Nothing
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridViewTextBoxColumn5.HeaderText = "Lead"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 62
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "CSupV"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.Format = "N2"
        DataGridViewCellStyle16.NullValue = Nothing
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridViewTextBoxColumn6.HeaderText = "Venta"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 62
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "CSupL"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.Format = "N2"
        DataGridViewCellStyle17.NullValue = Nothing
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridViewTextBoxColumn7.HeaderText = "Lead"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 62
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.DataPropertyName = "Porcien"
        Me.DataGridViewCheckBoxColumn1.HeaderText = "%"
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.ReadOnly = True
        Me.DataGridViewCheckBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewCheckBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewCheckBoxColumn1.Width = 40
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Precio"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "N2"
        DataGridViewCellStyle18.NullValue = Nothing
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn3.HeaderText = "Precio"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 90
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "Importe"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "N2"
        DataGridViewCellStyle19.NullValue = Nothing
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewTextBoxColumn11.HeaderText = "Importe"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Visible = False
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "Num"
        Me.DataGridViewTextBoxColumn12.HeaderText = "Num"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Visible = False
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Black
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Location = New System.Drawing.Point(829, 31)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(39, 25)
        Me.Label33.TabIndex = 284
        Me.Label33.Text = "%"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Black
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(706, 31)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(121, 25)
        Me.Label9.TabIndex = 283
        Me.Label9.Text = "Supervisor(a)"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Black
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(580, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(124, 25)
        Me.Label3.TabIndex = 282
        Me.Label3.Text = "Operador(a)"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Black
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(580, 4)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(288, 25)
        Me.Label5.TabIndex = 281
        Me.Label5.Text = "Comisiones"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Liquidaciones
        '
        Me.Liquidaciones.BackColor = System.Drawing.SystemColors.Control
        Me.Liquidaciones.Controls.Add(Me.btnVerLiq)
        Me.Liquidaciones.Controls.Add(Me.GridL)
        Me.Liquidaciones.Location = New System.Drawing.Point(4, 28)
        Me.Liquidaciones.Name = "Liquidaciones"
        Me.Liquidaciones.Padding = New System.Windows.Forms.Padding(3)
        Me.Liquidaciones.Size = New System.Drawing.Size(995, 289)
        Me.Liquidaciones.TabIndex = 10
        Me.Liquidaciones.Text = "Liquidaciones"
        '
        'btnVerLiq
        '
        Me.btnVerLiq.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVerLiq.ImageIndex = 1
        Me.btnVerLiq.ImageList = Me.ImageList1
        Me.btnVerLiq.Location = New System.Drawing.Point(952, 3)
        Me.btnVerLiq.Name = "btnVerLiq"
        Me.btnVerLiq.Size = New System.Drawing.Size(41, 31)
        Me.btnVerLiq.TabIndex = 64
        Me.btnVerLiq.UseVisualStyleBackColor = True
        '
        'Cuenta
        '
        Me.Cuenta.BackColor = System.Drawing.SystemColors.Control
        Me.Cuenta.Controls.Add(Me.btnVerCta)
        Me.Cuenta.Controls.Add(Me.GridCta)
        Me.Cuenta.Location = New System.Drawing.Point(4, 28)
        Me.Cuenta.Name = "Cuenta"
        Me.Cuenta.Padding = New System.Windows.Forms.Padding(3)
        Me.Cuenta.Size = New System.Drawing.Size(995, 289)
        Me.Cuenta.TabIndex = 9
        Me.Cuenta.Text = "Cuenta"
        '
        'GridCta
        '
        Me.GridCta.AllowUserToAddRows = False
        Me.GridCta.AllowUserToDeleteRows = False
        Me.GridCta.AllowUserToResizeRows = False
        Me.GridCta.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridCta.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.GridCta.BackgroundColor = System.Drawing.SystemColors.Control
        Me.GridCta.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridCta.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        Me.GridCta.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridCta.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.GridCta.ColumnHeadersHeight = 34
        Me.GridCta.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GridCta.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Fecha, Me.Sr, Me.Numero, Me.Operacion, Me.IDDocumento, Me.Descripcion, Me.Documento, Me.Debe, Me.Haber, Me.Saldo})
        Me.GridCta.GridColor = System.Drawing.SystemColors.Control
        Me.GridCta.Location = New System.Drawing.Point(3, 3)
        Me.GridCta.Name = "GridCta"
        Me.GridCta.RowHeadersVisible = False
        Me.GridCta.RowTemplate.Height = 24 ' Mono sizes the rows by the grid's font, and a sunken cell draws no line of the bold Saldo in less
        Me.GridCta.Size = New System.Drawing.Size(989, 285)
        Me.GridCta.TabIndex = 209
        '
        'Fecha
        '
        Me.Fecha.DataPropertyName = "Fecha"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.Format = "d"
        DataGridViewCellStyle21.NullValue = Nothing
        Me.Fecha.DefaultCellStyle = DataGridViewCellStyle21
        Me.Fecha.HeaderText = "Fecha"
        Me.Fecha.Name = "Fecha"
        Me.Fecha.Width = 80
        '
        'Sr
        '
        Me.Sr.DataPropertyName = "Sr"
        Me.Sr.HeaderText = "Sr"
        Me.Sr.Name = "Sr"
        Me.Sr.Width = 50
        '
        'Numero
        '
        Me.Numero.DataPropertyName = "Numero"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.Format = "N0"
        DataGridViewCellStyle22.NullValue = Nothing
        Me.Numero.DefaultCellStyle = DataGridViewCellStyle22
        Me.Numero.HeaderText = "Numero"
        Me.Numero.Name = "Numero"
        '
        'Operacion
        '
        Me.Operacion.DataPropertyName = "Operacion"
        Me.Operacion.HeaderText = "Op"
        Me.Operacion.Name = "Operacion"
        Me.Operacion.Width = 30
        '
        'IDDocumento
        '
        Me.IDDocumento.DataPropertyName = "IDDocumento"
        Me.IDDocumento.HeaderText = "IDDocumento"
        Me.IDDocumento.Name = "IDDocumento"
        Me.IDDocumento.Visible = False
        '
        'Descripcion
        '
        Me.Descripcion.DataPropertyName = "Descripcion"
        Me.Descripcion.HeaderText = "Descripción"
        Me.Descripcion.Name = "Descripcion"
        Me.Descripcion.Width = 250
        '
        'Documento
        '
        Me.Documento.DataPropertyName = "Documento"
        Me.Documento.HeaderText = "Documento"
        Me.Documento.Name = "Documento"
        Me.Documento.Width = 150
        '
        'Debe
        '
        Me.Debe.DataPropertyName = "D"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.Format = "N2"
        DataGridViewCellStyle23.NullValue = Nothing
        Me.Debe.DefaultCellStyle = DataGridViewCellStyle23
        Me.Debe.HeaderText = "Debe"
        Me.Debe.Name = "Debe"
        '
        'Haber
        '
        Me.Haber.DataPropertyName = "H"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle24.Format = "N2"
        DataGridViewCellStyle24.NullValue = Nothing
        Me.Haber.DefaultCellStyle = DataGridViewCellStyle24
        Me.Haber.HeaderText = "Haber"
        Me.Haber.Name = "Haber"
        '
        'Saldo
        '
        Me.Saldo.DataPropertyName = "S"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle25.Format = "N2"
        DataGridViewCellStyle25.NullValue = Nothing
        Me.Saldo.DefaultCellStyle = DataGridViewCellStyle25
        Me.Saldo.HeaderText = "Saldo"
        Me.Saldo.Name = "Saldo"
        '
        'Productividad
        '
        Me.Productividad.Controls.Add(Me.GridP)
        Me.Productividad.Location = New System.Drawing.Point(4, 28)
        Me.Productividad.Name = "Productividad"
        Me.Productividad.Padding = New System.Windows.Forms.Padding(3)
        Me.Productividad.Size = New System.Drawing.Size(995, 289)
        Me.Productividad.TabIndex = 11
        Me.Productividad.Text = "Productividad"
        Me.Productividad.UseVisualStyleBackColor = True
        '
        'GridP
        '
        Me.GridP.AllowUserToAddRows = False
        Me.GridP.AllowUserToDeleteRows = False
        Me.GridP.AllowUserToResizeColumns = False
        Me.GridP.AllowUserToResizeRows = False
        Me.GridP.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle26.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridP.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle26
        Me.GridP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle27.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridP.DefaultCellStyle = DataGridViewCellStyle27
        Me.GridP.Location = New System.Drawing.Point(3, 3)
        Me.GridP.Name = "GridP"
        Me.GridP.Size = New System.Drawing.Size(989, 285)
        Me.GridP.TabIndex = 0
        '
        'Agenda
        '
        Me.Agenda.BackColor = System.Drawing.Color.White
        Me.Agenda.Controls.Add(Me.chkAgendaE)
        Me.Agenda.Controls.Add(Me.opCal)
        Me.Agenda.Controls.Add(Me.GroupBox3)
        Me.Agenda.Controls.Add(Me.GroupBox11)
        Me.Agenda.Controls.Add(Me.GroupBox2)
        Me.Agenda.Controls.Add(Me.btnTalk)
        Me.Agenda.Location = New System.Drawing.Point(4, 28)
        Me.Agenda.Name = "Agenda"
        Me.Agenda.Padding = New System.Windows.Forms.Padding(3)
        Me.Agenda.Size = New System.Drawing.Size(995, 289)
        Me.Agenda.TabIndex = 12
        Me.Agenda.Text = "Email  y Agenda Externa"
        '
        'chkAgendaE
        '
        Me.chkAgendaE.AutoSize = True
        Me.chkAgendaE.Location = New System.Drawing.Point(803, 11)
        Me.chkAgendaE.Name = "chkAgendaE"
        Me.chkAgendaE.Size = New System.Drawing.Size(184, 20)
        Me.chkAgendaE.TabIndex = 2
        Me.chkAgendaE.Text = "Actualizar Agenda Externa"
        Me.chkAgendaE.UseVisualStyleBackColor = True
        Me.chkAgendaE.Visible = False
        '
        'opCal
        '
        Me.opCal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.opCal.AutoSize = True
        Me.opCal.Location = New System.Drawing.Point(405, 4)
        Me.opCal.Name = "opCal"
        Me.opCal.Size = New System.Drawing.Size(103, 20)
        Me.opCal.TabIndex = 299
        Me.opCal.Text = "Colaborador"
        Me.opCal.UseVisualStyleBackColor = True
        Me.opCal.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.EmailUsu)
        Me.GroupBox3.Controls.Add(Me.btnGmail)
        Me.GroupBox3.Controls.Add(Me.Label41)
        Me.GroupBox3.Controls.Add(Me.Label38)
        Me.GroupBox3.Controls.Add(Me.EmailDireccion)
        Me.GroupBox3.Controls.Add(Me.EmailPwd)
        Me.GroupBox3.Controls.Add(Me.EmailSSL)
        Me.GroupBox3.Controls.Add(Me.EmailPuerto)
        Me.GroupBox3.Controls.Add(Me.Label37)
        Me.GroupBox3.Controls.Add(Me.EmailServidor)
        Me.GroupBox3.Controls.Add(Me.Label40)
        Me.GroupBox3.Location = New System.Drawing.Point(34, 150)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(940, 121)
        Me.GroupBox3.TabIndex = 301
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Configuración de  la cuenta para emails salientes"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(9, 55)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(89, 16)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "Cuenta email "
        '
        'EmailUsu
        '
        Me.EmailUsu.Location = New System.Drawing.Point(155, 27)
        Me.EmailUsu.Name = "EmailUsu"
        Me.EmailUsu.Size = New System.Drawing.Size(428, 22)
        Me.EmailUsu.TabIndex = 16
        '
        'btnGmail
        '
        Me.btnGmail.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGmail.Image = Global.NorviNor.CRM.My.Resources.Resources.Gmail
        Me.btnGmail.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGmail.Location = New System.Drawing.Point(595, 0)
        Me.btnGmail.Name = "btnGmail"
        Me.btnGmail.Size = New System.Drawing.Size(345, 48)
        Me.btnGmail.TabIndex = 14
        Me.btnGmail.Text = "Valores de ejemplo para Google Calendar"
        Me.btnGmail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGmail.UseVisualStyleBackColor = True
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(654, 55)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(77, 16)
        Me.Label41.TabIndex = 8
        Me.Label41.Text = "Contraseña"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(9, 27)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(121, 16)
        Me.Label38.TabIndex = 3
        Me.Label38.Text = "Nombre Remitente"
        '
        'EmailDireccion
        '
        Me.EmailDireccion.Location = New System.Drawing.Point(155, 55)
        Me.EmailDireccion.Name = "EmailDireccion"
        Me.EmailDireccion.Size = New System.Drawing.Size(428, 22)
        Me.EmailDireccion.TabIndex = 6
        '
        'EmailPwd
        '
        Me.EmailPwd.Location = New System.Drawing.Point(737, 55)
        Me.EmailPwd.MaxLength = 100
        Me.EmailPwd.Name = "EmailPwd"
        Me.EmailPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.EmailPwd.Size = New System.Drawing.Size(197, 22)
        Me.EmailPwd.TabIndex = 9
        '
        'EmailSSL
        '
        Me.EmailSSL.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EmailSSL.Location = New System.Drawing.Point(868, 81)
        Me.EmailSSL.Name = "EmailSSL"
        Me.EmailSSL.Size = New System.Drawing.Size(66, 20)
        Me.EmailSSL.TabIndex = 13
        Me.EmailSSL.Text = "SSL"
        Me.EmailSSL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EmailSSL.UseVisualStyleBackColor = True
        '
        'EmailPuerto
        '
        Me.EmailPuerto.Location = New System.Drawing.Point(737, 81)
        Me.EmailPuerto.Name = "EmailPuerto"
        Me.EmailPuerto.Size = New System.Drawing.Size(80, 22)
        Me.EmailPuerto.TabIndex = 11
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(654, 85)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(47, 16)
        Me.Label37.TabIndex = 2
        Me.Label37.Text = "Puerto"
        '
        'EmailServidor
        '
        Me.EmailServidor.Location = New System.Drawing.Point(155, 81)
        Me.EmailServidor.Name = "EmailServidor"
        Me.EmailServidor.Size = New System.Drawing.Size(428, 22)
        Me.EmailServidor.TabIndex = 10
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(10, 85)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(103, 16)
        Me.Label40.TabIndex = 5
        Me.Label40.Text = "Servidor Correo"
        '
        'GroupBox11
        '
        Me.GroupBox11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox11.Controls.Add(Me.Label42)
        Me.GroupBox11.Controls.Add(Me.EmailCta)
        Me.GroupBox11.Location = New System.Drawing.Point(34, 91)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(940, 53)
        Me.GroupBox11.TabIndex = 1
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Nombre calendario Outlook"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(42, 155)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(0, 16)
        Me.Label42.TabIndex = 12
        '
        'EmailCta
        '
        Me.EmailCta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EmailCta.Location = New System.Drawing.Point(6, 21)
        Me.EmailCta.MaxLength = 100
        Me.EmailCta.Name = "EmailCta"
        Me.EmailCta.Size = New System.Drawing.Size(928, 22)
        Me.EmailCta.TabIndex = 7
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.EmailCalendario)
        Me.GroupBox2.Location = New System.Drawing.Point(34, 30)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(940, 55)
        Me.GroupBox2.TabIndex = 300
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "ID Google Calendar (API V.3)"
        '
        'EmailCalendario
        '
        Me.EmailCalendario.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EmailCalendario.Location = New System.Drawing.Point(6, 21)
        Me.EmailCalendario.MaxLength = 65
        Me.EmailCalendario.Name = "EmailCalendario"
        Me.EmailCalendario.Size = New System.Drawing.Size(928, 22)
        Me.EmailCalendario.TabIndex = 17
        '
        'btnTalk
        '
        Me.btnTalk.Image = CType(ComponentResourceManager.GetObject("btnTalk.Image"), System.Drawing.Image)
        Me.btnTalk.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnTalk.Location = New System.Drawing.Point(638, 6)
        Me.btnTalk.Margin = New System.Windows.Forms.Padding(0)
        Me.btnTalk.Name = "btnTalk"
        Me.btnTalk.Size = New System.Drawing.Size(127, 28)
        Me.btnTalk.TabIndex = 296
        Me.btnTalk.Text = "Nombre"
        Me.btnTalk.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTalk.UseVisualStyleBackColor = True
        Me.btnTalk.Visible = False
        '
        'FP
        '
        Me.FP.Controls.Add(Me.GroupBox1)
        Me.FP.Controls.Add(Me.btnFP)
        Me.FP.Controls.Add(Me.cboFP)
        Me.FP.Location = New System.Drawing.Point(4, 28)
        Me.FP.Name = "FP"
        Me.FP.Padding = New System.Windows.Forms.Padding(3)
        Me.FP.Size = New System.Drawing.Size(995, 289)
        Me.FP.TabIndex = 13
        Me.FP.Text = "Forma Pago"
        Me.FP.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblCtaSI)
        Me.GroupBox1.Controls.Add(Me.lblCtaNO)
        Me.GroupBox1.Controls.Add(Me.btnEntidad)
        Me.GroupBox1.Controls.Add(Me.lblBIC)
        Me.GroupBox1.Controls.Add(Me.txtIBAN6)
        Me.GroupBox1.Controls.Add(Me.txtIBAN1)
        Me.GroupBox1.Controls.Add(Me.txtIBAN2)
        Me.GroupBox1.Controls.Add(Me.txtIBAN3)
        Me.GroupBox1.Controls.Add(Me.txtIBAN4)
        Me.GroupBox1.Controls.Add(Me.txtIBAN5)
        Me.GroupBox1.Controls.Add(Me.lblEntidad)
        Me.GroupBox1.Controls.Add(Me.lblIBAN)
        Me.GroupBox1.Location = New System.Drawing.Point(185, 96)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(580, 164)
        Me.GroupBox1.TabIndex = 159
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "IBAN"
        '
        'lblCtaSI
        '
        Me.lblCtaSI.Image = CType(ComponentResourceManager.GetObject("lblCtaSI.Image"), System.Drawing.Image)
        Me.lblCtaSI.Location = New System.Drawing.Point(508, 40)
        Me.lblCtaSI.Name = "lblCtaSI"
        Me.lblCtaSI.Size = New System.Drawing.Size(32, 19)
        Me.lblCtaSI.TabIndex = 178
        Me.lblCtaSI.Visible = False
        '
        'lblCtaNO
        '
        Me.lblCtaNO.Image = CType(ComponentResourceManager.GetObject("lblCtaNO.Image"), System.Drawing.Image)
        Me.lblCtaNO.Location = New System.Drawing.Point(508, 40)
        Me.lblCtaNO.Name = "lblCtaNO"
        Me.lblCtaNO.Size = New System.Drawing.Size(32, 19)
        Me.lblCtaNO.TabIndex = 177
        Me.lblCtaNO.Visible = False
        '
        'lblBIC
        '
        Me.lblBIC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBIC.Location = New System.Drawing.Point(160, 96)
        Me.lblBIC.Name = "lblBIC"
        Me.lblBIC.Size = New System.Drawing.Size(193, 23)
        Me.lblBIC.TabIndex = 141
        Me.lblBIC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtIBAN6
        '
        Me.txtIBAN6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIBAN6.Location = New System.Drawing.Point(427, 34)
        Me.txtIBAN6.MaxLength = 4
        Me.txtIBAN6.Name = "txtIBAN6"
        Me.txtIBAN6.Size = New System.Drawing.Size(75, 26)
        Me.txtIBAN6.TabIndex = 139
        '
        'txtIBAN1
        '
        Me.txtIBAN1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIBAN1.Location = New System.Drawing.Point(22, 34)
        Me.txtIBAN1.MaxLength = 6
        Me.txtIBAN1.Name = "txtIBAN1"
        Me.txtIBAN1.Size = New System.Drawing.Size(75, 26)
        Me.txtIBAN1.TabIndex = 106
        '
        'txtIBAN2
        '
        Me.txtIBAN2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIBAN2.Location = New System.Drawing.Point(103, 34)
        Me.txtIBAN2.MaxLength = 4
        Me.txtIBAN2.Name = "txtIBAN2"
        Me.txtIBAN2.Size = New System.Drawing.Size(75, 26)
        Me.txtIBAN2.TabIndex = 101
        '
        'txtIBAN3
        '
        Me.txtIBAN3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIBAN3.Location = New System.Drawing.Point(184, 34)
        Me.txtIBAN3.MaxLength = 4
        Me.txtIBAN3.Name = "txtIBAN3"
        Me.txtIBAN3.Size = New System.Drawing.Size(75, 26)
        Me.txtIBAN3.TabIndex = 102
        '
        'txtIBAN4
        '
        Me.txtIBAN4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIBAN4.Location = New System.Drawing.Point(265, 34)
        Me.txtIBAN4.MaxLength = 4
        Me.txtIBAN4.Name = "txtIBAN4"
        Me.txtIBAN4.Size = New System.Drawing.Size(75, 26)
        Me.txtIBAN4.TabIndex = 103
        '
        'txtIBAN5
        '
        Me.txtIBAN5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIBAN5.Location = New System.Drawing.Point(346, 34)
        Me.txtIBAN5.MaxLength = 4
        Me.txtIBAN5.Name = "txtIBAN5"
        Me.txtIBAN5.Size = New System.Drawing.Size(75, 26)
        Me.txtIBAN5.TabIndex = 104
        '
        'lblEntidad
        '
        Me.lblEntidad.Location = New System.Drawing.Point(22, 63)
        Me.lblEntidad.Name = "lblEntidad"
        Me.lblEntidad.Size = New System.Drawing.Size(480, 23)
        Me.lblEntidad.TabIndex = 131
        Me.lblEntidad.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblIBAN
        '
        Me.lblIBAN.Location = New System.Drawing.Point(22, 128)
        Me.lblIBAN.Name = "lblIBAN"
        Me.lblIBAN.Size = New System.Drawing.Size(480, 24)
        Me.lblIBAN.TabIndex = 132
        Me.lblIBAN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GD
        '
        Me.GD.Controls.Add(Me.btnEnlaceGD)
        Me.GD.Controls.Add(Me.btnPdfGD)
        Me.GD.Controls.Add(Me.btnGDActualizar)
        Me.GD.Controls.Add(Me.btnGDBorrar)
        Me.GD.Controls.Add(Me.btnGDNuevo)
        Me.GD.Controls.Add(Me.btnGDGrabar)
        Me.GD.Controls.Add(Me.txtRuta)
        Me.GD.Controls.Add(Me.GridGD)
        Me.GD.Controls.Add(Me.txtDirectorio)
        Me.GD.Controls.Add(Me.txtVersion)
        Me.GD.Controls.Add(Me.txtContenido)
        Me.GD.Controls.Add(Me.cboTipoGD)
        Me.GD.Location = New System.Drawing.Point(4, 28)
        Me.GD.Name = "GD"
        Me.GD.Padding = New System.Windows.Forms.Padding(3)
        Me.GD.Size = New System.Drawing.Size(995, 289)
        Me.GD.TabIndex = 14
        Me.GD.Text = "GD"
        Me.GD.UseVisualStyleBackColor = True
        '
        'btnEnlaceGD
        '
        Me.btnEnlaceGD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnlaceGD.ImageIndex = 7
        Me.btnEnlaceGD.ImageList = Me.ImageList1
        Me.btnEnlaceGD.Location = New System.Drawing.Point(952, 3)
        Me.btnEnlaceGD.Name = "btnEnlaceGD"
        Me.btnEnlaceGD.Size = New System.Drawing.Size(40, 40)
        Me.btnEnlaceGD.TabIndex = 266
        Me.btnEnlaceGD.UseVisualStyleBackColor = True
        '
        'btnPdfGD
        '
        Me.btnPdfGD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPdfGD.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPdfGD.ImageIndex = 6
        Me.btnPdfGD.ImageList = Me.ImageList1
        Me.btnPdfGD.Location = New System.Drawing.Point(952, 44)
        Me.btnPdfGD.Name = "btnPdfGD"
        Me.btnPdfGD.Size = New System.Drawing.Size(40, 40)
        Me.btnPdfGD.TabIndex = 265
        Me.btnPdfGD.UseVisualStyleBackColor = True
        '
        'btnGDActualizar
        '
        Me.btnGDActualizar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGDActualizar.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGDActualizar.ImageIndex = 2
        Me.btnGDActualizar.ImageList = Me.ImageList1
        Me.btnGDActualizar.Location = New System.Drawing.Point(952, 163)
        Me.btnGDActualizar.Margin = New System.Windows.Forms.Padding(2)
        Me.btnGDActualizar.Name = "btnGDActualizar"
        Me.btnGDActualizar.Size = New System.Drawing.Size(40, 40)
        Me.btnGDActualizar.TabIndex = 264
        Me.btnGDActualizar.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.btnGDActualizar.UseVisualStyleBackColor = True
        '
        'btnGDBorrar
        '
        Me.btnGDBorrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGDBorrar.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGDBorrar.ImageIndex = 3
        Me.btnGDBorrar.ImageList = Me.ImageList1
        Me.btnGDBorrar.Location = New System.Drawing.Point(952, 203)
        Me.btnGDBorrar.Margin = New System.Windows.Forms.Padding(2)
        Me.btnGDBorrar.Name = "btnGDBorrar"
        Me.btnGDBorrar.Size = New System.Drawing.Size(40, 40)
        Me.btnGDBorrar.TabIndex = 263
        Me.btnGDBorrar.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.btnGDBorrar.UseVisualStyleBackColor = True
        '
        'btnGDNuevo
        '
        Me.btnGDNuevo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGDNuevo.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGDNuevo.ImageIndex = 5
        Me.btnGDNuevo.ImageList = Me.ImageList1
        Me.btnGDNuevo.Location = New System.Drawing.Point(952, 84)
        Me.btnGDNuevo.Name = "btnGDNuevo"
        Me.btnGDNuevo.Size = New System.Drawing.Size(40, 40)
        Me.btnGDNuevo.TabIndex = 262
        Me.btnGDNuevo.UseVisualStyleBackColor = True
        '
        'btnGDGrabar
        '
        Me.btnGDGrabar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGDGrabar.ImageIndex = 4
        Me.btnGDGrabar.ImageList = Me.ImageList1
        Me.btnGDGrabar.Location = New System.Drawing.Point(952, 124)
        Me.btnGDGrabar.Name = "btnGDGrabar"
        Me.btnGDGrabar.Size = New System.Drawing.Size(40, 39)
        Me.btnGDGrabar.TabIndex = 261
        Me.btnGDGrabar.UseVisualStyleBackColor = True
        '
        'txtRuta
        '
        Me.txtRuta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRuta.Location = New System.Drawing.Point(4, 264)
        Me.txtRuta.Name = "txtRuta"
        Me.txtRuta.Size = New System.Drawing.Size(934, 22)
        Me.txtRuta.TabIndex = 260
        '
        'GridGD
        '
        Me.GridGD.AllowUserToAddRows = False
        Me.GridGD.AllowUserToDeleteRows = False
        DataGridViewCellStyle28.BackColor = System.Drawing.Color.White
        Me.GridGD.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle28
        Me.GridGD.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridGD.BackgroundColor = System.Drawing.Color.White
        Me.GridGD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GridGD.ColumnHeadersHeight = 32
        Me.GridGD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GridGD.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn16, Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18})
        Me.GridGD.Location = New System.Drawing.Point(4, 30)
        Me.GridGD.Name = "GridGD"
        Me.GridGD.ReadOnly = True
        Me.GridGD.RowHeadersVisible = False
        Me.GridGD.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridGD.Size = New System.Drawing.Size(933, 226)
        Me.GridGD.TabIndex = 254
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "Tipo"
        Me.DataGridViewTextBoxColumn13.HeaderText = "Tipo"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn13.Visible = False
        Me.DataGridViewTextBoxColumn13.Width = 120
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "TipoGD"
        Me.DataGridViewTextBoxColumn14.HeaderText = "Tipo"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Width = 200
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "Contenido"
        Me.DataGridViewTextBoxColumn15.HeaderText = "Contenido"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.Width = 330
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "Version"
        Me.DataGridViewTextBoxColumn16.HeaderText = "Versión"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.DataPropertyName = "Archivo"
        Me.DataGridViewTextBoxColumn17.HeaderText = "Nombre Archivo"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = True
        Me.DataGridViewTextBoxColumn17.Width = 280
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.DataPropertyName = "ID"
        Me.DataGridViewTextBoxColumn18.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ReadOnly = True
        Me.DataGridViewTextBoxColumn18.Visible = False
        '
        'txtDirectorio
        '
        Me.txtDirectorio.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDirectorio.Location = New System.Drawing.Point(634, 4)
        Me.txtDirectorio.Name = "txtDirectorio"
        Me.txtDirectorio.Size = New System.Drawing.Size(282, 22)
        Me.txtDirectorio.TabIndex = 258
        '
        'txtVersion
        '
        Me.txtVersion.Location = New System.Drawing.Point(534, 4)
        Me.txtVersion.Name = "txtVersion"
        Me.txtVersion.Size = New System.Drawing.Size(98, 22)
        Me.txtVersion.TabIndex = 257
        '
        'txtContenido
        '
        Me.txtContenido.Location = New System.Drawing.Point(203, 4)
        Me.txtContenido.Name = "txtContenido"
        Me.txtContenido.Size = New System.Drawing.Size(328, 22)
        Me.txtContenido.TabIndex = 255
        '
        'cboTipoGD
        '
        Me.cboTipoGD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipoGD.FormattingEnabled = True
        Me.cboTipoGD.Location = New System.Drawing.Point(3, 3)
        Me.cboTipoGD.Name = "cboTipoGD"
        Me.cboTipoGD.Size = New System.Drawing.Size(198, 24)
        Me.cboTipoGD.TabIndex = 256
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'frmColaboradores
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 730)
        Me.Controls.Add(Me.lblAyuda)
        Me.Controls.Add(Me.Pestanas)
        Me.Controls.Add(Me.frame2)
        Me.Controls.Add(Me.MenuSuperior)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(ComponentResourceManager.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmColaboradores"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Colaboradores [Ficha]"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuSuperior.ResumeLayout(False)
        Me.MenuSuperior.PerformLayout()
        Me.frame2.ResumeLayout(False)
        Me.frame2.PerformLayout()
        CType(Me.FoTo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.GridL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.lblAyuda.ResumeLayout(False)
        Me.lblAyuda.PerformLayout()
        Me.Ventas.ResumeLayout(False)
        Me.Ventas.PerformLayout()
        CType(Me.GridV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Notas.ResumeLayout(False)
        Me.Notas.PerformLayout()
        Me.grpEstado.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.Pestanas.ResumeLayout(False)
        Me.Articulos.ResumeLayout(False)
        Me.Articulos.PerformLayout()
        CType(Me.GridO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Liquidaciones.ResumeLayout(False)
        Me.Cuenta.ResumeLayout(False)
        CType(Me.GridCta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Productividad.ResumeLayout(False)
        CType(Me.GridP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Agenda.ResumeLayout(False)
        Me.Agenda.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.FP.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GD.ResumeLayout(False)
        Me.GD.PerformLayout()
        CType(Me.GridGD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

Partial Class frmMailMasivo
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMailMasivo))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Asunto = New System.Windows.Forms.TextBox()
        Me.CCO = New System.Windows.Forms.TextBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Adjuntos = New System.Windows.Forms.TextBox()
        Me.Texto = New System.Windows.Forms.RichTextBox()
        Me.CMDLG = New System.Windows.Forms.OpenFileDialog()
        Me.cboPlantilla = New System.Windows.Forms.ComboBox()
        Me.PrioridadN = New System.Windows.Forms.RadioButton()
        Me.PrioridadA = New System.Windows.Forms.RadioButton()
        Me.PrioridadB = New System.Windows.Forms.RadioButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.chkLimite = New System.Windows.Forms.CheckBox()
        Me.chkEnviados = New System.Windows.Forms.CheckBox()
        Me.txtFiltro = New System.Windows.Forms.TextBox()
        Me.chkListaCompleta = New System.Windows.Forms.CheckBox()
        Me.btnLocDefecto = New System.Windows.Forms.Button()
        Me.EmailSSL = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox28 = New System.Windows.Forms.GroupBox()
        Me.Retardo = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox29 = New System.Windows.Forms.GroupBox()
        Me.btnVerEmailings = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.SSLImap = New System.Windows.Forms.CheckBox()
        Me.btnNuevo = New System.Windows.Forms.Button()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.btnGrabar = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.btnEnviar = New System.Windows.Forms.Button()
        Me.btnAdjuntar = New System.Windows.Forms.Button()
        Me.btnBuevaC = New System.Windows.Forms.Button()
        Me.btnGrabarC = New System.Windows.Forms.Button()
        Me.btnVP = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnMovimientos = New System.Windows.Forms.Button()
        Me.btnEnviarSelec = New System.Windows.Forms.Button()
        Me.btnGrabaLinea = New System.Windows.Forms.Button()
        Me.btnContactos = New System.Windows.Forms.Button()
        Me.btnQuitaResultado = New System.Windows.Forms.Button()
        Me.btnEntregado = New System.Windows.Forms.Button()
        Me.btnNo = New System.Windows.Forms.Button()
        Me.btnDev = New System.Windows.Forms.Button()
        Me.btnVenta = New System.Windows.Forms.Button()
        Me.btnLead = New System.Windows.Forms.Button()
        Me.btnLeido = New System.Windows.Forms.Button()
        Me.btnRespuesta = New System.Windows.Forms.Button()
        Me.btnRobinson = New System.Windows.Forms.Button()
        Me.btnNoInteresa = New System.Windows.Forms.Button()
        Me.btnLimpiar = New System.Windows.Forms.Button()
        Me.btnListaT = New System.Windows.Forms.Button()
        Me.btnDescargar = New System.Windows.Forms.Button()
        Me.btnExtraeWeb = New System.Windows.Forms.Button()
        Me.btnEmail = New System.Windows.Forms.Button()
        Me.btnAccion = New System.Windows.Forms.Button()
        Me.btnFicha = New System.Windows.Forms.Button()
        Me.btnActualizaRecibidos = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.WB = New System.Windows.Forms.WebBrowser()
        Me.HTML = New System.Windows.Forms.CheckBox()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.cboMotivo = New System.Windows.Forms.ComboBox()
        Me.cboCampana = New System.Windows.Forms.ComboBox()
        Me.cboLista = New System.Windows.Forms.ComboBox()
        Me.chkCLectura = New System.Windows.Forms.CheckBox()
        Me.PanelAsunto = New System.Windows.Forms.Panel()
        Me.GridA = New System.Windows.Forms.DataGridView()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabHistorio = New System.Windows.Forms.TabPage()
        Me.GroupBox27 = New System.Windows.Forms.GroupBox()
        Me.p11 = New System.Windows.Forms.Label()
        Me.p10 = New System.Windows.Forms.Label()
        Me.p9 = New System.Windows.Forms.Label()
        Me.p8 = New System.Windows.Forms.Label()
        Me.p7 = New System.Windows.Forms.Label()
        Me.p6 = New System.Windows.Forms.Label()
        Me.p5 = New System.Windows.Forms.Label()
        Me.p4 = New System.Windows.Forms.Label()
        Me.p3 = New System.Windows.Forms.Label()
        Me.p2 = New System.Windows.Forms.Label()
        Me.p1 = New System.Windows.Forms.Label()
        Me.E12 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.E11 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.E10 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.E9 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.E8 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.E7 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.E6 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.E5 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.E4 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.E3 = New System.Windows.Forms.Label()
        Me.E2 = New System.Windows.Forms.Label()
        Me.E1 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GridM = New System.Windows.Forms.DataGridView()
        Me.tabEnvio = New System.Windows.Forms.TabPage()
        Me.GroupBox26 = New System.Windows.Forms.GroupBox()
        Me.txtEnvios = New System.Windows.Forms.TextBox()
        Me.PromedioEnvio = New System.Windows.Forms.Label()
        Me.TiempoEnvio = New System.Windows.Forms.Label()
        Me.FHFinal = New System.Windows.Forms.MaskedTextBox()
        Me.FHInicio = New System.Windows.Forms.MaskedTextBox()
        Me.lblPromedio = New System.Windows.Forms.Label()
        Me.lblTiempo = New System.Windows.Forms.Label()
        Me.lblFinal = New System.Windows.Forms.Label()
        Me.LabelInicio = New System.Windows.Forms.Label()
        Me.GroupBox25 = New System.Windows.Forms.GroupBox()
        Me.FHPlanificador = New System.Windows.Forms.MaskedTextBox()
        Me.chkPlanificador = New System.Windows.Forms.CheckBox()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.GroupBox24 = New System.Windows.Forms.GroupBox()
        Me.cbo1NoEnv = New System.Windows.Forms.ComboBox()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.cbo7No = New System.Windows.Forms.ComboBox()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.cbo4Entregado = New System.Windows.Forms.ComboBox()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.cbo6Res = New System.Windows.Forms.ComboBox()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.cbo5Leido = New System.Windows.Forms.ComboBox()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.cbo3Rob = New System.Windows.Forms.ComboBox()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.cbo9Venta = New System.Windows.Forms.ComboBox()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.cbo8Lead = New System.Windows.Forms.ComboBox()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.cbo2Dev = New System.Windows.Forms.ComboBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.PuertoIMAP = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ServidorIMAP = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.EmailPuerto = New System.Windows.Forms.TextBox()
        Me.EmailServidor = New System.Windows.Forms.TextBox()
        Me.EmailPwd = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.EmailCta = New System.Windows.Forms.TextBox()
        Me.EmailDireccion = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.EmailUsu = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.tabContenido = New System.Windows.Forms.TabPage()
        Me.chkEntrega = New System.Windows.Forms.CheckBox()
        Me.lblY = New System.Windows.Forms.Label()
        Me.lblX = New System.Windows.Forms.Label()
        Me.PanelTexto = New System.Windows.Forms.Panel()
        Me.PanelWB = New System.Windows.Forms.Panel()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.tabDestinatarios = New System.Windows.Forms.TabPage()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.lblEnviadosKO = New System.Windows.Forms.Label()
        Me.lblEnviadosOK = New System.Windows.Forms.Label()
        Me.lblRepetidos = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblListaC = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblEnviados = New System.Windows.Forms.Label()
        Me.lblCabecera = New System.Windows.Forms.Label()
        Me.Progreso = New System.Windows.Forms.ProgressBar()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.tabRecibidos = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cboMuestra = New System.Windows.Forms.ComboBox()
        Me.lblAyudaRecibidos = New System.Windows.Forms.Label()
        Me.txtCuerpo = New System.Windows.Forms.RichTextBox()
        Me.opcNoLeidos = New System.Windows.Forms.RadioButton()
        Me.opcTodos = New System.Windows.Forms.RadioButton()
        Me.GridR = New System.Windows.Forms.DataGridView()
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.txtLocalizador = New System.Windows.Forms.TextBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.Fecha = New System.Windows.Forms.DateTimePicker()
        Me.btnBorrar = New System.Windows.Forms.Button()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        CType(Me.Retardo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox29.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelAsunto.SuspendLayout()
        CType(Me.GridA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tabHistorio.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        CType(Me.GridM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabEnvio.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.tabContenido.SuspendLayout()
        Me.PanelTexto.SuspendLayout()
        Me.PanelWB.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.tabDestinatarios.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.tabRecibidos.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.GridR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.SuspendLayout()
        '
        'Asunto
        '
        Me.Asunto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Asunto.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asunto.Location = New System.Drawing.Point(138, 21)
        Me.Asunto.Margin = New System.Windows.Forms.Padding(4)
        Me.Asunto.Name = "Asunto"
        Me.Asunto.Size = New System.Drawing.Size(548, 29)
        Me.Asunto.TabIndex = 0
        '
        'CCO
        '
        Me.CCO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CCO.Location = New System.Drawing.Point(13, 26)
        Me.CCO.Margin = New System.Windows.Forms.Padding(4)
        Me.CCO.Name = "CCO"
        Me.CCO.Size = New System.Drawing.Size(602, 29)
        Me.CCO.TabIndex = 1
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Log-Out-icon.png")
        Me.ImageList1.Images.SetKeyName(1, "SMS-icon-32.png")
        Me.ImageList1.Images.SetKeyName(2, "Save.ico")
        Me.ImageList1.Images.SetKeyName(3, "Blank-Alt.ico")
        Me.ImageList1.Images.SetKeyName(4, "Actions-document-preview-icon.png")
        Me.ImageList1.Images.SetKeyName(5, "email111.jpg")
        Me.ImageList1.Images.SetKeyName(6, "Email.ico")
        Me.ImageList1.Images.SetKeyName(7, "Search.ico")
        Me.ImageList1.Images.SetKeyName(8, "Find.ico")
        Me.ImageList1.Images.SetKeyName(9, "Erase02.ico")
        '
        'Adjuntos
        '
        Me.Adjuntos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Adjuntos.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Adjuntos.Location = New System.Drawing.Point(138, 24)
        Me.Adjuntos.Margin = New System.Windows.Forms.Padding(4)
        Me.Adjuntos.Name = "Adjuntos"
        Me.Adjuntos.Size = New System.Drawing.Size(540, 29)
        Me.Adjuntos.TabIndex = 2
        '
        'Texto
        '
        Me.Texto.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Texto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Texto.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Texto.Location = New System.Drawing.Point(0, 0)
        Me.Texto.Name = "Texto"
        Me.Texto.Size = New System.Drawing.Size(444, 363)
        Me.Texto.TabIndex = 280
        Me.Texto.Text = ""
        '
        'cboPlantilla
        '
        Me.cboPlantilla.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboPlantilla.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPlantilla.FormattingEnabled = True
        Me.cboPlantilla.Location = New System.Drawing.Point(138, 22)
        Me.cboPlantilla.Name = "cboPlantilla"
        Me.cboPlantilla.Size = New System.Drawing.Size(482, 29)
        Me.cboPlantilla.TabIndex = 5
        '
        'PrioridadN
        '
        Me.PrioridadN.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrioridadN.Location = New System.Drawing.Point(106, 21)
        Me.PrioridadN.Name = "PrioridadN"
        Me.PrioridadN.Size = New System.Drawing.Size(100, 32)
        Me.PrioridadN.TabIndex = 14
        Me.PrioridadN.TabStop = True
        Me.PrioridadN.Text = "Normal"
        Me.PrioridadN.UseVisualStyleBackColor = True
        '
        'PrioridadA
        '
        Me.PrioridadA.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrioridadA.Location = New System.Drawing.Point(212, 21)
        Me.PrioridadA.Name = "PrioridadA"
        Me.PrioridadA.Size = New System.Drawing.Size(66, 32)
        Me.PrioridadA.TabIndex = 13
        Me.PrioridadA.TabStop = True
        Me.PrioridadA.Text = "Alta"
        Me.PrioridadA.UseVisualStyleBackColor = True
        '
        'PrioridadB
        '
        Me.PrioridadB.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrioridadB.Location = New System.Drawing.Point(18, 21)
        Me.PrioridadB.Name = "PrioridadB"
        Me.PrioridadB.Size = New System.Drawing.Size(82, 32)
        Me.PrioridadB.TabIndex = 12
        Me.PrioridadB.TabStop = True
        Me.PrioridadB.Text = "Baja"
        Me.PrioridadB.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.chkLimite)
        Me.GroupBox5.Controls.Add(Me.chkEnviados)
        Me.GroupBox5.Controls.Add(Me.txtFiltro)
        Me.GroupBox5.Controls.Add(Me.chkListaCompleta)
        Me.GroupBox5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(631, 6)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(233, 128)
        Me.GroupBox5.TabIndex = 334
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Filtro"
        Me.ToolTip1.SetToolTip(Me.GroupBox5, "Seleccionar de la Base de Datos")
        '
        'chkLimite
        '
        Me.chkLimite.AutoSize = True
        Me.chkLimite.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLimite.Location = New System.Drawing.Point(7, 98)
        Me.chkLimite.Name = "chkLimite"
        Me.chkLimite.Size = New System.Drawing.Size(122, 24)
        Me.chkLimite.TabIndex = 355
        Me.chkLimite.Text = "Ignorar límite "
        Me.ToolTip1.SetToolTip(Me.chkLimite, "Si se activa se ignora el valor límite indicado en envío")
        Me.chkLimite.UseVisualStyleBackColor = True
        '
        'chkEnviados
        '
        Me.chkEnviados.AutoSize = True
        Me.chkEnviados.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnviados.Location = New System.Drawing.Point(7, 68)
        Me.chkEnviados.Name = "chkEnviados"
        Me.chkEnviados.Size = New System.Drawing.Size(131, 24)
        Me.chkEnviados.TabIndex = 354
        Me.chkEnviados.Text = "Incluir Enviados"
        Me.ToolTip1.SetToolTip(Me.chkEnviados, "Si se activa se mostrarán los envíos realizados también")
        Me.chkEnviados.UseVisualStyleBackColor = True
        '
        'txtFiltro
        '
        Me.txtFiltro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFiltro.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFiltro.Location = New System.Drawing.Point(7, 22)
        Me.txtFiltro.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFiltro.Name = "txtFiltro"
        Me.txtFiltro.Size = New System.Drawing.Size(171, 29)
        Me.txtFiltro.TabIndex = 341
        '
        'chkListaCompleta
        '
        Me.chkListaCompleta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkListaCompleta.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkListaCompleta.BackColor = System.Drawing.Color.Transparent
        Me.chkListaCompleta.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.chkListaCompleta.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.chkListaCompleta.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.chkListaCompleta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkListaCompleta.Font = New System.Drawing.Font("Arial Rounded MT Bold", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkListaCompleta.ForeColor = System.Drawing.Color.Black
        Me.chkListaCompleta.Location = New System.Drawing.Point(185, 22)
        Me.chkListaCompleta.Name = "chkListaCompleta"
        Me.chkListaCompleta.Size = New System.Drawing.Size(42, 29)
        Me.chkListaCompleta.TabIndex = 353
        Me.chkListaCompleta.Text = "~"
        Me.chkListaCompleta.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.chkListaCompleta.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.chkListaCompleta, "Lista completa")
        Me.chkListaCompleta.UseVisualStyleBackColor = False
        '
        'btnLocDefecto
        '
        Me.btnLocDefecto.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLocDefecto.Location = New System.Drawing.Point(171, 0)
        Me.btnLocDefecto.Name = "btnLocDefecto"
        Me.btnLocDefecto.Size = New System.Drawing.Size(30, 23)
        Me.btnLocDefecto.TabIndex = 341
        Me.ToolTip1.SetToolTip(Me.btnLocDefecto, "Localizador = Año-Mes-Dia-Campaña-Lista")
        Me.btnLocDefecto.UseVisualStyleBackColor = True
        '
        'EmailSSL
        '
        Me.EmailSSL.AutoSize = True
        Me.EmailSSL.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmailSSL.Location = New System.Drawing.Point(541, 120)
        Me.EmailSSL.Name = "EmailSSL"
        Me.EmailSSL.Size = New System.Drawing.Size(99, 25)
        Me.EmailSSL.TabIndex = 13
        Me.EmailSSL.Text = "SSL SMTP"
        Me.ToolTip1.SetToolTip(Me.EmailSSL, "Seguridad SSL")
        Me.EmailSSL.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(215, 54)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 21)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Repetidos"
        Me.ToolTip1.SetToolTip(Me.Label4, "la misma dirección email repetida")
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(437, 26)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(85, 21)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Enviados OK"
        Me.ToolTip1.SetToolTip(Me.Label7, "Enviados sin error")
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(437, 54)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(85, 21)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "Enviados KO"
        Me.ToolTip1.SetToolTip(Me.Label10, "Por error en envío")
        '
        'GroupBox28
        '
        Me.GroupBox28.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox28.Controls.Add(Me.Retardo)
        Me.GroupBox28.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox28.Location = New System.Drawing.Point(925, 214)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(66, 61)
        Me.GroupBox28.TabIndex = 341
        Me.GroupBox28.TabStop = False
        Me.GroupBox28.Text = "|<>|"
        Me.ToolTip1.SetToolTip(Me.GroupBox28, "Retardo entre emails (en segundos)")
        '
        'Retardo
        '
        Me.Retardo.Location = New System.Drawing.Point(14, 25)
        Me.Retardo.Name = "Retardo"
        Me.Retardo.Size = New System.Drawing.Size(40, 29)
        Me.Retardo.TabIndex = 0
        '
        'GroupBox29
        '
        Me.GroupBox29.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox29.Controls.Add(Me.btnVerEmailings)
        Me.GroupBox29.Controls.Add(Me.TextBox1)
        Me.GroupBox29.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox29.Location = New System.Drawing.Point(574, 3)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(417, 61)
        Me.GroupBox29.TabIndex = 335
        Me.GroupBox29.TabStop = False
        Me.GroupBox29.Text = "Filtro"
        Me.ToolTip1.SetToolTip(Me.GroupBox29, "Seleccionar de la Base de Datos")
        '
        'btnVerEmailings
        '
        Me.btnVerEmailings.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVerEmailings.FlatAppearance.BorderSize = 0
        Me.btnVerEmailings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVerEmailings.Image = Global.NorviNor.CRM.My.Resources.Resources.database_refresh
        Me.btnVerEmailings.Location = New System.Drawing.Point(368, 12)
        Me.btnVerEmailings.Name = "btnVerEmailings"
        Me.btnVerEmailings.Size = New System.Drawing.Size(43, 47)
        Me.btnVerEmailings.TabIndex = 2
        Me.btnVerEmailings.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(7, 22)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(354, 29)
        Me.TextBox1.TabIndex = 341
        '
        'SSLImap
        '
        Me.SSLImap.AutoSize = True
        Me.SSLImap.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSLImap.Location = New System.Drawing.Point(541, 216)
        Me.SSLImap.Name = "SSLImap"
        Me.SSLImap.Size = New System.Drawing.Size(96, 25)
        Me.SSLImap.TabIndex = 352
        Me.SSLImap.Text = "SSL IMAP"
        Me.ToolTip1.SetToolTip(Me.SSLImap, "Seguridad SSL")
        Me.SSLImap.UseVisualStyleBackColor = True
        '
        'btnNuevo
        '
        Me.btnNuevo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNuevo.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnNuevo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnNuevo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNuevo.Image = Global.NorviNor.CRM.My.Resources.Resources.page_white
        Me.btnNuevo.Location = New System.Drawing.Point(828, 12)
        Me.btnNuevo.Name = "btnNuevo"
        Me.btnNuevo.Size = New System.Drawing.Size(44, 68)
        Me.btnNuevo.TabIndex = 343
        Me.ToolTip1.SetToolTip(Me.btnNuevo, "Nuevo Envío")
        Me.btnNuevo.UseVisualStyleBackColor = True
        '
        'btnSalir
        '
        Me.btnSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSalir.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnSalir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalir.Image = Global.NorviNor.CRM.My.Resources.Resources.Log_Out_icon
        Me.btnSalir.Location = New System.Drawing.Point(964, 12)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(44, 68)
        Me.btnSalir.TabIndex = 341
        Me.ToolTip1.SetToolTip(Me.btnSalir, "Salir del programa")
        Me.btnSalir.UseVisualStyleBackColor = True
        '
        'btnGrabar
        '
        Me.btnGrabar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGrabar.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnGrabar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnGrabar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGrabar.Image = Global.NorviNor.CRM.My.Resources.Resources.database_save
        Me.btnGrabar.Location = New System.Drawing.Point(918, 12)
        Me.btnGrabar.Name = "btnGrabar"
        Me.btnGrabar.Size = New System.Drawing.Size(45, 68)
        Me.btnGrabar.TabIndex = 342
        Me.ToolTip1.SetToolTip(Me.btnGrabar, "Grabar datos")
        Me.btnGrabar.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.FlatAppearance.BorderSize = 0
        Me.Button9.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Image = Global.NorviNor.CRM.My.Resources.Resources.error_delete
        Me.Button9.Location = New System.Drawing.Point(14, 22)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(45, 39)
        Me.Button9.TabIndex = 347
        Me.Button9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button9, "Resultados")
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.FlatAppearance.BorderSize = 0
        Me.Button8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Image = Global.NorviNor.CRM.My.Resources.Resources.thumb_down
        Me.Button8.Location = New System.Drawing.Point(6, 26)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(45, 39)
        Me.Button8.TabIndex = 349
        Me.Button8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button8, "Resultados")
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.FlatAppearance.BorderSize = 0
        Me.Button7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Image = Global.NorviNor.CRM.My.Resources.Resources.mail_box
        Me.Button7.Location = New System.Drawing.Point(6, 26)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(45, 39)
        Me.Button7.TabIndex = 349
        Me.Button7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button7, "Resultados")
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.FlatAppearance.BorderSize = 0
        Me.Button4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Image = Global.NorviNor.CRM.My.Resources.Resources.email_to_friend
        Me.Button4.Location = New System.Drawing.Point(6, 26)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(45, 39)
        Me.Button4.TabIndex = 349
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button4, "Resultados")
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Image = Global.NorviNor.CRM.My.Resources.Resources.email_open
        Me.Button3.Location = New System.Drawing.Point(14, 23)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(45, 39)
        Me.Button3.TabIndex = 350
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button3, "Resultados")
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button5.FlatAppearance.BorderSize = 0
        Me.Button5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Image = Global.NorviNor.CRM.My.Resources.Resources.email_delete
        Me.Button5.Location = New System.Drawing.Point(14, 23)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(45, 39)
        Me.Button5.TabIndex = 348
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button5, "Resultados")
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = Global.NorviNor.CRM.My.Resources.Resources.thumb_up
        Me.Button1.Location = New System.Drawing.Point(14, 26)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(45, 39)
        Me.Button1.TabIndex = 352
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button1, "Resultados")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = Global.NorviNor.CRM.My.Resources.Resources.date_add
        Me.Button2.Location = New System.Drawing.Point(11, 25)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(45, 39)
        Me.Button2.TabIndex = 351
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button2, "Resultados")
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.FlatAppearance.BorderSize = 0
        Me.Button6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Image = Global.NorviNor.CRM.My.Resources.Resources.email_error
        Me.Button6.Location = New System.Drawing.Point(14, 22)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(45, 39)
        Me.Button6.TabIndex = 347
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button6, "Resultados")
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.FlatAppearance.BorderSize = 0
        Me.Button13.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.Button13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button13.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.Image = Global.NorviNor.CRM.My.Resources.Resources.email_go
        Me.Button13.Location = New System.Drawing.Point(289, 216)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(41, 36)
        Me.Button13.TabIndex = 347
        Me.ToolTip1.SetToolTip(Me.Button13, "Enviar email de prueba")
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.FlatAppearance.BorderSize = 0
        Me.Button12.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.Button12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button12.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.Image = Global.NorviNor.CRM.My.Resources.Resources.mail_server_setting
        Me.Button12.Location = New System.Drawing.Point(119, 216)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(51, 36)
        Me.Button12.TabIndex = 346
        Me.ToolTip1.SetToolTip(Me.Button12, "Copiar cuenta general")
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.FlatAppearance.BorderSize = 0
        Me.Button11.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button11.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.Image = Global.NorviNor.CRM.My.Resources.Resources.Outlook_32
        Me.Button11.Location = New System.Drawing.Point(62, 216)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(51, 36)
        Me.Button11.TabIndex = 345
        Me.ToolTip1.SetToolTip(Me.Button11, "Ejemplo de OutLook")
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.FlatAppearance.BorderSize = 0
        Me.Button10.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.Image = Global.NorviNor.CRM.My.Resources.Resources.Gmail
        Me.Button10.Location = New System.Drawing.Point(8, 216)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(48, 36)
        Me.Button10.TabIndex = 342
        Me.ToolTip1.SetToolTip(Me.Button10, "Ejemplo de Gmail")
        Me.Button10.UseVisualStyleBackColor = True
        '
        'btnEnviar
        '
        Me.btnEnviar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnviar.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEnviar.Image = Global.NorviNor.CRM.My.Resources.Resources.email_go
        Me.btnEnviar.Location = New System.Drawing.Point(925, 17)
        Me.btnEnviar.Name = "btnEnviar"
        Me.btnEnviar.Size = New System.Drawing.Size(59, 162)
        Me.btnEnviar.TabIndex = 338
        Me.btnEnviar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnEnviar, "Inicia Envío de Emails")
        Me.btnEnviar.UseVisualStyleBackColor = True
        '
        'btnAdjuntar
        '
        Me.btnAdjuntar.FlatAppearance.BorderSize = 0
        Me.btnAdjuntar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.btnAdjuntar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdjuntar.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdjuntar.Image = Global.NorviNor.CRM.My.Resources.Resources.email_attach
        Me.btnAdjuntar.Location = New System.Drawing.Point(90, 21)
        Me.btnAdjuntar.Name = "btnAdjuntar"
        Me.btnAdjuntar.Size = New System.Drawing.Size(40, 35)
        Me.btnAdjuntar.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.btnAdjuntar, "Adjuntar ")
        Me.btnAdjuntar.UseVisualStyleBackColor = True
        '
        'btnBuevaC
        '
        Me.btnBuevaC.FlatAppearance.BorderSize = 0
        Me.btnBuevaC.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.btnBuevaC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBuevaC.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuevaC.ImageIndex = 3
        Me.btnBuevaC.ImageList = Me.ImageList1
        Me.btnBuevaC.Location = New System.Drawing.Point(5, 20)
        Me.btnBuevaC.Margin = New System.Windows.Forms.Padding(2)
        Me.btnBuevaC.Name = "btnBuevaC"
        Me.btnBuevaC.Size = New System.Drawing.Size(40, 33)
        Me.btnBuevaC.TabIndex = 285
        Me.btnBuevaC.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.ToolTip1.SetToolTip(Me.btnBuevaC, "Limpia cuerpo de mensaje")
        Me.btnBuevaC.UseVisualStyleBackColor = True
        '
        'btnGrabarC
        '
        Me.btnGrabarC.FlatAppearance.BorderSize = 0
        Me.btnGrabarC.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.btnGrabarC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGrabarC.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGrabarC.ImageIndex = 2
        Me.btnGrabarC.ImageList = Me.ImageList1
        Me.btnGrabarC.Location = New System.Drawing.Point(49, 20)
        Me.btnGrabarC.Margin = New System.Windows.Forms.Padding(2)
        Me.btnGrabarC.Name = "btnGrabarC"
        Me.btnGrabarC.Size = New System.Drawing.Size(40, 33)
        Me.btnGrabarC.TabIndex = 283
        Me.btnGrabarC.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.ToolTip1.SetToolTip(Me.btnGrabarC, "Grabar plantilla")
        Me.btnGrabarC.UseVisualStyleBackColor = True
        '
        'btnVP
        '
        Me.btnVP.FlatAppearance.BorderSize = 0
        Me.btnVP.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.btnVP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVP.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVP.ImageIndex = 4
        Me.btnVP.ImageList = Me.ImageList1
        Me.btnVP.Location = New System.Drawing.Point(93, 20)
        Me.btnVP.Margin = New System.Windows.Forms.Padding(2)
        Me.btnVP.Name = "btnVP"
        Me.btnVP.Size = New System.Drawing.Size(40, 33)
        Me.btnVP.TabIndex = 294
        Me.btnVP.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.ToolTip1.SetToolTip(Me.btnVP, "Grabar plantilla")
        Me.btnVP.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Arial Rounded MT Bold", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Image = Global.NorviNor.CRM.My.Resources.Resources.textfield_add
        Me.Label5.Location = New System.Drawing.Point(88, 15)
        Me.Label5.Margin = New System.Windows.Forms.Padding(0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(42, 42)
        Me.Label5.TabIndex = 291
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label5, "Recuerda Asunto")
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Arial Rounded MT Bold", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Image = Global.NorviNor.CRM.My.Resources.Resources.textfield_delete
        Me.Label9.Location = New System.Drawing.Point(13, 21)
        Me.Label9.Margin = New System.Windows.Forms.Padding(0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(41, 36)
        Me.Label9.TabIndex = 292
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label9, "Elimina asunto")
        '
        'btnMovimientos
        '
        Me.btnMovimientos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMovimientos.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMovimientos.Image = Global.NorviNor.CRM.My.Resources.Resources.application_view_detail
        Me.btnMovimientos.Location = New System.Drawing.Point(870, 136)
        Me.btnMovimientos.Name = "btnMovimientos"
        Me.btnMovimientos.Size = New System.Drawing.Size(59, 60)
        Me.btnMovimientos.TabIndex = 355
        Me.btnMovimientos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnMovimientos, "Ver Histórico")
        Me.btnMovimientos.UseVisualStyleBackColor = True
        '
        'btnEnviarSelec
        '
        Me.btnEnviarSelec.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnviarSelec.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEnviarSelec.Image = Global.NorviNor.CRM.My.Resources.Resources.email_go
        Me.btnEnviarSelec.Location = New System.Drawing.Point(935, 2)
        Me.btnEnviarSelec.Name = "btnEnviarSelec"
        Me.btnEnviarSelec.Size = New System.Drawing.Size(62, 45)
        Me.btnEnviarSelec.TabIndex = 354
        Me.btnEnviarSelec.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnEnviarSelec, "Enviar email a seleccionados")
        Me.btnEnviarSelec.UseVisualStyleBackColor = True
        '
        'btnGrabaLinea
        '
        Me.btnGrabaLinea.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGrabaLinea.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGrabaLinea.Image = Global.NorviNor.CRM.My.Resources.Resources.tick
        Me.btnGrabaLinea.Location = New System.Drawing.Point(935, 497)
        Me.btnGrabaLinea.Name = "btnGrabaLinea"
        Me.btnGrabaLinea.Size = New System.Drawing.Size(62, 45)
        Me.btnGrabaLinea.TabIndex = 352
        Me.btnGrabaLinea.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnGrabaLinea, "Graba (Nombre y Email) Seleccionados en Lista y Contacto")
        Me.btnGrabaLinea.UseVisualStyleBackColor = True
        '
        'btnContactos
        '
        Me.btnContactos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnContactos.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnContactos.Image = Global.NorviNor.CRM.My.Resources.Resources.group
        Me.btnContactos.Location = New System.Drawing.Point(935, 542)
        Me.btnContactos.Name = "btnContactos"
        Me.btnContactos.Size = New System.Drawing.Size(62, 45)
        Me.btnContactos.TabIndex = 351
        Me.btnContactos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnContactos, "Abre la ficha del contacto seleccionado")
        Me.btnContactos.UseVisualStyleBackColor = True
        '
        'btnQuitaResultado
        '
        Me.btnQuitaResultado.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnQuitaResultado.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnQuitaResultado.Image = Global.NorviNor.CRM.My.Resources.Resources.page_white
        Me.btnQuitaResultado.Location = New System.Drawing.Point(935, 452)
        Me.btnQuitaResultado.Name = "btnQuitaResultado"
        Me.btnQuitaResultado.Size = New System.Drawing.Size(62, 45)
        Me.btnQuitaResultado.TabIndex = 350
        Me.btnQuitaResultado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnQuitaResultado, "Quita Resultado")
        Me.btnQuitaResultado.UseVisualStyleBackColor = True
        '
        'btnEntregado
        '
        Me.btnEntregado.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEntregado.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEntregado.Image = Global.NorviNor.CRM.My.Resources.Resources.mail_box
        Me.btnEntregado.Location = New System.Drawing.Point(935, 182)
        Me.btnEntregado.Name = "btnEntregado"
        Me.btnEntregado.Size = New System.Drawing.Size(62, 45)
        Me.btnEntregado.TabIndex = 349
        Me.btnEntregado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnEntregado, "Graba seleccionados como Entregado")
        Me.btnEntregado.UseVisualStyleBackColor = True
        '
        'btnNo
        '
        Me.btnNo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNo.Image = Global.NorviNor.CRM.My.Resources.Resources.error_delete
        Me.btnNo.Location = New System.Drawing.Point(935, 47)
        Me.btnNo.Name = "btnNo"
        Me.btnNo.Size = New System.Drawing.Size(62, 45)
        Me.btnNo.TabIndex = 348
        Me.btnNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnNo, "Graba seleccionados como No Enviado (Error)")
        Me.btnNo.UseVisualStyleBackColor = True
        '
        'btnDev
        '
        Me.btnDev.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDev.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDev.Image = Global.NorviNor.CRM.My.Resources.Resources.email_error
        Me.btnDev.Location = New System.Drawing.Point(935, 92)
        Me.btnDev.Name = "btnDev"
        Me.btnDev.Size = New System.Drawing.Size(62, 45)
        Me.btnDev.TabIndex = 347
        Me.btnDev.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnDev, "Graba seleccionados como Devuelto")
        Me.btnDev.UseVisualStyleBackColor = True
        '
        'btnVenta
        '
        Me.btnVenta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVenta.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVenta.Image = Global.NorviNor.CRM.My.Resources.Resources.thumb_up
        Me.btnVenta.Location = New System.Drawing.Point(935, 406)
        Me.btnVenta.Name = "btnVenta"
        Me.btnVenta.Size = New System.Drawing.Size(62, 45)
        Me.btnVenta.TabIndex = 346
        Me.btnVenta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnVenta, "Graba seleccionados como Venta")
        Me.btnVenta.UseVisualStyleBackColor = True
        '
        'btnLead
        '
        Me.btnLead.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLead.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLead.Image = Global.NorviNor.CRM.My.Resources.Resources.email_add
        Me.btnLead.Location = New System.Drawing.Point(935, 361)
        Me.btnLead.Name = "btnLead"
        Me.btnLead.Size = New System.Drawing.Size(62, 45)
        Me.btnLead.TabIndex = 345
        Me.btnLead.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnLead, "Graba seleccionados como LEAD")
        Me.btnLead.UseVisualStyleBackColor = True
        '
        'btnLeido
        '
        Me.btnLeido.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLeido.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLeido.Image = Global.NorviNor.CRM.My.Resources.Resources.email_open
        Me.btnLeido.Location = New System.Drawing.Point(935, 227)
        Me.btnLeido.Name = "btnLeido"
        Me.btnLeido.Size = New System.Drawing.Size(62, 45)
        Me.btnLeido.TabIndex = 344
        Me.btnLeido.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnLeido, "Graba seleccionados como Abierto")
        Me.btnLeido.UseVisualStyleBackColor = True
        '
        'btnRespuesta
        '
        Me.btnRespuesta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRespuesta.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRespuesta.Image = Global.NorviNor.CRM.My.Resources.Resources.email_to_friend
        Me.btnRespuesta.Location = New System.Drawing.Point(935, 272)
        Me.btnRespuesta.Name = "btnRespuesta"
        Me.btnRespuesta.Size = New System.Drawing.Size(62, 45)
        Me.btnRespuesta.TabIndex = 343
        Me.btnRespuesta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnRespuesta, "Graba seleccionados como Respuesta")
        Me.btnRespuesta.UseVisualStyleBackColor = True
        '
        'btnRobinson
        '
        Me.btnRobinson.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRobinson.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRobinson.Image = Global.NorviNor.CRM.My.Resources.Resources.email_delete
        Me.btnRobinson.Location = New System.Drawing.Point(935, 137)
        Me.btnRobinson.Name = "btnRobinson"
        Me.btnRobinson.Size = New System.Drawing.Size(62, 45)
        Me.btnRobinson.TabIndex = 342
        Me.btnRobinson.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnRobinson, "Graba seleccionados como Robinson")
        Me.btnRobinson.UseVisualStyleBackColor = True
        '
        'btnNoInteresa
        '
        Me.btnNoInteresa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNoInteresa.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNoInteresa.Image = Global.NorviNor.CRM.My.Resources.Resources.thumb_down
        Me.btnNoInteresa.Location = New System.Drawing.Point(935, 317)
        Me.btnNoInteresa.Name = "btnNoInteresa"
        Me.btnNoInteresa.Size = New System.Drawing.Size(62, 45)
        Me.btnNoInteresa.TabIndex = 341
        Me.btnNoInteresa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnNoInteresa, "Graba seleccionados como NO Interesa")
        Me.btnNoInteresa.UseVisualStyleBackColor = True
        '
        'btnLimpiar
        '
        Me.btnLimpiar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLimpiar.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLimpiar.Image = Global.NorviNor.CRM.My.Resources.Resources.to_do_list_cheked_all
        Me.btnLimpiar.Location = New System.Drawing.Point(870, 74)
        Me.btnLimpiar.Name = "btnLimpiar"
        Me.btnLimpiar.Size = New System.Drawing.Size(59, 60)
        Me.btnLimpiar.TabIndex = 337
        Me.btnLimpiar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnLimpiar, "Verifica Emails y Elimina inválidos")
        Me.btnLimpiar.UseVisualStyleBackColor = True
        '
        'btnListaT
        '
        Me.btnListaT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnListaT.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnListaT.Image = Global.NorviNor.CRM.My.Resources.Resources.find
        Me.btnListaT.Location = New System.Drawing.Point(870, 12)
        Me.btnListaT.Name = "btnListaT"
        Me.btnListaT.Size = New System.Drawing.Size(59, 60)
        Me.btnListaT.TabIndex = 325
        Me.btnListaT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnListaT, "Selecciona Lista de Trabajo para envío")
        Me.btnListaT.UseVisualStyleBackColor = True
        '
        'btnDescargar
        '
        Me.btnDescargar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDescargar.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnDescargar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.btnDescargar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDescargar.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDescargar.ForeColor = System.Drawing.Color.White
        Me.btnDescargar.Image = Global.NorviNor.CRM.My.Resources.Resources.email_to_friend
        Me.btnDescargar.Location = New System.Drawing.Point(916, 112)
        Me.btnDescargar.Name = "btnDescargar"
        Me.btnDescargar.Size = New System.Drawing.Size(75, 50)
        Me.btnDescargar.TabIndex = 416
        Me.btnDescargar.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.ToolTip1.SetToolTip(Me.btnDescargar, "Descargar Emails Recibidos")
        Me.btnDescargar.UseVisualStyleBackColor = True
        '
        'btnExtraeWeb
        '
        Me.btnExtraeWeb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExtraeWeb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExtraeWeb.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnExtraeWeb.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Lime
        Me.btnExtraeWeb.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnExtraeWeb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExtraeWeb.Image = Global.NorviNor.CRM.My.Resources.Resources.internet_explorer
        Me.btnExtraeWeb.Location = New System.Drawing.Point(916, 265)
        Me.btnExtraeWeb.Margin = New System.Windows.Forms.Padding(4)
        Me.btnExtraeWeb.Name = "btnExtraeWeb"
        Me.btnExtraeWeb.Size = New System.Drawing.Size(75, 50)
        Me.btnExtraeWeb.TabIndex = 415
        Me.ToolTip1.SetToolTip(Me.btnExtraeWeb, "ExtraerWeb")
        Me.btnExtraeWeb.UseVisualStyleBackColor = True
        '
        'btnEmail
        '
        Me.btnEmail.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEmail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEmail.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnEmail.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Lime
        Me.btnEmail.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnEmail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEmail.Image = Global.NorviNor.CRM.My.Resources.Resources.email_go
        Me.btnEmail.Location = New System.Drawing.Point(916, 214)
        Me.btnEmail.Margin = New System.Windows.Forms.Padding(4)
        Me.btnEmail.Name = "btnEmail"
        Me.btnEmail.Size = New System.Drawing.Size(75, 50)
        Me.btnEmail.TabIndex = 407
        Me.ToolTip1.SetToolTip(Me.btnEmail, "Enviar Email")
        Me.btnEmail.UseVisualStyleBackColor = True
        Me.btnEmail.Visible = False
        '
        'btnAccion
        '
        Me.btnAccion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAccion.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAccion.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnAccion.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Lime
        Me.btnAccion.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnAccion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAccion.Image = Global.NorviNor.CRM.My.Resources.Resources.small_business
        Me.btnAccion.Location = New System.Drawing.Point(916, 316)
        Me.btnAccion.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAccion.Name = "btnAccion"
        Me.btnAccion.Size = New System.Drawing.Size(75, 50)
        Me.btnAccion.TabIndex = 408
        Me.ToolTip1.SetToolTip(Me.btnAccion, "Nueva Acción")
        Me.btnAccion.UseVisualStyleBackColor = True
        Me.btnAccion.Visible = False
        '
        'btnFicha
        '
        Me.btnFicha.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFicha.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFicha.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnFicha.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Lime
        Me.btnFicha.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnFicha.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFicha.Image = Global.NorviNor.CRM.My.Resources.Resources.group
        Me.btnFicha.Location = New System.Drawing.Point(916, 367)
        Me.btnFicha.Margin = New System.Windows.Forms.Padding(4)
        Me.btnFicha.Name = "btnFicha"
        Me.btnFicha.Size = New System.Drawing.Size(75, 50)
        Me.btnFicha.TabIndex = 409
        Me.ToolTip1.SetToolTip(Me.btnFicha, "Acceso a ficha de contacto")
        Me.btnFicha.UseVisualStyleBackColor = True
        Me.btnFicha.Visible = False
        '
        'btnActualizaRecibidos
        '
        Me.btnActualizaRecibidos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnActualizaRecibidos.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnActualizaRecibidos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.btnActualizaRecibidos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnActualizaRecibidos.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnActualizaRecibidos.ForeColor = System.Drawing.Color.Black
        Me.btnActualizaRecibidos.Image = Global.NorviNor.CRM.My.Resources.Resources.tick
        Me.btnActualizaRecibidos.Location = New System.Drawing.Point(916, 163)
        Me.btnActualizaRecibidos.Name = "btnActualizaRecibidos"
        Me.btnActualizaRecibidos.Size = New System.Drawing.Size(75, 50)
        Me.btnActualizaRecibidos.TabIndex = 401
        Me.btnActualizaRecibidos.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.ToolTip1.SetToolTip(Me.btnActualizaRecibidos, "Actualizar Emails")
        Me.btnActualizaRecibidos.UseVisualStyleBackColor = True
        Me.btnActualizaRecibidos.Visible = False
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(10, 166)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(128, 27)
        Me.Label6.TabIndex = 353
        Me.Label6.Text = "Nº límite emails"
        Me.ToolTip1.SetToolTip(Me.Label6, "Se detendrá el envío al nº de envíos que se indique")
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "Anouncement.ico")
        Me.ImageList2.Images.SetKeyName(1, "Rename.ico")
        Me.ImageList2.Images.SetKeyName(2, "Defragmentation.ico")
        '
        'WB
        '
        Me.WB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WB.Location = New System.Drawing.Point(0, 0)
        Me.WB.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WB.Name = "WB"
        Me.WB.Size = New System.Drawing.Size(165, 288)
        Me.WB.TabIndex = 290
        '
        'HTML
        '
        Me.HTML.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HTML.Appearance = System.Windows.Forms.Appearance.Button
        Me.HTML.BackColor = System.Drawing.Color.Transparent
        Me.HTML.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.HTML.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HTML.ForeColor = System.Drawing.Color.Black
        Me.HTML.Location = New System.Drawing.Point(621, 20)
        Me.HTML.Name = "HTML"
        Me.HTML.Size = New System.Drawing.Size(66, 33)
        Me.HTML.TabIndex = 295
        Me.HTML.Text = "HTML"
        Me.HTML.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.HTML.UseVisualStyleBackColor = False
        '
        'Grid
        '
        Me.Grid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grid.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Grid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grid.ColumnHeadersHeight = 40
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Grid.Location = New System.Drawing.Point(8, 229)
        Me.Grid.Name = "Grid"
        Me.Grid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        Me.Grid.RowHeadersWidth = 40
        Me.Grid.RowTemplate.Height = 30
        Me.Grid.Size = New System.Drawing.Size(921, 361)
        Me.Grid.TabIndex = 296
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(1016, 730)
        Me.ShapeContainer1.TabIndex = 292
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape2
        '
        Me.LineShape2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape2.BorderColor = System.Drawing.Color.White
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 4
        Me.LineShape2.X2 = 1012
        Me.LineShape2.Y1 = 724
        Me.LineShape2.Y2 = 723
        '
        'LineShape1
        '
        Me.LineShape1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape1.BorderColor = System.Drawing.Color.White
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 4
        Me.LineShape1.X2 = 1012
        Me.LineShape1.Y1 = 380
        Me.LineShape1.Y2 = 380
        '
        'cboMotivo
        '
        Me.cboMotivo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMotivo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMotivo.FormattingEnabled = True
        Me.cboMotivo.Location = New System.Drawing.Point(5, 25)
        Me.cboMotivo.Margin = New System.Windows.Forms.Padding(2, 0, 2, 2)
        Me.cboMotivo.Name = "cboMotivo"
        Me.cboMotivo.Size = New System.Drawing.Size(273, 26)
        Me.cboMotivo.TabIndex = 328
        '
        'cboCampana
        '
        Me.cboCampana.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboCampana.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCampana.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCampana.FormattingEnabled = True
        Me.cboCampana.Location = New System.Drawing.Point(12, 25)
        Me.cboCampana.Margin = New System.Windows.Forms.Padding(2, 0, 2, 2)
        Me.cboCampana.Name = "cboCampana"
        Me.cboCampana.Size = New System.Drawing.Size(292, 26)
        Me.cboCampana.TabIndex = 324
        '
        'cboLista
        '
        Me.cboLista.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboLista.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLista.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLista.FormattingEnabled = True
        Me.cboLista.Location = New System.Drawing.Point(5, 25)
        Me.cboLista.Margin = New System.Windows.Forms.Padding(2, 0, 2, 2)
        Me.cboLista.Name = "cboLista"
        Me.cboLista.Size = New System.Drawing.Size(292, 26)
        Me.cboLista.TabIndex = 323
        '
        'chkCLectura
        '
        Me.chkCLectura.BackColor = System.Drawing.Color.Transparent
        Me.chkCLectura.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCLectura.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCLectura.ForeColor = System.Drawing.Color.Black
        Me.chkCLectura.Location = New System.Drawing.Point(6, 162)
        Me.chkCLectura.Name = "chkCLectura"
        Me.chkCLectura.Size = New System.Drawing.Size(278, 32)
        Me.chkCLectura.TabIndex = 330
        Me.chkCLectura.Text = "Solicitar Confirmación de Lectura"
        Me.chkCLectura.UseVisualStyleBackColor = False
        '
        'PanelAsunto
        '
        Me.PanelAsunto.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelAsunto.Controls.Add(Me.GridA)
        Me.PanelAsunto.Location = New System.Drawing.Point(436, 138)
        Me.PanelAsunto.Name = "PanelAsunto"
        Me.PanelAsunto.Size = New System.Drawing.Size(555, 437)
        Me.PanelAsunto.TabIndex = 331
        Me.PanelAsunto.Visible = False
        '
        'GridA
        '
        Me.GridA.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.GridA.BackgroundColor = System.Drawing.Color.White
        Me.GridA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GridA.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridA.ColumnHeadersVisible = False
        Me.GridA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridA.GridColor = System.Drawing.Color.White
        Me.GridA.Location = New System.Drawing.Point(0, 0)
        Me.GridA.Name = "GridA"
        Me.GridA.ReadOnly = True
        Me.GridA.RowHeadersVisible = False
        Me.GridA.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridA.Size = New System.Drawing.Size(555, 437)
        Me.GridA.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cboMotivo)
        Me.GroupBox4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(286, 60)
        Me.GroupBox4.TabIndex = 333
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Motivo"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl1.Controls.Add(Me.tabHistorio)
        Me.TabControl1.Controls.Add(Me.tabEnvio)
        Me.TabControl1.Controls.Add(Me.tabContenido)
        Me.TabControl1.Controls.Add(Me.tabDestinatarios)
        Me.TabControl1.Controls.Add(Me.tabRecibidos)
        Me.TabControl1.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ImageList = Me.ImageList3
        Me.TabControl1.Location = New System.Drawing.Point(4, 86)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1005, 632)
        Me.TabControl1.TabIndex = 333
        '
        'tabHistorio
        '
        Me.tabHistorio.Controls.Add(Me.GroupBox29)
        Me.tabHistorio.Controls.Add(Me.GroupBox27)
        Me.tabHistorio.Controls.Add(Me.GridM)
        Me.tabHistorio.ImageIndex = 4
        Me.tabHistorio.Location = New System.Drawing.Point(4, 42)
        Me.tabHistorio.Name = "tabHistorio"
        Me.tabHistorio.Padding = New System.Windows.Forms.Padding(3)
        Me.tabHistorio.Size = New System.Drawing.Size(997, 586)
        Me.tabHistorio.TabIndex = 3
        Me.tabHistorio.Text = "Histórico"
        Me.tabHistorio.UseVisualStyleBackColor = True
        '
        'GroupBox27
        '
        Me.GroupBox27.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox27.Controls.Add(Me.p11)
        Me.GroupBox27.Controls.Add(Me.p10)
        Me.GroupBox27.Controls.Add(Me.p9)
        Me.GroupBox27.Controls.Add(Me.p8)
        Me.GroupBox27.Controls.Add(Me.p7)
        Me.GroupBox27.Controls.Add(Me.p6)
        Me.GroupBox27.Controls.Add(Me.p5)
        Me.GroupBox27.Controls.Add(Me.p4)
        Me.GroupBox27.Controls.Add(Me.p3)
        Me.GroupBox27.Controls.Add(Me.p2)
        Me.GroupBox27.Controls.Add(Me.p1)
        Me.GroupBox27.Controls.Add(Me.E12)
        Me.GroupBox27.Controls.Add(Me.Label35)
        Me.GroupBox27.Controls.Add(Me.E11)
        Me.GroupBox27.Controls.Add(Me.Label33)
        Me.GroupBox27.Controls.Add(Me.E10)
        Me.GroupBox27.Controls.Add(Me.Label31)
        Me.GroupBox27.Controls.Add(Me.E9)
        Me.GroupBox27.Controls.Add(Me.Label29)
        Me.GroupBox27.Controls.Add(Me.E8)
        Me.GroupBox27.Controls.Add(Me.Label27)
        Me.GroupBox27.Controls.Add(Me.E7)
        Me.GroupBox27.Controls.Add(Me.Label25)
        Me.GroupBox27.Controls.Add(Me.E6)
        Me.GroupBox27.Controls.Add(Me.Label23)
        Me.GroupBox27.Controls.Add(Me.E5)
        Me.GroupBox27.Controls.Add(Me.Label21)
        Me.GroupBox27.Controls.Add(Me.E4)
        Me.GroupBox27.Controls.Add(Me.Label19)
        Me.GroupBox27.Controls.Add(Me.E3)
        Me.GroupBox27.Controls.Add(Me.E2)
        Me.GroupBox27.Controls.Add(Me.E1)
        Me.GroupBox27.Controls.Add(Me.Label14)
        Me.GroupBox27.Controls.Add(Me.Label13)
        Me.GroupBox27.Controls.Add(Me.Label12)
        Me.GroupBox27.Location = New System.Drawing.Point(574, 54)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(417, 529)
        Me.GroupBox27.TabIndex = 1
        Me.GroupBox27.TabStop = False
        '
        'p11
        '
        Me.p11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.p11.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.p11.Location = New System.Drawing.Point(335, 444)
        Me.p11.Name = "p11"
        Me.p11.Size = New System.Drawing.Size(76, 27)
        Me.p11.TabIndex = 38
        Me.p11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'p10
        '
        Me.p10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.p10.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.p10.Location = New System.Drawing.Point(335, 408)
        Me.p10.Name = "p10"
        Me.p10.Size = New System.Drawing.Size(76, 27)
        Me.p10.TabIndex = 37
        Me.p10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'p9
        '
        Me.p9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.p9.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.p9.Location = New System.Drawing.Point(335, 372)
        Me.p9.Name = "p9"
        Me.p9.Size = New System.Drawing.Size(76, 27)
        Me.p9.TabIndex = 36
        Me.p9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'p8
        '
        Me.p8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.p8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.p8.Location = New System.Drawing.Point(335, 335)
        Me.p8.Name = "p8"
        Me.p8.Size = New System.Drawing.Size(76, 27)
        Me.p8.TabIndex = 35
        Me.p8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'p7
        '
        Me.p7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.p7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.p7.Location = New System.Drawing.Point(335, 298)
        Me.p7.Name = "p7"
        Me.p7.Size = New System.Drawing.Size(76, 27)
        Me.p7.TabIndex = 34
        Me.p7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'p6
        '
        Me.p6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.p6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.p6.Location = New System.Drawing.Point(335, 261)
        Me.p6.Name = "p6"
        Me.p6.Size = New System.Drawing.Size(76, 27)
        Me.p6.TabIndex = 33
        Me.p6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'p5
        '
        Me.p5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.p5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.p5.Location = New System.Drawing.Point(335, 223)
        Me.p5.Name = "p5"
        Me.p5.Size = New System.Drawing.Size(76, 27)
        Me.p5.TabIndex = 32
        Me.p5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'p4
        '
        Me.p4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.p4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.p4.Location = New System.Drawing.Point(335, 188)
        Me.p4.Name = "p4"
        Me.p4.Size = New System.Drawing.Size(76, 27)
        Me.p4.TabIndex = 31
        Me.p4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'p3
        '
        Me.p3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.p3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.p3.Location = New System.Drawing.Point(335, 153)
        Me.p3.Name = "p3"
        Me.p3.Size = New System.Drawing.Size(76, 27)
        Me.p3.TabIndex = 30
        Me.p3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'p2
        '
        Me.p2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.p2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.p2.Location = New System.Drawing.Point(335, 117)
        Me.p2.Name = "p2"
        Me.p2.Size = New System.Drawing.Size(76, 27)
        Me.p2.TabIndex = 29
        Me.p2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'p1
        '
        Me.p1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.p1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.p1.Location = New System.Drawing.Point(335, 80)
        Me.p1.Name = "p1"
        Me.p1.Size = New System.Drawing.Size(76, 27)
        Me.p1.TabIndex = 28
        Me.p1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'E12
        '
        Me.E12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.E12.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.E12.Location = New System.Drawing.Point(206, 444)
        Me.E12.Name = "E12"
        Me.E12.Size = New System.Drawing.Size(123, 27)
        Me.E12.TabIndex = 27
        Me.E12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Me.Label35.Image = Global.NorviNor.CRM.My.Resources.Resources.thumb_up
        Me.Label35.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label35.Location = New System.Drawing.Point(24, 439)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(176, 35)
        Me.Label35.TabIndex = 26
        Me.Label35.Text = "Venta"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'E11
        '
        Me.E11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.E11.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.E11.Location = New System.Drawing.Point(206, 408)
        Me.E11.Name = "E11"
        Me.E11.Size = New System.Drawing.Size(123, 27)
        Me.E11.TabIndex = 25
        Me.E11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label33
        '
        Me.Label33.Image = Global.NorviNor.CRM.My.Resources.Resources.date_add
        Me.Label33.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label33.Location = New System.Drawing.Point(24, 403)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(176, 35)
        Me.Label33.TabIndex = 24
        Me.Label33.Text = "Lead +"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'E10
        '
        Me.E10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.E10.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.E10.Location = New System.Drawing.Point(206, 372)
        Me.E10.Name = "E10"
        Me.E10.Size = New System.Drawing.Size(123, 27)
        Me.E10.TabIndex = 23
        Me.E10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.Label31.Image = Global.NorviNor.CRM.My.Resources.Resources.thumb_down
        Me.Label31.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label31.Location = New System.Drawing.Point(24, 367)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(176, 35)
        Me.Label31.TabIndex = 22
        Me.Label31.Text = "NO interesa"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'E9
        '
        Me.E9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.E9.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.E9.Location = New System.Drawing.Point(206, 335)
        Me.E9.Name = "E9"
        Me.E9.Size = New System.Drawing.Size(123, 27)
        Me.E9.TabIndex = 21
        Me.E9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.Image = Global.NorviNor.CRM.My.Resources.Resources.email_to_friend
        Me.Label29.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label29.Location = New System.Drawing.Point(24, 330)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(176, 35)
        Me.Label29.TabIndex = 20
        Me.Label29.Text = "Respondidos"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'E8
        '
        Me.E8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.E8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.E8.Location = New System.Drawing.Point(206, 298)
        Me.E8.Name = "E8"
        Me.E8.Size = New System.Drawing.Size(123, 27)
        Me.E8.TabIndex = 19
        Me.E8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.Image = Global.NorviNor.CRM.My.Resources.Resources.email_delete
        Me.Label27.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label27.Location = New System.Drawing.Point(24, 293)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(176, 35)
        Me.Label27.TabIndex = 18
        Me.Label27.Text = "Robison"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'E7
        '
        Me.E7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.E7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.E7.Location = New System.Drawing.Point(206, 261)
        Me.E7.Name = "E7"
        Me.E7.Size = New System.Drawing.Size(123, 27)
        Me.E7.TabIndex = 17
        Me.E7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.Image = Global.NorviNor.CRM.My.Resources.Resources.email_error
        Me.Label25.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label25.Location = New System.Drawing.Point(24, 256)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(176, 35)
        Me.Label25.TabIndex = 16
        Me.Label25.Text = "Devueltos"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'E6
        '
        Me.E6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.E6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.E6.Location = New System.Drawing.Point(206, 223)
        Me.E6.Name = "E6"
        Me.E6.Size = New System.Drawing.Size(123, 29)
        Me.E6.TabIndex = 15
        Me.E6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.Image = Global.NorviNor.CRM.My.Resources.Resources.email_open
        Me.Label23.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label23.Location = New System.Drawing.Point(24, 218)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(176, 37)
        Me.Label23.TabIndex = 14
        Me.Label23.Text = "Leídos"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'E5
        '
        Me.E5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.E5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.E5.Location = New System.Drawing.Point(206, 188)
        Me.E5.Name = "E5"
        Me.E5.Size = New System.Drawing.Size(123, 27)
        Me.E5.TabIndex = 13
        Me.E5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.Image = Global.NorviNor.CRM.My.Resources.Resources.mail_box
        Me.Label21.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label21.Location = New System.Drawing.Point(24, 183)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(176, 35)
        Me.Label21.TabIndex = 12
        Me.Label21.Text = "Entregados"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'E4
        '
        Me.E4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.E4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.E4.Location = New System.Drawing.Point(206, 153)
        Me.E4.Name = "E4"
        Me.E4.Size = New System.Drawing.Size(123, 27)
        Me.E4.TabIndex = 11
        Me.E4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.Image = Global.NorviNor.CRM.My.Resources.Resources.email_go
        Me.Label19.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label19.Location = New System.Drawing.Point(24, 148)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(176, 35)
        Me.Label19.TabIndex = 10
        Me.Label19.Text = "Correctos"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'E3
        '
        Me.E3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.E3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.E3.Location = New System.Drawing.Point(206, 117)
        Me.E3.Name = "E3"
        Me.E3.Size = New System.Drawing.Size(123, 27)
        Me.E3.TabIndex = 9
        Me.E3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'E2
        '
        Me.E2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.E2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.E2.Location = New System.Drawing.Point(206, 80)
        Me.E2.Name = "E2"
        Me.E2.Size = New System.Drawing.Size(123, 27)
        Me.E2.TabIndex = 8
        Me.E2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'E1
        '
        Me.E1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.E1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.E1.Location = New System.Drawing.Point(206, 37)
        Me.E1.Name = "E1"
        Me.E1.Size = New System.Drawing.Size(123, 27)
        Me.E1.TabIndex = 7
        Me.E1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.Image = Global.NorviNor.CRM.My.Resources.Resources.group
        Me.Label14.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label14.Location = New System.Drawing.Point(24, 32)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(176, 35)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "Contactos Lista"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Image = Global.NorviNor.CRM.My.Resources.Resources.email_go
        Me.Label13.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label13.Location = New System.Drawing.Point(24, 75)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(176, 35)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Enviados"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Image = Global.NorviNor.CRM.My.Resources.Resources.error_delete
        Me.Label12.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label12.Location = New System.Drawing.Point(24, 110)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(176, 34)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Con Error"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GridM
        '
        Me.GridM.AllowUserToAddRows = False
        Me.GridM.AllowUserToDeleteRows = False
        Me.GridM.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridM.BackgroundColor = System.Drawing.Color.White
        Me.GridM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GridM.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridM.Location = New System.Drawing.Point(6, 12)
        Me.GridM.Name = "GridM"
        Me.GridM.ReadOnly = True
        Me.GridM.RowHeadersWidth = 30
        Me.GridM.RowTemplate.Height = 30
        Me.GridM.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridM.Size = New System.Drawing.Size(562, 568)
        Me.GridM.TabIndex = 0
        '
        'tabEnvio
        '
        Me.tabEnvio.Controls.Add(Me.GroupBox28)
        Me.tabEnvio.Controls.Add(Me.GroupBox26)
        Me.tabEnvio.Controls.Add(Me.GroupBox25)
        Me.tabEnvio.Controls.Add(Me.GroupBox15)
        Me.tabEnvio.Controls.Add(Me.GroupBox14)
        Me.tabEnvio.Controls.Add(Me.btnEnviar)
        Me.tabEnvio.ImageIndex = 2
        Me.tabEnvio.Location = New System.Drawing.Point(4, 42)
        Me.tabEnvio.Name = "tabEnvio"
        Me.tabEnvio.Padding = New System.Windows.Forms.Padding(3)
        Me.tabEnvio.Size = New System.Drawing.Size(997, 586)
        Me.tabEnvio.TabIndex = 4
        Me.tabEnvio.Text = "1) Envío"
        Me.tabEnvio.UseVisualStyleBackColor = True
        '
        'GroupBox26
        '
        Me.GroupBox26.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox26.Controls.Add(Me.Label6)
        Me.GroupBox26.Controls.Add(Me.txtEnvios)
        Me.GroupBox26.Controls.Add(Me.PromedioEnvio)
        Me.GroupBox26.Controls.Add(Me.TiempoEnvio)
        Me.GroupBox26.Controls.Add(Me.FHFinal)
        Me.GroupBox26.Controls.Add(Me.FHInicio)
        Me.GroupBox26.Controls.Add(Me.lblPromedio)
        Me.GroupBox26.Controls.Add(Me.lblTiempo)
        Me.GroupBox26.Controls.Add(Me.lblFinal)
        Me.GroupBox26.Controls.Add(Me.LabelInicio)
        Me.GroupBox26.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox26.Location = New System.Drawing.Point(670, 6)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(250, 208)
        Me.GroupBox26.TabIndex = 340
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Text = "Envío"
        '
        'txtEnvios
        '
        Me.txtEnvios.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnvios.Location = New System.Drawing.Point(144, 165)
        Me.txtEnvios.Name = "txtEnvios"
        Me.txtEnvios.Size = New System.Drawing.Size(95, 29)
        Me.txtEnvios.TabIndex = 352
        '
        'PromedioEnvio
        '
        Me.PromedioEnvio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PromedioEnvio.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PromedioEnvio.Location = New System.Drawing.Point(144, 132)
        Me.PromedioEnvio.Name = "PromedioEnvio"
        Me.PromedioEnvio.Size = New System.Drawing.Size(96, 27)
        Me.PromedioEnvio.TabIndex = 7
        Me.PromedioEnvio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TiempoEnvio
        '
        Me.TiempoEnvio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TiempoEnvio.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TiempoEnvio.Location = New System.Drawing.Point(144, 100)
        Me.TiempoEnvio.Name = "TiempoEnvio"
        Me.TiempoEnvio.Size = New System.Drawing.Size(96, 27)
        Me.TiempoEnvio.TabIndex = 6
        Me.TiempoEnvio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FHFinal
        '
        Me.FHFinal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FHFinal.Location = New System.Drawing.Point(59, 66)
        Me.FHFinal.Mask = "00/00/0000 00:00:00"
        Me.FHFinal.Name = "FHFinal"
        Me.FHFinal.Size = New System.Drawing.Size(181, 29)
        Me.FHFinal.TabIndex = 5
        Me.FHFinal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.FHFinal.ValidatingType = GetType(Date)
        '
        'FHInicio
        '
        Me.FHInicio.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FHInicio.Location = New System.Drawing.Point(59, 33)
        Me.FHInicio.Mask = "00/00/0000 00:00:00"
        Me.FHInicio.Name = "FHInicio"
        Me.FHInicio.Size = New System.Drawing.Size(181, 29)
        Me.FHInicio.TabIndex = 4
        Me.FHInicio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblPromedio
        '
        Me.lblPromedio.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPromedio.Location = New System.Drawing.Point(10, 135)
        Me.lblPromedio.Name = "lblPromedio"
        Me.lblPromedio.Size = New System.Drawing.Size(190, 27)
        Me.lblPromedio.TabIndex = 3
        Me.lblPromedio.Text = "Promedio Email"
        '
        'lblTiempo
        '
        Me.lblTiempo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTiempo.Location = New System.Drawing.Point(10, 101)
        Me.lblTiempo.Name = "lblTiempo"
        Me.lblTiempo.Size = New System.Drawing.Size(101, 27)
        Me.lblTiempo.TabIndex = 2
        Me.lblTiempo.Text = "Tiempo"
        '
        'lblFinal
        '
        Me.lblFinal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFinal.Location = New System.Drawing.Point(10, 65)
        Me.lblFinal.Name = "lblFinal"
        Me.lblFinal.Size = New System.Drawing.Size(100, 27)
        Me.lblFinal.TabIndex = 1
        Me.lblFinal.Text = "Final"
        '
        'LabelInicio
        '
        Me.LabelInicio.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelInicio.Location = New System.Drawing.Point(10, 36)
        Me.LabelInicio.Name = "LabelInicio"
        Me.LabelInicio.Size = New System.Drawing.Size(100, 27)
        Me.LabelInicio.TabIndex = 0
        Me.LabelInicio.Text = "Inicio"
        '
        'GroupBox25
        '
        Me.GroupBox25.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox25.Controls.Add(Me.FHPlanificador)
        Me.GroupBox25.Controls.Add(Me.chkPlanificador)
        Me.GroupBox25.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox25.Location = New System.Drawing.Point(670, 214)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(250, 61)
        Me.GroupBox25.TabIndex = 339
        Me.GroupBox25.TabStop = False
        Me.GroupBox25.Text = "Usar Planificador "
        '
        'FHPlanificador
        '
        Me.FHPlanificador.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FHPlanificador.Location = New System.Drawing.Point(108, 25)
        Me.FHPlanificador.Mask = "00/00/0000 00:00"
        Me.FHPlanificador.Name = "FHPlanificador"
        Me.FHPlanificador.Size = New System.Drawing.Size(132, 29)
        Me.FHPlanificador.TabIndex = 343
        Me.FHPlanificador.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.FHPlanificador.ValidatingType = GetType(Date)
        '
        'chkPlanificador
        '
        Me.chkPlanificador.AutoSize = True
        Me.chkPlanificador.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPlanificador.Location = New System.Drawing.Point(17, 28)
        Me.chkPlanificador.Name = "chkPlanificador"
        Me.chkPlanificador.Size = New System.Drawing.Size(91, 25)
        Me.chkPlanificador.TabIndex = 342
        Me.chkPlanificador.Text = "Enviar el:"
        Me.chkPlanificador.UseVisualStyleBackColor = True
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.GroupBox24)
        Me.GroupBox15.Controls.Add(Me.GroupBox23)
        Me.GroupBox15.Controls.Add(Me.GroupBox22)
        Me.GroupBox15.Controls.Add(Me.GroupBox21)
        Me.GroupBox15.Controls.Add(Me.GroupBox20)
        Me.GroupBox15.Controls.Add(Me.GroupBox19)
        Me.GroupBox15.Controls.Add(Me.GroupBox18)
        Me.GroupBox15.Controls.Add(Me.GroupBox17)
        Me.GroupBox15.Controls.Add(Me.GroupBox16)
        Me.GroupBox15.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox15.Location = New System.Drawing.Point(14, 270)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(977, 294)
        Me.GroupBox15.TabIndex = 2
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Resultados Esperados"
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.cbo1NoEnv)
        Me.GroupBox24.Controls.Add(Me.Button9)
        Me.GroupBox24.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox24.Location = New System.Drawing.Point(12, 40)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(316, 70)
        Me.GroupBox24.TabIndex = 361
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "NO Enviado (error)"
        '
        'cbo1NoEnv
        '
        Me.cbo1NoEnv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbo1NoEnv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo1NoEnv.FormattingEnabled = True
        Me.cbo1NoEnv.Location = New System.Drawing.Point(65, 28)
        Me.cbo1NoEnv.Name = "cbo1NoEnv"
        Me.cbo1NoEnv.Size = New System.Drawing.Size(245, 29)
        Me.cbo1NoEnv.TabIndex = 348
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.cbo7No)
        Me.GroupBox23.Controls.Add(Me.Button8)
        Me.GroupBox23.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox23.Location = New System.Drawing.Point(650, 40)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(321, 70)
        Me.GroupBox23.TabIndex = 360
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "NO interesa"
        '
        'cbo7No
        '
        Me.cbo7No.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbo7No.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo7No.FormattingEnabled = True
        Me.cbo7No.Location = New System.Drawing.Point(65, 28)
        Me.cbo7No.Name = "cbo7No"
        Me.cbo7No.Size = New System.Drawing.Size(250, 29)
        Me.cbo7No.TabIndex = 348
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.cbo4Entregado)
        Me.GroupBox22.Controls.Add(Me.Button7)
        Me.GroupBox22.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox22.Location = New System.Drawing.Point(334, 40)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(310, 70)
        Me.GroupBox22.TabIndex = 359
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "Entregado"
        '
        'cbo4Entregado
        '
        Me.cbo4Entregado.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbo4Entregado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo4Entregado.FormattingEnabled = True
        Me.cbo4Entregado.Location = New System.Drawing.Point(65, 28)
        Me.cbo4Entregado.Name = "cbo4Entregado"
        Me.cbo4Entregado.Size = New System.Drawing.Size(239, 29)
        Me.cbo4Entregado.TabIndex = 348
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.cbo6Res)
        Me.GroupBox21.Controls.Add(Me.Button4)
        Me.GroupBox21.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox21.Location = New System.Drawing.Point(334, 198)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(310, 70)
        Me.GroupBox21.TabIndex = 358
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "Respuesta"
        '
        'cbo6Res
        '
        Me.cbo6Res.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbo6Res.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo6Res.FormattingEnabled = True
        Me.cbo6Res.Location = New System.Drawing.Point(65, 28)
        Me.cbo6Res.Name = "cbo6Res"
        Me.cbo6Res.Size = New System.Drawing.Size(239, 29)
        Me.cbo6Res.TabIndex = 348
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.cbo5Leido)
        Me.GroupBox20.Controls.Add(Me.Button3)
        Me.GroupBox20.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox20.Location = New System.Drawing.Point(334, 122)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(310, 70)
        Me.GroupBox20.TabIndex = 357
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Leído"
        '
        'cbo5Leido
        '
        Me.cbo5Leido.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbo5Leido.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo5Leido.FormattingEnabled = True
        Me.cbo5Leido.Location = New System.Drawing.Point(65, 28)
        Me.cbo5Leido.Name = "cbo5Leido"
        Me.cbo5Leido.Size = New System.Drawing.Size(239, 29)
        Me.cbo5Leido.TabIndex = 348
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.cbo3Rob)
        Me.GroupBox19.Controls.Add(Me.Button5)
        Me.GroupBox19.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox19.Location = New System.Drawing.Point(12, 198)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(316, 70)
        Me.GroupBox19.TabIndex = 356
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "Robinson"
        '
        'cbo3Rob
        '
        Me.cbo3Rob.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbo3Rob.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo3Rob.FormattingEnabled = True
        Me.cbo3Rob.Location = New System.Drawing.Point(65, 28)
        Me.cbo3Rob.Name = "cbo3Rob"
        Me.cbo3Rob.Size = New System.Drawing.Size(245, 29)
        Me.cbo3Rob.TabIndex = 348
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.cbo9Venta)
        Me.GroupBox18.Controls.Add(Me.Button1)
        Me.GroupBox18.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox18.Location = New System.Drawing.Point(650, 198)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(321, 70)
        Me.GroupBox18.TabIndex = 355
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Conversión / Venta"
        '
        'cbo9Venta
        '
        Me.cbo9Venta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbo9Venta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo9Venta.FormattingEnabled = True
        Me.cbo9Venta.Location = New System.Drawing.Point(65, 28)
        Me.cbo9Venta.Name = "cbo9Venta"
        Me.cbo9Venta.Size = New System.Drawing.Size(250, 29)
        Me.cbo9Venta.TabIndex = 348
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.cbo8Lead)
        Me.GroupBox17.Controls.Add(Me.Button2)
        Me.GroupBox17.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox17.Location = New System.Drawing.Point(650, 122)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(321, 70)
        Me.GroupBox17.TabIndex = 354
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Concertación Visita  / LEAD"
        '
        'cbo8Lead
        '
        Me.cbo8Lead.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbo8Lead.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo8Lead.FormattingEnabled = True
        Me.cbo8Lead.Location = New System.Drawing.Point(65, 28)
        Me.cbo8Lead.Name = "cbo8Lead"
        Me.cbo8Lead.Size = New System.Drawing.Size(250, 29)
        Me.cbo8Lead.TabIndex = 348
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.cbo2Dev)
        Me.GroupBox16.Controls.Add(Me.Button6)
        Me.GroupBox16.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox16.Location = New System.Drawing.Point(12, 122)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(316, 70)
        Me.GroupBox16.TabIndex = 353
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Devuelto"
        '
        'cbo2Dev
        '
        Me.cbo2Dev.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbo2Dev.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo2Dev.FormattingEnabled = True
        Me.cbo2Dev.Location = New System.Drawing.Point(65, 28)
        Me.cbo2Dev.Name = "cbo2Dev"
        Me.cbo2Dev.Size = New System.Drawing.Size(245, 29)
        Me.cbo2Dev.TabIndex = 348
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.SSLImap)
        Me.GroupBox14.Controls.Add(Me.PuertoIMAP)
        Me.GroupBox14.Controls.Add(Me.Label17)
        Me.GroupBox14.Controls.Add(Me.ServidorIMAP)
        Me.GroupBox14.Controls.Add(Me.Label16)
        Me.GroupBox14.Controls.Add(Me.Button13)
        Me.GroupBox14.Controls.Add(Me.Button12)
        Me.GroupBox14.Controls.Add(Me.EmailSSL)
        Me.GroupBox14.Controls.Add(Me.Button11)
        Me.GroupBox14.Controls.Add(Me.Label42)
        Me.GroupBox14.Controls.Add(Me.Button10)
        Me.GroupBox14.Controls.Add(Me.EmailPuerto)
        Me.GroupBox14.Controls.Add(Me.EmailServidor)
        Me.GroupBox14.Controls.Add(Me.EmailPwd)
        Me.GroupBox14.Controls.Add(Me.Label41)
        Me.GroupBox14.Controls.Add(Me.EmailCta)
        Me.GroupBox14.Controls.Add(Me.EmailDireccion)
        Me.GroupBox14.Controls.Add(Me.Label40)
        Me.GroupBox14.Controls.Add(Me.Label39)
        Me.GroupBox14.Controls.Add(Me.Label38)
        Me.GroupBox14.Controls.Add(Me.Label37)
        Me.GroupBox14.Controls.Add(Me.EmailUsu)
        Me.GroupBox14.Controls.Add(Me.Label36)
        Me.GroupBox14.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox14.Location = New System.Drawing.Point(11, 6)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(647, 258)
        Me.GroupBox14.TabIndex = 1
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Cuenta Email Remitente"
        '
        'PuertoIMAP
        '
        Me.PuertoIMAP.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PuertoIMAP.Location = New System.Drawing.Point(417, 211)
        Me.PuertoIMAP.Name = "PuertoIMAP"
        Me.PuertoIMAP.Size = New System.Drawing.Size(99, 29)
        Me.PuertoIMAP.TabIndex = 351
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(346, 212)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(65, 32)
        Me.Label17.TabIndex = 350
        Me.Label17.Text = "Puerto"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ServidorIMAP
        '
        Me.ServidorIMAP.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ServidorIMAP.Location = New System.Drawing.Point(147, 179)
        Me.ServidorIMAP.Name = "ServidorIMAP"
        Me.ServidorIMAP.Size = New System.Drawing.Size(493, 29)
        Me.ServidorIMAP.TabIndex = 349
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(16, 177)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(126, 33)
        Me.Label16.TabIndex = 348
        Me.Label16.Text = "Servidor IMAP"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(42, 155)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(0, 21)
        Me.Label42.TabIndex = 12
        '
        'EmailPuerto
        '
        Me.EmailPuerto.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmailPuerto.Location = New System.Drawing.Point(417, 118)
        Me.EmailPuerto.Name = "EmailPuerto"
        Me.EmailPuerto.Size = New System.Drawing.Size(99, 29)
        Me.EmailPuerto.TabIndex = 11
        '
        'EmailServidor
        '
        Me.EmailServidor.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmailServidor.Location = New System.Drawing.Point(147, 149)
        Me.EmailServidor.Name = "EmailServidor"
        Me.EmailServidor.Size = New System.Drawing.Size(493, 29)
        Me.EmailServidor.TabIndex = 10
        '
        'EmailPwd
        '
        Me.EmailPwd.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmailPwd.Location = New System.Drawing.Point(147, 118)
        Me.EmailPwd.Name = "EmailPwd"
        Me.EmailPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.EmailPwd.Size = New System.Drawing.Size(183, 29)
        Me.EmailPwd.TabIndex = 9
        Me.EmailPwd.UseSystemPasswordChar = True
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(46, 117)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(96, 30)
        Me.Label41.TabIndex = 8
        Me.Label41.Text = "Contraseña"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EmailCta
        '
        Me.EmailCta.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmailCta.Location = New System.Drawing.Point(147, 87)
        Me.EmailCta.Name = "EmailCta"
        Me.EmailCta.Size = New System.Drawing.Size(493, 29)
        Me.EmailCta.TabIndex = 7
        '
        'EmailDireccion
        '
        Me.EmailDireccion.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmailDireccion.Location = New System.Drawing.Point(147, 56)
        Me.EmailDireccion.Name = "EmailDireccion"
        Me.EmailDireccion.Size = New System.Drawing.Size(493, 29)
        Me.EmailDireccion.TabIndex = 6
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(16, 147)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(126, 33)
        Me.Label40.TabIndex = 5
        Me.Label40.Text = "Servidor SMTP"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(50, 87)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(91, 28)
        Me.Label39.TabIndex = 4
        Me.Label39.Text = "Cuenta"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(54, 56)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(87, 27)
        Me.Label38.TabIndex = 3
        Me.Label38.Text = "Email"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(346, 119)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(65, 32)
        Me.Label37.TabIndex = 2
        Me.Label37.Text = "Puerto"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EmailUsu
        '
        Me.EmailUsu.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmailUsu.Location = New System.Drawing.Point(147, 25)
        Me.EmailUsu.Name = "EmailUsu"
        Me.EmailUsu.Size = New System.Drawing.Size(493, 29)
        Me.EmailUsu.TabIndex = 1
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(58, 23)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(84, 30)
        Me.Label36.TabIndex = 0
        Me.Label36.Text = "Nombre"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tabContenido
        '
        Me.tabContenido.Controls.Add(Me.chkEntrega)
        Me.tabContenido.Controls.Add(Me.lblY)
        Me.tabContenido.Controls.Add(Me.lblX)
        Me.tabContenido.Controls.Add(Me.PanelAsunto)
        Me.tabContenido.Controls.Add(Me.PanelTexto)
        Me.tabContenido.Controls.Add(Me.PanelWB)
        Me.tabContenido.Controls.Add(Me.GroupBox11)
        Me.tabContenido.Controls.Add(Me.GroupBox10)
        Me.tabContenido.Controls.Add(Me.GroupBox9)
        Me.tabContenido.Controls.Add(Me.GroupBox7)
        Me.tabContenido.Controls.Add(Me.GroupBox4)
        Me.tabContenido.Controls.Add(Me.chkCLectura)
        Me.tabContenido.ImageIndex = 1
        Me.tabContenido.Location = New System.Drawing.Point(4, 42)
        Me.tabContenido.Name = "tabContenido"
        Me.tabContenido.Padding = New System.Windows.Forms.Padding(3)
        Me.tabContenido.Size = New System.Drawing.Size(997, 586)
        Me.tabContenido.TabIndex = 1
        Me.tabContenido.Text = "2) Contenido"
        Me.tabContenido.UseVisualStyleBackColor = True
        '
        'chkEntrega
        '
        Me.chkEntrega.BackColor = System.Drawing.Color.Transparent
        Me.chkEntrega.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkEntrega.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEntrega.ForeColor = System.Drawing.Color.Black
        Me.chkEntrega.Location = New System.Drawing.Point(6, 138)
        Me.chkEntrega.Name = "chkEntrega"
        Me.chkEntrega.Size = New System.Drawing.Size(278, 30)
        Me.chkEntrega.TabIndex = 342
        Me.chkEntrega.Text = "Confirmación de Entrega"
        Me.chkEntrega.UseVisualStyleBackColor = False
        '
        'lblY
        '
        Me.lblY.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblY.Location = New System.Drawing.Point(11, 209)
        Me.lblY.Name = "lblY"
        Me.lblY.Size = New System.Drawing.Size(133, 369)
        Me.lblY.TabIndex = 341
        Me.lblY.Text = "Referencia Posición Y"
        Me.lblY.Visible = False
        '
        'lblX
        '
        Me.lblX.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblX.Location = New System.Drawing.Point(6, 209)
        Me.lblX.Name = "lblX"
        Me.lblX.Size = New System.Drawing.Size(985, 29)
        Me.lblX.TabIndex = 340
        Me.lblX.Text = "Referencia Posición X"
        Me.lblX.Visible = False
        '
        'PanelTexto
        '
        Me.PanelTexto.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelTexto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelTexto.Controls.Add(Me.Texto)
        Me.PanelTexto.Location = New System.Drawing.Point(527, 213)
        Me.PanelTexto.Name = "PanelTexto"
        Me.PanelTexto.Size = New System.Drawing.Size(448, 367)
        Me.PanelTexto.TabIndex = 339
        Me.PanelTexto.Visible = False
        '
        'PanelWB
        '
        Me.PanelWB.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelWB.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelWB.Controls.Add(Me.WB)
        Me.PanelWB.Location = New System.Drawing.Point(218, 263)
        Me.PanelWB.Name = "PanelWB"
        Me.PanelWB.Size = New System.Drawing.Size(169, 292)
        Me.PanelWB.TabIndex = 338
        Me.PanelWB.Visible = False
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.PrioridadA)
        Me.GroupBox11.Controls.Add(Me.PrioridadN)
        Me.GroupBox11.Controls.Add(Me.PrioridadB)
        Me.GroupBox11.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox11.Location = New System.Drawing.Point(6, 72)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(286, 60)
        Me.GroupBox11.TabIndex = 337
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Prioridad"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.btnAdjuntar)
        Me.GroupBox10.Controls.Add(Me.Adjuntos)
        Me.GroupBox10.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.Location = New System.Drawing.Point(298, 138)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(684, 60)
        Me.GroupBox10.TabIndex = 336
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Adjuntos"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.cboPlantilla)
        Me.GroupBox9.Controls.Add(Me.btnBuevaC)
        Me.GroupBox9.Controls.Add(Me.btnGrabarC)
        Me.GroupBox9.Controls.Add(Me.btnVP)
        Me.GroupBox9.Controls.Add(Me.HTML)
        Me.GroupBox9.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(298, 72)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(693, 60)
        Me.GroupBox9.TabIndex = 335
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Plantilla"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label5)
        Me.GroupBox7.Controls.Add(Me.Label9)
        Me.GroupBox7.Controls.Add(Me.Asunto)
        Me.GroupBox7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(298, 6)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(693, 60)
        Me.GroupBox7.TabIndex = 334
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Asunto"
        '
        'tabDestinatarios
        '
        Me.tabDestinatarios.Controls.Add(Me.lblEmail)
        Me.tabDestinatarios.Controls.Add(Me.GroupBox6)
        Me.tabDestinatarios.Controls.Add(Me.btnMovimientos)
        Me.tabDestinatarios.Controls.Add(Me.btnEnviarSelec)
        Me.tabDestinatarios.Controls.Add(Me.Progreso)
        Me.tabDestinatarios.Controls.Add(Me.GroupBox8)
        Me.tabDestinatarios.Controls.Add(Me.GroupBox5)
        Me.tabDestinatarios.Controls.Add(Me.GroupBox3)
        Me.tabDestinatarios.Controls.Add(Me.Grid)
        Me.tabDestinatarios.Controls.Add(Me.GroupBox2)
        Me.tabDestinatarios.Controls.Add(Me.btnGrabaLinea)
        Me.tabDestinatarios.Controls.Add(Me.btnContactos)
        Me.tabDestinatarios.Controls.Add(Me.btnQuitaResultado)
        Me.tabDestinatarios.Controls.Add(Me.btnEntregado)
        Me.tabDestinatarios.Controls.Add(Me.btnNo)
        Me.tabDestinatarios.Controls.Add(Me.btnDev)
        Me.tabDestinatarios.Controls.Add(Me.btnVenta)
        Me.tabDestinatarios.Controls.Add(Me.btnLead)
        Me.tabDestinatarios.Controls.Add(Me.btnLeido)
        Me.tabDestinatarios.Controls.Add(Me.btnRespuesta)
        Me.tabDestinatarios.Controls.Add(Me.btnRobinson)
        Me.tabDestinatarios.Controls.Add(Me.btnNoInteresa)
        Me.tabDestinatarios.Controls.Add(Me.btnLimpiar)
        Me.tabDestinatarios.Controls.Add(Me.btnListaT)
        Me.tabDestinatarios.ForeColor = System.Drawing.Color.Black
        Me.tabDestinatarios.ImageIndex = 0
        Me.tabDestinatarios.Location = New System.Drawing.Point(4, 42)
        Me.tabDestinatarios.Name = "tabDestinatarios"
        Me.tabDestinatarios.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDestinatarios.Size = New System.Drawing.Size(997, 586)
        Me.tabDestinatarios.TabIndex = 0
        Me.tabDestinatarios.Text = "3) Destinatarios"
        Me.tabDestinatarios.UseVisualStyleBackColor = True
        '
        'lblEmail
        '
        Me.lblEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEmail.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblEmail.Location = New System.Drawing.Point(627, 199)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(295, 24)
        Me.lblEmail.TabIndex = 339
        Me.lblEmail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblEmail.Visible = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label10)
        Me.GroupBox6.Controls.Add(Me.lblEnviadosKO)
        Me.GroupBox6.Controls.Add(Me.Label7)
        Me.GroupBox6.Controls.Add(Me.lblEnviadosOK)
        Me.GroupBox6.Controls.Add(Me.Label4)
        Me.GroupBox6.Controls.Add(Me.lblRepetidos)
        Me.GroupBox6.Controls.Add(Me.Label1)
        Me.GroupBox6.Controls.Add(Me.lblListaC)
        Me.GroupBox6.Controls.Add(Me.Label3)
        Me.GroupBox6.Controls.Add(Me.Label2)
        Me.GroupBox6.Controls.Add(Me.lblEnviados)
        Me.GroupBox6.Controls.Add(Me.lblCabecera)
        Me.GroupBox6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(6, 137)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(619, 86)
        Me.GroupBox6.TabIndex = 336
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Contactos"
        '
        'lblEnviadosKO
        '
        Me.lblEnviadosKO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEnviadosKO.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnviadosKO.Location = New System.Drawing.Point(523, 51)
        Me.lblEnviadosKO.Name = "lblEnviadosKO"
        Me.lblEnviadosKO.Size = New System.Drawing.Size(86, 27)
        Me.lblEnviadosKO.TabIndex = 12
        Me.lblEnviadosKO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEnviadosOK
        '
        Me.lblEnviadosOK.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEnviadosOK.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnviadosOK.Location = New System.Drawing.Point(523, 23)
        Me.lblEnviadosOK.Name = "lblEnviadosOK"
        Me.lblEnviadosOK.Size = New System.Drawing.Size(86, 27)
        Me.lblEnviadosOK.TabIndex = 10
        Me.lblEnviadosOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRepetidos
        '
        Me.lblRepetidos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRepetidos.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRepetidos.Location = New System.Drawing.Point(302, 51)
        Me.lblRepetidos.Name = "lblRepetidos"
        Me.lblRepetidos.Size = New System.Drawing.Size(86, 27)
        Me.lblRepetidos.TabIndex = 8
        Me.lblRepetidos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 21)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Lista"
        '
        'lblListaC
        '
        Me.lblListaC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblListaC.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblListaC.Location = New System.Drawing.Point(93, 23)
        Me.lblListaC.Name = "lblListaC"
        Me.lblListaC.Size = New System.Drawing.Size(86, 27)
        Me.lblListaC.TabIndex = 6
        Me.lblListaC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(215, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 21)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Enviados"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 21)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "A Enviar"
        '
        'lblEnviados
        '
        Me.lblEnviados.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEnviados.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnviados.Location = New System.Drawing.Point(302, 23)
        Me.lblEnviados.Name = "lblEnviados"
        Me.lblEnviados.Size = New System.Drawing.Size(86, 27)
        Me.lblEnviados.TabIndex = 2
        Me.lblEnviados.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCabecera
        '
        Me.lblCabecera.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCabecera.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCabecera.Location = New System.Drawing.Point(93, 51)
        Me.lblCabecera.Name = "lblCabecera"
        Me.lblCabecera.Size = New System.Drawing.Size(86, 27)
        Me.lblCabecera.TabIndex = 1
        Me.lblCabecera.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Progreso
        '
        Me.Progreso.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Progreso.Location = New System.Drawing.Point(631, 147)
        Me.Progreso.Name = "Progreso"
        Me.Progreso.Size = New System.Drawing.Size(233, 29)
        Me.Progreso.TabIndex = 3
        Me.Progreso.Visible = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.CCO)
        Me.GroupBox8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox8.Location = New System.Drawing.Point(6, 72)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(621, 62)
        Me.GroupBox8.TabIndex = 340
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Con Copia Oculta (CCO) a"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cboLista)
        Me.GroupBox3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(318, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(309, 60)
        Me.GroupBox3.TabIndex = 332
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Lista de Trabajo"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cboCampana)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(309, 60)
        Me.GroupBox2.TabIndex = 331
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Campaña"
        '
        'tabRecibidos
        '
        Me.tabRecibidos.Controls.Add(Me.Panel1)
        Me.tabRecibidos.ImageIndex = 3
        Me.tabRecibidos.Location = New System.Drawing.Point(4, 42)
        Me.tabRecibidos.Name = "tabRecibidos"
        Me.tabRecibidos.Padding = New System.Windows.Forms.Padding(3)
        Me.tabRecibidos.Size = New System.Drawing.Size(997, 586)
        Me.tabRecibidos.TabIndex = 2
        Me.tabRecibidos.Text = "Recibidos"
        Me.tabRecibidos.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cboMuestra)
        Me.Panel1.Controls.Add(Me.btnDescargar)
        Me.Panel1.Controls.Add(Me.btnExtraeWeb)
        Me.Panel1.Controls.Add(Me.btnEmail)
        Me.Panel1.Controls.Add(Me.btnAccion)
        Me.Panel1.Controls.Add(Me.btnFicha)
        Me.Panel1.Controls.Add(Me.lblAyudaRecibidos)
        Me.Panel1.Controls.Add(Me.txtCuerpo)
        Me.Panel1.Controls.Add(Me.btnActualizaRecibidos)
        Me.Panel1.Controls.Add(Me.opcNoLeidos)
        Me.Panel1.Controls.Add(Me.opcTodos)
        Me.Panel1.Controls.Add(Me.GridR)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(991, 580)
        Me.Panel1.TabIndex = 0
        '
        'cboMuestra
        '
        Me.cboMuestra.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboMuestra.FormattingEnabled = True
        Me.cboMuestra.Items.AddRange(New Object() {"Todos", "10", "20", "30", "40", "50", "100", "1000"})
        Me.cboMuestra.Location = New System.Drawing.Point(916, 76)
        Me.cboMuestra.Name = "cboMuestra"
        Me.cboMuestra.Size = New System.Drawing.Size(74, 33)
        Me.cboMuestra.TabIndex = 417
        '
        'lblAyudaRecibidos
        '
        Me.lblAyudaRecibidos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAyudaRecibidos.BackColor = System.Drawing.Color.Transparent
        Me.lblAyudaRecibidos.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAyudaRecibidos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblAyudaRecibidos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAyudaRecibidos.Location = New System.Drawing.Point(8, 248)
        Me.lblAyudaRecibidos.Name = "lblAyudaRecibidos"
        Me.lblAyudaRecibidos.Size = New System.Drawing.Size(896, 36)
        Me.lblAyudaRecibidos.TabIndex = 405
        Me.lblAyudaRecibidos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblAyudaRecibidos.Visible = False
        '
        'txtCuerpo
        '
        Me.txtCuerpo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCuerpo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCuerpo.Location = New System.Drawing.Point(0, 287)
        Me.txtCuerpo.Name = "txtCuerpo"
        Me.txtCuerpo.Size = New System.Drawing.Size(910, 290)
        Me.txtCuerpo.TabIndex = 402
        Me.txtCuerpo.Text = ""
        '
        'opcNoLeidos
        '
        Me.opcNoLeidos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.opcNoLeidos.Appearance = System.Windows.Forms.Appearance.Button
        Me.opcNoLeidos.Checked = True
        Me.opcNoLeidos.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.opcNoLeidos.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.opcNoLeidos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.opcNoLeidos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.opcNoLeidos.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opcNoLeidos.ForeColor = System.Drawing.Color.Black
        Me.opcNoLeidos.Location = New System.Drawing.Point(916, 27)
        Me.opcNoLeidos.Name = "opcNoLeidos"
        Me.opcNoLeidos.Size = New System.Drawing.Size(75, 45)
        Me.opcNoLeidos.TabIndex = 400
        Me.opcNoLeidos.TabStop = True
        Me.opcNoLeidos.Text = "No Leídos"
        Me.opcNoLeidos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.opcNoLeidos.UseVisualStyleBackColor = True
        '
        'opcTodos
        '
        Me.opcTodos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.opcTodos.Appearance = System.Windows.Forms.Appearance.Button
        Me.opcTodos.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.opcTodos.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.opcTodos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.opcTodos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.opcTodos.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opcTodos.ForeColor = System.Drawing.Color.Black
        Me.opcTodos.Location = New System.Drawing.Point(916, 0)
        Me.opcTodos.Name = "opcTodos"
        Me.opcTodos.Size = New System.Drawing.Size(75, 25)
        Me.opcTodos.TabIndex = 399
        Me.opcTodos.Text = "Todos"
        Me.opcTodos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.opcTodos.UseVisualStyleBackColor = True
        '
        'GridR
        '
        Me.GridR.AllowUserToAddRows = False
        Me.GridR.AllowUserToDeleteRows = False
        Me.GridR.AllowUserToResizeColumns = False
        Me.GridR.AllowUserToResizeRows = False
        Me.GridR.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridR.BackgroundColor = System.Drawing.Color.White
        Me.GridR.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridR.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.ControlDarkDark
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.ButtonShadow
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridR.DefaultCellStyle = DataGridViewCellStyle2
        Me.GridR.EnableHeadersVisualStyles = False
        Me.GridR.Location = New System.Drawing.Point(3, 1)
        Me.GridR.Name = "GridR"
        Me.GridR.RowHeadersVisible = False
        Me.GridR.RowTemplate.Height = 30
        Me.GridR.RowTemplate.ReadOnly = True
        Me.GridR.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridR.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GridR.Size = New System.Drawing.Size(907, 245)
        Me.GridR.TabIndex = 5
        '
        'ImageList3
        '
        Me.ImageList3.ImageStream = CType(resources.GetObject("ImageList3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList3.Images.SetKeyName(0, "group_add.png")
        Me.ImageList3.Images.SetKeyName(1, "email_edit.png")
        Me.ImageList3.Images.SetKeyName(2, "email_go.png")
        Me.ImageList3.Images.SetKeyName(3, "email_to_friend.png")
        Me.ImageList3.Images.SetKeyName(4, "red_line.png")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtDescripcion)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(374, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(449, 60)
        Me.GroupBox1.TabIndex = 338
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Descripción del Envío"
        '
        'txtDescripcion
        '
        Me.txtDescripcion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescripcion.Location = New System.Drawing.Point(11, 24)
        Me.txtDescripcion.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(431, 29)
        Me.txtDescripcion.TabIndex = 1
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.btnLocDefecto)
        Me.GroupBox12.Controls.Add(Me.txtLocalizador)
        Me.GroupBox12.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.Location = New System.Drawing.Point(159, 12)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(209, 60)
        Me.GroupBox12.TabIndex = 339
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Localizador"
        '
        'txtLocalizador
        '
        Me.txtLocalizador.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLocalizador.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocalizador.Location = New System.Drawing.Point(7, 24)
        Me.txtLocalizador.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLocalizador.Name = "txtLocalizador"
        Me.txtLocalizador.Size = New System.Drawing.Size(194, 29)
        Me.txtLocalizador.TabIndex = 340
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.Fecha)
        Me.GroupBox13.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox13.Location = New System.Drawing.Point(8, 12)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(145, 60)
        Me.GroupBox13.TabIndex = 340
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Fecha"
        '
        'Fecha
        '
        Me.Fecha.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fecha.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Fecha.Location = New System.Drawing.Point(11, 25)
        Me.Fecha.Name = "Fecha"
        Me.Fecha.Size = New System.Drawing.Size(128, 29)
        Me.Fecha.TabIndex = 0
        '
        'btnBorrar
        '
        Me.btnBorrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBorrar.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnBorrar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnBorrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBorrar.Image = Global.NorviNor.CRM.My.Resources.Resources.bin
        Me.btnBorrar.Location = New System.Drawing.Point(873, 12)
        Me.btnBorrar.Name = "btnBorrar"
        Me.btnBorrar.Size = New System.Drawing.Size(44, 68)
        Me.btnBorrar.TabIndex = 336
        Me.btnBorrar.UseVisualStyleBackColor = True
        '
        'frmMailMasivo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 730)
        Me.Controls.Add(Me.btnSalir)
        Me.Controls.Add(Me.btnBorrar)
        Me.Controls.Add(Me.btnNuevo)
        Me.Controls.Add(Me.btnGrabar)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox12)
        Me.Controls.Add(Me.GroupBox13)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmMailMasivo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Email masivos"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox28.ResumeLayout(False)
        CType(Me.Retardo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox29.ResumeLayout(False)
        Me.GroupBox29.PerformLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelAsunto.ResumeLayout(False)
        CType(Me.GridA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.tabHistorio.ResumeLayout(False)
        Me.GroupBox27.ResumeLayout(False)
        CType(Me.GridM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabEnvio.ResumeLayout(False)
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox26.PerformLayout()
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.tabContenido.ResumeLayout(False)
        Me.PanelTexto.ResumeLayout(False)
        Me.PanelWB.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.tabDestinatarios.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.tabRecibidos.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.GridR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class

Partial Class frmLista
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLista))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.Licencia = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Oficina = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblNCampana = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblLista = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Usuario = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblNombreUsuario = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblNRegistros = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblContactados = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblAgendados = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblSIN = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblRobinson = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblLEDs = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblNO = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblVentas = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MenuSuperior = New System.Windows.Forms.ToolStrip()
        Me.cboTodos = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.lblPendientes = New System.Windows.Forms.ToolStripLabel()
        Me.lblTit = New System.Windows.Forms.ToolStripLabel()
        Me.lblCerrados = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnUltimo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAnterior = New System.Windows.Forms.ToolStripButton()
        Me.btnSiguiente = New System.Windows.Forms.ToolStripButton()
        Me.lblIDIntercambio = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnLlamar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAgenda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnBuscar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnVencidas = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.MenuL = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnBloquearS = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnBloquearT = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDesbloquearS = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDesbloquearT = New System.Windows.Forms.ToolStripMenuItem()
        Me.GridO = New System.Windows.Forms.DataGridView()
        Me.MenuC = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuCEditar = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuCBorrar = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtNota = New System.Windows.Forms.TextBox()
        Me.chkC = New System.Windows.Forms.CheckBox()
        Me.chkSR = New System.Windows.Forms.CheckBox()
        Me.chkNO = New System.Windows.Forms.CheckBox()
        Me.chkR = New System.Windows.Forms.CheckBox()
        Me.chkA = New System.Windows.Forms.CheckBox()
        Me.chkV = New System.Windows.Forms.CheckBox()
        Me.chkL = New System.Windows.Forms.CheckBox()
        Me.lblRegistros = New System.Windows.Forms.Label()
        Me.PanelImporte = New System.Windows.Forms.Panel()
        Me.lblArticulo = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.numBase = New System.Windows.Forms.MaskedTextBox()
        Me.numIVA = New System.Windows.Forms.MaskedTextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblImporte = New System.Windows.Forms.Label()
        Me.numImporte = New System.Windows.Forms.MaskedTextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnGrabaNota = New System.Windows.Forms.Button()
        Me.btnFichaCllte = New System.Windows.Forms.Button()
        Me.btnEnviar = New System.Windows.Forms.Button()
        Me.btnLimpiarCombos = New System.Windows.Forms.Button()
        Me.btnBuscarCombos = New System.Windows.Forms.Button()
        Me.cboTipoFiltro = New System.Windows.Forms.ComboBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.opcFicha = New System.Windows.Forms.RadioButton()
        Me.opcAccion = New System.Windows.Forms.RadioButton()
        Me.opcLista = New System.Windows.Forms.RadioButton()
        Me.btnMas = New System.Windows.Forms.Button()
        Me.btnMenos = New System.Windows.Forms.Button()
        Me.txtFiltro = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboPagina = New System.Windows.Forms.ComboBox()
        Me.btnS = New System.Windows.Forms.Button()
        Me.btnR = New System.Windows.Forms.Button()
        Me.PanelCampana = New System.Windows.Forms.Panel()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.btnActivar = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cboOperador = New System.Windows.Forms.ComboBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.cboLista = New System.Windows.Forms.ComboBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.cboCampana = New System.Windows.Forms.ComboBox()
        Me.btnImprimirPedido = New System.Windows.Forms.Button()
        Me.btnVerVenta = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.TL = New System.Windows.Forms.TableLayoutPanel()
        Me.cboSituacion = New System.Windows.Forms.ComboBox()
        Me.cboCategoria = New System.Windows.Forms.ComboBox()
        Me.cboPrioridad = New System.Windows.Forms.ComboBox()
        Me.cboTipoClte = New System.Windows.Forms.ComboBox()
        Me.cboOrigen = New System.Windows.Forms.ComboBox()
        Me.cboActividad = New System.Windows.Forms.ComboBox()
        Me.cboZona = New System.Windows.Forms.ComboBox()
        Me.cboTienda = New System.Windows.Forms.ComboBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnMSG = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnEnviarMSG = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel6 = New System.Windows.Forms.ToolStripLabel()
        Me.btnEditar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRecibidas = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnVideos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnManuales = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnMarcar = New System.Windows.Forms.ToolStripButton()
        Me.sepSR = New System.Windows.Forms.ToolStripSeparator()
        Me.btnImprimir = New System.Windows.Forms.ToolStripButton()
        Me.sepImprimir = New System.Windows.Forms.ToolStripSeparator()
        Me.StatusStrip1.SuspendLayout()
        Me.MenuSuperior.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuL.SuspendLayout()
        CType(Me.GridO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuC.SuspendLayout()
        Me.PanelImporte.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.PanelCampana.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TL.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StatusStrip1.AutoSize = False
        Me.StatusStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.StatusStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.StatusStrip1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Licencia, Me.Oficina, Me.lblNCampana, Me.ToolStripStatusLabel1, Me.lblLista, Me.Usuario, Me.lblNombreUsuario, Me.lblNRegistros, Me.lblContactados, Me.lblAgendados, Me.lblSIN, Me.lblRobinson, Me.lblLEDs, Me.lblNO, Me.lblVentas})
        Me.StatusStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 0)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.ShowItemToolTips = True
        Me.StatusStrip1.Size = New System.Drawing.Size(1008, 41)
        Me.StatusStrip1.TabIndex = 20
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'Licencia
        '
        Me.Licencia.BorderStyle = System.Windows.Forms.Border3DStyle.Raised
        Me.Licencia.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Licencia.Name = "Licencia"
        Me.Licencia.Size = New System.Drawing.Size(0, 0)
        Me.Licencia.Text = "Licencia"
        '
        'Oficina
        '
        Me.Oficina.AutoSize = False
        Me.Oficina.BorderStyle = System.Windows.Forms.Border3DStyle.Raised
        Me.Oficina.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Oficina.Image = Global.NorviNor.CRM.My.Resources.Resources.events1
        Me.Oficina.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Oficina.Name = "Oficina"
        Me.Oficina.Size = New System.Drawing.Size(32, 32)
        Me.Oficina.Text = "Campaña"
        '
        'lblNCampana
        '
        Me.lblNCampana.AutoSize = False
        Me.lblNCampana.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Top Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblNCampana.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.lblNCampana.Name = "lblNCampana"
        Me.lblNCampana.Size = New System.Drawing.Size(100, 32)
        Me.lblNCampana.Text = "...."
        Me.lblNCampana.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.AutoSize = False
        Me.ToolStripStatusLabel1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripStatusLabel1.Image = Global.NorviNor.CRM.My.Resources.Resources.text_list_numbers1
        Me.ToolStripStatusLabel1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(32, 32)
        Me.ToolStripStatusLabel1.Text = "Lista de Trabajo"
        '
        'lblLista
        '
        Me.lblLista.AutoSize = False
        Me.lblLista.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Top Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblLista.Name = "lblLista"
        Me.lblLista.Size = New System.Drawing.Size(100, 32)
        Me.lblLista.Text = "..."
        Me.lblLista.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Usuario
        '
        Me.Usuario.AutoSize = False
        Me.Usuario.BorderStyle = System.Windows.Forms.Border3DStyle.Raised
        Me.Usuario.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Usuario.Image = Global.NorviNor.CRM.My.Resources.Resources.headphone_mic1
        Me.Usuario.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Usuario.Name = "Usuario"
        Me.Usuario.Size = New System.Drawing.Size(32, 32)
        Me.Usuario.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.Usuario.ToolTipText = "Usuario"
        '
        'lblNombreUsuario
        '
        Me.lblNombreUsuario.AutoSize = False
        Me.lblNombreUsuario.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Top Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblNombreUsuario.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.lblNombreUsuario.Name = "lblNombreUsuario"
        Me.lblNombreUsuario.Size = New System.Drawing.Size(100, 32)
        Me.lblNombreUsuario.Text = "...."
        Me.lblNombreUsuario.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNRegistros
        '
        Me.lblNRegistros.AutoSize = False
        Me.lblNRegistros.BackColor = System.Drawing.Color.White
        Me.lblNRegistros.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Top Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblNRegistros.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNRegistros.Image = Global.NorviNor.CRM.My.Resources.Resources.table_heatmap
        Me.lblNRegistros.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNRegistros.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.lblNRegistros.Name = "lblNRegistros"
        Me.lblNRegistros.Size = New System.Drawing.Size(75, 32)
        Me.lblNRegistros.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblNRegistros.ToolTipText = "Registros "
        '
        'lblContactados
        '
        Me.lblContactados.AutoSize = False
        Me.lblContactados.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblContactados.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Top Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblContactados.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContactados.Image = Global.NorviNor.CRM.My.Resources.Resources.small_business1
        Me.lblContactados.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblContactados.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.lblContactados.Name = "lblContactados"
        Me.lblContactados.Size = New System.Drawing.Size(75, 32)
        Me.lblContactados.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblContactados.ToolTipText = "Contactados"
        '
        'lblAgendados
        '
        Me.lblAgendados.AutoSize = False
        Me.lblAgendados.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblAgendados.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Top Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblAgendados.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAgendados.Image = Global.NorviNor.CRM.My.Resources.Resources.date_add1
        Me.lblAgendados.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAgendados.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.lblAgendados.Name = "lblAgendados"
        Me.lblAgendados.Size = New System.Drawing.Size(75, 32)
        Me.lblAgendados.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAgendados.ToolTipText = "Pendientes de contacto"
        '
        'lblSIN
        '
        Me.lblSIN.AutoSize = False
        Me.lblSIN.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSIN.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Top Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblSIN.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSIN.Image = Global.NorviNor.CRM.My.Resources.Resources.telephone_error
        Me.lblSIN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSIN.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.lblSIN.Name = "lblSIN"
        Me.lblSIN.Size = New System.Drawing.Size(75, 32)
        Me.lblSIN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSIN.ToolTipText = "SIN Respuesta"
        '
        'lblRobinson
        '
        Me.lblRobinson.AutoSize = False
        Me.lblRobinson.BackColor = System.Drawing.Color.Gray
        Me.lblRobinson.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Top Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblRobinson.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRobinson.Image = Global.NorviNor.CRM.My.Resources.Resources.telephone_delete
        Me.lblRobinson.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRobinson.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.lblRobinson.IsLink = True
        Me.lblRobinson.Name = "lblRobinson"
        Me.lblRobinson.Size = New System.Drawing.Size(75, 32)
        Me.lblRobinson.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblRobinson.ToolTipText = "Lista Robinson"
        '
        'lblLEDs
        '
        Me.lblLEDs.AutoSize = False
        Me.lblLEDs.BackColor = System.Drawing.Color.Gold
        Me.lblLEDs.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblLEDs.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLEDs.Image = Global.NorviNor.CRM.My.Resources.Resources.flag_11
        Me.lblLEDs.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblLEDs.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.lblLEDs.Name = "lblLEDs"
        Me.lblLEDs.Size = New System.Drawing.Size(75, 32)
        Me.lblLEDs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblLEDs.ToolTipText = "LEADs (Citas, Visitas, Referencias...)"
        '
        'lblNO
        '
        Me.lblNO.AutoSize = False
        Me.lblNO.BackColor = System.Drawing.Color.Silver
        Me.lblNO.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Top Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblNO.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNO.Image = Global.NorviNor.CRM.My.Resources.Resources.thumb_down1
        Me.lblNO.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNO.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.lblNO.Name = "lblNO"
        Me.lblNO.Size = New System.Drawing.Size(70, 32)
        Me.lblNO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblNO.ToolTipText = "NO Interesa"
        '
        'lblVentas
        '
        Me.lblVentas.AutoSize = False
        Me.lblVentas.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblVentas.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Top Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblVentas.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVentas.Image = Global.NorviNor.CRM.My.Resources.Resources.thumb_up1
        Me.lblVentas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblVentas.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.lblVentas.Name = "lblVentas"
        Me.lblVentas.Size = New System.Drawing.Size(75, 32)
        Me.lblVentas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblVentas.ToolTipText = "Ventas"
        '
        'MenuSuperior
        '
        Me.MenuSuperior.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MenuSuperior.AutoSize = False
        Me.MenuSuperior.BackColor = System.Drawing.SystemColors.ControlLight
        Me.MenuSuperior.CanOverflow = False
        Me.MenuSuperior.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuSuperior.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuSuperior.ImageScalingSize = New System.Drawing.Size(64, 64)
        Me.MenuSuperior.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cboTodos, Me.ToolStripLabel1, Me.lblPendientes, Me.lblTit, Me.lblCerrados, Me.ToolStripSeparator6, Me.btnUltimo, Me.ToolStripSeparator5, Me.btnAnterior, Me.btnSiguiente, Me.lblIDIntercambio, Me.ToolStripSeparator2, Me.btnLlamar, Me.ToolStripSeparator1, Me.btnAgenda, Me.ToolStripSeparator7, Me.btnBuscar, Me.ToolStripSeparator3, Me.btnVencidas, Me.ToolStripSeparator9})
        Me.MenuSuperior.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.MenuSuperior.Location = New System.Drawing.Point(919, 92)
        Me.MenuSuperior.Name = "MenuSuperior"
        Me.MenuSuperior.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.MenuSuperior.Size = New System.Drawing.Size(89, 623)
        Me.MenuSuperior.TabIndex = 21
        '
        'cboTodos
        '
        Me.cboTodos.BackColor = System.Drawing.Color.Black
        Me.cboTodos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTodos.ForeColor = System.Drawing.Color.White
        Me.cboTodos.Items.AddRange(New Object() {"Pdtes.", "Todos"})
        Me.cboTodos.Name = "cboTodos"
        Me.cboTodos.Size = New System.Drawing.Size(85, 23)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.AutoSize = False
        Me.ToolStripLabel1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripLabel1.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripLabel1.ForeColor = System.Drawing.Color.Black
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(80, 24)
        Me.ToolStripLabel1.Text = "PENDIENTES"
        '
        'lblPendientes
        '
        Me.lblPendientes.AutoSize = False
        Me.lblPendientes.AutoToolTip = True
        Me.lblPendientes.BackColor = System.Drawing.Color.Transparent
        Me.lblPendientes.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPendientes.Name = "lblPendientes"
        Me.lblPendientes.Size = New System.Drawing.Size(80, 24)
        Me.lblPendientes.Text = "(..)"
        Me.lblPendientes.ToolTipText = "Contactados"
        '
        'lblTit
        '
        Me.lblTit.AutoSize = False
        Me.lblTit.BackColor = System.Drawing.Color.Transparent
        Me.lblTit.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTit.ForeColor = System.Drawing.Color.Black
        Me.lblTit.Name = "lblTit"
        Me.lblTit.Size = New System.Drawing.Size(80, 24)
        Me.lblTit.Text = "CERRADOS"
        Me.lblTit.ToolTipText = "Registros Contactados"
        '
        'lblCerrados
        '
        Me.lblCerrados.AutoSize = False
        Me.lblCerrados.BackColor = System.Drawing.Color.Transparent
        Me.lblCerrados.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCerrados.Name = "lblCerrados"
        Me.lblCerrados.Size = New System.Drawing.Size(70, 24)
        Me.lblCerrados.Text = "(..)"
        Me.lblCerrados.ToolTipText = "Registros Pendientes de Contacto"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(87, 6)
        '
        'btnUltimo
        '
        Me.btnUltimo.AutoSize = False
        Me.btnUltimo.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUltimo.ForeColor = System.Drawing.Color.Black
        Me.btnUltimo.Image = Global.NorviNor.CRM.My.Resources.Resources.headphone_mic
        Me.btnUltimo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnUltimo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnUltimo.Margin = New System.Windows.Forms.Padding(0)
        Me.btnUltimo.Name = "btnUltimo"
        Me.btnUltimo.Size = New System.Drawing.Size(80, 60)
        Me.btnUltimo.Text = "Comenzar"
        Me.btnUltimo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnUltimo.ToolTipText = "Posicionar en primer registro a llamar"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(87, 6)
        '
        'btnAnterior
        '
        Me.btnAnterior.AutoSize = False
        Me.btnAnterior.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnterior.ForeColor = System.Drawing.Color.White
        Me.btnAnterior.Image = Global.NorviNor.CRM.My.Resources.Resources.document_page_previous
        Me.btnAnterior.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnAnterior.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAnterior.Margin = New System.Windows.Forms.Padding(0)
        Me.btnAnterior.Name = "btnAnterior"
        Me.btnAnterior.Size = New System.Drawing.Size(80, 40)
        Me.btnAnterior.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnAnterior.ToolTipText = "posicionar en Anterior contacto"
        '
        'btnSiguiente
        '
        Me.btnSiguiente.AutoSize = False
        Me.btnSiguiente.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSiguiente.ForeColor = System.Drawing.Color.White
        Me.btnSiguiente.Image = Global.NorviNor.CRM.My.Resources.Resources.document_page_next
        Me.btnSiguiente.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnSiguiente.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSiguiente.Margin = New System.Windows.Forms.Padding(0)
        Me.btnSiguiente.Name = "btnSiguiente"
        Me.btnSiguiente.Size = New System.Drawing.Size(80, 40)
        Me.btnSiguiente.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnSiguiente.ToolTipText = "posicionar en Siguiente contacto"
        '
        'lblIDIntercambio
        '
        Me.lblIDIntercambio.Name = "lblIDIntercambio"
        Me.lblIDIntercambio.Size = New System.Drawing.Size(87, 0)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(87, 6)
        '
        'btnLlamar
        '
        Me.btnLlamar.AutoSize = False
        Me.btnLlamar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLlamar.ForeColor = System.Drawing.Color.Black
        Me.btnLlamar.Image = CType(resources.GetObject("btnLlamar.Image"), System.Drawing.Image)
        Me.btnLlamar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnLlamar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnLlamar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnLlamar.Name = "btnLlamar"
        Me.btnLlamar.Size = New System.Drawing.Size(80, 60)
        Me.btnLlamar.Text = "Acción"
        Me.btnLlamar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnLlamar.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnLlamar.ToolTipText = "Nueva Acción a contacto seleccionado en lista"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(87, 6)
        '
        'btnAgenda
        '
        Me.btnAgenda.AutoSize = False
        Me.btnAgenda.BackColor = System.Drawing.Color.Transparent
        Me.btnAgenda.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAgenda.ForeColor = System.Drawing.Color.Black
        Me.btnAgenda.Image = Global.NorviNor.CRM.My.Resources.Resources._date
        Me.btnAgenda.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAgenda.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnAgenda.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAgenda.Margin = New System.Windows.Forms.Padding(0)
        Me.btnAgenda.Name = "btnAgenda"
        Me.btnAgenda.Size = New System.Drawing.Size(80, 60)
        Me.btnAgenda.Text = "Agenda"
        Me.btnAgenda.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAgenda.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnAgenda.ToolTipText = "Agenda"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(87, 6)
        '
        'btnBuscar
        '
        Me.btnBuscar.AutoSize = False
        Me.btnBuscar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuscar.ForeColor = System.Drawing.Color.Black
        Me.btnBuscar.Image = Global.NorviNor.CRM.My.Resources.Resources.find
        Me.btnBuscar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnBuscar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnBuscar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(80, 60)
        Me.btnBuscar.Text = "Buscador"
        Me.btnBuscar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnBuscar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnBuscar.ToolTipText = "Buscador"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(87, 6)
        '
        'btnVencidas
        '
        Me.btnVencidas.AutoSize = False
        Me.btnVencidas.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVencidas.ForeColor = System.Drawing.Color.Black
        Me.btnVencidas.Image = Global.NorviNor.CRM.My.Resources.Resources.bell
        Me.btnVencidas.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnVencidas.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnVencidas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnVencidas.Name = "btnVencidas"
        Me.btnVencidas.Size = New System.Drawing.Size(80, 60)
        Me.btnVencidas.Text = "Vencidas"
        Me.btnVencidas.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnVencidas.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnVencidas.ToolTipText = "Acciones vencidas"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(87, 6)
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.AllowUserToResizeRows = False
        Me.Grid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grid.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Grid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.Grid.ColumnHeadersHeight = 30
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Grid.ContextMenuStrip = Me.MenuL
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid.DefaultCellStyle = DataGridViewCellStyle4
        Me.Grid.GridColor = System.Drawing.SystemColors.Control
        Me.Grid.Location = New System.Drawing.Point(91, 97)
        Me.Grid.Name = "Grid"
        Me.Grid.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.Grid.RowHeadersWidth = 80
        Me.Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid.Size = New System.Drawing.Size(824, 246)
        Me.Grid.TabIndex = 22
        '
        'MenuL
        '
        Me.MenuL.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnBloquearS, Me.btnBloquearT, Me.btnDesbloquearS, Me.btnDesbloquearT})
        Me.MenuL.Name = "MenuL"
        Me.MenuL.Size = New System.Drawing.Size(218, 92)
        '
        'btnBloquearS
        '
        Me.btnBloquearS.Name = "btnBloquearS"
        Me.btnBloquearS.Size = New System.Drawing.Size(217, 22)
        Me.btnBloquearS.Text = "Bloquear Seleccionadas"
        '
        'btnBloquearT
        '
        Me.btnBloquearT.Name = "btnBloquearT"
        Me.btnBloquearT.Size = New System.Drawing.Size(217, 22)
        Me.btnBloquearT.Text = "Bloquear Todo"
        '
        'btnDesbloquearS
        '
        Me.btnDesbloquearS.Name = "btnDesbloquearS"
        Me.btnDesbloquearS.Size = New System.Drawing.Size(217, 22)
        Me.btnDesbloquearS.Text = "Desbloquear Seleccionadas"
        '
        'btnDesbloquearT
        '
        Me.btnDesbloquearT.Name = "btnDesbloquearT"
        Me.btnDesbloquearT.Size = New System.Drawing.Size(217, 22)
        Me.btnDesbloquearT.Text = "Desbloquear Todo"
        '
        'GridO
        '
        Me.GridO.AllowUserToAddRows = False
        Me.GridO.AllowUserToDeleteRows = False
        Me.GridO.AllowUserToOrderColumns = True
        Me.GridO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridO.BackgroundColor = System.Drawing.Color.White
        Me.GridO.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridO.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.GridO.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridO.ContextMenuStrip = Me.MenuC
        Me.GridO.GridColor = System.Drawing.SystemColors.Control
        Me.GridO.Location = New System.Drawing.Point(91, 487)
        Me.GridO.Name = "GridO"
        Me.GridO.ReadOnly = True
        Me.GridO.RowHeadersVisible = False
        Me.GridO.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridO.Size = New System.Drawing.Size(824, 228)
        Me.GridO.TabIndex = 23
        '
        'MenuC
        '
        Me.MenuC.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuCEditar, Me.MenuCBorrar})
        Me.MenuC.Name = "MenuC"
        Me.MenuC.Size = New System.Drawing.Size(107, 48)
        '
        'MenuCEditar
        '
        Me.MenuCEditar.Image = CType(resources.GetObject("MenuCEditar.Image"), System.Drawing.Image)
        Me.MenuCEditar.Name = "MenuCEditar"
        Me.MenuCEditar.Size = New System.Drawing.Size(106, 22)
        Me.MenuCEditar.Text = "Editar"
        '
        'MenuCBorrar
        '
        Me.MenuCBorrar.Image = CType(resources.GetObject("MenuCBorrar.Image"), System.Drawing.Image)
        Me.MenuCBorrar.Name = "MenuCBorrar"
        Me.MenuCBorrar.Size = New System.Drawing.Size(106, 22)
        Me.MenuCBorrar.Text = "Borrar"
        '
        'txtNota
        '
        Me.txtNota.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNota.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNota.Location = New System.Drawing.Point(181, 348)
        Me.txtNota.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.txtNota.Multiline = True
        Me.txtNota.Name = "txtNota"
        Me.txtNota.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtNota.Size = New System.Drawing.Size(396, 129)
        Me.txtNota.TabIndex = 36
        '
        'chkC
        '
        Me.chkC.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkC.Location = New System.Drawing.Point(471, 37)
        Me.chkC.Name = "chkC"
        Me.chkC.Size = New System.Drawing.Size(75, 17)
        Me.chkC.TabIndex = 37
        Me.chkC.UseVisualStyleBackColor = True
        '
        'chkSR
        '
        Me.chkSR.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSR.Location = New System.Drawing.Point(631, 37)
        Me.chkSR.Name = "chkSR"
        Me.chkSR.Size = New System.Drawing.Size(66, 18)
        Me.chkSR.TabIndex = 38
        Me.chkSR.UseVisualStyleBackColor = True
        '
        'chkNO
        '
        Me.chkNO.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkNO.Location = New System.Drawing.Point(841, 37)
        Me.chkNO.Name = "chkNO"
        Me.chkNO.Size = New System.Drawing.Size(75, 17)
        Me.chkNO.TabIndex = 39
        Me.chkNO.UseVisualStyleBackColor = True
        '
        'chkR
        '
        Me.chkR.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkR.Location = New System.Drawing.Point(697, 37)
        Me.chkR.Name = "chkR"
        Me.chkR.Size = New System.Drawing.Size(75, 17)
        Me.chkR.TabIndex = 40
        Me.chkR.UseVisualStyleBackColor = True
        '
        'chkA
        '
        Me.chkA.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkA.Location = New System.Drawing.Point(550, 37)
        Me.chkA.Name = "chkA"
        Me.chkA.Size = New System.Drawing.Size(74, 18)
        Me.chkA.TabIndex = 41
        Me.chkA.UseVisualStyleBackColor = True
        '
        'chkV
        '
        Me.chkV.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkV.Location = New System.Drawing.Point(919, 37)
        Me.chkV.Name = "chkV"
        Me.chkV.Size = New System.Drawing.Size(75, 17)
        Me.chkV.TabIndex = 42
        Me.chkV.UseVisualStyleBackColor = True
        '
        'chkL
        '
        Me.chkL.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkL.Location = New System.Drawing.Point(782, 37)
        Me.chkL.Name = "chkL"
        Me.chkL.Size = New System.Drawing.Size(65, 16)
        Me.chkL.TabIndex = 43
        Me.chkL.UseVisualStyleBackColor = True
        '
        'lblRegistros
        '
        Me.lblRegistros.BackColor = System.Drawing.Color.LightSeaGreen
        Me.lblRegistros.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRegistros.ForeColor = System.Drawing.Color.White
        Me.lblRegistros.Location = New System.Drawing.Point(403, 41)
        Me.lblRegistros.Name = "lblRegistros"
        Me.lblRegistros.Size = New System.Drawing.Size(116, 25)
        Me.lblRegistros.TabIndex = 44
        Me.lblRegistros.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelImporte
        '
        Me.PanelImporte.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelImporte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelImporte.Controls.Add(Me.lblArticulo)
        Me.PanelImporte.Controls.Add(Me.Label17)
        Me.PanelImporte.Controls.Add(Me.numBase)
        Me.PanelImporte.Controls.Add(Me.numIVA)
        Me.PanelImporte.Controls.Add(Me.Label15)
        Me.PanelImporte.Controls.Add(Me.lblImporte)
        Me.PanelImporte.Controls.Add(Me.numImporte)
        Me.PanelImporte.Location = New System.Drawing.Point(579, 348)
        Me.PanelImporte.Name = "PanelImporte"
        Me.PanelImporte.Size = New System.Drawing.Size(229, 127)
        Me.PanelImporte.TabIndex = 305
        Me.PanelImporte.Visible = False
        '
        'lblArticulo
        '
        Me.lblArticulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblArticulo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblArticulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArticulo.ForeColor = System.Drawing.Color.White
        Me.lblArticulo.Location = New System.Drawing.Point(0, 0)
        Me.lblArticulo.Name = "lblArticulo"
        Me.lblArticulo.Size = New System.Drawing.Size(228, 23)
        Me.lblArticulo.TabIndex = 133
        Me.lblArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(3, 27)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(87, 29)
        Me.Label17.TabIndex = 132
        Me.Label17.Text = "Base"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'numBase
        '
        Me.numBase.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numBase.Location = New System.Drawing.Point(96, 26)
        Me.numBase.Name = "numBase"
        Me.numBase.ReadOnly = True
        Me.numBase.Size = New System.Drawing.Size(125, 26)
        Me.numBase.TabIndex = 131
        Me.numBase.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'numIVA
        '
        Me.numIVA.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numIVA.Location = New System.Drawing.Point(96, 56)
        Me.numIVA.Name = "numIVA"
        Me.numIVA.ReadOnly = True
        Me.numIVA.Size = New System.Drawing.Size(125, 26)
        Me.numIVA.TabIndex = 130
        Me.numIVA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(2, 56)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(88, 29)
        Me.Label15.TabIndex = 129
        Me.Label15.Text = "Impuestos"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblImporte
        '
        Me.lblImporte.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImporte.Location = New System.Drawing.Point(2, 85)
        Me.lblImporte.Name = "lblImporte"
        Me.lblImporte.Size = New System.Drawing.Size(88, 29)
        Me.lblImporte.TabIndex = 127
        Me.lblImporte.Text = "Importe"
        Me.lblImporte.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'numImporte
        '
        Me.numImporte.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numImporte.Location = New System.Drawing.Point(96, 86)
        Me.numImporte.Name = "numImporte"
        Me.numImporte.ReadOnly = True
        Me.numImporte.Size = New System.Drawing.Size(125, 26)
        Me.numImporte.TabIndex = 128
        Me.numImporte.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnGrabaNota
        '
        Me.btnGrabaNota.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGrabaNota.BackColor = System.Drawing.SystemColors.Control
        Me.btnGrabaNota.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnGrabaNota.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnGrabaNota.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGrabaNota.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGrabaNota.Image = Global.NorviNor.CRM.My.Resources.Resources.database_save
        Me.btnGrabaNota.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnGrabaNota.Location = New System.Drawing.Point(865, 389)
        Me.btnGrabaNota.Name = "btnGrabaNota"
        Me.btnGrabaNota.Size = New System.Drawing.Size(50, 44)
        Me.btnGrabaNota.TabIndex = 374
        Me.btnGrabaNota.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnGrabaNota.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnGrabaNota, "Grabar Nota")
        Me.btnGrabaNota.UseVisualStyleBackColor = True
        '
        'btnFichaCllte
        '
        Me.btnFichaCllte.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFichaCllte.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnFichaCllte.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnFichaCllte.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFichaCllte.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFichaCllte.ForeColor = System.Drawing.Color.Blue
        Me.btnFichaCllte.Image = Global.NorviNor.CRM.My.Resources.Resources.group_gear
        Me.btnFichaCllte.Location = New System.Drawing.Point(813, 345)
        Me.btnFichaCllte.Margin = New System.Windows.Forms.Padding(0)
        Me.btnFichaCllte.Name = "btnFichaCllte"
        Me.btnFichaCllte.Size = New System.Drawing.Size(102, 41)
        Me.btnFichaCllte.TabIndex = 373
        Me.btnFichaCllte.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnFichaCllte, "Acceso a ficha de Contacto")
        Me.btnFichaCllte.UseCompatibleTextRendering = True
        Me.btnFichaCllte.UseVisualStyleBackColor = True
        '
        'btnEnviar
        '
        Me.btnEnviar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnviar.BackColor = System.Drawing.SystemColors.Control
        Me.btnEnviar.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnEnviar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnEnviar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnviar.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEnviar.Image = Global.NorviNor.CRM.My.Resources.Resources.email_go
        Me.btnEnviar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnEnviar.Location = New System.Drawing.Point(865, 435)
        Me.btnEnviar.Name = "btnEnviar"
        Me.btnEnviar.Size = New System.Drawing.Size(50, 44)
        Me.btnEnviar.TabIndex = 315
        Me.btnEnviar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEnviar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnEnviar, "Reenviar Email de Pedido")
        Me.btnEnviar.UseVisualStyleBackColor = True
        '
        'btnLimpiarCombos
        '
        Me.btnLimpiarCombos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnLimpiarCombos.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnLimpiarCombos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnLimpiarCombos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLimpiarCombos.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLimpiarCombos.Image = Global.NorviNor.CRM.My.Resources.Resources.filter_clear
        Me.btnLimpiarCombos.Location = New System.Drawing.Point(797, 0)
        Me.btnLimpiarCombos.Margin = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnLimpiarCombos.Name = "btnLimpiarCombos"
        Me.btnLimpiarCombos.Size = New System.Drawing.Size(38, 24)
        Me.btnLimpiarCombos.TabIndex = 387
        Me.ToolTip1.SetToolTip(Me.btnLimpiarCombos, "Quitar filtros de combos")
        Me.btnLimpiarCombos.UseVisualStyleBackColor = True
        '
        'btnBuscarCombos
        '
        Me.btnBuscarCombos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnBuscarCombos.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnBuscarCombos.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Blue
        Me.btnBuscarCombos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnBuscarCombos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBuscarCombos.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuscarCombos.Image = Global.NorviNor.CRM.My.Resources.Resources.filter_reapply
        Me.btnBuscarCombos.Location = New System.Drawing.Point(837, 0)
        Me.btnBuscarCombos.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.btnBuscarCombos.Name = "btnBuscarCombos"
        Me.btnBuscarCombos.Size = New System.Drawing.Size(72, 24)
        Me.btnBuscarCombos.TabIndex = 388
        Me.ToolTip1.SetToolTip(Me.btnBuscarCombos, "Aplicar filtro")
        Me.btnBuscarCombos.UseVisualStyleBackColor = True
        '
        'cboTipoFiltro
        '
        Me.cboTipoFiltro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipoFiltro.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTipoFiltro.FormattingEnabled = True
        Me.cboTipoFiltro.Items.AddRange(New Object() {"Código", "Nombre", "ID Fiscal", "Dirección", "Población", "C.Postal", "Provincia", "Teléfono", "Móvil", "Alta lista"})
        Me.cboTipoFiltro.Location = New System.Drawing.Point(267, 40)
        Me.cboTipoFiltro.Name = "cboTipoFiltro"
        Me.cboTipoFiltro.Size = New System.Drawing.Size(130, 26)
        Me.cboTipoFiltro.TabIndex = 312
        Me.ToolTip1.SetToolTip(Me.cboTipoFiltro, "Si selecciona Alta Lista, haga clic en este combo para mostrar la fecha de hoy")
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Email.ico")
        Me.ImageList1.Images.SetKeyName(1, "Clientes.ico")
        Me.ImageList1.Images.SetKeyName(2, "Save.ico")
        Me.ImageList1.Images.SetKeyName(3, "Help.ico")
        Me.ImageList1.Images.SetKeyName(4, "Email.ico")
        '
        'opcFicha
        '
        Me.opcFicha.Appearance = System.Windows.Forms.Appearance.Button
        Me.opcFicha.Location = New System.Drawing.Point(2, 95)
        Me.opcFicha.Name = "opcFicha"
        Me.opcFicha.Size = New System.Drawing.Size(77, 29)
        Me.opcFicha.TabIndex = 2
        Me.opcFicha.Text = "Ficha"
        Me.opcFicha.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.opcFicha.UseVisualStyleBackColor = True
        '
        'opcAccion
        '
        Me.opcAccion.Appearance = System.Windows.Forms.Appearance.Button
        Me.opcAccion.Location = New System.Drawing.Point(2, 65)
        Me.opcAccion.Name = "opcAccion"
        Me.opcAccion.Size = New System.Drawing.Size(77, 29)
        Me.opcAccion.TabIndex = 1
        Me.opcAccion.Text = "Acción"
        Me.opcAccion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.opcAccion.UseVisualStyleBackColor = True
        '
        'opcLista
        '
        Me.opcLista.Appearance = System.Windows.Forms.Appearance.Button
        Me.opcLista.Checked = True
        Me.opcLista.Location = New System.Drawing.Point(2, 33)
        Me.opcLista.Name = "opcLista"
        Me.opcLista.Size = New System.Drawing.Size(77, 30)
        Me.opcLista.TabIndex = 0
        Me.opcLista.TabStop = True
        Me.opcLista.Text = "Lista"
        Me.opcLista.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.opcLista.UseVisualStyleBackColor = True
        '
        'btnMas
        '
        Me.btnMas.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMas.Location = New System.Drawing.Point(93, 99)
        Me.btnMas.Name = "btnMas"
        Me.btnMas.Size = New System.Drawing.Size(27, 27)
        Me.btnMas.TabIndex = 307
        Me.btnMas.Text = "+"
        Me.btnMas.UseVisualStyleBackColor = True
        '
        'btnMenos
        '
        Me.btnMenos.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMenos.Location = New System.Drawing.Point(126, 99)
        Me.btnMenos.Name = "btnMenos"
        Me.btnMenos.Size = New System.Drawing.Size(27, 27)
        Me.btnMenos.TabIndex = 308
        Me.btnMenos.Text = "-"
        Me.btnMenos.UseVisualStyleBackColor = True
        '
        'txtFiltro
        '
        Me.txtFiltro.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFiltro.Location = New System.Drawing.Point(5, 39)
        Me.txtFiltro.Name = "txtFiltro"
        Me.txtFiltro.Size = New System.Drawing.Size(260, 26)
        Me.txtFiltro.TabIndex = 309
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel1.Controls.Add(Me.opcFicha)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.opcAccion)
        Me.Panel1.Controls.Add(Me.opcLista)
        Me.Panel1.Location = New System.Drawing.Point(93, 348)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(82, 127)
        Me.Panel1.TabIndex = 311
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.Black
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(-1, 0)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 30)
        Me.Label1.TabIndex = 365
        Me.Label1.Text = "Nota"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboPagina
        '
        Me.cboPagina.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboPagina.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPagina.FormatString = "N0"
        Me.cboPagina.FormattingEnabled = True
        Me.cboPagina.Location = New System.Drawing.Point(919, 62)
        Me.cboPagina.Name = "cboPagina"
        Me.cboPagina.Size = New System.Drawing.Size(58, 27)
        Me.cboPagina.TabIndex = 378
        '
        'btnS
        '
        Me.btnS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnS.BackColor = System.Drawing.Color.Green
        Me.btnS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnS.Font = New System.Drawing.Font("Arial Rounded MT Bold", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnS.ForeColor = System.Drawing.Color.White
        Me.btnS.Location = New System.Drawing.Point(977, 62)
        Me.btnS.Name = "btnS"
        Me.btnS.Size = New System.Drawing.Size(16, 27)
        Me.btnS.TabIndex = 379
        Me.btnS.Text = "+"
        Me.btnS.UseVisualStyleBackColor = False
        '
        'btnR
        '
        Me.btnR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnR.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnR.Font = New System.Drawing.Font("Arial Rounded MT Bold", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnR.ForeColor = System.Drawing.Color.White
        Me.btnR.Location = New System.Drawing.Point(992, 62)
        Me.btnR.Margin = New System.Windows.Forms.Padding(0)
        Me.btnR.Name = "btnR"
        Me.btnR.Size = New System.Drawing.Size(15, 27)
        Me.btnR.TabIndex = 380
        Me.btnR.Text = "-"
        Me.btnR.UseVisualStyleBackColor = False
        '
        'PanelCampana
        '
        Me.PanelCampana.BackColor = System.Drawing.Color.White
        Me.PanelCampana.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCampana.Controls.Add(Me.btnSalir)
        Me.PanelCampana.Controls.Add(Me.btnActivar)
        Me.PanelCampana.Controls.Add(Me.GroupBox1)
        Me.PanelCampana.Controls.Add(Me.GroupBox4)
        Me.PanelCampana.Controls.Add(Me.GroupBox5)
        Me.PanelCampana.Location = New System.Drawing.Point(181, 101)
        Me.PanelCampana.Name = "PanelCampana"
        Me.PanelCampana.Size = New System.Drawing.Size(620, 241)
        Me.PanelCampana.TabIndex = 381
        Me.PanelCampana.Visible = False
        '
        'btnSalir
        '
        Me.btnSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSalir.BackColor = System.Drawing.Color.Goldenrod
        Me.btnSalir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.btnSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalir.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalir.ForeColor = System.Drawing.Color.White
        Me.btnSalir.Image = CType(resources.GetObject("btnSalir.Image"), System.Drawing.Image)
        Me.btnSalir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSalir.Location = New System.Drawing.Point(525, 97)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(88, 72)
        Me.btnSalir.TabIndex = 322
        Me.btnSalir.Text = "Salir"
        Me.btnSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSalir.UseVisualStyleBackColor = False
        '
        'btnActivar
        '
        Me.btnActivar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnActivar.BackColor = System.Drawing.Color.Green
        Me.btnActivar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.btnActivar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnActivar.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnActivar.ForeColor = System.Drawing.Color.White
        Me.btnActivar.Image = CType(resources.GetObject("btnActivar.Image"), System.Drawing.Image)
        Me.btnActivar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnActivar.Location = New System.Drawing.Point(525, 19)
        Me.btnActivar.Name = "btnActivar"
        Me.btnActivar.Size = New System.Drawing.Size(88, 72)
        Me.btnActivar.TabIndex = 321
        Me.btnActivar.Text = "Seleccionar"
        Me.btnActivar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnActivar.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.cboOperador)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(40, 143)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(424, 72)
        Me.GroupBox1.TabIndex = 320
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Operador"
        '
        'cboOperador
        '
        Me.cboOperador.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOperador.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOperador.FormattingEnabled = True
        Me.cboOperador.Location = New System.Drawing.Point(41, 31)
        Me.cboOperador.Margin = New System.Windows.Forms.Padding(2, 0, 2, 2)
        Me.cboOperador.Name = "cboOperador"
        Me.cboOperador.Size = New System.Drawing.Size(344, 26)
        Me.cboOperador.TabIndex = 307
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.cboLista)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(40, 81)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(424, 56)
        Me.GroupBox4.TabIndex = 319
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Lista de Trabajo"
        '
        'cboLista
        '
        Me.cboLista.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLista.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLista.FormattingEnabled = True
        Me.cboLista.Location = New System.Drawing.Point(40, 22)
        Me.cboLista.Margin = New System.Windows.Forms.Padding(2, 0, 2, 2)
        Me.cboLista.Name = "cboLista"
        Me.cboLista.Size = New System.Drawing.Size(344, 26)
        Me.cboLista.TabIndex = 307
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.cboCampana)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(39, 19)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(425, 56)
        Me.GroupBox5.TabIndex = 318
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Campaña"
        '
        'cboCampana
        '
        Me.cboCampana.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCampana.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCampana.FormattingEnabled = True
        Me.cboCampana.Location = New System.Drawing.Point(41, 22)
        Me.cboCampana.Margin = New System.Windows.Forms.Padding(2, 0, 2, 2)
        Me.cboCampana.Name = "cboCampana"
        Me.cboCampana.Size = New System.Drawing.Size(344, 26)
        Me.cboCampana.TabIndex = 308
        '
        'btnImprimirPedido
        '
        Me.btnImprimirPedido.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImprimirPedido.BackColor = System.Drawing.SystemColors.Control
        Me.btnImprimirPedido.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnImprimirPedido.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnImprimirPedido.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImprimirPedido.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImprimirPedido.Image = CType(resources.GetObject("btnImprimirPedido.Image"), System.Drawing.Image)
        Me.btnImprimirPedido.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnImprimirPedido.Location = New System.Drawing.Point(813, 389)
        Me.btnImprimirPedido.Name = "btnImprimirPedido"
        Me.btnImprimirPedido.Size = New System.Drawing.Size(49, 44)
        Me.btnImprimirPedido.TabIndex = 314
        Me.btnImprimirPedido.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnImprimirPedido.UseVisualStyleBackColor = True
        '
        'btnVerVenta
        '
        Me.btnVerVenta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVerVenta.BackColor = System.Drawing.SystemColors.Control
        Me.btnVerVenta.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnVerVenta.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnVerVenta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVerVenta.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVerVenta.Image = Global.NorviNor.CRM.My.Resources.Resources.file_extension_pdf
        Me.btnVerVenta.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnVerVenta.Location = New System.Drawing.Point(813, 435)
        Me.btnVerVenta.Name = "btnVerVenta"
        Me.btnVerVenta.Size = New System.Drawing.Size(49, 44)
        Me.btnVerVenta.TabIndex = 313
        Me.btnVerVenta.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnVerVenta.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 60000
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'TL
        '
        Me.TL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TL.ColumnCount = 10
        Me.TL.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.6618!))
        Me.TL.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.66181!))
        Me.TL.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.66181!))
        Me.TL.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.66181!))
        Me.TL.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.66181!))
        Me.TL.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.66181!))
        Me.TL.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.66181!))
        Me.TL.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.36735!))
        Me.TL.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TL.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TL.Controls.Add(Me.btnBuscarCombos, 9, 0)
        Me.TL.Controls.Add(Me.cboSituacion, 0, 0)
        Me.TL.Controls.Add(Me.cboCategoria, 0, 0)
        Me.TL.Controls.Add(Me.cboPrioridad, 0, 0)
        Me.TL.Controls.Add(Me.cboTipoClte, 0, 0)
        Me.TL.Controls.Add(Me.cboOrigen, 2, 0)
        Me.TL.Controls.Add(Me.cboActividad, 0, 0)
        Me.TL.Controls.Add(Me.cboZona, 0, 0)
        Me.TL.Controls.Add(Me.cboTienda, 7, 0)
        Me.TL.Controls.Add(Me.btnLimpiarCombos, 8, 0)
        Me.TL.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TL.Location = New System.Drawing.Point(6, 69)
        Me.TL.Name = "TL"
        Me.TL.RowCount = 1
        Me.TL.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TL.Size = New System.Drawing.Size(909, 26)
        Me.TL.TabIndex = 382
        '
        'cboSituacion
        '
        Me.cboSituacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboSituacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSituacion.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSituacion.FormattingEnabled = True
        Me.cboSituacion.Location = New System.Drawing.Point(372, 0)
        Me.cboSituacion.Margin = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.cboSituacion.Name = "cboSituacion"
        Me.cboSituacion.Size = New System.Drawing.Size(91, 24)
        Me.cboSituacion.TabIndex = 341
        '
        'cboCategoria
        '
        Me.cboCategoria.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboCategoria.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCategoria.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCategoria.FormattingEnabled = True
        Me.cboCategoria.Location = New System.Drawing.Point(465, 0)
        Me.cboCategoria.Margin = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.cboCategoria.Name = "cboCategoria"
        Me.cboCategoria.Size = New System.Drawing.Size(91, 24)
        Me.cboCategoria.TabIndex = 332
        '
        'cboPrioridad
        '
        Me.cboPrioridad.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboPrioridad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPrioridad.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPrioridad.FormattingEnabled = True
        Me.cboPrioridad.Location = New System.Drawing.Point(0, 0)
        Me.cboPrioridad.Margin = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.cboPrioridad.Name = "cboPrioridad"
        Me.cboPrioridad.Size = New System.Drawing.Size(91, 24)
        Me.cboPrioridad.TabIndex = 331
        '
        'cboTipoClte
        '
        Me.cboTipoClte.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboTipoClte.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipoClte.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTipoClte.FormattingEnabled = True
        Me.cboTipoClte.Location = New System.Drawing.Point(279, 0)
        Me.cboTipoClte.Margin = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.cboTipoClte.Name = "cboTipoClte"
        Me.cboTipoClte.Size = New System.Drawing.Size(91, 24)
        Me.cboTipoClte.TabIndex = 330
        '
        'cboOrigen
        '
        Me.cboOrigen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboOrigen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOrigen.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOrigen.FormattingEnabled = True
        Me.cboOrigen.Location = New System.Drawing.Point(558, 0)
        Me.cboOrigen.Margin = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.cboOrigen.Name = "cboOrigen"
        Me.cboOrigen.Size = New System.Drawing.Size(91, 24)
        Me.cboOrigen.TabIndex = 329
        '
        'cboActividad
        '
        Me.cboActividad.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboActividad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboActividad.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboActividad.FormattingEnabled = True
        Me.cboActividad.Location = New System.Drawing.Point(93, 0)
        Me.cboActividad.Margin = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.cboActividad.Name = "cboActividad"
        Me.cboActividad.Size = New System.Drawing.Size(91, 24)
        Me.cboActividad.TabIndex = 328
        '
        'cboZona
        '
        Me.cboZona.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboZona.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboZona.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboZona.FormattingEnabled = True
        Me.cboZona.Location = New System.Drawing.Point(186, 0)
        Me.cboZona.Margin = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.cboZona.Name = "cboZona"
        Me.cboZona.Size = New System.Drawing.Size(91, 24)
        Me.cboZona.TabIndex = 327
        '
        'cboTienda
        '
        Me.cboTienda.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboTienda.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTienda.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTienda.FormattingEnabled = True
        Me.cboTienda.Location = New System.Drawing.Point(651, 0)
        Me.cboTienda.Margin = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.cboTienda.Name = "cboTienda"
        Me.cboTienda.Size = New System.Drawing.Size(144, 24)
        Me.cboTienda.TabIndex = 386
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(64, 64)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnMSG, Me.ToolStripSeparator10, Me.btnEnviarMSG, Me.ToolStripSeparator12, Me.ToolStripLabel6, Me.btnEditar, Me.ToolStripSeparator13, Me.btnRecibidas, Me.ToolStripSeparator15, Me.btnVideos, Me.ToolStripSeparator16, Me.btnManuales, Me.ToolStripSeparator8, Me.btnMarcar, Me.sepSR, Me.btnImprimir, Me.sepImprimir})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 97)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(89, 623)
        Me.ToolStrip1.TabIndex = 383
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnMSG
        '
        Me.btnMSG.AutoSize = False
        Me.btnMSG.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMSG.ForeColor = System.Drawing.Color.Black
        Me.btnMSG.Image = Global.NorviNor.CRM.My.Resources.Resources.comment_box
        Me.btnMSG.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnMSG.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnMSG.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnMSG.Margin = New System.Windows.Forms.Padding(0)
        Me.btnMSG.Name = "btnMSG"
        Me.btnMSG.Size = New System.Drawing.Size(80, 60)
        Me.btnMSG.Text = "Chat"
        Me.btnMSG.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMSG.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnMSG.ToolTipText = "Abrir chat"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(87, 6)
        '
        'btnEnviarMSG
        '
        Me.btnEnviarMSG.AutoSize = False
        Me.btnEnviarMSG.BackColor = System.Drawing.Color.Transparent
        Me.btnEnviarMSG.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEnviarMSG.ForeColor = System.Drawing.Color.Black
        Me.btnEnviarMSG.Image = Global.NorviNor.CRM.My.Resources.Resources.comment_add
        Me.btnEnviarMSG.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnEnviarMSG.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnEnviarMSG.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEnviarMSG.Margin = New System.Windows.Forms.Padding(0)
        Me.btnEnviarMSG.Name = "btnEnviarMSG"
        Me.btnEnviarMSG.Size = New System.Drawing.Size(80, 60)
        Me.btnEnviarMSG.Text = "Enviar MSG"
        Me.btnEnviarMSG.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEnviarMSG.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnEnviarMSG.ToolTipText = "Enviar mensaje interno"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(87, 6)
        '
        'ToolStripLabel6
        '
        Me.ToolStripLabel6.Name = "ToolStripLabel6"
        Me.ToolStripLabel6.Size = New System.Drawing.Size(87, 0)
        '
        'btnEditar
        '
        Me.btnEditar.AutoSize = False
        Me.btnEditar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEditar.ForeColor = System.Drawing.Color.Black
        Me.btnEditar.Image = Global.NorviNor.CRM.My.Resources.Resources.cart_edit
        Me.btnEditar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnEditar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnEditar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEditar.Name = "btnEditar"
        Me.btnEditar.Size = New System.Drawing.Size(80, 60)
        Me.btnEditar.Text = "Editor"
        Me.btnEditar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEditar.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnEditar.ToolTipText = "Editor de ventas"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(87, 6)
        '
        'btnRecibidas
        '
        Me.btnRecibidas.AutoSize = False
        Me.btnRecibidas.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRecibidas.ForeColor = System.Drawing.Color.Black
        Me.btnRecibidas.Image = Global.NorviNor.CRM.My.Resources.Resources.phone_incoming_icon
        Me.btnRecibidas.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnRecibidas.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnRecibidas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRecibidas.Name = "btnRecibidas"
        Me.btnRecibidas.Size = New System.Drawing.Size(80, 60)
        Me.btnRecibidas.Text = "Recibidas"
        Me.btnRecibidas.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnRecibidas.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnRecibidas.ToolTipText = "Llamadas recibidas"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(87, 6)
        '
        'btnVideos
        '
        Me.btnVideos.AutoSize = False
        Me.btnVideos.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVideos.ForeColor = System.Drawing.Color.Black
        Me.btnVideos.Image = Global.NorviNor.CRM.My.Resources.Resources.youtube32
        Me.btnVideos.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnVideos.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnVideos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnVideos.Name = "btnVideos"
        Me.btnVideos.Size = New System.Drawing.Size(80, 60)
        Me.btnVideos.Text = "Vídeos"
        Me.btnVideos.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnVideos.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        Me.btnVideos.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnVideos.ToolTipText = "Acceso a vídeos"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(87, 6)
        '
        'btnManuales
        '
        Me.btnManuales.AutoSize = False
        Me.btnManuales.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnManuales.ForeColor = System.Drawing.Color.Black
        Me.btnManuales.Image = Global.NorviNor.CRM.My.Resources.Resources.health
        Me.btnManuales.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnManuales.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnManuales.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnManuales.Name = "btnManuales"
        Me.btnManuales.Size = New System.Drawing.Size(80, 60)
        Me.btnManuales.Text = "Manuales"
        Me.btnManuales.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnManuales.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        Me.btnManuales.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnManuales.ToolTipText = "Acceso a manuales y documentación"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(87, 6)
        '
        'btnMarcar
        '
        Me.btnMarcar.AutoSize = False
        Me.btnMarcar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMarcar.ForeColor = System.Drawing.Color.Black
        Me.btnMarcar.Image = Global.NorviNor.CRM.My.Resources.Resources.check_box
        Me.btnMarcar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnMarcar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnMarcar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnMarcar.Name = "btnMarcar"
        Me.btnMarcar.Size = New System.Drawing.Size(80, 60)
        Me.btnMarcar.Text = "Marcar SR"
        Me.btnMarcar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMarcar.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        Me.btnMarcar.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnMarcar.ToolTipText = "Sólo personal autorizado "
        '
        'sepSR
        '
        Me.sepSR.Name = "sepSR"
        Me.sepSR.Size = New System.Drawing.Size(87, 6)
        '
        'btnImprimir
        '
        Me.btnImprimir.AutoSize = False
        Me.btnImprimir.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImprimir.ForeColor = System.Drawing.Color.Black
        Me.btnImprimir.Image = Global.NorviNor.CRM.My.Resources.Resources.printer
        Me.btnImprimir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnImprimir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(80, 60)
        Me.btnImprimir.Text = "Imprimir"
        Me.btnImprimir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnImprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnImprimir.ToolTipText = "Imprimir Lista de trabajo"
        '
        'sepImprimir
        '
        Me.sepImprimir.Name = "sepImprimir"
        Me.sepImprimir.Size = New System.Drawing.Size(87, 6)
        '
        'frmLista
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 723)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.TL)
        Me.Controls.Add(Me.PanelCampana)
        Me.Controls.Add(Me.btnR)
        Me.Controls.Add(Me.btnS)
        Me.Controls.Add(Me.cboPagina)
        Me.Controls.Add(Me.btnGrabaNota)
        Me.Controls.Add(Me.btnFichaCllte)
        Me.Controls.Add(Me.btnEnviar)
        Me.Controls.Add(Me.btnImprimirPedido)
        Me.Controls.Add(Me.btnVerVenta)
        Me.Controls.Add(Me.cboTipoFiltro)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtFiltro)
        Me.Controls.Add(Me.btnMenos)
        Me.Controls.Add(Me.btnMas)
        Me.Controls.Add(Me.PanelImporte)
        Me.Controls.Add(Me.lblRegistros)
        Me.Controls.Add(Me.chkL)
        Me.Controls.Add(Me.chkV)
        Me.Controls.Add(Me.chkA)
        Me.Controls.Add(Me.chkR)
        Me.Controls.Add(Me.chkNO)
        Me.Controls.Add(Me.chkSR)
        Me.Controls.Add(Me.chkC)
        Me.Controls.Add(Me.txtNota)
        Me.Controls.Add(Me.GridO)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.MenuSuperior)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmLista"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lista de Trabajo"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MenuSuperior.ResumeLayout(False)
        Me.MenuSuperior.PerformLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuL.ResumeLayout(False)
        CType(Me.GridO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuC.ResumeLayout(False)
        Me.PanelImporte.ResumeLayout(False)
        Me.PanelImporte.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.PanelCampana.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.TL.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

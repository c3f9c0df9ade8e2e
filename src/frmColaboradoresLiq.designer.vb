Partial Class frmColaboradoresLiq
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Label42 As System.Windows.Forms.Label
        Dim Label4 As System.Windows.Forms.Label
        Dim Label13 As System.Windows.Forms.Label
        Dim Label5 As System.Windows.Forms.Label
        Dim Label6 As System.Windows.Forms.Label
        Dim Label9 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmColaboradoresLiq))
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.MenuSuperior = New System.Windows.Forms.ToolStrip()
        Me.btnSalir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnNuevo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnBuscarPdte = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnBuscar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnGrabar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnBorrar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnImprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TXTIDrecibo = New System.Windows.Forms.ToolStripTextBox()
        Me.lblIDLiquidacion = New System.Windows.Forms.ToolStripLabel()
        Me.cboColaborador = New System.Windows.Forms.ComboBox()
        Me.btnColaborador = New System.Windows.Forms.Button()
        Me.GridP = New System.Windows.Forms.DataGridView()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.AnulacionesN = New System.Windows.Forms.MaskedTextBox()
        Me.AnulacionesI = New System.Windows.Forms.MaskedTextBox()
        Me.txt1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txt2 = New System.Windows.Forms.TextBox()
        Me.txt3 = New System.Windows.Forms.TextBox()
        Me.txt4 = New System.Windows.Forms.TextBox()
        Me.txt5 = New System.Windows.Forms.TextBox()
        Me.txt6 = New System.Windows.Forms.TextBox()
        Me.VentasP = New System.Windows.Forms.MaskedTextBox()
        Me.Cargo = New System.Windows.Forms.MaskedTextBox()
        Me.IRPFBase = New System.Windows.Forms.MaskedTextBox()
        Me.Total = New System.Windows.Forms.MaskedTextBox()
        Me.VentasI = New System.Windows.Forms.MaskedTextBox()
        Me.IRPFImporte = New System.Windows.Forms.MaskedTextBox()
        Me.p1 = New System.Windows.Forms.MaskedTextBox()
        Me.p3 = New System.Windows.Forms.MaskedTextBox()
        Me.p4 = New System.Windows.Forms.MaskedTextBox()
        Me.pIRPFC = New System.Windows.Forms.MaskedTextBox()
        Me.p6 = New System.Windows.Forms.MaskedTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Abono = New System.Windows.Forms.MaskedTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboFP = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtIBAN6 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnRegistrarPago = New System.Windows.Forms.Button()
        Me.FechaPago = New System.Windows.Forms.MaskedTextBox()
        Me.lblCtaSI = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtRefPago = New System.Windows.Forms.TextBox()
        Me.txtIBAN = New System.Windows.Forms.TextBox()
        Me.txtCCCE = New System.Windows.Forms.TextBox()
        Me.txtCCCO = New System.Windows.Forms.TextBox()
        Me.lblCtaNO = New System.Windows.Forms.Label()
        Me.txtCCCD = New System.Windows.Forms.TextBox()
        Me.txtCCCC = New System.Windows.Forms.TextBox()
        Me.Nota = New System.Windows.Forms.TextBox()
        Me.btnPoner = New System.Windows.Forms.Button()
        Me.btnPonerL = New System.Windows.Forms.Button()
        Me.btnQuitarL = New System.Windows.Forms.Button()
        Me.btnQuitar = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GridL = New System.Windows.Forms.DataGridView()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Fecha = New System.Windows.Forms.MaskedTextBox()
        Me.txtNumero = New System.Windows.Forms.MaskedTextBox()
        Me.txtSr = New System.Windows.Forms.TextBox()
        Me.btnFecha = New System.Windows.Forms.Button()
        Me.lblColaborador = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblPerfil = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Label42 = New System.Windows.Forms.Label()
        Label4 = New System.Windows.Forms.Label()
        Label13 = New System.Windows.Forms.Label()
        Label5 = New System.Windows.Forms.Label()
        Label6 = New System.Windows.Forms.Label()
        Label9 = New System.Windows.Forms.Label()
        Me.MenuSuperior.SuspendLayout()
        CType(Me.GridP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.GridL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label42
        '
        Label42.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Label42.Dock = System.Windows.Forms.DockStyle.Fill
        Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label42.ForeColor = System.Drawing.Color.White
        Label42.Location = New System.Drawing.Point(791, 2)
        Label42.Margin = New System.Windows.Forms.Padding(0)
        Label42.Name = "Label42"
        Label42.Size = New System.Drawing.Size(78, 25)
        Label42.TabIndex = 185
        Label42.Text = "+"
        Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Label4.BackColor = System.Drawing.Color.Red
        Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label4.ForeColor = System.Drawing.Color.White
        Label4.Location = New System.Drawing.Point(791, 29)
        Label4.Margin = New System.Windows.Forms.Padding(0)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(78, 25)
        Label4.TabIndex = 207
        Label4.Text = "-"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Label13.Dock = System.Windows.Forms.DockStyle.Fill
        Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label13.ForeColor = System.Drawing.Color.White
        Label13.Location = New System.Drawing.Point(791, 56)
        Label13.Margin = New System.Windows.Forms.Padding(0)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(78, 25)
        Label13.TabIndex = 207
        Label13.Text = "+"
        Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Label5.BackColor = System.Drawing.Color.Red
        Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label5.ForeColor = System.Drawing.Color.White
        Label5.Location = New System.Drawing.Point(791, 83)
        Label5.Margin = New System.Windows.Forms.Padding(0)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(78, 25)
        Label5.TabIndex = 208
        Label5.Text = "-"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Label6.BackColor = System.Drawing.Color.Red
        Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label6.ForeColor = System.Drawing.Color.White
        Label6.Location = New System.Drawing.Point(791, 110)
        Label6.Margin = New System.Windows.Forms.Padding(0)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(78, 25)
        Label6.TabIndex = 208
        Label6.Text = "-"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Label9.BackColor = System.Drawing.Color.Blue
        Label9.Dock = System.Windows.Forms.DockStyle.Fill
        Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label9.ForeColor = System.Drawing.Color.White
        Label9.Location = New System.Drawing.Point(791, 137)
        Label9.Margin = New System.Windows.Forms.Padding(0)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(78, 25)
        Label9.TabIndex = 208
        Label9.Text = "="
        Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MenuSuperior
        '
        Me.MenuSuperior.AutoSize = False
        Me.MenuSuperior.BackColor = System.Drawing.Color.LightBlue
        Me.MenuSuperior.Dock = System.Windows.Forms.DockStyle.Right
        Me.MenuSuperior.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuSuperior.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.MenuSuperior.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSalir, Me.ToolStripSeparator9, Me.btnNuevo, Me.ToolStripSeparator12, Me.btnBuscarPdte, Me.ToolStripSeparator2, Me.btnBuscar, Me.ToolStripSeparator5, Me.btnGrabar, Me.ToolStripSeparator13, Me.btnBorrar, Me.ToolStripSeparator15, Me.btnImprimir, Me.ToolStripSeparator10, Me.ToolStripButton1, Me.ToolStripSeparator1, Me.ToolStripButton2, Me.ToolStripSeparator3, Me.TXTIDrecibo, Me.lblIDLiquidacion})
        Me.MenuSuperior.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.MenuSuperior.Location = New System.Drawing.Point(896, 0)
        Me.MenuSuperior.Name = "MenuSuperior"
        Me.MenuSuperior.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MenuSuperior.Size = New System.Drawing.Size(112, 730)
        Me.MenuSuperior.TabIndex = 63
        Me.MenuSuperior.Text = "ToolStrip3"
        '
        'btnSalir
        '
        Me.btnSalir.AutoSize = False
        Me.btnSalir.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalir.Image = CType(resources.GetObject("btnSalir.Image"), System.Drawing.Image)
        Me.btnSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(105, 60)
        Me.btnSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnSalir.ToolTipText = "Salir"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(110, 6)
        '
        'btnNuevo
        '
        Me.btnNuevo.AutoSize = False
        Me.btnNuevo.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNuevo.Image = CType(resources.GetObject("btnNuevo.Image"), System.Drawing.Image)
        Me.btnNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNuevo.Name = "btnNuevo"
        Me.btnNuevo.Size = New System.Drawing.Size(105, 60)
        Me.btnNuevo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnNuevo.ToolTipText = "Nueva"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(110, 6)
        '
        'btnBuscarPdte
        '
        Me.btnBuscarPdte.AutoSize = False
        Me.btnBuscarPdte.Font = New System.Drawing.Font("Arial Rounded MT Bold", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuscarPdte.ForeColor = System.Drawing.Color.White
        Me.btnBuscarPdte.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBuscarPdte.Name = "btnBuscarPdte"
        Me.btnBuscarPdte.Size = New System.Drawing.Size(105, 53)
        Me.btnBuscarPdte.Text = "Pendiente"
        Me.btnBuscarPdte.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(110, 6)
        '
        'btnBuscar
        '
        Me.btnBuscar.AutoSize = False
        Me.btnBuscar.Font = New System.Drawing.Font("Arial Rounded MT Bold", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuscar.ForeColor = System.Drawing.Color.White
        Me.btnBuscar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(105, 56)
        Me.btnBuscar.Text = "Liquidación"
        Me.btnBuscar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(110, 6)
        '
        'btnGrabar
        '
        Me.btnGrabar.AutoSize = False
        Me.btnGrabar.Image = CType(resources.GetObject("btnGrabar.Image"), System.Drawing.Image)
        Me.btnGrabar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnGrabar.Name = "btnGrabar"
        Me.btnGrabar.Size = New System.Drawing.Size(105, 53)
        Me.btnGrabar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnGrabar.ToolTipText = "Grabar"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(110, 6)
        '
        'btnBorrar
        '
        Me.btnBorrar.AutoSize = False
        Me.btnBorrar.Image = CType(resources.GetObject("btnBorrar.Image"), System.Drawing.Image)
        Me.btnBorrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBorrar.Name = "btnBorrar"
        Me.btnBorrar.Size = New System.Drawing.Size(105, 53)
        Me.btnBorrar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(110, 6)
        '
        'btnImprimir
        '
        Me.btnImprimir.AutoSize = False
        Me.btnImprimir.Image = CType(resources.GetObject("btnImprimir.Image"), System.Drawing.Image)
        Me.btnImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(105, 53)
        Me.btnImprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnImprimir.ToolTipText = "Imprimir"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(110, 6)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.AutoSize = False
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(105, 53)
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripButton1.ToolTipText = "Manual"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(110, 6)
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.AutoSize = False
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(105, 53)
        Me.ToolStripButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripButton2.ToolTipText = "Vídeo"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(110, 6)
        '
        'TXTIDrecibo
        '
        Me.TXTIDrecibo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TXTIDrecibo.Name = "TXTIDrecibo"
        Me.TXTIDrecibo.Size = New System.Drawing.Size(108, 23)
        Me.TXTIDrecibo.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TXTIDrecibo.Visible = False
        '
        'lblIDLiquidacion
        '
        Me.lblIDLiquidacion.Name = "lblIDLiquidacion"
        Me.lblIDLiquidacion.Size = New System.Drawing.Size(110, 0)
        Me.lblIDLiquidacion.Visible = False
        '
        'cboColaborador
        '
        Me.cboColaborador.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboColaborador.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboColaborador.FormattingEnabled = True
        Me.cboColaborador.Location = New System.Drawing.Point(161, 17)
        Me.cboColaborador.Name = "cboColaborador"
        Me.cboColaborador.Size = New System.Drawing.Size(352, 28)
        Me.cboColaborador.TabIndex = 116
        '
        'btnColaborador
        '
        Me.btnColaborador.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnColaborador.Image = CType(resources.GetObject("btnColaborador.Image"), System.Drawing.Image)
        Me.btnColaborador.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnColaborador.Location = New System.Drawing.Point(11, 16)
        Me.btnColaborador.Margin = New System.Windows.Forms.Padding(2)
        Me.btnColaborador.Name = "btnColaborador"
        Me.btnColaborador.Size = New System.Drawing.Size(149, 30)
        Me.btnColaborador.TabIndex = 117
        Me.btnColaborador.Text = "Colaborador (a)"
        Me.btnColaborador.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnColaborador.UseVisualStyleBackColor = True
        '
        'GridP
        '
        Me.GridP.AllowUserToAddRows = False
        Me.GridP.AllowUserToDeleteRows = False
        Me.GridP.AllowUserToResizeRows = False
        Me.GridP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridP.BackgroundColor = System.Drawing.SystemColors.Control
        Me.GridP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GridP.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridP.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.GridP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridP.DefaultCellStyle = DataGridViewCellStyle10
        Me.GridP.GridColor = System.Drawing.SystemColors.Control
        Me.GridP.Location = New System.Drawing.Point(11, 79)
        Me.GridP.Name = "GridP"
        Me.GridP.ReadOnly = True
        Me.GridP.RowHeadersVisible = False
        Me.GridP.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridP.Size = New System.Drawing.Size(882, 192)
        Me.GridP.TabIndex = 136
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Teal
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Location = New System.Drawing.Point(11, 58)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(882, 22)
        Me.Label30.TabIndex = 186
        Me.Label30.Text = "PENDIENTE DE LIQUIDAR"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Outset
        Me.TableLayoutPanel1.ColumnCount = 6
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 458.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 107.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 59.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 44.76191!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 55.23809!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 77.0!))
        Me.TableLayoutPanel1.Controls.Add(Label9, 5, 5)
        Me.TableLayoutPanel1.Controls.Add(Label6, 5, 4)
        Me.TableLayoutPanel1.Controls.Add(Label5, 5, 3)
        Me.TableLayoutPanel1.Controls.Add(Label13, 5, 2)
        Me.TableLayoutPanel1.Controls.Add(Label4, 5, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.AnulacionesN, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.AnulacionesI, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txt1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Label42, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.txt2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txt3, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txt4, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txt5, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.txt6, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.VentasP, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cargo, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.IRPFBase, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Total, 3, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.VentasI, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.IRPFImporte, 4, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.p1, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.p3, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.p4, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.pIRPFC, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.p6, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Abono, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 1, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 11)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 6
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(871, 164)
        Me.TableLayoutPanel1.TabIndex = 187
        '
        'AnulacionesN
        '
        Me.AnulacionesN.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnulacionesN.Location = New System.Drawing.Point(571, 29)
        Me.AnulacionesN.Margin = New System.Windows.Forms.Padding(0)
        Me.AnulacionesN.Name = "AnulacionesN"
        Me.AnulacionesN.Size = New System.Drawing.Size(59, 26)
        Me.AnulacionesN.TabIndex = 217
        Me.AnulacionesN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AnulacionesI
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.AnulacionesI, 2)
        Me.AnulacionesI.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AnulacionesI.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnulacionesI.Location = New System.Drawing.Point(632, 29)
        Me.AnulacionesI.Margin = New System.Windows.Forms.Padding(0)
        Me.AnulacionesI.Name = "AnulacionesI"
        Me.AnulacionesI.Size = New System.Drawing.Size(157, 26)
        Me.AnulacionesI.TabIndex = 207
        Me.AnulacionesI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt1
        '
        Me.txt1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt1.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1.Location = New System.Drawing.Point(2, 2)
        Me.txt1.Margin = New System.Windows.Forms.Padding(0)
        Me.txt1.Name = "txt1"
        Me.txt1.Size = New System.Drawing.Size(458, 26)
        Me.txt1.TabIndex = 199
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Lime
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(465, 2)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(101, 25)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Ventas"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(465, 83)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(101, 25)
        Me.Label7.TabIndex = 189
        Me.Label7.Text = "Otros Cargos"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(465, 110)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(101, 25)
        Me.Label8.TabIndex = 190
        Me.Label8.Text = "IRPF"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(465, 137)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(101, 25)
        Me.Label10.TabIndex = 192
        Me.Label10.Text = "Total"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt2
        '
        Me.txt2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt2.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt2.Location = New System.Drawing.Point(2, 29)
        Me.txt2.Margin = New System.Windows.Forms.Padding(0)
        Me.txt2.Name = "txt2"
        Me.txt2.Size = New System.Drawing.Size(458, 26)
        Me.txt2.TabIndex = 194
        '
        'txt3
        '
        Me.txt3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt3.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt3.Location = New System.Drawing.Point(2, 56)
        Me.txt3.Margin = New System.Windows.Forms.Padding(0)
        Me.txt3.Name = "txt3"
        Me.txt3.Size = New System.Drawing.Size(458, 26)
        Me.txt3.TabIndex = 195
        '
        'txt4
        '
        Me.txt4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt4.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt4.Location = New System.Drawing.Point(2, 83)
        Me.txt4.Margin = New System.Windows.Forms.Padding(0)
        Me.txt4.Name = "txt4"
        Me.txt4.Size = New System.Drawing.Size(458, 26)
        Me.txt4.TabIndex = 196
        '
        'txt5
        '
        Me.txt5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt5.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt5.Location = New System.Drawing.Point(2, 110)
        Me.txt5.Margin = New System.Windows.Forms.Padding(0)
        Me.txt5.Name = "txt5"
        Me.txt5.Size = New System.Drawing.Size(458, 26)
        Me.txt5.TabIndex = 197
        '
        'txt6
        '
        Me.txt6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt6.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt6.Location = New System.Drawing.Point(2, 137)
        Me.txt6.Margin = New System.Windows.Forms.Padding(0)
        Me.txt6.Name = "txt6"
        Me.txt6.Size = New System.Drawing.Size(458, 26)
        Me.txt6.TabIndex = 198
        '
        'VentasP
        '
        Me.VentasP.BackColor = System.Drawing.Color.Lime
        Me.VentasP.Dock = System.Windows.Forms.DockStyle.Top
        Me.VentasP.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VentasP.Location = New System.Drawing.Point(632, 2)
        Me.VentasP.Margin = New System.Windows.Forms.Padding(0)
        Me.VentasP.Name = "VentasP"
        Me.VentasP.ReadOnly = True
        Me.VentasP.Size = New System.Drawing.Size(69, 25)
        Me.VentasP.TabIndex = 200
        Me.VentasP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Cargo
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.Cargo, 2)
        Me.Cargo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cargo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cargo.Location = New System.Drawing.Point(632, 83)
        Me.Cargo.Margin = New System.Windows.Forms.Padding(0)
        Me.Cargo.Name = "Cargo"
        Me.Cargo.Size = New System.Drawing.Size(157, 26)
        Me.Cargo.TabIndex = 203
        Me.Cargo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'IRPFBase
        '
        Me.IRPFBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.IRPFBase.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IRPFBase.Location = New System.Drawing.Point(632, 110)
        Me.IRPFBase.Margin = New System.Windows.Forms.Padding(0)
        Me.IRPFBase.Name = "IRPFBase"
        Me.IRPFBase.ReadOnly = True
        Me.IRPFBase.Size = New System.Drawing.Size(69, 26)
        Me.IRPFBase.TabIndex = 204
        Me.IRPFBase.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Total
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.Total, 2)
        Me.Total.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Total.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Total.Location = New System.Drawing.Point(632, 137)
        Me.Total.Margin = New System.Windows.Forms.Padding(0)
        Me.Total.Name = "Total"
        Me.Total.ReadOnly = True
        Me.Total.Size = New System.Drawing.Size(157, 26)
        Me.Total.TabIndex = 205
        Me.Total.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'VentasI
        '
        Me.VentasI.BackColor = System.Drawing.Color.Lime
        Me.VentasI.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VentasI.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VentasI.Location = New System.Drawing.Point(703, 2)
        Me.VentasI.Margin = New System.Windows.Forms.Padding(0)
        Me.VentasI.Name = "VentasI"
        Me.VentasI.ReadOnly = True
        Me.VentasI.Size = New System.Drawing.Size(86, 25)
        Me.VentasI.TabIndex = 206
        Me.VentasI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'IRPFImporte
        '
        Me.IRPFImporte.Dock = System.Windows.Forms.DockStyle.Fill
        Me.IRPFImporte.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IRPFImporte.Location = New System.Drawing.Point(703, 110)
        Me.IRPFImporte.Margin = New System.Windows.Forms.Padding(0)
        Me.IRPFImporte.Name = "IRPFImporte"
        Me.IRPFImporte.ReadOnly = True
        Me.IRPFImporte.Size = New System.Drawing.Size(86, 26)
        Me.IRPFImporte.TabIndex = 210
        Me.IRPFImporte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'p1
        '
        Me.p1.BackColor = System.Drawing.Color.Lime
        Me.p1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.p1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.p1.Location = New System.Drawing.Point(571, 2)
        Me.p1.Margin = New System.Windows.Forms.Padding(0)
        Me.p1.Name = "p1"
        Me.p1.ReadOnly = True
        Me.p1.Size = New System.Drawing.Size(59, 25)
        Me.p1.TabIndex = 212
        Me.p1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'p3
        '
        Me.p3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.p3.Location = New System.Drawing.Point(571, 56)
        Me.p3.Margin = New System.Windows.Forms.Padding(0)
        Me.p3.Name = "p3"
        Me.p3.ReadOnly = True
        Me.p3.Size = New System.Drawing.Size(59, 25)
        Me.p3.TabIndex = 214
        Me.p3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'p4
        '
        Me.p4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.p4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.p4.Location = New System.Drawing.Point(571, 83)
        Me.p4.Margin = New System.Windows.Forms.Padding(0)
        Me.p4.Name = "p4"
        Me.p4.ReadOnly = True
        Me.p4.Size = New System.Drawing.Size(59, 26)
        Me.p4.TabIndex = 215
        Me.p4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pIRPFC
        '
        Me.pIRPFC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pIRPFC.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pIRPFC.Location = New System.Drawing.Point(571, 110)
        Me.pIRPFC.Margin = New System.Windows.Forms.Padding(0)
        Me.pIRPFC.Name = "pIRPFC"
        Me.pIRPFC.Size = New System.Drawing.Size(59, 26)
        Me.pIRPFC.TabIndex = 216
        Me.pIRPFC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'p6
        '
        Me.p6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.p6.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.p6.Location = New System.Drawing.Point(571, 137)
        Me.p6.Margin = New System.Windows.Forms.Padding(0)
        Me.p6.Name = "p6"
        Me.p6.ReadOnly = True
        Me.p6.Size = New System.Drawing.Size(59, 26)
        Me.p6.TabIndex = 217
        Me.p6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(465, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 25)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Abonos"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Abono
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.Abono, 2)
        Me.Abono.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Abono.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Abono.Location = New System.Drawing.Point(632, 56)
        Me.Abono.Margin = New System.Windows.Forms.Padding(0)
        Me.Abono.Name = "Abono"
        Me.Abono.Size = New System.Drawing.Size(157, 26)
        Me.Abono.TabIndex = 202
        Me.Abono.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(465, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(101, 25)
        Me.Label1.TabIndex = 207
        Me.Label1.Text = "Anulaciones"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboFP
        '
        Me.cboFP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboFP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFP.FormattingEnabled = True
        Me.cboFP.Location = New System.Drawing.Point(11, 23)
        Me.cboFP.Name = "cboFP"
        Me.cboFP.Size = New System.Drawing.Size(365, 28)
        Me.cboFP.TabIndex = 87
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtIBAN6)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.btnRegistrarPago)
        Me.GroupBox1.Controls.Add(Me.FechaPago)
        Me.GroupBox1.Controls.Add(Me.lblCtaSI)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.txtRefPago)
        Me.GroupBox1.Controls.Add(Me.txtIBAN)
        Me.GroupBox1.Controls.Add(Me.txtCCCE)
        Me.GroupBox1.Controls.Add(Me.txtCCCO)
        Me.GroupBox1.Controls.Add(Me.lblCtaNO)
        Me.GroupBox1.Controls.Add(Me.txtCCCD)
        Me.GroupBox1.Controls.Add(Me.txtCCCC)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(394, 29)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(465, 125)
        Me.GroupBox1.TabIndex = 188
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " IBAN"
        '
        'txtIBAN6
        '
        Me.txtIBAN6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIBAN6.Location = New System.Drawing.Point(290, 23)
        Me.txtIBAN6.MaxLength = 10
        Me.txtIBAN6.Name = "txtIBAN6"
        Me.txtIBAN6.ReadOnly = True
        Me.txtIBAN6.Size = New System.Drawing.Size(50, 26)
        Me.txtIBAN6.TabIndex = 143
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(14, 83)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(103, 28)
        Me.Button1.TabIndex = 142
        Me.Button1.Text = "Fecha Pago"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnRegistrarPago
        '
        Me.btnRegistrarPago.Location = New System.Drawing.Point(265, 78)
        Me.btnRegistrarPago.Name = "btnRegistrarPago"
        Me.btnRegistrarPago.Size = New System.Drawing.Size(194, 41)
        Me.btnRegistrarPago.TabIndex = 141
        Me.btnRegistrarPago.Text = "Registrar pago"
        Me.btnRegistrarPago.UseVisualStyleBackColor = True
        '
        'FechaPago
        '
        Me.FechaPago.Location = New System.Drawing.Point(142, 83)
        Me.FechaPago.Mask = "00/00/0000"
        Me.FechaPago.Name = "FechaPago"
        Me.FechaPago.Size = New System.Drawing.Size(102, 24)
        Me.FechaPago.TabIndex = 140
        Me.FechaPago.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.FechaPago.ValidatingType = GetType(Date)
        '
        'lblCtaSI
        '
        Me.lblCtaSI.Image = CType(resources.GetObject("lblCtaSI.Image"), System.Drawing.Image)
        Me.lblCtaSI.Location = New System.Drawing.Point(424, 23)
        Me.lblCtaSI.Name = "lblCtaSI"
        Me.lblCtaSI.Size = New System.Drawing.Size(35, 25)
        Me.lblCtaSI.TabIndex = 135
        Me.lblCtaSI.Visible = False
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, 53)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(108, 23)
        Me.Label12.TabIndex = 138
        Me.Label12.Text = "Ref. Pago"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRefPago
        '
        Me.txtRefPago.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRefPago.Location = New System.Drawing.Point(142, 51)
        Me.txtRefPago.MaxLength = 50
        Me.txtRefPago.Name = "txtRefPago"
        Me.txtRefPago.Size = New System.Drawing.Size(317, 26)
        Me.txtRefPago.TabIndex = 137
        '
        'txtIBAN
        '
        Me.txtIBAN.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIBAN.Location = New System.Drawing.Point(6, 23)
        Me.txtIBAN.MaxLength = 4
        Me.txtIBAN.Name = "txtIBAN"
        Me.txtIBAN.ReadOnly = True
        Me.txtIBAN.Size = New System.Drawing.Size(50, 26)
        Me.txtIBAN.TabIndex = 106
        '
        'txtCCCE
        '
        Me.txtCCCE.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCCCE.Location = New System.Drawing.Point(63, 23)
        Me.txtCCCE.MaxLength = 4
        Me.txtCCCE.Name = "txtCCCE"
        Me.txtCCCE.ReadOnly = True
        Me.txtCCCE.Size = New System.Drawing.Size(50, 26)
        Me.txtCCCE.TabIndex = 101
        '
        'txtCCCO
        '
        Me.txtCCCO.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCCCO.Location = New System.Drawing.Point(120, 23)
        Me.txtCCCO.MaxLength = 4
        Me.txtCCCO.Name = "txtCCCO"
        Me.txtCCCO.ReadOnly = True
        Me.txtCCCO.Size = New System.Drawing.Size(50, 26)
        Me.txtCCCO.TabIndex = 102
        '
        'lblCtaNO
        '
        Me.lblCtaNO.Image = CType(resources.GetObject("lblCtaNO.Image"), System.Drawing.Image)
        Me.lblCtaNO.Location = New System.Drawing.Point(424, 25)
        Me.lblCtaNO.Name = "lblCtaNO"
        Me.lblCtaNO.Size = New System.Drawing.Size(35, 23)
        Me.lblCtaNO.TabIndex = 136
        '
        'txtCCCD
        '
        Me.txtCCCD.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCCCD.Location = New System.Drawing.Point(177, 23)
        Me.txtCCCD.MaxLength = 2
        Me.txtCCCD.Name = "txtCCCD"
        Me.txtCCCD.ReadOnly = True
        Me.txtCCCD.Size = New System.Drawing.Size(50, 26)
        Me.txtCCCD.TabIndex = 103
        '
        'txtCCCC
        '
        Me.txtCCCC.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCCCC.Location = New System.Drawing.Point(234, 23)
        Me.txtCCCC.MaxLength = 10
        Me.txtCCCC.Name = "txtCCCC"
        Me.txtCCCC.ReadOnly = True
        Me.txtCCCC.Size = New System.Drawing.Size(50, 26)
        Me.txtCCCC.TabIndex = 104
        '
        'Nota
        '
        Me.Nota.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Nota.Location = New System.Drawing.Point(6, 7)
        Me.Nota.Multiline = True
        Me.Nota.Name = "Nota"
        Me.Nota.Size = New System.Drawing.Size(866, 169)
        Me.Nota.TabIndex = 190
        '
        'btnPoner
        '
        Me.btnPoner.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPoner.Image = CType(resources.GetObject("btnPoner.Image"), System.Drawing.Image)
        Me.btnPoner.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPoner.Location = New System.Drawing.Point(835, 8)
        Me.btnPoner.Name = "btnPoner"
        Me.btnPoner.Size = New System.Drawing.Size(54, 46)
        Me.btnPoner.TabIndex = 193
        Me.btnPoner.Text = "Todo"
        Me.btnPoner.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnPoner.UseVisualStyleBackColor = True
        '
        'btnPonerL
        '
        Me.btnPonerL.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPonerL.Image = CType(resources.GetObject("btnPonerL.Image"), System.Drawing.Image)
        Me.btnPonerL.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPonerL.Location = New System.Drawing.Point(773, 8)
        Me.btnPonerL.Name = "btnPonerL"
        Me.btnPonerL.Size = New System.Drawing.Size(63, 46)
        Me.btnPonerL.TabIndex = 194
        Me.btnPonerL.Text = "Línea"
        Me.btnPonerL.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnPonerL.UseVisualStyleBackColor = True
        '
        'btnQuitarL
        '
        Me.btnQuitarL.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnQuitarL.Image = CType(resources.GetObject("btnQuitarL.Image"), System.Drawing.Image)
        Me.btnQuitarL.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnQuitarL.Location = New System.Drawing.Point(653, 8)
        Me.btnQuitarL.Name = "btnQuitarL"
        Me.btnQuitarL.Size = New System.Drawing.Size(59, 46)
        Me.btnQuitarL.TabIndex = 195
        Me.btnQuitarL.Text = "Línea"
        Me.btnQuitarL.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnQuitarL.UseVisualStyleBackColor = True
        '
        'btnQuitar
        '
        Me.btnQuitar.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnQuitar.Image = CType(resources.GetObject("btnQuitar.Image"), System.Drawing.Image)
        Me.btnQuitar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnQuitar.Location = New System.Drawing.Point(711, 8)
        Me.btnQuitar.Name = "btnQuitar"
        Me.btnQuitar.Size = New System.Drawing.Size(63, 46)
        Me.btnQuitar.TabIndex = 196
        Me.btnQuitar.Text = "Todo"
        Me.btnQuitar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnQuitar.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(7, 499)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(886, 219)
        Me.TabControl1.TabIndex = 198
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage1.Controls.Add(Me.TableLayoutPanel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 29)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(878, 186)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Totales"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 29)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(878, 186)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Pago"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cboFP)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(6, 29)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(382, 59)
        Me.GroupBox2.TabIndex = 189
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Forma de pago"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage3.Controls.Add(Me.Nota)
        Me.TabPage3.Location = New System.Drawing.Point(4, 29)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(878, 186)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Nota"
        '
        'GridL
        '
        Me.GridL.AllowUserToAddRows = False
        Me.GridL.AllowUserToDeleteRows = False
        Me.GridL.AllowUserToOrderColumns = True
        Me.GridL.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridL.BackgroundColor = System.Drawing.SystemColors.Control
        Me.GridL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GridL.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        Me.GridL.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridL.DefaultCellStyle = DataGridViewCellStyle11
        Me.GridL.GridColor = System.Drawing.SystemColors.Control
        Me.GridL.Location = New System.Drawing.Point(11, 309)
        Me.GridL.Name = "GridL"
        Me.GridL.ReadOnly = True
        Me.GridL.RowHeadersVisible = False
        Me.GridL.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridL.Size = New System.Drawing.Size(882, 186)
        Me.GridL.TabIndex = 199
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Blue
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(-2, -1)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(221, 33)
        Me.Label14.TabIndex = 200
        Me.Label14.Text = "LIQUIDACIÓN"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Fecha
        '
        Me.Fecha.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fecha.Location = New System.Drawing.Point(586, 2)
        Me.Fecha.Mask = "00/00/0000"
        Me.Fecha.Name = "Fecha"
        Me.Fecha.Size = New System.Drawing.Size(109, 26)
        Me.Fecha.TabIndex = 202
        Me.Fecha.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Fecha.ValidatingType = GetType(Date)
        '
        'txtNumero
        '
        Me.txtNumero.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txtNumero.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumero.Location = New System.Drawing.Point(400, 1)
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.Size = New System.Drawing.Size(63, 26)
        Me.txtNumero.TabIndex = 211
        Me.txtNumero.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtNumero.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txtNumero.ValidatingType = GetType(Integer)
        '
        'txtSr
        '
        Me.txtSr.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSr.Location = New System.Drawing.Point(357, 1)
        Me.txtSr.Name = "txtSr"
        Me.txtSr.Size = New System.Drawing.Size(33, 26)
        Me.txtSr.TabIndex = 210
        Me.txtSr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnFecha
        '
        Me.btnFecha.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFecha.Location = New System.Drawing.Point(485, 1)
        Me.btnFecha.Name = "btnFecha"
        Me.btnFecha.Size = New System.Drawing.Size(95, 28)
        Me.btnFecha.TabIndex = 209
        Me.btnFecha.Text = "Fecha"
        Me.btnFecha.UseVisualStyleBackColor = True
        '
        'lblColaborador
        '
        Me.lblColaborador.ForeColor = System.Drawing.Color.White
        Me.lblColaborador.Location = New System.Drawing.Point(785, 3)
        Me.lblColaborador.Name = "lblColaborador"
        Me.lblColaborador.Size = New System.Drawing.Size(89, 25)
        Me.lblColaborador.TabIndex = 206
        Me.lblColaborador.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(225, 4)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(115, 20)
        Me.Label15.TabIndex = 204
        Me.Label15.Text = "Serie - Número"
        '
        'lblPerfil
        '
        Me.lblPerfil.BackColor = System.Drawing.Color.Transparent
        Me.lblPerfil.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPerfil.Location = New System.Drawing.Point(519, 20)
        Me.lblPerfil.Name = "lblPerfil"
        Me.lblPerfil.Size = New System.Drawing.Size(126, 23)
        Me.lblPerfil.TabIndex = 204
        Me.lblPerfil.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Teal
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.btnFecha)
        Me.Panel1.Controls.Add(Me.Fecha)
        Me.Panel1.Controls.Add(Me.lblColaborador)
        Me.Panel1.Controls.Add(Me.txtNumero)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.txtSr)
        Me.Panel1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(11, 273)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(884, 36)
        Me.Panel1.TabIndex = 205
        '
        'frmColaboradoresLiq
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 730)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblPerfil)
        Me.Controls.Add(Me.GridL)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnQuitar)
        Me.Controls.Add(Me.btnQuitarL)
        Me.Controls.Add(Me.btnPonerL)
        Me.Controls.Add(Me.btnPoner)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.GridP)
        Me.Controls.Add(Me.cboColaborador)
        Me.Controls.Add(Me.btnColaborador)
        Me.Controls.Add(Me.MenuSuperior)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmColaboradoresLiq"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Liquidación Colaboradores"
        Me.MenuSuperior.ResumeLayout(False)
        Me.MenuSuperior.PerformLayout()
        CType(Me.GridP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.GridL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class

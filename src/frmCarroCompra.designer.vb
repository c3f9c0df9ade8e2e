Partial Class frmCarroCompra
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCarroCompra))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.MySplit = New System.Windows.Forms.SplitContainer()
        Me.MySplitV = New System.Windows.Forms.SplitContainer()
        Me.PanelCarro = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblHeadD = New System.Windows.Forms.Label()
        Me.lblHeadB = New System.Windows.Forms.Label()
        Me.lblCBonif = New System.Windows.Forms.Label()
        Me.lblCTotalP = New System.Windows.Forms.Label()
        Me.lblImporteP = New System.Windows.Forms.Label()
        Me.lblCantP = New System.Windows.Forms.Label()
        Me.lblBonfT = New System.Windows.Forms.Label()
        Me.lblPortes = New System.Windows.Forms.Label()
        Me.lblDesPie = New System.Windows.Forms.Label()
        Me.txtPortes = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.grid = New System.Windows.Forms.DataGridView()
        Me.PanelGestion = New System.Windows.Forms.Panel()
        Me.PanelMoroso = New System.Windows.Forms.Panel()
        Me.btnCerrarMoroso = New System.Windows.Forms.Button()
        Me.lblMoroso = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblFooterD = New System.Windows.Forms.Label()
        Me.lblFooterB = New System.Windows.Forms.Label()
        Me.lblFooterCT = New System.Windows.Forms.Label()
        Me.lblFooterIT = New System.Windows.Forms.Label()
        Me.lblFooterCV = New System.Windows.Forms.Label()
        Me.lblFooterCB = New System.Windows.Forms.Label()
        Me.lblFooterL = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.tbl = New System.Windows.Forms.TableLayoutPanel()
        Me.btnSalvarConf = New System.Windows.Forms.Button()
        Me.PanelMod = New System.Windows.Forms.Panel()
        Me.numModulos = New System.Windows.Forms.NumericUpDown()
        Me.lbl = New System.Windows.Forms.Label()
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.btnUnSelT = New System.Windows.Forms.Button()
        Me.btnNuevoCarrito = New System.Windows.Forms.Button()
        Me.btnComprarCU = New System.Windows.Forms.Button()
        Me.btnLimpiar = New System.Windows.Forms.Button()
        Me.btnComprobarStock = New System.Windows.Forms.Button()
        Me.Ayuda = New System.Windows.Forms.StatusStrip()
        Me.lblAyuda = New System.Windows.Forms.ToolStripStatusLabel()
        Me.pgrPie = New System.Windows.Forms.ToolStripProgressBar()
        Me.GV = New System.Windows.Forms.DataGridView()
        Me.PanelDerecho = New System.Windows.Forms.Panel()
        Me.btnCheckPagos = New System.Windows.Forms.Button()
        Me.btnCompStock = New System.Windows.Forms.Button()
        Me.btnRefrescar = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GVDeuda = New System.Windows.Forms.DataGridView()
        Me.btnOfertas = New System.Windows.Forms.Button()
        Me.btnPedidos2 = New System.Windows.Forms.Button()
        Me.btnVerHistorico = New System.Windows.Forms.Button()
        Me.btnVerTodoHist = New System.Windows.Forms.Button()
        Me.GV1 = New System.Windows.Forms.DataGridView()
        Me.btnBorrarCant = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblEscalados = New System.Windows.Forms.Label()
        Me.btnVPArticulos = New System.Windows.Forms.Button()
        Me.btnVPModulo = New System.Windows.Forms.Button()
        Me.txtCampoB = New System.Windows.Forms.TextBox()
        Me.btnPedido = New System.Windows.Forms.Button()
        Me.cboEscalado = New System.Windows.Forms.ComboBox()
        Me.btnBorrarCarrito = New System.Windows.Forms.Button()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.opcSTA = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.MySplit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MySplit.Panel1.SuspendLayout()
        Me.MySplit.Panel2.SuspendLayout()
        Me.MySplit.SuspendLayout()
        CType(Me.MySplitV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MySplitV.Panel1.SuspendLayout()
        Me.MySplitV.Panel2.SuspendLayout()
        Me.MySplitV.SuspendLayout()
        Me.PanelCarro.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelGestion.SuspendLayout()
        Me.PanelMoroso.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.tbl.SuspendLayout()
        Me.PanelMod.SuspendLayout()
        CType(Me.numModulos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Ayuda.SuspendLayout()
        CType(Me.GV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDerecho.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.GVDeuda, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MySplit
        '
        Me.MySplit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.MySplit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MySplit.IsSplitterFixed = True
        Me.MySplit.Location = New System.Drawing.Point(0, 0)
        Me.MySplit.Name = "MySplit"
        '
        'MySplit.Panel1
        '
        Me.MySplit.Panel1.Controls.Add(Me.MySplitV)
        '
        'MySplit.Panel2
        '
        Me.MySplit.Panel2.Controls.Add(Me.PanelDerecho)
        Me.MySplit.Size = New System.Drawing.Size(1264, 616)
        Me.MySplit.SplitterDistance = 952
        Me.MySplit.TabIndex = 35
        '
        'MySplitV
        '
        Me.MySplitV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.MySplitV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MySplitV.Location = New System.Drawing.Point(0, 0)
        Me.MySplitV.Name = "MySplitV"
        Me.MySplitV.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'MySplitV.Panel1
        '
        Me.MySplitV.Panel1.Controls.Add(Me.PanelCarro)
        '
        'MySplitV.Panel2
        '
        Me.MySplitV.Panel2.Controls.Add(Me.PanelGestion)
        Me.MySplitV.Size = New System.Drawing.Size(952, 616)
        Me.MySplitV.SplitterDistance = 327
        Me.MySplitV.TabIndex = 0
        '
        'PanelCarro
        '
        Me.PanelCarro.BackColor = System.Drawing.Color.White
        Me.PanelCarro.Controls.Add(Me.Panel3)
        Me.PanelCarro.Controls.Add(Me.grid)
        Me.PanelCarro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelCarro.Location = New System.Drawing.Point(0, 0)
        Me.PanelCarro.Name = "PanelCarro"
        Me.PanelCarro.Size = New System.Drawing.Size(948, 323)
        Me.PanelCarro.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.Controls.Add(Me.lblHeadD)
        Me.Panel3.Controls.Add(Me.lblHeadB)
        Me.Panel3.Controls.Add(Me.lblCBonif)
        Me.Panel3.Controls.Add(Me.lblCTotalP)
        Me.Panel3.Controls.Add(Me.lblImporteP)
        Me.Panel3.Controls.Add(Me.lblCantP)
        Me.Panel3.Controls.Add(Me.lblBonfT)
        Me.Panel3.Controls.Add(Me.lblPortes)
        Me.Panel3.Controls.Add(Me.lblDesPie)
        Me.Panel3.Controls.Add(Me.txtPortes)
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Location = New System.Drawing.Point(3, 5)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(942, 31)
        Me.Panel3.TabIndex = 384
        '
        'lblHeadD
        '
        Me.lblHeadD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHeadD.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.lblHeadD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHeadD.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadD.ForeColor = System.Drawing.Color.ForestGreen
        Me.lblHeadD.Location = New System.Drawing.Point(691, 2)
        Me.lblHeadD.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.lblHeadD.Name = "lblHeadD"
        Me.lblHeadD.Size = New System.Drawing.Size(122, 27)
        Me.lblHeadD.TabIndex = 381
        Me.lblHeadD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblHeadD, "Importe Descuentos (Pedido)")
        '
        'lblHeadB
        '
        Me.lblHeadB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHeadB.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.lblHeadB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHeadB.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadB.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblHeadB.Location = New System.Drawing.Point(567, 2)
        Me.lblHeadB.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.lblHeadB.Name = "lblHeadB"
        Me.lblHeadB.Size = New System.Drawing.Size(122, 27)
        Me.lblHeadB.TabIndex = 380
        Me.lblHeadB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblHeadB, "Importe Bruto (Pedido)")
        '
        'lblCBonif
        '
        Me.lblCBonif.AutoSize = True
        Me.lblCBonif.Location = New System.Drawing.Point(87, -5)
        Me.lblCBonif.Name = "lblCBonif"
        Me.lblCBonif.Size = New System.Drawing.Size(39, 13)
        Me.lblCBonif.TabIndex = 27
        Me.lblCBonif.Text = "Label1"
        Me.lblCBonif.Visible = False
        '
        'lblCTotalP
        '
        Me.lblCTotalP.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.lblCTotalP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCTotalP.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCTotalP.ForeColor = System.Drawing.Color.Black
        Me.lblCTotalP.Location = New System.Drawing.Point(359, 2)
        Me.lblCTotalP.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.lblCTotalP.Name = "lblCTotalP"
        Me.lblCTotalP.Size = New System.Drawing.Size(59, 27)
        Me.lblCTotalP.TabIndex = 9
        Me.lblCTotalP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblImporteP
        '
        Me.lblImporteP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblImporteP.BackColor = System.Drawing.Color.Black
        Me.lblImporteP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblImporteP.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImporteP.ForeColor = System.Drawing.Color.White
        Me.lblImporteP.Location = New System.Drawing.Point(815, 2)
        Me.lblImporteP.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.lblImporteP.Name = "lblImporteP"
        Me.lblImporteP.Size = New System.Drawing.Size(122, 27)
        Me.lblImporteP.TabIndex = 11
        Me.lblImporteP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblImporteP, "Total del Pedido")
        '
        'lblCantP
        '
        Me.lblCantP.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.lblCantP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCantP.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCantP.ForeColor = System.Drawing.Color.Black
        Me.lblCantP.Location = New System.Drawing.Point(128, 2)
        Me.lblCantP.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.lblCantP.Name = "lblCantP"
        Me.lblCantP.Size = New System.Drawing.Size(59, 27)
        Me.lblCantP.TabIndex = 18
        Me.lblCantP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBonfT
        '
        Me.lblBonfT.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.lblBonfT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBonfT.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBonfT.ForeColor = System.Drawing.Color.Black
        Me.lblBonfT.Location = New System.Drawing.Point(244, 2)
        Me.lblBonfT.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.lblBonfT.Name = "lblBonfT"
        Me.lblBonfT.Size = New System.Drawing.Size(59, 27)
        Me.lblBonfT.TabIndex = 7
        Me.lblBonfT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPortes
        '
        Me.lblPortes.AutoSize = True
        Me.lblPortes.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPortes.Location = New System.Drawing.Point(424, 5)
        Me.lblPortes.Name = "lblPortes"
        Me.lblPortes.Size = New System.Drawing.Size(42, 17)
        Me.lblPortes.TabIndex = 379
        Me.lblPortes.Text = "Portes"
        '
        'lblDesPie
        '
        Me.lblDesPie.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.lblDesPie.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDesPie.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDesPie.ForeColor = System.Drawing.Color.Black
        Me.lblDesPie.Location = New System.Drawing.Point(1, 2)
        Me.lblDesPie.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.lblDesPie.Name = "lblDesPie"
        Me.lblDesPie.Size = New System.Drawing.Size(64, 27)
        Me.lblDesPie.TabIndex = 12
        Me.lblDesPie.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblDesPie, "Líneas del Pedido")
        '
        'txtPortes
        '
        Me.txtPortes.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtPortes.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPortes.Location = New System.Drawing.Point(472, 2)
        Me.txtPortes.Margin = New System.Windows.Forms.Padding(2)
        Me.txtPortes.MaxLength = 6
        Me.txtPortes.Name = "txtPortes"
        Me.txtPortes.ReadOnly = True
        Me.txtPortes.Size = New System.Drawing.Size(93, 26)
        Me.txtPortes.TabIndex = 378
        Me.txtPortes.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(306, 5)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(45, 17)
        Me.Label19.TabIndex = 21
        Me.Label19.Text = "C Total"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(192, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 17)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "C Bonif. "
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(70, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 17)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "C Venta"
        '
        'grid
        '
        Me.grid.AllowUserToAddRows = False
        Me.grid.AllowUserToDeleteRows = False
        Me.grid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.grid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid.EnableHeadersVisualStyles = False
        Me.grid.Location = New System.Drawing.Point(4, 36)
        Me.grid.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grid.Name = "grid"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid.Size = New System.Drawing.Size(940, 280)
        Me.grid.TabIndex = 1
        '
        'PanelGestion
        '
        Me.PanelGestion.BackColor = System.Drawing.Color.White
        Me.PanelGestion.Controls.Add(Me.PanelMoroso)
        Me.PanelGestion.Controls.Add(Me.Panel1)
        Me.PanelGestion.Controls.Add(Me.tbl)
        Me.PanelGestion.Controls.Add(Me.Ayuda)
        Me.PanelGestion.Controls.Add(Me.GV)
        Me.PanelGestion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelGestion.Location = New System.Drawing.Point(0, 0)
        Me.PanelGestion.Name = "PanelGestion"
        Me.PanelGestion.Size = New System.Drawing.Size(948, 281)
        Me.PanelGestion.TabIndex = 0
        '
        'PanelMoroso
        '
        Me.PanelMoroso.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelMoroso.BackColor = System.Drawing.Color.White
        Me.PanelMoroso.Controls.Add(Me.btnCerrarMoroso)
        Me.PanelMoroso.Controls.Add(Me.lblMoroso)
        Me.PanelMoroso.Location = New System.Drawing.Point(7, 68)
        Me.PanelMoroso.Name = "PanelMoroso"
        Me.PanelMoroso.Size = New System.Drawing.Size(931, 61)
        Me.PanelMoroso.TabIndex = 385
        Me.PanelMoroso.Visible = False
        '
        'btnCerrarMoroso
        '
        Me.btnCerrarMoroso.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCerrarMoroso.FlatAppearance.BorderSize = 0
        Me.btnCerrarMoroso.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCerrarMoroso.Font = New System.Drawing.Font("Arial Rounded MT Bold", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCerrarMoroso.Location = New System.Drawing.Point(900, 3)
        Me.btnCerrarMoroso.Name = "btnCerrarMoroso"
        Me.btnCerrarMoroso.Size = New System.Drawing.Size(28, 54)
        Me.btnCerrarMoroso.TabIndex = 2
        Me.btnCerrarMoroso.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btnCerrarMoroso, "Cerrar panel de Aviso")
        Me.btnCerrarMoroso.UseVisualStyleBackColor = True
        '
        'lblMoroso
        '
        Me.lblMoroso.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblMoroso.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMoroso.Font = New System.Drawing.Font("Segoe UI", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMoroso.ForeColor = System.Drawing.Color.White
        Me.lblMoroso.Location = New System.Drawing.Point(0, 0)
        Me.lblMoroso.Name = "lblMoroso"
        Me.lblMoroso.Size = New System.Drawing.Size(931, 61)
        Me.lblMoroso.TabIndex = 0
        Me.lblMoroso.Tag = ""
        Me.lblMoroso.Text = "Cliente Moroso"
        Me.lblMoroso.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.lblFooterD)
        Me.Panel1.Controls.Add(Me.lblFooterB)
        Me.Panel1.Controls.Add(Me.lblFooterCT)
        Me.Panel1.Controls.Add(Me.lblFooterIT)
        Me.Panel1.Controls.Add(Me.lblFooterCV)
        Me.Panel1.Controls.Add(Me.lblFooterCB)
        Me.Panel1.Controls.Add(Me.lblFooterL)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Location = New System.Drawing.Point(4, 225)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(939, 31)
        Me.Panel1.TabIndex = 385
        '
        'lblFooterD
        '
        Me.lblFooterD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFooterD.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.lblFooterD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFooterD.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFooterD.ForeColor = System.Drawing.Color.ForestGreen
        Me.lblFooterD.Location = New System.Drawing.Point(691, 2)
        Me.lblFooterD.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.lblFooterD.Name = "lblFooterD"
        Me.lblFooterD.Size = New System.Drawing.Size(122, 27)
        Me.lblFooterD.TabIndex = 23
        Me.lblFooterD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblFooterD, "Importe Descuentos (Asistente)")
        '
        'lblFooterB
        '
        Me.lblFooterB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFooterB.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.lblFooterB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFooterB.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFooterB.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblFooterB.Location = New System.Drawing.Point(567, 2)
        Me.lblFooterB.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.lblFooterB.Name = "lblFooterB"
        Me.lblFooterB.Size = New System.Drawing.Size(122, 27)
        Me.lblFooterB.TabIndex = 22
        Me.lblFooterB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblFooterB, "Importe Bruto (Asistente)")
        '
        'lblFooterCT
        '
        Me.lblFooterCT.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.lblFooterCT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFooterCT.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFooterCT.ForeColor = System.Drawing.Color.Black
        Me.lblFooterCT.Location = New System.Drawing.Point(383, 2)
        Me.lblFooterCT.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.lblFooterCT.Name = "lblFooterCT"
        Me.lblFooterCT.Size = New System.Drawing.Size(70, 27)
        Me.lblFooterCT.TabIndex = 9
        Me.lblFooterCT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFooterIT
        '
        Me.lblFooterIT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFooterIT.BackColor = System.Drawing.Color.Black
        Me.lblFooterIT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFooterIT.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFooterIT.ForeColor = System.Drawing.Color.White
        Me.lblFooterIT.Location = New System.Drawing.Point(815, 2)
        Me.lblFooterIT.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.lblFooterIT.Name = "lblFooterIT"
        Me.lblFooterIT.Size = New System.Drawing.Size(122, 27)
        Me.lblFooterIT.TabIndex = 11
        Me.lblFooterIT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblFooterIT, "Importe Neto (Asistente)")
        '
        'lblFooterCV
        '
        Me.lblFooterCV.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.lblFooterCV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFooterCV.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFooterCV.ForeColor = System.Drawing.Color.Black
        Me.lblFooterCV.Location = New System.Drawing.Point(128, 2)
        Me.lblFooterCV.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.lblFooterCV.Name = "lblFooterCV"
        Me.lblFooterCV.Size = New System.Drawing.Size(70, 27)
        Me.lblFooterCV.TabIndex = 18
        Me.lblFooterCV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFooterCB
        '
        Me.lblFooterCB.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.lblFooterCB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFooterCB.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFooterCB.ForeColor = System.Drawing.Color.Black
        Me.lblFooterCB.Location = New System.Drawing.Point(260, 2)
        Me.lblFooterCB.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.lblFooterCB.Name = "lblFooterCB"
        Me.lblFooterCB.Size = New System.Drawing.Size(70, 27)
        Me.lblFooterCB.TabIndex = 7
        Me.lblFooterCB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFooterL
        '
        Me.lblFooterL.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.lblFooterL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFooterL.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFooterL.ForeColor = System.Drawing.Color.Black
        Me.lblFooterL.Location = New System.Drawing.Point(1, 2)
        Me.lblFooterL.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.lblFooterL.Name = "lblFooterL"
        Me.lblFooterL.Size = New System.Drawing.Size(64, 27)
        Me.lblFooterL.TabIndex = 12
        Me.lblFooterL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lblFooterL, "Líneas del Asistente")
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(334, 7)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(45, 17)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "C Total"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(202, 7)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(54, 17)
        Me.Label13.TabIndex = 19
        Me.Label13.Text = "C Bonif. "
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(70, 7)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(51, 17)
        Me.Label14.TabIndex = 13
        Me.Label14.Text = "C Venta"
        '
        'tbl
        '
        Me.tbl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbl.ColumnCount = 9
        Me.tbl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.tbl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.tbl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 28.57143!))
        Me.tbl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 71.42857!))
        Me.tbl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tbl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tbl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tbl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.tbl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 189.0!))
        Me.tbl.Controls.Add(Me.btnSalvarConf, 0, 0)
        Me.tbl.Controls.Add(Me.PanelMod, 8, 0)
        Me.tbl.Controls.Add(Me.txtDescripcion, 3, 0)
        Me.tbl.Controls.Add(Me.txtCodigo, 2, 0)
        Me.tbl.Controls.Add(Me.btnUnSelT, 6, 0)
        Me.tbl.Controls.Add(Me.btnNuevoCarrito, 7, 0)
        Me.tbl.Controls.Add(Me.btnComprarCU, 4, 0)
        Me.tbl.Controls.Add(Me.btnLimpiar, 1, 0)
        Me.tbl.Controls.Add(Me.btnComprobarStock, 5, 0)
        Me.tbl.Location = New System.Drawing.Point(7, 3)
        Me.tbl.Name = "tbl"
        Me.tbl.RowCount = 1
        Me.tbl.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tbl.Size = New System.Drawing.Size(934, 49)
        Me.tbl.TabIndex = 0
        '
        'btnSalvarConf
        '
        Me.btnSalvarConf.BackColor = System.Drawing.Color.Transparent
        Me.btnSalvarConf.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSalvarConf.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnSalvarConf.FlatAppearance.BorderSize = 0
        Me.btnSalvarConf.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnSalvarConf.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalvarConf.Image = Global.NorviNor.CRM.My.Resources.Resources.data_sort
        Me.btnSalvarConf.Location = New System.Drawing.Point(3, 3)
        Me.btnSalvarConf.Name = "btnSalvarConf"
        Me.btnSalvarConf.Size = New System.Drawing.Size(39, 43)
        Me.btnSalvarConf.TabIndex = 44
        Me.ToolTip1.SetToolTip(Me.btnSalvarConf, "Fijar Columnas de rejilla de datos")
        Me.btnSalvarConf.UseVisualStyleBackColor = False
        '
        'PanelMod
        '
        Me.PanelMod.Controls.Add(Me.numModulos)
        Me.PanelMod.Controls.Add(Me.lbl)
        Me.PanelMod.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelMod.Location = New System.Drawing.Point(748, 6)
        Me.PanelMod.Margin = New System.Windows.Forms.Padding(3, 6, 3, 3)
        Me.PanelMod.Name = "PanelMod"
        Me.PanelMod.Size = New System.Drawing.Size(183, 40)
        Me.PanelMod.TabIndex = 43
        Me.PanelMod.Visible = False
        '
        'numModulos
        '
        Me.numModulos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.numModulos.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numModulos.Location = New System.Drawing.Point(119, 4)
        Me.numModulos.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numModulos.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numModulos.Name = "numModulos"
        Me.numModulos.Size = New System.Drawing.Size(60, 29)
        Me.numModulos.TabIndex = 42
        Me.numModulos.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numModulos.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lbl
        '
        Me.lbl.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl.Location = New System.Drawing.Point(5, 6)
        Me.lbl.Margin = New System.Windows.Forms.Padding(3, 13, 3, 0)
        Me.lbl.Name = "lbl"
        Me.lbl.Size = New System.Drawing.Size(96, 30)
        Me.lbl.TabIndex = 41
        Me.lbl.Text = "Nº Módulos"
        '
        'txtDescripcion
        '
        Me.txtDescripcion.BackColor = System.Drawing.Color.White
        Me.txtDescripcion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDescripcion.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescripcion.Location = New System.Drawing.Point(213, 10)
        Me.txtDescripcion.Margin = New System.Windows.Forms.Padding(3, 10, 3, 0)
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(319, 29)
        Me.txtDescripcion.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtDescripcion, "Filtro por descripción de artículo")
        '
        'txtCodigo
        '
        Me.txtCodigo.BackColor = System.Drawing.Color.White
        Me.txtCodigo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCodigo.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigo.Location = New System.Drawing.Point(83, 10)
        Me.txtCodigo.Margin = New System.Windows.Forms.Padding(3, 10, 3, 0)
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(124, 29)
        Me.txtCodigo.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.txtCodigo, "Filtro por código de artículo")
        '
        'btnUnSelT
        '
        Me.btnUnSelT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUnSelT.BackColor = System.Drawing.Color.Transparent
        Me.btnUnSelT.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnUnSelT.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnUnSelT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUnSelT.Image = Global.NorviNor.CRM.My.Resources.Resources.to_do_list
        Me.btnUnSelT.Location = New System.Drawing.Point(638, 3)
        Me.btnUnSelT.Name = "btnUnSelT"
        Me.btnUnSelT.Size = New System.Drawing.Size(44, 43)
        Me.btnUnSelT.TabIndex = 39
        Me.ToolTip1.SetToolTip(Me.btnUnSelT, "Quita las cantidades pedidas")
        Me.btnUnSelT.UseVisualStyleBackColor = False
        '
        'btnNuevoCarrito
        '
        Me.btnNuevoCarrito.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnNuevoCarrito.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnNuevoCarrito.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Teal
        Me.btnNuevoCarrito.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnNuevoCarrito.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNuevoCarrito.Image = CType(resources.GetObject("btnNuevoCarrito.Image"), System.Drawing.Image)
        Me.btnNuevoCarrito.Location = New System.Drawing.Point(688, 3)
        Me.btnNuevoCarrito.Name = "btnNuevoCarrito"
        Me.btnNuevoCarrito.Size = New System.Drawing.Size(54, 43)
        Me.btnNuevoCarrito.TabIndex = 37
        Me.btnNuevoCarrito.UseVisualStyleBackColor = True
        '
        'btnComprarCU
        '
        Me.btnComprarCU.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnComprarCU.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnComprarCU.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnComprarCU.Image = Global.NorviNor.CRM.My.Resources.Resources.cart_put
        Me.btnComprarCU.Location = New System.Drawing.Point(538, 3)
        Me.btnComprarCU.Name = "btnComprarCU"
        Me.btnComprarCU.Size = New System.Drawing.Size(44, 43)
        Me.btnComprarCU.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.btnComprarCU, "Propone las cantidades de compra")
        Me.btnComprarCU.UseVisualStyleBackColor = True
        '
        'btnLimpiar
        '
        Me.btnLimpiar.BackColor = System.Drawing.Color.Transparent
        Me.btnLimpiar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnLimpiar.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnLimpiar.FlatAppearance.BorderSize = 0
        Me.btnLimpiar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnLimpiar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLimpiar.Image = Global.NorviNor.CRM.My.Resources.Resources.page_white
        Me.btnLimpiar.Location = New System.Drawing.Point(48, 3)
        Me.btnLimpiar.Name = "btnLimpiar"
        Me.btnLimpiar.Size = New System.Drawing.Size(29, 43)
        Me.btnLimpiar.TabIndex = 27
        Me.btnLimpiar.UseVisualStyleBackColor = False
        '
        'btnComprobarStock
        '
        Me.btnComprobarStock.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnComprobarStock.BackColor = System.Drawing.Color.Transparent
        Me.btnComprobarStock.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnComprobarStock.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnComprobarStock.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnComprobarStock.Image = Global.NorviNor.CRM.My.Resources.Resources.to_do_list_cheked_all
        Me.btnComprobarStock.Location = New System.Drawing.Point(588, 3)
        Me.btnComprobarStock.Name = "btnComprobarStock"
        Me.btnComprobarStock.Size = New System.Drawing.Size(44, 43)
        Me.btnComprobarStock.TabIndex = 38
        Me.ToolTip1.SetToolTip(Me.btnComprobarStock, "Comprueba Stock de los artículos mostrados")
        Me.btnComprobarStock.UseVisualStyleBackColor = False
        '
        'Ayuda
        '
        Me.Ayuda.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblAyuda, Me.pgrPie})
        Me.Ayuda.Location = New System.Drawing.Point(0, 259)
        Me.Ayuda.Name = "Ayuda"
        Me.Ayuda.Size = New System.Drawing.Size(948, 22)
        Me.Ayuda.TabIndex = 11
        Me.Ayuda.Text = "StatusStrip1"
        '
        'lblAyuda
        '
        Me.lblAyuda.Name = "lblAyuda"
        Me.lblAyuda.Size = New System.Drawing.Size(831, 17)
        Me.lblAyuda.Spring = True
        '
        'pgrPie
        '
        Me.pgrPie.Name = "pgrPie"
        Me.pgrPie.Size = New System.Drawing.Size(100, 16)
        '
        'GV
        '
        Me.GV.AllowUserToAddRows = False
        Me.GV.AllowUserToDeleteRows = False
        Me.GV.AllowUserToOrderColumns = True
        Me.GV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GV.BackgroundColor = System.Drawing.Color.White
        Me.GV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.GV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GV.EnableHeadersVisualStyles = False
        Me.GV.Location = New System.Drawing.Point(2, 57)
        Me.GV.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GV.Name = "GV"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GV.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.GV.RowHeadersWidth = 40
        Me.GV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GV.Size = New System.Drawing.Size(939, 165)
        Me.GV.TabIndex = 38
        '
        'PanelDerecho
        '
        Me.PanelDerecho.Controls.Add(Me.btnCheckPagos)
        Me.PanelDerecho.Controls.Add(Me.btnCompStock)
        Me.PanelDerecho.Controls.Add(Me.btnRefrescar)
        Me.PanelDerecho.Controls.Add(Me.GroupBox5)
        Me.PanelDerecho.Controls.Add(Me.btnBorrarCant)
        Me.PanelDerecho.Controls.Add(Me.GroupBox2)
        Me.PanelDerecho.Controls.Add(Me.btnBorrarCarrito)
        Me.PanelDerecho.Controls.Add(Me.btnSalir)
        Me.PanelDerecho.Controls.Add(Me.opcSTA)
        Me.PanelDerecho.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelDerecho.Location = New System.Drawing.Point(0, 0)
        Me.PanelDerecho.Name = "PanelDerecho"
        Me.PanelDerecho.Size = New System.Drawing.Size(304, 612)
        Me.PanelDerecho.TabIndex = 0
        '
        'btnCheckPagos
        '
        Me.btnCheckPagos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCheckPagos.BackColor = System.Drawing.SystemColors.Control
        Me.btnCheckPagos.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCheckPagos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCheckPagos.Location = New System.Drawing.Point(171, 68)
        Me.btnCheckPagos.Name = "btnCheckPagos"
        Me.btnCheckPagos.Size = New System.Drawing.Size(126, 31)
        Me.btnCheckPagos.TabIndex = 46
        Me.btnCheckPagos.Text = "DEUDA"
        Me.ToolTip1.SetToolTip(Me.btnCheckPagos, "Comprueba DEUDA del cliente y muestra lista de detalle")
        Me.btnCheckPagos.UseVisualStyleBackColor = False
        '
        'btnCompStock
        '
        Me.btnCompStock.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCompStock.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnCompStock.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnCompStock.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCompStock.Image = Global.NorviNor.CRM.My.Resources.Resources.to_do_list_cheked_all
        Me.btnCompStock.Location = New System.Drawing.Point(63, 3)
        Me.btnCompStock.Name = "btnCompStock"
        Me.btnCompStock.Size = New System.Drawing.Size(58, 60)
        Me.btnCompStock.TabIndex = 45
        Me.ToolTip1.SetToolTip(Me.btnCompStock, "Comprobar Stock de los artículos del carro de compra")
        Me.btnCompStock.UseVisualStyleBackColor = True
        '
        'btnRefrescar
        '
        Me.btnRefrescar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRefrescar.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnRefrescar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnRefrescar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefrescar.Image = Global.NorviNor.CRM.My.Resources.Resources.database_refresh
        Me.btnRefrescar.Location = New System.Drawing.Point(4, 3)
        Me.btnRefrescar.Name = "btnRefrescar"
        Me.btnRefrescar.Size = New System.Drawing.Size(58, 60)
        Me.btnRefrescar.TabIndex = 44
        Me.ToolTip1.SetToolTip(Me.btnRefrescar, "Actualizar datos del  carro de compra")
        Me.btnRefrescar.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.GVDeuda)
        Me.GroupBox5.Controls.Add(Me.btnOfertas)
        Me.GroupBox5.Controls.Add(Me.btnPedidos2)
        Me.GroupBox5.Controls.Add(Me.btnVerHistorico)
        Me.GroupBox5.Controls.Add(Me.btnVerTodoHist)
        Me.GroupBox5.Controls.Add(Me.GV1)
        Me.GroupBox5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(4, 241)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(296, 368)
        Me.GroupBox5.TabIndex = 43
        Me.GroupBox5.TabStop = False
        '
        'GVDeuda
        '
        Me.GVDeuda.AllowUserToAddRows = False
        Me.GVDeuda.AllowUserToDeleteRows = False
        Me.GVDeuda.AllowUserToResizeRows = False
        Me.GVDeuda.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GVDeuda.BackgroundColor = System.Drawing.SystemColors.Control
        Me.GVDeuda.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GVDeuda.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.RaisedVertical
        Me.GVDeuda.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GVDeuda.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.GVDeuda.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.MediumAquamarine
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GVDeuda.DefaultCellStyle = DataGridViewCellStyle4
        Me.GVDeuda.EnableHeadersVisualStyles = False
        Me.GVDeuda.Location = New System.Drawing.Point(7, 79)
        Me.GVDeuda.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GVDeuda.Name = "GVDeuda"
        Me.GVDeuda.ReadOnly = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GVDeuda.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.GVDeuda.RowHeadersVisible = False
        Me.GVDeuda.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GVDeuda.Size = New System.Drawing.Size(281, 281)
        Me.GVDeuda.TabIndex = 25
        '
        'btnOfertas
        '
        Me.btnOfertas.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOfertas.BackColor = System.Drawing.Color.DimGray
        Me.btnOfertas.FlatAppearance.BorderSize = 0
        Me.btnOfertas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOfertas.Font = New System.Drawing.Font("Arial Rounded MT Bold", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOfertas.ForeColor = System.Drawing.Color.White
        Me.btnOfertas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOfertas.Location = New System.Drawing.Point(7, 38)
        Me.btnOfertas.Name = "btnOfertas"
        Me.btnOfertas.Size = New System.Drawing.Size(280, 37)
        Me.btnOfertas.TabIndex = 24
        Me.btnOfertas.Text = "Hay OFERTAS para este Cliente"
        Me.ToolTip1.SetToolTip(Me.btnOfertas, "Hacer clic para ver las ofertas del cliente")
        Me.btnOfertas.UseVisualStyleBackColor = False
        '
        'btnPedidos2
        '
        Me.btnPedidos2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPedidos2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPedidos2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPedidos2.Location = New System.Drawing.Point(156, -1)
        Me.btnPedidos2.Name = "btnPedidos2"
        Me.btnPedidos2.Size = New System.Drawing.Size(132, 37)
        Me.btnPedidos2.TabIndex = 23
        Me.btnPedidos2.Text = "Totales Artículo"
        Me.ToolTip1.SetToolTip(Me.btnPedidos2, "Muestra los totales por artículo")
        Me.btnPedidos2.UseVisualStyleBackColor = True
        '
        'btnVerHistorico
        '
        Me.btnVerHistorico.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVerHistorico.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVerHistorico.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVerHistorico.Location = New System.Drawing.Point(6, -1)
        Me.btnVerHistorico.Name = "btnVerHistorico"
        Me.btnVerHistorico.Size = New System.Drawing.Size(87, 37)
        Me.btnVerHistorico.TabIndex = 22
        Me.btnVerHistorico.Text = "Histórico"
        Me.ToolTip1.SetToolTip(Me.btnVerHistorico, "Muestra la lista de todos los pedidos del cliente (agrupado por pedido)")
        Me.btnVerHistorico.UseVisualStyleBackColor = True
        '
        'btnVerTodoHist
        '
        Me.btnVerTodoHist.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVerTodoHist.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVerTodoHist.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVerTodoHist.Location = New System.Drawing.Point(93, -1)
        Me.btnVerTodoHist.Name = "btnVerTodoHist"
        Me.btnVerTodoHist.Size = New System.Drawing.Size(63, 37)
        Me.btnVerTodoHist.TabIndex = 21
        Me.btnVerTodoHist.Text = "Todos"
        Me.ToolTip1.SetToolTip(Me.btnVerTodoHist, "Muestra la lista de todas las líneas de pedidos")
        Me.btnVerTodoHist.UseVisualStyleBackColor = True
        '
        'GV1
        '
        Me.GV1.AllowUserToAddRows = False
        Me.GV1.AllowUserToDeleteRows = False
        Me.GV1.AllowUserToResizeRows = False
        Me.GV1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GV1.BackgroundColor = System.Drawing.SystemColors.Control
        Me.GV1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GV1.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.RaisedVertical
        Me.GV1.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GV1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.GV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.MediumAquamarine
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GV1.DefaultCellStyle = DataGridViewCellStyle10
        Me.GV1.EnableHeadersVisualStyles = False
        Me.GV1.Location = New System.Drawing.Point(6, 79)
        Me.GV1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GV1.Name = "GV1"
        Me.GV1.ReadOnly = True
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GV1.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.GV1.RowHeadersVisible = False
        Me.GV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GV1.Size = New System.Drawing.Size(281, 281)
        Me.GV1.TabIndex = 20
        '
        'btnBorrarCant
        '
        Me.btnBorrarCant.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBorrarCant.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnBorrarCant.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnBorrarCant.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBorrarCant.Image = Global.NorviNor.CRM.My.Resources.Resources.cart_remove
        Me.btnBorrarCant.Location = New System.Drawing.Point(122, 3)
        Me.btnBorrarCant.Name = "btnBorrarCant"
        Me.btnBorrarCant.Size = New System.Drawing.Size(58, 60)
        Me.btnBorrarCant.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.btnBorrarCant, "Quitar del carro de compra  los artículos seleccionados ")
        Me.btnBorrarCant.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.lblEscalados)
        Me.GroupBox2.Controls.Add(Me.btnVPArticulos)
        Me.GroupBox2.Controls.Add(Me.btnVPModulo)
        Me.GroupBox2.Controls.Add(Me.txtCampoB)
        Me.GroupBox2.Controls.Add(Me.btnPedido)
        Me.GroupBox2.Controls.Add(Me.cboEscalado)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(4, 103)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(295, 133)
        Me.GroupBox2.TabIndex = 35
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Buscador"
        '
        'lblEscalados
        '
        Me.lblEscalados.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEscalados.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblEscalados.Location = New System.Drawing.Point(6, 99)
        Me.lblEscalados.Name = "lblEscalados"
        Me.lblEscalados.Size = New System.Drawing.Size(154, 28)
        Me.lblEscalados.TabIndex = 45
        Me.lblEscalados.Text = "Descuentos Escalados"
        Me.lblEscalados.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnVPArticulos
        '
        Me.btnVPArticulos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVPArticulos.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVPArticulos.Location = New System.Drawing.Point(6, 62)
        Me.btnVPArticulos.Name = "btnVPArticulos"
        Me.btnVPArticulos.Size = New System.Drawing.Size(154, 33)
        Me.btnVPArticulos.TabIndex = 3
        Me.btnVPArticulos.Text = "Artículos Campaña"
        Me.ToolTip1.SetToolTip(Me.btnVPArticulos, "Vista previa de los artículos de la campaña")
        Me.btnVPArticulos.UseVisualStyleBackColor = True
        '
        'btnVPModulo
        '
        Me.btnVPModulo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVPModulo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVPModulo.Location = New System.Drawing.Point(166, 26)
        Me.btnVPModulo.Name = "btnVPModulo"
        Me.btnVPModulo.Size = New System.Drawing.Size(123, 33)
        Me.btnVPModulo.TabIndex = 1
        Me.btnVPModulo.Text = "Módulo"
        Me.btnVPModulo.UseVisualStyleBackColor = True
        '
        'txtCampoB
        '
        Me.txtCampoB.BackColor = System.Drawing.Color.White
        Me.txtCampoB.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCampoB.Location = New System.Drawing.Point(6, 26)
        Me.txtCampoB.Margin = New System.Windows.Forms.Padding(1, 3, 1, 0)
        Me.txtCampoB.Name = "txtCampoB"
        Me.txtCampoB.Size = New System.Drawing.Size(154, 33)
        Me.txtCampoB.TabIndex = 0
        '
        'btnPedido
        '
        Me.btnPedido.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPedido.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPedido.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPedido.Location = New System.Drawing.Point(166, 62)
        Me.btnPedido.Name = "btnPedido"
        Me.btnPedido.Size = New System.Drawing.Size(123, 33)
        Me.btnPedido.TabIndex = 2
        Me.btnPedido.Text = "Pedido"
        Me.btnPedido.UseVisualStyleBackColor = True
        '
        'cboEscalado
        '
        Me.cboEscalado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEscalado.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboEscalado.FormattingEnabled = True
        Me.cboEscalado.Location = New System.Drawing.Point(167, 99)
        Me.cboEscalado.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.cboEscalado.Name = "cboEscalado"
        Me.cboEscalado.Size = New System.Drawing.Size(121, 28)
        Me.cboEscalado.TabIndex = 44
        Me.ToolTip1.SetToolTip(Me.cboEscalado, "Escalado")
        '
        'btnBorrarCarrito
        '
        Me.btnBorrarCarrito.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBorrarCarrito.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnBorrarCarrito.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnBorrarCarrito.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBorrarCarrito.Image = CType(resources.GetObject("btnBorrarCarrito.Image"), System.Drawing.Image)
        Me.btnBorrarCarrito.Location = New System.Drawing.Point(181, 3)
        Me.btnBorrarCarrito.Name = "btnBorrarCarrito"
        Me.btnBorrarCarrito.Size = New System.Drawing.Size(58, 60)
        Me.btnBorrarCarrito.TabIndex = 36
        Me.ToolTip1.SetToolTip(Me.btnBorrarCarrito, "Borrar TODO el carro de compra")
        Me.btnBorrarCarrito.UseVisualStyleBackColor = True
        '
        'btnSalir
        '
        Me.btnSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSalir.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnSalir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalir.Image = CType(resources.GetObject("btnSalir.Image"), System.Drawing.Image)
        Me.btnSalir.Location = New System.Drawing.Point(240, 3)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(57, 60)
        Me.btnSalir.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.btnSalir, "Salir sin comprar (carro en espera)")
        Me.btnSalir.UseVisualStyleBackColor = True
        '
        'opcSTA
        '
        Me.opcSTA.Appearance = System.Windows.Forms.Appearance.Button
        Me.opcSTA.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.opcSTA.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.opcSTA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.opcSTA.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opcSTA.Location = New System.Drawing.Point(4, 68)
        Me.opcSTA.Margin = New System.Windows.Forms.Padding(3, 7, 3, 3)
        Me.opcSTA.Name = "opcSTA"
        Me.opcSTA.Size = New System.Drawing.Size(160, 31)
        Me.opcSTA.TabIndex = 40
        Me.opcSTA.Tag = "Stock"
        Me.opcSTA.Text = "Stock NO activo"
        Me.opcSTA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.opcSTA, "Activa - desactiva la consulta de stock ")
        Me.opcSTA.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'frmCarroCompra
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1264, 616)
        Me.Controls.Add(Me.MySplit)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCarroCompra"
        Me.Text = "Carro de Compra"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MySplit.Panel1.ResumeLayout(False)
        Me.MySplit.Panel2.ResumeLayout(False)
        CType(Me.MySplit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MySplit.ResumeLayout(False)
        Me.MySplitV.Panel1.ResumeLayout(False)
        Me.MySplitV.Panel2.ResumeLayout(False)
        CType(Me.MySplitV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MySplitV.ResumeLayout(False)
        Me.PanelCarro.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelGestion.ResumeLayout(False)
        Me.PanelGestion.PerformLayout()
        Me.PanelMoroso.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tbl.ResumeLayout(False)
        Me.tbl.PerformLayout()
        Me.PanelMod.ResumeLayout(False)
        CType(Me.numModulos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Ayuda.ResumeLayout(False)
        Me.Ayuda.PerformLayout()
        CType(Me.GV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDerecho.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.GVDeuda, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class

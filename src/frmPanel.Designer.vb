Partial Class frmPanel
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador del Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPanel))
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim ChartArea11 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim StripLine7 As System.Windows.Forms.DataVisualization.Charting.StripLine = New System.Windows.Forms.DataVisualization.Charting.StripLine()
        Dim Legend9 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim LegendItem9 As System.Windows.Forms.DataVisualization.Charting.LegendItem = New System.Windows.Forms.DataVisualization.Charting.LegendItem()
        Dim LegendCell9 As System.Windows.Forms.DataVisualization.Charting.LegendCell = New System.Windows.Forms.DataVisualization.Charting.LegendCell()
        Dim Series11 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title11 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cboOperador = New System.Windows.Forms.ComboBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.cboLista = New System.Windows.Forms.ComboBox()
        Me.cboCampana = New System.Windows.Forms.ComboBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnVideo = New System.Windows.Forms.Button()
        Me.btnManual = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.chkComerciales = New System.Windows.Forms.CheckBox()
        Me.chkOA = New System.Windows.Forms.CheckBox()
        Me.chkOC = New System.Windows.Forms.CheckBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.chkC = New System.Windows.Forms.CheckBox()
        Me.chkTDias = New System.Windows.Forms.CheckBox()
        Me.chkLista = New System.Windows.Forms.CheckBox()
        Me.chkDias = New System.Windows.Forms.CheckBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.btnPipe = New System.Windows.Forms.Button()
        Me.cboAno = New System.Windows.Forms.ComboBox()
        Me.btnNuevo = New System.Windows.Forms.Button()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.grpCampana = New System.Windows.Forms.GroupBox()
        Me.grpLista = New System.Windows.Forms.GroupBox()
        Me.grpColaborador = New System.Windows.Forms.GroupBox()
        Me.btnPDF = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Hasta = New System.Windows.Forms.DateTimePicker()
        Me.Desde = New System.Windows.Forms.DateTimePicker()
        Me.btnEditar = New System.Windows.Forms.Button()
        Me.btnFicha = New System.Windows.Forms.Button()
        Me.Acum = New System.Windows.Forms.Label()
        Me.Dic = New System.Windows.Forms.Label()
        Me.Nov = New System.Windows.Forms.Label()
        Me.Oct = New System.Windows.Forms.Label()
        Me.Sep = New System.Windows.Forms.Label()
        Me.Ago = New System.Windows.Forms.Label()
        Me.Jul = New System.Windows.Forms.Label()
        Me.Jun = New System.Windows.Forms.Label()
        Me.May = New System.Windows.Forms.Label()
        Me.Abr = New System.Windows.Forms.Label()
        Me.Mar = New System.Windows.Forms.Label()
        Me.Feb = New System.Windows.Forms.Label()
        Me.Ene = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnDetener = New System.Windows.Forms.Button()
        Me.btnVerActividad = New System.Windows.Forms.Button()
        Me.numSegundos = New System.Windows.Forms.NumericUpDown()
        Me.PanelCuadro = New System.Windows.Forms.Panel()
        Me.btnVentas = New System.Windows.Forms.Button()
        Me.btnPrevision = New System.Windows.Forms.Button()
        Me.Grid2 = New System.Windows.Forms.DataGridView()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.cboMes = New System.Windows.Forms.ComboBox()
        Me.chkEsperado = New System.Windows.Forms.CheckBox()
        Me.chk0 = New System.Windows.Forms.CheckBox()
        Me.chk100 = New System.Windows.Forms.CheckBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.cboSituaciones = New System.Windows.Forms.ComboBox()
        Me.btnVer = New System.Windows.Forms.Button()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.PanelActividad = New System.Windows.Forms.Panel()
        Me.lblV = New System.Windows.Forms.Label()
        Me.lblL = New System.Windows.Forms.Label()
        Me.lblC = New System.Windows.Forms.Label()
        Me.lblVp = New System.Windows.Forms.Label()
        Me.lblLp = New System.Windows.Forms.Label()
        Me.lblCp = New System.Windows.Forms.Label()
        Me.GridA = New System.Windows.Forms.DataGridView()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TiPoInforme = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnInforme = New System.Windows.Forms.Button()
        Me.Panel4.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.grpCampana.SuspendLayout()
        Me.grpLista.SuspendLayout()
        Me.grpColaborador.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.numSegundos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCuadro.SuspendLayout()
        CType(Me.Grid2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelActividad.SuspendLayout()
        CType(Me.GridA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.TiPoInforme, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cboOperador
        '
        Me.cboOperador.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboOperador.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOperador.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOperador.FormattingEnabled = True
        Me.cboOperador.Location = New System.Drawing.Point(3, 16)
        Me.cboOperador.Margin = New System.Windows.Forms.Padding(2, 0, 2, 2)
        Me.cboOperador.Name = "cboOperador"
        Me.cboOperador.Size = New System.Drawing.Size(257, 24)
        Me.cboOperador.TabIndex = 312
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Log-Out-icon.png")
        Me.ImageList1.Images.SetKeyName(1, "Blank-Alt.ico")
        Me.ImageList1.Images.SetKeyName(2, "Refresh.ico")
        Me.ImageList1.Images.SetKeyName(3, "Edit.ico")
        Me.ImageList1.Images.SetKeyName(4, "Clientes.ico")
        Me.ImageList1.Images.SetKeyName(5, "pdficon_large.gif")
        Me.ImageList1.Images.SetKeyName(6, "MetroUI-Google-Calendar-icon32.png")
        Me.ImageList1.Images.SetKeyName(7, "Thumbs_Up.ico")
        Me.ImageList1.Images.SetKeyName(8, "Symbol-Check.ico")
        Me.ImageList1.Images.SetKeyName(9, "Warning.ico")
        '
        'cboLista
        '
        Me.cboLista.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboLista.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLista.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLista.FormattingEnabled = True
        Me.cboLista.Location = New System.Drawing.Point(3, 18)
        Me.cboLista.Margin = New System.Windows.Forms.Padding(2, 0, 2, 2)
        Me.cboLista.Name = "cboLista"
        Me.cboLista.Size = New System.Drawing.Size(255, 24)
        Me.cboLista.TabIndex = 307
        '
        'cboCampana
        '
        Me.cboCampana.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboCampana.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCampana.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCampana.FormattingEnabled = True
        Me.cboCampana.Location = New System.Drawing.Point(3, 16)
        Me.cboCampana.Margin = New System.Windows.Forms.Padding(2, 0, 2, 2)
        Me.cboCampana.Name = "cboCampana"
        Me.cboCampana.Size = New System.Drawing.Size(255, 24)
        Me.cboCampana.TabIndex = 308
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Controls.Add(Me.btnNuevo)
        Me.Panel4.Controls.Add(Me.GroupBox3)
        Me.Panel4.Controls.Add(Me.Button1)
        Me.Panel4.Controls.Add(Me.btnVideo)
        Me.Panel4.Controls.Add(Me.btnManual)
        Me.Panel4.Controls.Add(Me.TabControl1)
        Me.Panel4.Controls.Add(Me.cboAno)
        Me.Panel4.Controls.Add(Me.btnSalir)
        Me.Panel4.Controls.Add(Me.grpCampana)
        Me.Panel4.Controls.Add(Me.grpLista)
        Me.Panel4.Controls.Add(Me.grpColaborador)
        Me.Panel4.Controls.Add(Me.btnPDF)
        Me.Panel4.Controls.Add(Me.GroupBox1)
        Me.Panel4.Controls.Add(Me.btnEditar)
        Me.Panel4.Controls.Add(Me.btnFicha)
        Me.Panel4.Controls.Add(Me.Acum)
        Me.Panel4.Controls.Add(Me.Dic)
        Me.Panel4.Controls.Add(Me.Nov)
        Me.Panel4.Controls.Add(Me.Oct)
        Me.Panel4.Controls.Add(Me.Sep)
        Me.Panel4.Controls.Add(Me.Ago)
        Me.Panel4.Controls.Add(Me.Jul)
        Me.Panel4.Controls.Add(Me.Jun)
        Me.Panel4.Controls.Add(Me.May)
        Me.Panel4.Controls.Add(Me.Abr)
        Me.Panel4.Controls.Add(Me.Mar)
        Me.Panel4.Controls.Add(Me.Feb)
        Me.Panel4.Controls.Add(Me.Ene)
        Me.Panel4.Location = New System.Drawing.Point(733, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(273, 729)
        Me.Panel4.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Image = Global.NorviNor.CRM.My.Resources.Resources.clipboard_sign
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1.Location = New System.Drawing.Point(3, 50)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(52, 43)
        Me.Button1.TabIndex = 330
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button1, "Copiar contenido a portapapeles")
        Me.Button1.UseVisualStyleBackColor = False
        '
        'btnVideo
        '
        Me.btnVideo.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnVideo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnVideo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVideo.Image = Global.NorviNor.CRM.My.Resources.Resources.youtube32
        Me.btnVideo.Location = New System.Drawing.Point(162, 1)
        Me.btnVideo.Name = "btnVideo"
        Me.btnVideo.Size = New System.Drawing.Size(52, 43)
        Me.btnVideo.TabIndex = 324
        Me.ToolTip1.SetToolTip(Me.btnVideo, "Ver vídeo")
        Me.btnVideo.UseVisualStyleBackColor = True
        '
        'btnManual
        '
        Me.btnManual.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnManual.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnManual.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnManual.Image = Global.NorviNor.CRM.My.Resources.Resources.health
        Me.btnManual.Location = New System.Drawing.Point(109, 1)
        Me.btnManual.Name = "btnManual"
        Me.btnManual.Size = New System.Drawing.Size(52, 43)
        Me.btnManual.TabIndex = 323
        Me.ToolTip1.SetToolTip(Me.btnManual, "Ver manual")
        Me.btnManual.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(2, 462)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(264, 260)
        Me.TabControl1.TabIndex = 322
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.chkComerciales)
        Me.TabPage1.Controls.Add(Me.chkOA)
        Me.TabPage1.Controls.Add(Me.chkOC)
        Me.TabPage1.Controls.Add(Me.Button2)
        Me.TabPage1.Controls.Add(Me.chkC)
        Me.TabPage1.Controls.Add(Me.chkTDias)
        Me.TabPage1.Controls.Add(Me.chkLista)
        Me.TabPage1.Controls.Add(Me.chkDias)
        Me.TabPage1.Location = New System.Drawing.Point(4, 32)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(256, 224)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "ACTIVIDAD"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'chkComerciales
        '
        Me.chkComerciales.AutoSize = True
        Me.chkComerciales.Location = New System.Drawing.Point(6, 194)
        Me.chkComerciales.Name = "chkComerciales"
        Me.chkComerciales.Size = New System.Drawing.Size(164, 24)
        Me.chkComerciales.TabIndex = 324
        Me.chkComerciales.Text = "Mostrar Comerciales"
        Me.ToolTip1.SetToolTip(Me.chkComerciales, "Mostrar actividad de comerciales")
        Me.chkComerciales.UseVisualStyleBackColor = True
        '
        'chkOA
        '
        Me.chkOA.AutoSize = True
        Me.chkOA.Location = New System.Drawing.Point(6, 126)
        Me.chkOA.Name = "chkOA"
        Me.chkOA.Size = New System.Drawing.Size(126, 24)
        Me.chkOA.TabIndex = 323
        Me.chkOA.Text = "O Agente (OA)"
        Me.ToolTip1.SetToolTip(Me.chkOA, "Mostrar Objetivos Agente (OA)")
        Me.chkOA.UseVisualStyleBackColor = True
        '
        'chkOC
        '
        Me.chkOC.AutoSize = True
        Me.chkOC.Location = New System.Drawing.Point(6, 102)
        Me.chkOC.Name = "chkOC"
        Me.chkOC.Size = New System.Drawing.Size(140, 24)
        Me.chkOC.TabIndex = 322
        Me.chkOC.Text = "O Campaña (OC)"
        Me.ToolTip1.SetToolTip(Me.chkOC, "Mostrar Objetivos Campaña (OC)")
        Me.chkOC.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Blue
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Navy
        Me.Button2.Image = Global.NorviNor.CRM.My.Resources.Resources.database_refresh
        Me.Button2.Location = New System.Drawing.Point(179, 6)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(74, 144)
        Me.Button2.TabIndex = 23
        Me.Button2.Text = "Mostrar"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button2, "Muestra la actividad de las posiciones")
        Me.Button2.UseVisualStyleBackColor = True
        '
        'chkC
        '
        Me.chkC.AutoSize = True
        Me.chkC.Location = New System.Drawing.Point(6, 6)
        Me.chkC.Name = "chkC"
        Me.chkC.Size = New System.Drawing.Size(146, 24)
        Me.chkC.TabIndex = 319
        Me.chkC.Text = "Mostrar Campaña"
        Me.ToolTip1.SetToolTip(Me.chkC, "Mostrar Campaña")
        Me.chkC.UseVisualStyleBackColor = True
        '
        'chkTDias
        '
        Me.chkTDias.AutoSize = True
        Me.chkTDias.Location = New System.Drawing.Point(6, 78)
        Me.chkTDias.Name = "chkTDias"
        Me.chkTDias.Size = New System.Drawing.Size(133, 24)
        Me.chkTDias.TabIndex = 321
        Me.chkTDias.Text = "Totales por días"
        Me.ToolTip1.SetToolTip(Me.chkTDias, "Mostrar Totales por días")
        Me.chkTDias.UseVisualStyleBackColor = True
        '
        'chkLista
        '
        Me.chkLista.AutoSize = True
        Me.chkLista.Location = New System.Drawing.Point(6, 30)
        Me.chkLista.Name = "chkLista"
        Me.chkLista.Size = New System.Drawing.Size(113, 24)
        Me.chkLista.TabIndex = 320
        Me.chkLista.Text = "Mostrar Lista"
        Me.ToolTip1.SetToolTip(Me.chkLista, "Mostrar Lista de Trabajo")
        Me.chkLista.UseVisualStyleBackColor = True
        '
        'chkDias
        '
        Me.chkDias.AutoSize = True
        Me.chkDias.Location = New System.Drawing.Point(6, 54)
        Me.chkDias.Name = "chkDias"
        Me.chkDias.Size = New System.Drawing.Size(119, 24)
        Me.chkDias.TabIndex = 318
        Me.chkDias.Text = "Mostrar fecha"
        Me.ToolTip1.SetToolTip(Me.chkDias, "Mostrar fecha")
        Me.chkDias.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.btnPipe)
        Me.TabPage2.Location = New System.Drawing.Point(4, 32)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(256, 224)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "PIPE - PREVISIONES"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'btnPipe
        '
        Me.btnPipe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPipe.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnPipe.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnPipe.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnPipe.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPipe.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPipe.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnPipe.Image = Global.NorviNor.CRM.My.Resources.Resources.database_refresh
        Me.btnPipe.Location = New System.Drawing.Point(142, 6)
        Me.btnPipe.Name = "btnPipe"
        Me.btnPipe.Size = New System.Drawing.Size(87, 154)
        Me.btnPipe.TabIndex = 22
        Me.btnPipe.Text = "Mostar"
        Me.btnPipe.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPipe.UseVisualStyleBackColor = True
        '
        'cboAno
        '
        Me.cboAno.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboAno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAno.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboAno.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAno.FormattingEnabled = True
        Me.cboAno.Location = New System.Drawing.Point(168, 395)
        Me.cboAno.Name = "cboAno"
        Me.cboAno.Size = New System.Drawing.Size(97, 29)
        Me.cboAno.TabIndex = 3
        '
        'btnNuevo
        '
        Me.btnNuevo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNuevo.BackColor = System.Drawing.Color.White
        Me.btnNuevo.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnNuevo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnNuevo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNuevo.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNuevo.ForeColor = System.Drawing.Color.Black
        Me.btnNuevo.Image = Global.NorviNor.CRM.My.Resources.Resources.page_white1
        Me.btnNuevo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnNuevo.Location = New System.Drawing.Point(214, 428)
        Me.btnNuevo.Name = "btnNuevo"
        Me.btnNuevo.Size = New System.Drawing.Size(52, 28)
        Me.btnNuevo.TabIndex = 317
        Me.btnNuevo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnNuevo, "Limpiar filtros")
        Me.btnNuevo.UseVisualStyleBackColor = False
        '
        'btnSalir
        '
        Me.btnSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSalir.BackColor = System.Drawing.Color.White
        Me.btnSalir.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnSalir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalir.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalir.ForeColor = System.Drawing.Color.Black
        Me.btnSalir.Image = Global.NorviNor.CRM.My.Resources.Resources.salir
        Me.btnSalir.Location = New System.Drawing.Point(215, 1)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(52, 43)
        Me.btnSalir.TabIndex = 316
        Me.btnSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnSalir, "Salir")
        Me.btnSalir.UseVisualStyleBackColor = False
        '
        'grpCampana
        '
        Me.grpCampana.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpCampana.Controls.Add(Me.cboCampana)
        Me.grpCampana.Location = New System.Drawing.Point(3, 104)
        Me.grpCampana.Name = "grpCampana"
        Me.grpCampana.Size = New System.Drawing.Size(263, 47)
        Me.grpCampana.TabIndex = 315
        Me.grpCampana.TabStop = False
        Me.grpCampana.Text = "Campaña"
        '
        'grpLista
        '
        Me.grpLista.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpLista.Controls.Add(Me.cboLista)
        Me.grpLista.Location = New System.Drawing.Point(3, 161)
        Me.grpLista.Name = "grpLista"
        Me.grpLista.Size = New System.Drawing.Size(263, 47)
        Me.grpLista.TabIndex = 314
        Me.grpLista.TabStop = False
        Me.grpLista.Text = "Lista de Trabajo"
        '
        'grpColaborador
        '
        Me.grpColaborador.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpColaborador.Controls.Add(Me.cboOperador)
        Me.grpColaborador.Location = New System.Drawing.Point(3, 218)
        Me.grpColaborador.Name = "grpColaborador"
        Me.grpColaborador.Size = New System.Drawing.Size(263, 47)
        Me.grpColaborador.TabIndex = 313
        Me.grpColaborador.TabStop = False
        Me.grpColaborador.Text = "Colaborador"
        '
        'btnPDF
        '
        Me.btnPDF.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPDF.BackColor = System.Drawing.Color.White
        Me.btnPDF.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnPDF.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnPDF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPDF.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPDF.ForeColor = System.Drawing.Color.Black
        Me.btnPDF.Image = Global.NorviNor.CRM.My.Resources.Resources.file_extension_pdf
        Me.btnPDF.Location = New System.Drawing.Point(3, 1)
        Me.btnPDF.Name = "btnPDF"
        Me.btnPDF.Size = New System.Drawing.Size(52, 43)
        Me.btnPDF.TabIndex = 20
        Me.btnPDF.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnPDF, "Abrir documento")
        Me.btnPDF.UseVisualStyleBackColor = False
        Me.btnPDF.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Hasta)
        Me.GroupBox1.Controls.Add(Me.Desde)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Teal
        Me.GroupBox1.Location = New System.Drawing.Point(3, 282)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(263, 58)
        Me.GroupBox1.TabIndex = 20
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "[ Desde ]                [Hasta]"
        '
        'Hasta
        '
        Me.Hasta.Checked = False
        Me.Hasta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Hasta.Location = New System.Drawing.Point(130, 25)
        Me.Hasta.Name = "Hasta"
        Me.Hasta.ShowCheckBox = True
        Me.Hasta.Size = New System.Drawing.Size(129, 26)
        Me.Hasta.TabIndex = 0
        '
        'Desde
        '
        Me.Desde.Checked = False
        Me.Desde.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Desde.Location = New System.Drawing.Point(4, 25)
        Me.Desde.Name = "Desde"
        Me.Desde.ShowCheckBox = True
        Me.Desde.Size = New System.Drawing.Size(125, 26)
        Me.Desde.TabIndex = 0
        '
        'btnEditar
        '
        Me.btnEditar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditar.BackColor = System.Drawing.Color.White
        Me.btnEditar.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnEditar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnEditar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditar.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEditar.ForeColor = System.Drawing.Color.Black
        Me.btnEditar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnEditar.ImageIndex = 3
        Me.btnEditar.ImageList = Me.ImageList1
        Me.btnEditar.Location = New System.Drawing.Point(56, 50)
        Me.btnEditar.Name = "btnEditar"
        Me.btnEditar.Size = New System.Drawing.Size(52, 43)
        Me.btnEditar.TabIndex = 19
        Me.btnEditar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnEditar, "Editar")
        Me.btnEditar.UseVisualStyleBackColor = False
        Me.btnEditar.Visible = False
        '
        'btnFicha
        '
        Me.btnFicha.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFicha.BackColor = System.Drawing.Color.White
        Me.btnFicha.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnFicha.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnFicha.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFicha.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFicha.ForeColor = System.Drawing.Color.Black
        Me.btnFicha.Image = Global.NorviNor.CRM.My.Resources.Resources.group_gear
        Me.btnFicha.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnFicha.Location = New System.Drawing.Point(56, 1)
        Me.btnFicha.Name = "btnFicha"
        Me.btnFicha.Size = New System.Drawing.Size(52, 43)
        Me.btnFicha.TabIndex = 18
        Me.btnFicha.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnFicha, "Abrir Ficha de Contacto")
        Me.btnFicha.UseVisualStyleBackColor = False
        Me.btnFicha.Visible = False
        '
        'Acum
        '
        Me.Acum.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Acum.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Acum.ForeColor = System.Drawing.Color.Blue
        Me.Acum.Location = New System.Drawing.Point(170, 367)
        Me.Acum.Name = "Acum"
        Me.Acum.Size = New System.Drawing.Size(93, 25)
        Me.Acum.TabIndex = 19
        Me.Acum.Text = "Acum. Año"
        Me.Acum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Dic
        '
        Me.Dic.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Dic.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dic.ForeColor = System.Drawing.Color.Blue
        Me.Dic.Location = New System.Drawing.Point(130, 417)
        Me.Dic.Name = "Dic"
        Me.Dic.Size = New System.Drawing.Size(34, 25)
        Me.Dic.TabIndex = 18
        Me.Dic.Text = "Dic"
        Me.Dic.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Nov
        '
        Me.Nov.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Nov.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Nov.ForeColor = System.Drawing.Color.Blue
        Me.Nov.Location = New System.Drawing.Point(132, 392)
        Me.Nov.Name = "Nov"
        Me.Nov.Size = New System.Drawing.Size(43, 25)
        Me.Nov.TabIndex = 17
        Me.Nov.Text = "Nov"
        Me.Nov.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Oct
        '
        Me.Oct.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Oct.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Oct.ForeColor = System.Drawing.Color.Blue
        Me.Oct.Location = New System.Drawing.Point(132, 367)
        Me.Oct.Name = "Oct"
        Me.Oct.Size = New System.Drawing.Size(32, 25)
        Me.Oct.TabIndex = 16
        Me.Oct.Text = "Oct"
        Me.Oct.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Sep
        '
        Me.Sep.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Sep.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sep.ForeColor = System.Drawing.Color.Blue
        Me.Sep.Location = New System.Drawing.Point(95, 416)
        Me.Sep.Name = "Sep"
        Me.Sep.Size = New System.Drawing.Size(43, 25)
        Me.Sep.TabIndex = 15
        Me.Sep.Text = "Sep"
        Me.Sep.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Ago
        '
        Me.Ago.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ago.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ago.ForeColor = System.Drawing.Color.Blue
        Me.Ago.Location = New System.Drawing.Point(95, 391)
        Me.Ago.Name = "Ago"
        Me.Ago.Size = New System.Drawing.Size(34, 25)
        Me.Ago.TabIndex = 12
        Me.Ago.Text = "Ago"
        Me.Ago.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Jul
        '
        Me.Jul.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Jul.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Jul.ForeColor = System.Drawing.Color.Blue
        Me.Jul.Location = New System.Drawing.Point(95, 367)
        Me.Jul.Name = "Jul"
        Me.Jul.Size = New System.Drawing.Size(27, 25)
        Me.Jul.TabIndex = 11
        Me.Jul.Text = "Jul"
        Me.Jul.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Jun
        '
        Me.Jun.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Jun.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Jun.ForeColor = System.Drawing.Color.Blue
        Me.Jun.Location = New System.Drawing.Point(51, 416)
        Me.Jun.Name = "Jun"
        Me.Jun.Size = New System.Drawing.Size(32, 25)
        Me.Jun.TabIndex = 10
        Me.Jun.Text = "Jun"
        Me.Jun.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'May
        '
        Me.May.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.May.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.May.ForeColor = System.Drawing.Color.Blue
        Me.May.Location = New System.Drawing.Point(51, 392)
        Me.May.Name = "May"
        Me.May.Size = New System.Drawing.Size(35, 25)
        Me.May.TabIndex = 9
        Me.May.Text = "May"
        Me.May.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Abr
        '
        Me.Abr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Abr.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Abr.ForeColor = System.Drawing.Color.Blue
        Me.Abr.Location = New System.Drawing.Point(51, 367)
        Me.Abr.Name = "Abr"
        Me.Abr.Size = New System.Drawing.Size(32, 25)
        Me.Abr.TabIndex = 8
        Me.Abr.Text = "Abr"
        Me.Abr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Mar
        '
        Me.Mar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Mar.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mar.ForeColor = System.Drawing.Color.Blue
        Me.Mar.Location = New System.Drawing.Point(9, 416)
        Me.Mar.Name = "Mar"
        Me.Mar.Size = New System.Drawing.Size(33, 25)
        Me.Mar.TabIndex = 7
        Me.Mar.Text = "Mar"
        Me.Mar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Feb
        '
        Me.Feb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Feb.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Feb.ForeColor = System.Drawing.Color.Blue
        Me.Feb.Location = New System.Drawing.Point(9, 392)
        Me.Feb.Name = "Feb"
        Me.Feb.Size = New System.Drawing.Size(34, 25)
        Me.Feb.TabIndex = 6
        Me.Feb.Text = "Feb"
        Me.Feb.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Ene
        '
        Me.Ene.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ene.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ene.ForeColor = System.Drawing.Color.Blue
        Me.Ene.Location = New System.Drawing.Point(9, 367)
        Me.Ene.Name = "Ene"
        Me.Ene.Size = New System.Drawing.Size(35, 25)
        Me.Ene.TabIndex = 5
        Me.Ene.Text = "Ene"
        Me.Ene.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.btnDetener.Image = Global.NorviNor.CRM.My.Resources.Resources.clock_stop
        Me.btnDetener.Location = New System.Drawing.Point(650, 29)
        Me.btnDetener.Name = "btnDetener"
        Me.btnDetener.Size = New System.Drawing.Size(42, 44)
        Me.btnDetener.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.btnDetener, "Detener cuenta atrás")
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
        Me.btnVerActividad.Image = Global.NorviNor.CRM.My.Resources.Resources.clock_play
        Me.btnVerActividad.Location = New System.Drawing.Point(695, 29)
        Me.btnVerActividad.Name = "btnVerActividad"
        Me.btnVerActividad.Size = New System.Drawing.Size(41, 44)
        Me.btnVerActividad.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.btnVerActividad, "Activar cuenta atrás")
        Me.btnVerActividad.UseVisualStyleBackColor = False
        '
        'numSegundos
        '
        Me.numSegundos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.numSegundos.Font = New System.Drawing.Font("Arial Rounded MT Bold", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numSegundos.Location = New System.Drawing.Point(650, 2)
        Me.numSegundos.Name = "numSegundos"
        Me.numSegundos.Size = New System.Drawing.Size(86, 26)
        Me.numSegundos.TabIndex = 24
        Me.numSegundos.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.numSegundos, "Segundos retardo")
        Me.numSegundos.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'PanelCuadro
        '
        Me.PanelCuadro.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelCuadro.BackColor = System.Drawing.Color.White
        Me.PanelCuadro.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCuadro.Controls.Add(Me.btnVentas)
        Me.PanelCuadro.Controls.Add(Me.btnPrevision)
        Me.PanelCuadro.Controls.Add(Me.Grid2)
        Me.PanelCuadro.Controls.Add(Me.Chart1)
        Me.PanelCuadro.Controls.Add(Me.GroupBox7)
        Me.PanelCuadro.Controls.Add(Me.chkEsperado)
        Me.PanelCuadro.Controls.Add(Me.chk0)
        Me.PanelCuadro.Controls.Add(Me.chk100)
        Me.PanelCuadro.Controls.Add(Me.GroupBox6)
        Me.PanelCuadro.Controls.Add(Me.btnVer)
        Me.PanelCuadro.Controls.Add(Me.Grid)
        Me.PanelCuadro.Location = New System.Drawing.Point(0, 0)
        Me.PanelCuadro.Name = "PanelCuadro"
        Me.PanelCuadro.Size = New System.Drawing.Size(737, 729)
        Me.PanelCuadro.TabIndex = 0
        Me.PanelCuadro.Visible = False
        '
        'btnVentas
        '
        Me.btnVentas.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVentas.BackColor = System.Drawing.Color.Green
        Me.btnVentas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVentas.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVentas.ForeColor = System.Drawing.Color.White
        Me.btnVentas.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnVentas.ImageIndex = 7
        Me.btnVentas.ImageList = Me.ImageList1
        Me.btnVentas.Location = New System.Drawing.Point(510, 0)
        Me.btnVentas.Name = "btnVentas"
        Me.btnVentas.Size = New System.Drawing.Size(74, 70)
        Me.btnVentas.TabIndex = 29
        Me.btnVentas.Text = "VENTAS"
        Me.btnVentas.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnVentas.UseVisualStyleBackColor = False
        '
        'btnPrevision
        '
        Me.btnPrevision.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrevision.BackColor = System.Drawing.Color.Green
        Me.btnPrevision.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrevision.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrevision.ForeColor = System.Drawing.Color.White
        Me.btnPrevision.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPrevision.ImageIndex = 6
        Me.btnPrevision.ImageList = Me.ImageList1
        Me.btnPrevision.Location = New System.Drawing.Point(583, 0)
        Me.btnPrevision.Name = "btnPrevision"
        Me.btnPrevision.Size = New System.Drawing.Size(74, 70)
        Me.btnPrevision.TabIndex = 28
        Me.btnPrevision.Text = "Previsión"
        Me.btnPrevision.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPrevision.UseVisualStyleBackColor = False
        '
        'Grid2
        '
        Me.Grid2.AllowUserToAddRows = False
        Me.Grid2.AllowUserToDeleteRows = False
        Me.Grid2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grid2.BackgroundColor = System.Drawing.Color.White
        Me.Grid2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Grid2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid2.DefaultCellStyle = DataGridViewCellStyle9
        Me.Grid2.GridColor = System.Drawing.Color.Gray
        Me.Grid2.Location = New System.Drawing.Point(391, 383)
        Me.Grid2.Name = "Grid2"
        Me.Grid2.ReadOnly = True
        Me.Grid2.RowHeadersVisible = False
        Me.Grid2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid2.Size = New System.Drawing.Size(339, 339)
        Me.Grid2.TabIndex = 27
        '
        'Chart1
        '
        Me.Chart1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Chart1.BorderlineColor = System.Drawing.Color.Teal
        ChartArea11.AlignmentOrientation = System.Windows.Forms.DataVisualization.Charting.AreaAlignmentOrientations.Horizontal
        ChartArea11.Area3DStyle.Enable3D = True
        ChartArea11.Area3DStyle.Inclination = 40
        ChartArea11.AxisX.Title = "eje x"
        ChartArea11.AxisY.LineWidth = 4
        ChartArea11.AxisY.StripLines.Add(StripLine7)
        ChartArea11.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea11)
        LegendCell9.Name = "Cell1"
        LegendCell9.Text = "Linea 1"
        LegendItem9.Cells.Add(LegendCell9)
        Legend9.CustomItems.Add(LegendItem9)
        Legend9.Enabled = False
        Legend9.Name = "Legend1"
        Me.Chart1.Legends.Add(Legend9)
        Me.Chart1.Location = New System.Drawing.Point(3, 383)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.Bright
        Series11.ChartArea = "ChartArea1"
        Series11.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Funnel
        Series11.EmptyPointStyle.MarkerSize = 10
        Series11.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Series11.IsValueShownAsLabel = True
        Series11.Legend = "Legend1"
        Series11.Name = "Series1"
        Me.Chart1.Series.Add(Series11)
        Me.Chart1.Size = New System.Drawing.Size(382, 339)
        Me.Chart1.TabIndex = 26
        Me.Chart1.Text = "Chart1"
        Title11.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title11.Name = "Title1"
        Me.Chart1.Titles.Add(Title11)
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.cboMes)
        Me.GroupBox7.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.Color.Teal
        Me.GroupBox7.Location = New System.Drawing.Point(300, 4)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(123, 64)
        Me.GroupBox7.TabIndex = 25
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Previsión Mes"
        '
        'cboMes
        '
        Me.cboMes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMes.FormattingEnabled = True
        Me.cboMes.Items.AddRange(New Object() {"", "Enero", "Febrero", "Marzo", "Abril", "Mayo", "Junio", "Julio", "Agosto", "Septiembre", "Octubre", "Noviembre", "Diciembre"})
        Me.cboMes.Location = New System.Drawing.Point(6, 24)
        Me.cboMes.Name = "cboMes"
        Me.cboMes.Size = New System.Drawing.Size(111, 24)
        Me.cboMes.TabIndex = 0
        '
        'chkEsperado
        '
        Me.chkEsperado.ForeColor = System.Drawing.Color.Teal
        Me.chkEsperado.Location = New System.Drawing.Point(198, 50)
        Me.chkEsperado.Name = "chkEsperado"
        Me.chkEsperado.Size = New System.Drawing.Size(74, 24)
        Me.chkEsperado.TabIndex = 24
        Me.chkEsperado.Text = "Esperado"
        Me.chkEsperado.UseVisualStyleBackColor = True
        '
        'chk0
        '
        Me.chk0.ForeColor = System.Drawing.Color.Teal
        Me.chk0.Location = New System.Drawing.Point(198, 27)
        Me.chk0.Name = "chk0"
        Me.chk0.Size = New System.Drawing.Size(74, 22)
        Me.chk0.TabIndex = 23
        Me.chk0.Text = "Incluir  0%"
        Me.chk0.UseVisualStyleBackColor = True
        '
        'chk100
        '
        Me.chk100.ForeColor = System.Drawing.Color.Teal
        Me.chk100.Location = New System.Drawing.Point(198, 4)
        Me.chk100.Name = "chk100"
        Me.chk100.Size = New System.Drawing.Size(83, 21)
        Me.chk100.TabIndex = 22
        Me.chk100.Text = "Incluir 100%"
        Me.chk100.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.cboSituaciones)
        Me.GroupBox6.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.Teal
        Me.GroupBox6.Location = New System.Drawing.Point(3, 4)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(189, 64)
        Me.GroupBox6.TabIndex = 21
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Situación"
        '
        'cboSituaciones
        '
        Me.cboSituaciones.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboSituaciones.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSituaciones.FormattingEnabled = True
        Me.cboSituaciones.Location = New System.Drawing.Point(6, 24)
        Me.cboSituaciones.Name = "cboSituaciones"
        Me.cboSituaciones.Size = New System.Drawing.Size(177, 24)
        Me.cboSituaciones.TabIndex = 0
        '
        'btnVer
        '
        Me.btnVer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVer.BackColor = System.Drawing.Color.Green
        Me.btnVer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVer.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVer.ForeColor = System.Drawing.Color.White
        Me.btnVer.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnVer.ImageIndex = 2
        Me.btnVer.ImageList = Me.ImageList1
        Me.btnVer.Location = New System.Drawing.Point(656, 0)
        Me.btnVer.Name = "btnVer"
        Me.btnVer.Size = New System.Drawing.Size(74, 70)
        Me.btnVer.TabIndex = 15
        Me.btnVer.Text = "PIPE"
        Me.btnVer.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnVer.UseVisualStyleBackColor = False
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.Grid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grid.BackgroundColor = System.Drawing.Color.White
        Me.Grid.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid.DefaultCellStyle = DataGridViewCellStyle2
        Me.Grid.Location = New System.Drawing.Point(-2, 74)
        Me.Grid.Name = "Grid"
        Me.Grid.ReadOnly = True
        Me.Grid.RowHeadersVisible = False
        Me.Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid.Size = New System.Drawing.Size(727, 298)
        Me.Grid.TabIndex = 4
        '
        'PanelActividad
        '
        Me.PanelActividad.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelActividad.BackColor = System.Drawing.Color.White
        Me.PanelActividad.Controls.Add(Me.numSegundos)
        Me.PanelActividad.Controls.Add(Me.btnDetener)
        Me.PanelActividad.Controls.Add(Me.lblV)
        Me.PanelActividad.Controls.Add(Me.lblL)
        Me.PanelActividad.Controls.Add(Me.lblC)
        Me.PanelActividad.Controls.Add(Me.lblVp)
        Me.PanelActividad.Controls.Add(Me.lblLp)
        Me.PanelActividad.Controls.Add(Me.lblCp)
        Me.PanelActividad.Controls.Add(Me.btnVerActividad)
        Me.PanelActividad.Controls.Add(Me.GridA)
        Me.PanelActividad.Location = New System.Drawing.Point(0, 0)
        Me.PanelActividad.Name = "PanelActividad"
        Me.PanelActividad.Size = New System.Drawing.Size(737, 729)
        Me.PanelActividad.TabIndex = 1
        Me.PanelActividad.Visible = False
        '
        'lblV
        '
        Me.lblV.BackColor = System.Drawing.Color.GreenYellow
        Me.lblV.Font = New System.Drawing.Font("Arial Narrow", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblV.ForeColor = System.Drawing.Color.Maroon
        Me.lblV.Location = New System.Drawing.Point(519, 2)
        Me.lblV.Name = "lblV"
        Me.lblV.Size = New System.Drawing.Size(146, 71)
        Me.lblV.TabIndex = 22
        Me.lblV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblL
        '
        Me.lblL.BackColor = System.Drawing.Color.Gold
        Me.lblL.Font = New System.Drawing.Font("Arial Narrow", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL.ForeColor = System.Drawing.Color.Maroon
        Me.lblL.Location = New System.Drawing.Point(293, 2)
        Me.lblL.Name = "lblL"
        Me.lblL.Size = New System.Drawing.Size(151, 71)
        Me.lblL.TabIndex = 21
        Me.lblL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblC
        '
        Me.lblC.BackColor = System.Drawing.Color.LightGreen
        Me.lblC.Font = New System.Drawing.Font("Arial Narrow", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC.ForeColor = System.Drawing.Color.Maroon
        Me.lblC.Location = New System.Drawing.Point(67, 2)
        Me.lblC.Name = "lblC"
        Me.lblC.Size = New System.Drawing.Size(151, 71)
        Me.lblC.TabIndex = 20
        Me.lblC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblVp
        '
        Me.lblVp.BackColor = System.Drawing.Color.GreenYellow
        Me.lblVp.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVp.ForeColor = System.Drawing.Color.White
        Me.lblVp.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblVp.ImageKey = "Thumbs_Up.ico"
        Me.lblVp.ImageList = Me.ImageList1
        Me.lblVp.Location = New System.Drawing.Point(445, 2)
        Me.lblVp.Name = "lblVp"
        Me.lblVp.Size = New System.Drawing.Size(73, 71)
        Me.lblVp.TabIndex = 19
        Me.lblVp.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblLp
        '
        Me.lblLp.BackColor = System.Drawing.Color.Gold
        Me.lblLp.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLp.ForeColor = System.Drawing.Color.White
        Me.lblLp.Image = Global.NorviNor.CRM.My.Resources.Resources.flag_1
        Me.lblLp.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblLp.Location = New System.Drawing.Point(219, 2)
        Me.lblLp.Name = "lblLp"
        Me.lblLp.Size = New System.Drawing.Size(73, 71)
        Me.lblLp.TabIndex = 18
        Me.lblLp.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblCp
        '
        Me.lblCp.BackColor = System.Drawing.Color.LightGreen
        Me.lblCp.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCp.ForeColor = System.Drawing.Color.White
        Me.lblCp.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblCp.ImageKey = "Symbol-Check.ico"
        Me.lblCp.ImageList = Me.ImageList1
        Me.lblCp.Location = New System.Drawing.Point(3, 2)
        Me.lblCp.Name = "lblCp"
        Me.lblCp.Size = New System.Drawing.Size(63, 71)
        Me.lblCp.TabIndex = 17
        Me.lblCp.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'GridA
        '
        Me.GridA.AllowUserToAddRows = False
        Me.GridA.AllowUserToDeleteRows = False
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridA.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.GridA.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridA.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.GridA.BackgroundColor = System.Drawing.Color.White
        Me.GridA.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Blue
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridA.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.GridA.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridA.DefaultCellStyle = DataGridViewCellStyle6
        Me.GridA.Location = New System.Drawing.Point(0, 76)
        Me.GridA.Name = "GridA"
        Me.GridA.ReadOnly = True
        Me.GridA.RowHeadersVisible = False
        Me.GridA.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridA.Size = New System.Drawing.Size(731, 614)
        Me.GridA.TabIndex = 5
        '
        'Timer1
        '
        Me.Timer1.Interval = 30000
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.TiPoInforme)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.btnInforme)
        Me.GroupBox3.Location = New System.Drawing.Point(111, 46)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(155, 48)
        Me.GroupBox3.TabIndex = 340
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Informe"
        '
        'TiPoInforme
        '
        Me.TiPoInforme.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TiPoInforme.Location = New System.Drawing.Point(60, 12)
        Me.TiPoInforme.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.TiPoInforme.Name = "TiPoInforme"
        Me.TiPoInforme.Size = New System.Drawing.Size(39, 29)
        Me.TiPoInforme.TabIndex = 340
        Me.TiPoInforme.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 339
        Me.Label1.Text = "Formato"
        '
        'btnInforme
        '
        Me.btnInforme.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInforme.BackColor = System.Drawing.Color.White
        Me.btnInforme.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnInforme.FlatAppearance.MouseOverBackColor = System.Drawing.Color.MediumSpringGreen
        Me.btnInforme.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInforme.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInforme.ForeColor = System.Drawing.Color.White
        Me.btnInforme.Image = Global.NorviNor.CRM.My.Resources.Resources.informe
        Me.btnInforme.Location = New System.Drawing.Point(102, 6)
        Me.btnInforme.Name = "btnInforme"
        Me.btnInforme.Size = New System.Drawing.Size(52, 41)
        Me.btnInforme.TabIndex = 338
        Me.btnInforme.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnInforme, "Muestra informe")
        Me.btnInforme.UseVisualStyleBackColor = False
        '
        'frmPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1008, 730)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.PanelActividad)
        Me.Controls.Add(Me.PanelCuadro)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPanel"
        Me.Text = "Cuadro de Mando"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel4.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.grpCampana.ResumeLayout(False)
        Me.grpLista.ResumeLayout(False)
        Me.grpColaborador.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.numSegundos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCuadro.ResumeLayout(False)
        CType(Me.Grid2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelActividad.ResumeLayout(False)
        CType(Me.GridA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.TiPoInforme, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class

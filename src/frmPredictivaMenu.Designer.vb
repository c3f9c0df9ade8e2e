<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPredictivaMenu
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPredictivaMenu))
        Me.PanelSup = New System.Windows.Forms.Panel()
        Me.btnNormal = New System.Windows.Forms.Button()
        Me.btnMinimizar = New System.Windows.Forms.Button()
        Me.btnVencidas = New System.Windows.Forms.Button()
        Me.btnDesplazar = New System.Windows.Forms.Button()
        Me.imgContacto = New System.Windows.Forms.PictureBox()
        Me.FechaC = New System.Windows.Forms.DateTimePicker()
        Me.lblCompletadas = New System.Windows.Forms.Label()
        Me.imgHablando = New System.Windows.Forms.PictureBox()
        Me.imgWait = New System.Windows.Forms.PictureBox()
        Me.Fecha = New System.Windows.Forms.DateTimePicker()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.lblLlamadas = New System.Windows.Forms.Label()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.FechaP = New System.Windows.Forms.DateTimePicker()
        Me.lblVencidas = New System.Windows.Forms.Label()
        Me.lblProximas = New System.Windows.Forms.Label()
        Me.PanelIzq = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnIniciar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnPausa = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel6 = New System.Windows.Forms.ToolStripLabel()
        Me.btnResponder = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnColgar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAgenda = New System.Windows.Forms.ToolStripButton()
        Me.sepSR = New System.Windows.Forms.ToolStripSeparator()
        Me.btnMSG = New System.Windows.Forms.ToolStripButton()
        Me.btnEnviarMSG = New System.Windows.Forms.ToolStripButton()
        Me.btnBuscar = New System.Windows.Forms.ToolStripButton()
        Me.btnNuevaAccion = New System.Windows.Forms.ToolStripButton()
        Me.sepImprimir = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.tbVelocidad = New System.Windows.Forms.TrackBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtVelocidad = New System.Windows.Forms.TextBox()
        Me.PanelDerecha = New System.Windows.Forms.Panel()
        Me.lblTitPanel = New System.Windows.Forms.Label()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.PanelFrm = New System.Windows.Forms.Panel()
        Me.TimerRevisaLLamadas = New System.Windows.Forms.Timer(Me.components)
        Me.PanelEspera = New System.Windows.Forms.Panel()
        Me.wb = New System.Windows.Forms.WebBrowser()
        Me.TimerVencidas = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.PanelSup.SuspendLayout()
        CType(Me.imgContacto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHablando, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgWait, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelIzq.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.tbVelocidad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDerecha.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEspera.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelSup
        '
        Me.PanelSup.BackColor = System.Drawing.Color.White
        Me.PanelSup.Controls.Add(Me.btnNormal)
        Me.PanelSup.Controls.Add(Me.btnMinimizar)
        Me.PanelSup.Controls.Add(Me.btnVencidas)
        Me.PanelSup.Controls.Add(Me.btnDesplazar)
        Me.PanelSup.Controls.Add(Me.imgContacto)
        Me.PanelSup.Controls.Add(Me.FechaC)
        Me.PanelSup.Controls.Add(Me.lblCompletadas)
        Me.PanelSup.Controls.Add(Me.imgHablando)
        Me.PanelSup.Controls.Add(Me.imgWait)
        Me.PanelSup.Controls.Add(Me.Fecha)
        Me.PanelSup.Controls.Add(Me.lblTitulo)
        Me.PanelSup.Controls.Add(Me.lblLlamadas)
        Me.PanelSup.Controls.Add(Me.btnSalir)
        Me.PanelSup.Controls.Add(Me.FechaP)
        Me.PanelSup.Controls.Add(Me.lblVencidas)
        Me.PanelSup.Controls.Add(Me.lblProximas)
        Me.PanelSup.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelSup.Location = New System.Drawing.Point(0, 0)
        Me.PanelSup.Name = "PanelSup"
        Me.PanelSup.Size = New System.Drawing.Size(1008, 75)
        Me.PanelSup.TabIndex = 0
        '
        'btnNormal
        '
        Me.btnNormal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNormal.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnNormal.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Teal
        Me.btnNormal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNormal.Font = New System.Drawing.Font("Segoe UI", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNormal.Image = Global.NorviNor.CRM.My.Resources.Resources.formnormal
        Me.btnNormal.Location = New System.Drawing.Point(378, 7)
        Me.btnNormal.Name = "btnNormal"
        Me.btnNormal.Size = New System.Drawing.Size(39, 53)
        Me.btnNormal.TabIndex = 5
        Me.btnNormal.UseVisualStyleBackColor = True
        Me.btnNormal.Visible = False
        '
        'btnMinimizar
        '
        Me.btnMinimizar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMinimizar.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnMinimizar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Teal
        Me.btnMinimizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMinimizar.Font = New System.Drawing.Font("Segoe UI", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMinimizar.Image = Global.NorviNor.CRM.My.Resources.Resources.minimizar
        Me.btnMinimizar.Location = New System.Drawing.Point(317, 8)
        Me.btnMinimizar.Name = "btnMinimizar"
        Me.btnMinimizar.Size = New System.Drawing.Size(39, 53)
        Me.btnMinimizar.TabIndex = 8
        Me.btnMinimizar.UseVisualStyleBackColor = True
        Me.btnMinimizar.Visible = False
        '
        'btnVencidas
        '
        Me.btnVencidas.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVencidas.BackColor = System.Drawing.Color.Red
        Me.btnVencidas.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnVencidas.FlatAppearance.BorderSize = 0
        Me.btnVencidas.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightBlue
        Me.btnVencidas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVencidas.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVencidas.ForeColor = System.Drawing.Color.White
        Me.btnVencidas.Image = Global.NorviNor.CRM.My.Resources.Resources.bell
        Me.btnVencidas.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnVencidas.Location = New System.Drawing.Point(423, 7)
        Me.btnVencidas.Name = "btnVencidas"
        Me.btnVencidas.Size = New System.Drawing.Size(76, 61)
        Me.btnVencidas.TabIndex = 6
        Me.btnVencidas.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnVencidas, "Abre la pantalla de acciones vencidas")
        Me.btnVencidas.UseVisualStyleBackColor = False
        Me.btnVencidas.Visible = False
        '
        'btnDesplazar
        '
        Me.btnDesplazar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDesplazar.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnDesplazar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightBlue
        Me.btnDesplazar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDesplazar.Font = New System.Drawing.Font("Segoe UI", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDesplazar.Image = Global.NorviNor.CRM.My.Resources.Resources.flechas
        Me.btnDesplazar.Location = New System.Drawing.Point(923, 7)
        Me.btnDesplazar.Name = "btnDesplazar"
        Me.btnDesplazar.Size = New System.Drawing.Size(39, 61)
        Me.btnDesplazar.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.btnDesplazar, "Muestra pantalla de acciones")
        Me.btnDesplazar.UseVisualStyleBackColor = True
        '
        'imgContacto
        '
        Me.imgContacto.Image = Global.NorviNor.CRM.My.Resources.Resources.group
        Me.imgContacto.InitialImage = Global.NorviNor.CRM.My.Resources.Resources.HourGlass1
        Me.imgContacto.Location = New System.Drawing.Point(12, 12)
        Me.imgContacto.Name = "imgContacto"
        Me.imgContacto.Size = New System.Drawing.Size(32, 32)
        Me.imgContacto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgContacto.TabIndex = 7
        Me.imgContacto.TabStop = False
        '
        'FechaC
        '
        Me.FechaC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FechaC.CustomFormat = "dd-MM"
        Me.FechaC.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FechaC.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.FechaC.Location = New System.Drawing.Point(655, 39)
        Me.FechaC.Name = "FechaC"
        Me.FechaC.Size = New System.Drawing.Size(64, 29)
        Me.FechaC.TabIndex = 6
        Me.FechaC.Value = New Date(2000, 1, 1, 0, 0, 0, 0)
        '
        'lblCompletadas
        '
        Me.lblCompletadas.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCompletadas.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompletadas.ForeColor = System.Drawing.Color.Black
        Me.lblCompletadas.Location = New System.Drawing.Point(501, 33)
        Me.lblCompletadas.Margin = New System.Windows.Forms.Padding(0)
        Me.lblCompletadas.Name = "lblCompletadas"
        Me.lblCompletadas.Size = New System.Drawing.Size(150, 36)
        Me.lblCompletadas.TabIndex = 4
        Me.lblCompletadas.Text = "Completadas (999)"
        Me.lblCompletadas.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'imgHablando
        '
        Me.imgHablando.Image = Global.NorviNor.CRM.My.Resources.Resources.headphone_mic
        Me.imgHablando.InitialImage = Global.NorviNor.CRM.My.Resources.Resources.HourGlass1
        Me.imgHablando.Location = New System.Drawing.Point(12, 12)
        Me.imgHablando.Name = "imgHablando"
        Me.imgHablando.Size = New System.Drawing.Size(32, 32)
        Me.imgHablando.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgHablando.TabIndex = 4
        Me.imgHablando.TabStop = False
        '
        'imgWait
        '
        Me.imgWait.Image = Global.NorviNor.CRM.My.Resources.Resources.HourGlass1
        Me.imgWait.InitialImage = Nothing
        Me.imgWait.Location = New System.Drawing.Point(12, 12)
        Me.imgWait.Name = "imgWait"
        Me.imgWait.Size = New System.Drawing.Size(32, 32)
        Me.imgWait.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgWait.TabIndex = 3
        Me.imgWait.TabStop = False
        '
        'Fecha
        '
        Me.Fecha.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fecha.CustomFormat = "dd-MM"
        Me.Fecha.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fecha.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Fecha.Location = New System.Drawing.Point(848, 39)
        Me.Fecha.Name = "Fecha"
        Me.Fecha.Size = New System.Drawing.Size(65, 29)
        Me.Fecha.TabIndex = 2
        Me.Fecha.Value = New Date(2000, 1, 1, 0, 0, 0, 0)
        '
        'lblTitulo
        '
        Me.lblTitulo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitulo.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.Location = New System.Drawing.Point(50, 7)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(383, 62)
        Me.lblTitulo.TabIndex = 2
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLlamadas
        '
        Me.lblLlamadas.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLlamadas.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLlamadas.ForeColor = System.Drawing.Color.Black
        Me.lblLlamadas.Location = New System.Drawing.Point(725, 36)
        Me.lblLlamadas.Name = "lblLlamadas"
        Me.lblLlamadas.Size = New System.Drawing.Size(126, 29)
        Me.lblLlamadas.TabIndex = 0
        Me.lblLlamadas.Text = "Recibidas (999)"
        Me.lblLlamadas.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSalir
        '
        Me.btnSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSalir.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnSalir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightBlue
        Me.btnSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalir.Font = New System.Drawing.Font("Segoe UI", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalir.Image = Global.NorviNor.CRM.My.Resources.Resources.salir
        Me.btnSalir.Location = New System.Drawing.Point(964, 7)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(39, 61)
        Me.btnSalir.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.btnSalir, "Sale de la pantalla")
        Me.btnSalir.UseVisualStyleBackColor = True
        '
        'FechaP
        '
        Me.FechaP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FechaP.CustomFormat = "dd-MM"
        Me.FechaP.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FechaP.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.FechaP.Location = New System.Drawing.Point(848, 7)
        Me.FechaP.Name = "FechaP"
        Me.FechaP.Size = New System.Drawing.Size(65, 29)
        Me.FechaP.TabIndex = 4
        Me.FechaP.Value = New Date(2000, 1, 1, 0, 0, 0, 0)
        '
        'lblVencidas
        '
        Me.lblVencidas.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVencidas.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVencidas.ForeColor = System.Drawing.Color.Black
        Me.lblVencidas.Location = New System.Drawing.Point(501, 4)
        Me.lblVencidas.Name = "lblVencidas"
        Me.lblVencidas.Size = New System.Drawing.Size(218, 29)
        Me.lblVencidas.TabIndex = 1
        Me.lblVencidas.Text = "Vencidas"
        Me.lblVencidas.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblProximas
        '
        Me.lblProximas.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblProximas.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProximas.ForeColor = System.Drawing.Color.Black
        Me.lblProximas.Location = New System.Drawing.Point(725, 4)
        Me.lblProximas.Name = "lblProximas"
        Me.lblProximas.Size = New System.Drawing.Size(126, 29)
        Me.lblProximas.TabIndex = 3
        Me.lblProximas.Text = "Próximas (999)"
        Me.lblProximas.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelIzq
        '
        Me.PanelIzq.BackColor = System.Drawing.Color.White
        Me.PanelIzq.Controls.Add(Me.ToolStrip1)
        Me.PanelIzq.Controls.Add(Me.GroupBox1)
        Me.PanelIzq.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelIzq.Location = New System.Drawing.Point(0, 0)
        Me.PanelIzq.Name = "PanelIzq"
        Me.PanelIzq.Size = New System.Drawing.Size(86, 650)
        Me.PanelIzq.TabIndex = 1
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStrip1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(64, 64)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnIniciar, Me.ToolStripSeparator10, Me.btnPausa, Me.ToolStripSeparator12, Me.ToolStripLabel6, Me.btnResponder, Me.ToolStripSeparator15, Me.btnColgar, Me.ToolStripSeparator16, Me.btnAgenda, Me.sepSR, Me.btnBuscar, Me.sepImprimir, Me.btnNuevaAccion, Me.ToolStripSeparator1, Me.btnMSG, Me.ToolStripSeparator13, Me.btnEnviarMSG, Me.ToolStripSeparator8})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(86, 650)
        Me.ToolStrip1.TabIndex = 384
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnIniciar
        '
        Me.btnIniciar.AutoSize = False
        Me.btnIniciar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIniciar.ForeColor = System.Drawing.Color.Black
        Me.btnIniciar.Image = Global.NorviNor.CRM.My.Resources.Resources.headphone_mic
        Me.btnIniciar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnIniciar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnIniciar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnIniciar.Name = "btnIniciar"
        Me.btnIniciar.Size = New System.Drawing.Size(70, 50)
        Me.btnIniciar.Text = "Iniciar"
        Me.btnIniciar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnIniciar.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        Me.btnIniciar.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnIniciar.ToolTipText = "Activa la espera de llamadas"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(84, 6)
        '
        'btnPausa
        '
        Me.btnPausa.AutoSize = False
        Me.btnPausa.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPausa.ForeColor = System.Drawing.Color.Black
        Me.btnPausa.Image = Global.NorviNor.CRM.My.Resources.Resources.tea_cup
        Me.btnPausa.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPausa.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnPausa.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPausa.Name = "btnPausa"
        Me.btnPausa.Size = New System.Drawing.Size(70, 50)
        Me.btnPausa.Text = "Pausa"
        Me.btnPausa.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPausa.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        Me.btnPausa.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnPausa.ToolTipText = "Detiene el proceso de recepción de llamadas para una pausa"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(84, 6)
        '
        'ToolStripLabel6
        '
        Me.ToolStripLabel6.Name = "ToolStripLabel6"
        Me.ToolStripLabel6.Size = New System.Drawing.Size(84, 0)
        '
        'btnResponder
        '
        Me.btnResponder.AutoSize = False
        Me.btnResponder.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnResponder.ForeColor = System.Drawing.Color.Black
        Me.btnResponder.Image = Global.NorviNor.CRM.My.Resources.Resources.phone_incoming_icon
        Me.btnResponder.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnResponder.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnResponder.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnResponder.Name = "btnResponder"
        Me.btnResponder.Size = New System.Drawing.Size(70, 50)
        Me.btnResponder.Text = "Responder"
        Me.btnResponder.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnResponder.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnResponder.ToolTipText = "Responder llamada"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(84, 6)
        '
        'btnColgar
        '
        Me.btnColgar.AutoSize = False
        Me.btnColgar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnColgar.ForeColor = System.Drawing.Color.Black
        Me.btnColgar.Image = Global.NorviNor.CRM.My.Resources.Resources.phone_off
        Me.btnColgar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnColgar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnColgar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnColgar.Name = "btnColgar"
        Me.btnColgar.Size = New System.Drawing.Size(70, 50)
        Me.btnColgar.Text = "Colgar"
        Me.btnColgar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnColgar.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnColgar.ToolTipText = "Colgar llamada"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(84, 6)
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(84, 6)
        '
        'btnAgenda
        '
        Me.btnAgenda.AutoSize = False
        Me.btnAgenda.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAgenda.ForeColor = System.Drawing.Color.Black
        Me.btnAgenda.Image = Global.NorviNor.CRM.My.Resources.Resources._date
        Me.btnAgenda.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAgenda.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnAgenda.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAgenda.Name = "btnAgenda"
        Me.btnAgenda.Size = New System.Drawing.Size(70, 50)
        Me.btnAgenda.Text = "Agenda"
        Me.btnAgenda.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAgenda.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        Me.btnAgenda.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnAgenda.ToolTipText = "Muestra la agenda"
        '
        'sepSR
        '
        Me.sepSR.Name = "sepSR"
        Me.sepSR.Size = New System.Drawing.Size(84, 6)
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
        Me.btnMSG.Size = New System.Drawing.Size(70, 50)
        Me.btnMSG.Text = "Chat"
        Me.btnMSG.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMSG.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnMSG.ToolTipText = "Abrir chat"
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
        Me.btnEnviarMSG.Size = New System.Drawing.Size(70, 50)
        Me.btnEnviarMSG.Text = "Enviar MSG"
        Me.btnEnviarMSG.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEnviarMSG.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnEnviarMSG.ToolTipText = "Enviar mensaje interno"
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
        Me.btnBuscar.Size = New System.Drawing.Size(70, 50)
        Me.btnBuscar.Text = "Buscar"
        Me.btnBuscar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnBuscar.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnBuscar.ToolTipText = "Accede al buscador avanzado de Contactos, Clientes y Potenciales"
        '
        'btnNuevaAccion
        '
        Me.btnNuevaAccion.AutoSize = False
        Me.btnNuevaAccion.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNuevaAccion.ForeColor = System.Drawing.Color.Black
        Me.btnNuevaAccion.Image = Global.NorviNor.CRM.My.Resources.Resources.small_business
        Me.btnNuevaAccion.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnNuevaAccion.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnNuevaAccion.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNuevaAccion.Name = "btnNuevaAccion"
        Me.btnNuevaAccion.Size = New System.Drawing.Size(70, 50)
        Me.btnNuevaAccion.Text = "Acción"
        Me.btnNuevaAccion.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnNuevaAccion.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnNuevaAccion.ToolTipText = "Nueva Acción"
        '
        'sepImprimir
        '
        Me.sepImprimir.Name = "sepImprimir"
        Me.sepImprimir.Size = New System.Drawing.Size(84, 6)
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(84, 6)
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.tbVelocidad)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtVelocidad)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 547)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(80, 100)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Velocidad"
        '
        'tbVelocidad
        '
        Me.tbVelocidad.Location = New System.Drawing.Point(6, 47)
        Me.tbVelocidad.Margin = New System.Windows.Forms.Padding(0)
        Me.tbVelocidad.Maximum = 120
        Me.tbVelocidad.Name = "tbVelocidad"
        Me.tbVelocidad.Size = New System.Drawing.Size(61, 45)
        Me.tbVelocidad.SmallChange = 5
        Me.tbVelocidad.TabIndex = 2
        Me.tbVelocidad.TickFrequency = 30
        Me.tbVelocidad.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(45, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "seg"
        '
        'txtVelocidad
        '
        Me.txtVelocidad.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVelocidad.Location = New System.Drawing.Point(6, 18)
        Me.txtVelocidad.Name = "txtVelocidad"
        Me.txtVelocidad.Size = New System.Drawing.Size(37, 25)
        Me.txtVelocidad.TabIndex = 0
        Me.txtVelocidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PanelDerecha
        '
        Me.PanelDerecha.BackColor = System.Drawing.Color.White
        Me.PanelDerecha.Controls.Add(Me.lblTitPanel)
        Me.PanelDerecha.Controls.Add(Me.Grid)
        Me.PanelDerecha.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelDerecha.Location = New System.Drawing.Point(665, 136)
        Me.PanelDerecha.Name = "PanelDerecha"
        Me.PanelDerecha.Size = New System.Drawing.Size(193, 118)
        Me.PanelDerecha.TabIndex = 3
        '
        'lblTitPanel
        '
        Me.lblTitPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitPanel.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitPanel.Location = New System.Drawing.Point(3, 7)
        Me.lblTitPanel.Name = "lblTitPanel"
        Me.lblTitPanel.Size = New System.Drawing.Size(181, 40)
        Me.lblTitPanel.TabIndex = 3
        Me.lblTitPanel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.AllowUserToResizeRows = False
        Me.Grid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grid.BackgroundColor = System.Drawing.Color.White
        Me.Grid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Location = New System.Drawing.Point(6, 50)
        Me.Grid.Name = "Grid"
        Me.Grid.ReadOnly = True
        Me.Grid.RowHeadersVisible = False
        Me.Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid.Size = New System.Drawing.Size(178, 65)
        Me.Grid.TabIndex = 2
        '
        'PanelFrm
        '
        Me.PanelFrm.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PanelFrm.BackColor = System.Drawing.Color.Gold
        Me.PanelFrm.Location = New System.Drawing.Point(247, 44)
        Me.PanelFrm.Name = "PanelFrm"
        Me.PanelFrm.Size = New System.Drawing.Size(386, 226)
        Me.PanelFrm.TabIndex = 4
        '
        'TimerRevisaLLamadas
        '
        Me.TimerRevisaLLamadas.Interval = 2000
        '
        'PanelEspera
        '
        Me.PanelEspera.BackColor = System.Drawing.Color.DarkGray
        Me.PanelEspera.Controls.Add(Me.wb)
        Me.PanelEspera.Location = New System.Drawing.Point(697, 233)
        Me.PanelEspera.Name = "PanelEspera"
        Me.PanelEspera.Size = New System.Drawing.Size(104, 62)
        Me.PanelEspera.TabIndex = 5
        '
        'wb
        '
        Me.wb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wb.Location = New System.Drawing.Point(0, 0)
        Me.wb.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wb.Name = "wb"
        Me.wb.Size = New System.Drawing.Size(104, 62)
        Me.wb.TabIndex = 0
        '
        'TimerVencidas
        '
        Me.TimerVencidas.Interval = 30000
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.ForeColor = System.Drawing.Color.Black
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 75)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.PanelIzq)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanelEspera)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanelDerecha)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanelFrm)
        Me.SplitContainer1.Size = New System.Drawing.Size(1008, 654)
        Me.SplitContainer1.SplitterDistance = 90
        Me.SplitContainer1.TabIndex = 2
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(84, 6)
        '
        'frmPredictivaMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.PanelSup)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPredictivaMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CallaRia Agente predictiva"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelSup.ResumeLayout(False)
        Me.PanelSup.PerformLayout()
        CType(Me.imgContacto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHablando, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgWait, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelIzq.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.tbVelocidad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDerecha.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEspera.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelSup As System.Windows.Forms.Panel
    Friend WithEvents btnSalir As System.Windows.Forms.Button
    Friend WithEvents PanelIzq As System.Windows.Forms.Panel
    Friend WithEvents lblLlamadas As System.Windows.Forms.Label
    Friend WithEvents PanelDerecha As System.Windows.Forms.Panel
    Friend WithEvents PanelFrm As System.Windows.Forms.Panel
    Friend WithEvents TimerRevisaLLamadas As System.Windows.Forms.Timer
    Friend WithEvents Fecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents imgHablando As System.Windows.Forms.PictureBox
    Friend WithEvents imgWait As System.Windows.Forms.PictureBox
    Friend WithEvents FechaP As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblProximas As System.Windows.Forms.Label
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents lblVencidas As System.Windows.Forms.Label
    Friend WithEvents btnNormal As System.Windows.Forms.Button
    Friend WithEvents FechaC As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblCompletadas As System.Windows.Forms.Label
    Friend WithEvents btnDesplazar As System.Windows.Forms.Button
    Friend WithEvents imgContacto As System.Windows.Forms.PictureBox
    Friend WithEvents PanelEspera As System.Windows.Forms.Panel
    Friend WithEvents TimerVencidas As System.Windows.Forms.Timer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents tbVelocidad As System.Windows.Forms.TrackBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtVelocidad As System.Windows.Forms.TextBox
    Friend WithEvents btnVencidas As System.Windows.Forms.Button
    Friend WithEvents wb As System.Windows.Forms.WebBrowser
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnMinimizar As System.Windows.Forms.Button
    Friend WithEvents lblTitPanel As Label
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents btnMSG As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnEnviarMSG As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel6 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnBuscar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnResponder As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnIniciar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnPausa As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnAgenda As System.Windows.Forms.ToolStripButton
    Friend WithEvents sepSR As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnNuevaAccion As System.Windows.Forms.ToolStripButton
    Friend WithEvents sepImprimir As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnColgar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
End Class

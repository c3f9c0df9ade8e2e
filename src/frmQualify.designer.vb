<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQualify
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQualify))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnGrabar = New System.Windows.Forms.Button()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.cboListaL = New System.Windows.Forms.ComboBox()
        Me.cboLista = New System.Windows.Forms.ComboBox()
        Me.btnLimpiar = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cboCampanaL = New System.Windows.Forms.ComboBox()
        Me.cboCampana = New System.Windows.Forms.ComboBox()
        Me.GroupBox25 = New System.Windows.Forms.GroupBox()
        Me.numRingWait = New System.Windows.Forms.NumericUpDown()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.tbTEstLLamada = New System.Windows.Forms.TrackBar()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtVelRefreso = New System.Windows.Forms.TextBox()
        Me.tbVelocidadRefresco = New System.Windows.Forms.TrackBar()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.txtExtenRegistered = New System.Windows.Forms.TextBox()
        Me.HoraI4 = New System.Windows.Forms.MaskedTextBox()
        Me.lblT4 = New System.Windows.Forms.Label()
        Me.HoraF4 = New System.Windows.Forms.MaskedTextBox()
        Me.HoraI3 = New System.Windows.Forms.MaskedTextBox()
        Me.lblT3 = New System.Windows.Forms.Label()
        Me.HoraF3 = New System.Windows.Forms.MaskedTextBox()
        Me.HoraI2 = New System.Windows.Forms.MaskedTextBox()
        Me.lblT2 = New System.Windows.Forms.Label()
        Me.HoraF2 = New System.Windows.Forms.MaskedTextBox()
        Me.HoraI1 = New System.Windows.Forms.MaskedTextBox()
        Me.lblT1 = New System.Windows.Forms.Label()
        Me.HoraF1 = New System.Windows.Forms.MaskedTextBox()
        Me.gpProgreso = New System.Windows.Forms.GroupBox()
        Me.numRondas = New System.Windows.Forms.NumericUpDown()
        Me.Avance = New System.Windows.Forms.ProgressBar()
        Me.txtRonda = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lstCalls = New System.Windows.Forms.ListBox()
        Me.numMaxCallsParalell = New System.Windows.Forms.NumericUpDown()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnInicioNOP = New System.Windows.Forms.Button()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.btnFicha = New System.Windows.Forms.Button()
        Me.btnHistorico = New System.Windows.Forms.Button()
        Me.grVpLista = New System.Windows.Forms.GroupBox()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.btnR = New System.Windows.Forms.Button()
        Me.btnS = New System.Windows.Forms.Button()
        Me.cboTodos = New System.Windows.Forms.ComboBox()
        Me.cboPagina = New System.Windows.Forms.ComboBox()
        Me.stFooter = New System.Windows.Forms.StatusStrip()
        Me.progEspera = New System.Windows.Forms.ToolStripProgressBar()
        Me.lbStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblNumero = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblAyuda = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TimerNOP = New System.Windows.Forms.Timer(Me.components)
        Me.TimerRingWait = New System.Windows.Forms.Timer(Me.components)
        Me.grpMotor = New System.Windows.Forms.GroupBox()
        Me.chkHoraFija = New System.Windows.Forms.CheckBox()
        Me.txtHoraActual = New System.Windows.Forms.TextBox()
        Me.btnDesmarcar = New System.Windows.Forms.Button()
        Me.btnTodos = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.chkH20 = New System.Windows.Forms.CheckBox()
        Me.chkH19 = New System.Windows.Forms.CheckBox()
        Me.chkH18 = New System.Windows.Forms.CheckBox()
        Me.chkH17 = New System.Windows.Forms.CheckBox()
        Me.chkH16 = New System.Windows.Forms.CheckBox()
        Me.chkH15 = New System.Windows.Forms.CheckBox()
        Me.chkH14 = New System.Windows.Forms.CheckBox()
        Me.chkH13 = New System.Windows.Forms.CheckBox()
        Me.chkH12 = New System.Windows.Forms.CheckBox()
        Me.chkH11 = New System.Windows.Forms.CheckBox()
        Me.chkH10 = New System.Windows.Forms.CheckBox()
        Me.chkH9 = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblPaginados = New System.Windows.Forms.Label()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        CType(Me.numRingWait, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbTEstLLamada, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox22.SuspendLayout()
        CType(Me.tbVelocidadRefresco, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.gpProgreso.SuspendLayout()
        CType(Me.numRondas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.numMaxCallsParalell, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grVpLista.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.stFooter.SuspendLayout()
        Me.grpMotor.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnGrabar
        '
        Me.btnGrabar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGrabar.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnGrabar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnGrabar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGrabar.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGrabar.Image = Global.NorviNor.CRM.My.Resources.Resources.database_save
        Me.btnGrabar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnGrabar.Location = New System.Drawing.Point(938, 48)
        Me.btnGrabar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnGrabar.Name = "btnGrabar"
        Me.btnGrabar.Size = New System.Drawing.Size(68, 43)
        Me.btnGrabar.TabIndex = 380
        Me.btnGrabar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnGrabar, "Guardar configuración")
        Me.btnGrabar.UseVisualStyleBackColor = True
        '
        'btnSalir
        '
        Me.btnSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSalir.BackColor = System.Drawing.Color.Transparent
        Me.btnSalir.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnSalir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalir.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalir.ForeColor = System.Drawing.Color.Teal
        Me.btnSalir.Image = CType(resources.GetObject("btnSalir.Image"), System.Drawing.Image)
        Me.btnSalir.Location = New System.Drawing.Point(938, 1)
        Me.btnSalir.Margin = New System.Windows.Forms.Padding(0)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(68, 43)
        Me.btnSalir.TabIndex = 379
        Me.ToolTip1.SetToolTip(Me.btnSalir, "Salir")
        Me.btnSalir.UseCompatibleTextRendering = True
        Me.btnSalir.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Button2)
        Me.GroupBox2.Controls.Add(Me.cboListaL)
        Me.GroupBox2.Controls.Add(Me.cboLista)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(348, 2)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox2.Size = New System.Drawing.Size(340, 96)
        Me.GroupBox2.TabIndex = 390
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Listas (Origen --> Leads)"
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(275, 0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(62, 23)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Ver  Leads"
        Me.ToolTip1.SetToolTip(Me.Button2, "Acceder a lista de trabajo de los Leads")
        Me.Button2.UseVisualStyleBackColor = True
        '
        'cboListaL
        '
        Me.cboListaL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboListaL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboListaL.FormattingEnabled = True
        Me.cboListaL.Location = New System.Drawing.Point(6, 58)
        Me.cboListaL.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboListaL.Name = "cboListaL"
        Me.cboListaL.Size = New System.Drawing.Size(331, 28)
        Me.cboListaL.TabIndex = 2
        '
        'cboLista
        '
        Me.cboLista.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboLista.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLista.FormattingEnabled = True
        Me.cboLista.Location = New System.Drawing.Point(6, 26)
        Me.cboLista.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboLista.Name = "cboLista"
        Me.cboLista.Size = New System.Drawing.Size(331, 28)
        Me.cboLista.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cboLista, "Lista de origen a cualificar")
        '
        'btnLimpiar
        '
        Me.btnLimpiar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLimpiar.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLimpiar.Location = New System.Drawing.Point(271, 0)
        Me.btnLimpiar.Name = "btnLimpiar"
        Me.btnLimpiar.Size = New System.Drawing.Size(62, 23)
        Me.btnLimpiar.TabIndex = 1
        Me.btnLimpiar.Text = "Limpiar"
        Me.btnLimpiar.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboCampanaL)
        Me.GroupBox1.Controls.Add(Me.cboCampana)
        Me.GroupBox1.Controls.Add(Me.btnLimpiar)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(3, 2)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox1.Size = New System.Drawing.Size(339, 96)
        Me.GroupBox1.TabIndex = 389
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Campañas (Origen -->Leads)"
        '
        'cboCampanaL
        '
        Me.cboCampanaL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboCampanaL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCampanaL.FormattingEnabled = True
        Me.cboCampanaL.Location = New System.Drawing.Point(6, 58)
        Me.cboCampanaL.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboCampanaL.Name = "cboCampanaL"
        Me.cboCampanaL.Size = New System.Drawing.Size(327, 28)
        Me.cboCampanaL.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cboCampanaL, "Campaña que recibe los leads positivos")
        '
        'cboCampana
        '
        Me.cboCampana.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboCampana.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCampana.FormattingEnabled = True
        Me.cboCampana.Location = New System.Drawing.Point(6, 26)
        Me.cboCampana.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboCampana.Name = "cboCampana"
        Me.cboCampana.Size = New System.Drawing.Size(327, 28)
        Me.cboCampana.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cboCampana, "Campaña de origen a cualificar")
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.numRingWait)
        Me.GroupBox25.Controls.Add(Me.Label30)
        Me.GroupBox25.Controls.Add(Me.tbTEstLLamada)
        Me.GroupBox25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox25.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox25.Location = New System.Drawing.Point(3, 102)
        Me.GroupBox25.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox25.Size = New System.Drawing.Size(339, 66)
        Me.GroupBox25.TabIndex = 414
        Me.GroupBox25.TabStop = False
        Me.GroupBox25.Text = "Tiempo espera llamada (5s..30s)"
        '
        'numRingWait
        '
        Me.numRingWait.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.numRingWait.Location = New System.Drawing.Point(229, 24)
        Me.numRingWait.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.numRingWait.Name = "numRingWait"
        Me.numRingWait.Size = New System.Drawing.Size(93, 27)
        Me.numRingWait.TabIndex = 410
        Me.numRingWait.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numRingWait.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label30
        '
        Me.Label30.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(222, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(111, 20)
        Me.Label30.TabIndex = 11
        Me.Label30.Text = "| en segundos |"
        '
        'tbTEstLLamada
        '
        Me.tbTEstLLamada.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbTEstLLamada.Location = New System.Drawing.Point(6, 22)
        Me.tbTEstLLamada.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tbTEstLLamada.Maximum = 30
        Me.tbTEstLLamada.Minimum = 5
        Me.tbTEstLLamada.Name = "tbTEstLLamada"
        Me.tbTEstLLamada.Size = New System.Drawing.Size(217, 45)
        Me.tbTEstLLamada.TabIndex = 8
        Me.tbTEstLLamada.TickFrequency = 5
        Me.tbTEstLLamada.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tbTEstLLamada.Value = 5
        '
        'GroupBox22
        '
        Me.GroupBox22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox22.Controls.Add(Me.Label21)
        Me.GroupBox22.Controls.Add(Me.txtVelRefreso)
        Me.GroupBox22.Controls.Add(Me.tbVelocidadRefresco)
        Me.GroupBox22.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox22.Location = New System.Drawing.Point(435, 133)
        Me.GroupBox22.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox22.Size = New System.Drawing.Size(330, 74)
        Me.GroupBox22.TabIndex = 412
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "Velocidad de refresco datos"
        Me.GroupBox22.Visible = False
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(213, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(111, 20)
        Me.Label21.TabIndex = 11
        Me.Label21.Text = "| en segundos |"
        '
        'txtVelRefreso
        '
        Me.txtVelRefreso.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVelRefreso.Location = New System.Drawing.Point(217, 26)
        Me.txtVelRefreso.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtVelRefreso.Name = "txtVelRefreso"
        Me.txtVelRefreso.Size = New System.Drawing.Size(100, 27)
        Me.txtVelRefreso.TabIndex = 10
        Me.txtVelRefreso.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbVelocidadRefresco
        '
        Me.tbVelocidadRefresco.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbVelocidadRefresco.Location = New System.Drawing.Point(6, 22)
        Me.tbVelocidadRefresco.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tbVelocidadRefresco.Maximum = 180
        Me.tbVelocidadRefresco.Name = "tbVelocidadRefresco"
        Me.tbVelocidadRefresco.Size = New System.Drawing.Size(208, 45)
        Me.tbVelocidadRefresco.TabIndex = 8
        Me.tbVelocidadRefresco.TickFrequency = 5
        Me.tbVelocidadRefresco.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tbVelocidadRefresco.Value = 3
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.txtExtenRegistered)
        Me.GroupBox6.Controls.Add(Me.HoraI4)
        Me.GroupBox6.Controls.Add(Me.lblT4)
        Me.GroupBox6.Controls.Add(Me.HoraF4)
        Me.GroupBox6.Controls.Add(Me.HoraI3)
        Me.GroupBox6.Controls.Add(Me.lblT3)
        Me.GroupBox6.Controls.Add(Me.HoraF3)
        Me.GroupBox6.Controls.Add(Me.HoraI2)
        Me.GroupBox6.Controls.Add(Me.lblT2)
        Me.GroupBox6.Controls.Add(Me.HoraF2)
        Me.GroupBox6.Controls.Add(Me.HoraI1)
        Me.GroupBox6.Controls.Add(Me.lblT1)
        Me.GroupBox6.Controls.Add(Me.HoraF1)
        Me.GroupBox6.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(41, 46)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox6.Size = New System.Drawing.Size(545, 74)
        Me.GroupBox6.TabIndex = 415
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Horarios de llamada para cada Ronda"
        Me.GroupBox6.Visible = False
        '
        'txtExtenRegistered
        '
        Me.txtExtenRegistered.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtExtenRegistered.Location = New System.Drawing.Point(495, 5)
        Me.txtExtenRegistered.Margin = New System.Windows.Forms.Padding(10, 2, 10, 0)
        Me.txtExtenRegistered.Name = "txtExtenRegistered"
        Me.txtExtenRegistered.Size = New System.Drawing.Size(44, 27)
        Me.txtExtenRegistered.TabIndex = 410
        Me.txtExtenRegistered.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'HoraI4
        '
        Me.HoraI4.Location = New System.Drawing.Point(440, 35)
        Me.HoraI4.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.HoraI4.Mask = "00:00"
        Me.HoraI4.Name = "HoraI4"
        Me.HoraI4.Size = New System.Drawing.Size(44, 27)
        Me.HoraI4.TabIndex = 9
        Me.HoraI4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HoraI4.ValidatingType = GetType(Date)
        '
        'lblT4
        '
        Me.lblT4.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT4.Location = New System.Drawing.Point(402, 35)
        Me.lblT4.Name = "lblT4"
        Me.lblT4.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblT4.Size = New System.Drawing.Size(35, 25)
        Me.lblT4.TabIndex = 3
        Me.lblT4.Text = "[4]"
        Me.lblT4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'HoraF4
        '
        Me.HoraF4.Location = New System.Drawing.Point(487, 35)
        Me.HoraF4.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.HoraF4.Mask = "00:00"
        Me.HoraF4.Name = "HoraF4"
        Me.HoraF4.Size = New System.Drawing.Size(44, 27)
        Me.HoraF4.TabIndex = 10
        Me.HoraF4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HoraF4.ValidatingType = GetType(Date)
        '
        'HoraI3
        '
        Me.HoraI3.Location = New System.Drawing.Point(309, 35)
        Me.HoraI3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.HoraI3.Mask = "00:00"
        Me.HoraI3.Name = "HoraI3"
        Me.HoraI3.Size = New System.Drawing.Size(44, 27)
        Me.HoraI3.TabIndex = 6
        Me.HoraI3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HoraI3.ValidatingType = GetType(Date)
        '
        'lblT3
        '
        Me.lblT3.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT3.Location = New System.Drawing.Point(270, 35)
        Me.lblT3.Name = "lblT3"
        Me.lblT3.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblT3.Size = New System.Drawing.Size(35, 25)
        Me.lblT3.TabIndex = 19
        Me.lblT3.Text = "[3]"
        Me.lblT3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'HoraF3
        '
        Me.HoraF3.Location = New System.Drawing.Point(355, 35)
        Me.HoraF3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.HoraF3.Mask = "00:00"
        Me.HoraF3.Name = "HoraF3"
        Me.HoraF3.Size = New System.Drawing.Size(44, 27)
        Me.HoraF3.TabIndex = 7
        Me.HoraF3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HoraF3.ValidatingType = GetType(Date)
        '
        'HoraI2
        '
        Me.HoraI2.Location = New System.Drawing.Point(176, 35)
        Me.HoraI2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.HoraI2.Mask = "00:00"
        Me.HoraI2.Name = "HoraI2"
        Me.HoraI2.Size = New System.Drawing.Size(44, 27)
        Me.HoraI2.TabIndex = 3
        Me.HoraI2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HoraI2.ValidatingType = GetType(Date)
        '
        'lblT2
        '
        Me.lblT2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT2.Location = New System.Drawing.Point(138, 35)
        Me.lblT2.Name = "lblT2"
        Me.lblT2.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblT2.Size = New System.Drawing.Size(35, 25)
        Me.lblT2.TabIndex = 15
        Me.lblT2.Text = "[2]"
        Me.lblT2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'HoraF2
        '
        Me.HoraF2.Location = New System.Drawing.Point(222, 35)
        Me.HoraF2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.HoraF2.Mask = "00:00"
        Me.HoraF2.Name = "HoraF2"
        Me.HoraF2.Size = New System.Drawing.Size(44, 27)
        Me.HoraF2.TabIndex = 4
        Me.HoraF2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HoraF2.ValidatingType = GetType(Date)
        '
        'HoraI1
        '
        Me.HoraI1.Location = New System.Drawing.Point(44, 35)
        Me.HoraI1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.HoraI1.Mask = "00:00"
        Me.HoraI1.Name = "HoraI1"
        Me.HoraI1.Size = New System.Drawing.Size(44, 27)
        Me.HoraI1.TabIndex = 0
        Me.HoraI1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HoraI1.ValidatingType = GetType(Date)
        '
        'lblT1
        '
        Me.lblT1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT1.Location = New System.Drawing.Point(6, 35)
        Me.lblT1.Name = "lblT1"
        Me.lblT1.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblT1.Size = New System.Drawing.Size(35, 25)
        Me.lblT1.TabIndex = 7
        Me.lblT1.Text = "[1]"
        Me.lblT1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'HoraF1
        '
        Me.HoraF1.Location = New System.Drawing.Point(91, 35)
        Me.HoraF1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.HoraF1.Mask = "00:00"
        Me.HoraF1.Name = "HoraF1"
        Me.HoraF1.Size = New System.Drawing.Size(44, 27)
        Me.HoraF1.TabIndex = 1
        Me.HoraF1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HoraF1.ValidatingType = GetType(Date)
        '
        'gpProgreso
        '
        Me.gpProgreso.Controls.Add(Me.numRondas)
        Me.gpProgreso.Controls.Add(Me.Avance)
        Me.gpProgreso.Controls.Add(Me.txtRonda)
        Me.gpProgreso.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gpProgreso.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpProgreso.Location = New System.Drawing.Point(348, 102)
        Me.gpProgreso.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.gpProgreso.Name = "gpProgreso"
        Me.gpProgreso.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.gpProgreso.Size = New System.Drawing.Size(340, 66)
        Me.gpProgreso.TabIndex = 416
        Me.gpProgreso.TabStop = False
        Me.gpProgreso.Text = "Rondas | Actual |"
        '
        'numRondas
        '
        Me.numRondas.Location = New System.Drawing.Point(12, 28)
        Me.numRondas.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.numRondas.Name = "numRondas"
        Me.numRondas.Size = New System.Drawing.Size(54, 27)
        Me.numRondas.TabIndex = 3
        Me.numRondas.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numRondas.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Avance
        '
        Me.Avance.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Avance.Location = New System.Drawing.Point(127, 28)
        Me.Avance.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Avance.Name = "Avance"
        Me.Avance.Size = New System.Drawing.Size(207, 28)
        Me.Avance.TabIndex = 2
        '
        'txtRonda
        '
        Me.txtRonda.Location = New System.Drawing.Point(72, 28)
        Me.txtRonda.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRonda.Name = "txtRonda"
        Me.txtRonda.Size = New System.Drawing.Size(49, 27)
        Me.txtRonda.TabIndex = 1
        Me.txtRonda.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.lstCalls)
        Me.GroupBox4.Controls.Add(Me.numMaxCallsParalell)
        Me.GroupBox4.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(701, 6)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox4.Size = New System.Drawing.Size(231, 169)
        Me.GroupBox4.TabIndex = 417
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Llamadas simultáneas"
        Me.ToolTip1.SetToolTip(Me.GroupBox4, "Máx. llamadas lanzadas simultáneamente")
        '
        'lstCalls
        '
        Me.lstCalls.Font = New System.Drawing.Font("Bahnschrift SemiLight", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstCalls.FormattingEnabled = True
        Me.lstCalls.ItemHeight = 16
        Me.lstCalls.Location = New System.Drawing.Point(6, 31)
        Me.lstCalls.Name = "lstCalls"
        Me.lstCalls.Size = New System.Drawing.Size(222, 132)
        Me.lstCalls.TabIndex = 410
        '
        'numMaxCallsParalell
        '
        Me.numMaxCallsParalell.Location = New System.Drawing.Point(173, 0)
        Me.numMaxCallsParalell.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.numMaxCallsParalell.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.numMaxCallsParalell.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numMaxCallsParalell.Name = "numMaxCallsParalell"
        Me.numMaxCallsParalell.Size = New System.Drawing.Size(54, 27)
        Me.numMaxCallsParalell.TabIndex = 409
        Me.numMaxCallsParalell.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numMaxCallsParalell.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'btnInicioNOP
        '
        Me.btnInicioNOP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInicioNOP.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnInicioNOP.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnInicioNOP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInicioNOP.Image = Global.NorviNor.CRM.My.Resources.Resources.iniciollamadas
        Me.btnInicioNOP.Location = New System.Drawing.Point(938, 192)
        Me.btnInicioNOP.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnInicioNOP.Name = "btnInicioNOP"
        Me.btnInicioNOP.Size = New System.Drawing.Size(68, 59)
        Me.btnInicioNOP.TabIndex = 418
        Me.ToolTip1.SetToolTip(Me.btnInicioNOP, "Iniciar / Detener CiTiqualify ")
        Me.btnInicioNOP.UseVisualStyleBackColor = True
        '
        'Label54
        '
        Me.Label54.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label54.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(625, 2)
        Me.Label54.Name = "Label54"
        Me.Label54.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.Label54.Size = New System.Drawing.Size(48, 25)
        Me.Label54.TabIndex = 403
        Me.Label54.Text = "Ver"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label54, "Lista de colaboradores del turno separados por comas (,)")
        '
        'Label53
        '
        Me.Label53.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label53.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(786, 1)
        Me.Label53.Name = "Label53"
        Me.Label53.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.Label53.Size = New System.Drawing.Size(75, 25)
        Me.Label53.TabIndex = 401
        Me.Label53.Text = "Página"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label53, "Lista de colaboradores del turno separados por comas (,)")
        '
        'btnFicha
        '
        Me.btnFicha.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFicha.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnFicha.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnFicha.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFicha.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFicha.Image = Global.NorviNor.CRM.My.Resources.Resources.group_gear
        Me.btnFicha.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnFicha.Location = New System.Drawing.Point(938, 95)
        Me.btnFicha.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnFicha.Name = "btnFicha"
        Me.btnFicha.Size = New System.Drawing.Size(68, 43)
        Me.btnFicha.TabIndex = 423
        Me.btnFicha.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnFicha, "Ir a ficha del contacto")
        Me.btnFicha.UseVisualStyleBackColor = True
        '
        'btnHistorico
        '
        Me.btnHistorico.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHistorico.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnHistorico.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnHistorico.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHistorico.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHistorico.Image = Global.NorviNor.CRM.My.Resources.Resources.application_view_detail
        Me.btnHistorico.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnHistorico.Location = New System.Drawing.Point(938, 145)
        Me.btnHistorico.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnHistorico.Name = "btnHistorico"
        Me.btnHistorico.Size = New System.Drawing.Size(68, 43)
        Me.btnHistorico.TabIndex = 424
        Me.btnHistorico.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnHistorico, "Ver histórico del contacto")
        Me.btnHistorico.UseVisualStyleBackColor = True
        '
        'grVpLista
        '
        Me.grVpLista.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grVpLista.Controls.Add(Me.GroupBox22)
        Me.grVpLista.Controls.Add(Me.Label54)
        Me.grVpLista.Controls.Add(Me.GroupBox6)
        Me.grVpLista.Controls.Add(Me.Grid)
        Me.grVpLista.Controls.Add(Me.btnR)
        Me.grVpLista.Controls.Add(Me.Label53)
        Me.grVpLista.Controls.Add(Me.btnS)
        Me.grVpLista.Controls.Add(Me.cboTodos)
        Me.grVpLista.Controls.Add(Me.cboPagina)
        Me.grVpLista.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grVpLista.Location = New System.Drawing.Point(4, 258)
        Me.grVpLista.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grVpLista.Name = "grVpLista"
        Me.grVpLista.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grVpLista.Size = New System.Drawing.Size(999, 432)
        Me.grVpLista.TabIndex = 419
        Me.grVpLista.TabStop = False
        Me.grVpLista.Text = "Vista previa     "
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
        Me.Grid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Grid.ColumnHeadersHeight = 30
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid.DefaultCellStyle = DataGridViewCellStyle2
        Me.Grid.GridColor = System.Drawing.SystemColors.Control
        Me.Grid.Location = New System.Drawing.Point(10, 37)
        Me.Grid.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Grid.Name = "Grid"
        Me.Grid.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.Grid.RowHeadersVisible = False
        Me.Grid.RowHeadersWidth = 80
        Me.Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid.Size = New System.Drawing.Size(983, 389)
        Me.Grid.TabIndex = 23
        '
        'btnR
        '
        Me.btnR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnR.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnR.Font = New System.Drawing.Font("Arial Rounded MT Bold", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnR.ForeColor = System.Drawing.Color.White
        Me.btnR.Location = New System.Drawing.Point(972, 0)
        Me.btnR.Margin = New System.Windows.Forms.Padding(0)
        Me.btnR.Name = "btnR"
        Me.btnR.Size = New System.Drawing.Size(22, 27)
        Me.btnR.TabIndex = 383
        Me.btnR.Text = "-"
        Me.btnR.UseVisualStyleBackColor = False
        '
        'btnS
        '
        Me.btnS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnS.BackColor = System.Drawing.Color.Green
        Me.btnS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnS.Font = New System.Drawing.Font("Arial Rounded MT Bold", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnS.ForeColor = System.Drawing.Color.White
        Me.btnS.Location = New System.Drawing.Point(950, 0)
        Me.btnS.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnS.Name = "btnS"
        Me.btnS.Size = New System.Drawing.Size(22, 27)
        Me.btnS.TabIndex = 382
        Me.btnS.Text = "+"
        Me.btnS.UseVisualStyleBackColor = False
        '
        'cboTodos
        '
        Me.cboTodos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboTodos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTodos.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTodos.FormatString = "N0"
        Me.cboTodos.FormattingEnabled = True
        Me.cboTodos.Items.AddRange(New Object() {"Pendientes", "Todos"})
        Me.cboTodos.Location = New System.Drawing.Point(674, 1)
        Me.cboTodos.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboTodos.Name = "cboTodos"
        Me.cboTodos.Size = New System.Drawing.Size(112, 27)
        Me.cboTodos.TabIndex = 402
        '
        'cboPagina
        '
        Me.cboPagina.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboPagina.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPagina.FormatString = "N0"
        Me.cboPagina.FormattingEnabled = True
        Me.cboPagina.Location = New System.Drawing.Point(862, 0)
        Me.cboPagina.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboPagina.Name = "cboPagina"
        Me.cboPagina.Size = New System.Drawing.Size(82, 27)
        Me.cboPagina.TabIndex = 381
        '
        'stFooter
        '
        Me.stFooter.AutoSize = False
        Me.stFooter.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stFooter.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.progEspera, Me.lbStatus, Me.lblNumero, Me.lblAyuda})
        Me.stFooter.Location = New System.Drawing.Point(0, 689)
        Me.stFooter.Name = "stFooter"
        Me.stFooter.Size = New System.Drawing.Size(1008, 40)
        Me.stFooter.TabIndex = 420
        Me.stFooter.Text = "StatusStrip1"
        '
        'progEspera
        '
        Me.progEspera.Name = "progEspera"
        Me.progEspera.Size = New System.Drawing.Size(150, 34)
        '
        'lbStatus
        '
        Me.lbStatus.Name = "lbStatus"
        Me.lbStatus.Size = New System.Drawing.Size(18, 35)
        Me.lbStatus.Text = "..."
        '
        'lblNumero
        '
        Me.lblNumero.Name = "lblNumero"
        Me.lblNumero.Size = New System.Drawing.Size(18, 35)
        Me.lblNumero.Text = "..."
        '
        'lblAyuda
        '
        Me.lblAyuda.Name = "lblAyuda"
        Me.lblAyuda.Size = New System.Drawing.Size(21, 35)
        Me.lblAyuda.Text = "--"
        '
        'TimerRingWait
        '
        Me.TimerRingWait.Interval = 1000
        '
        'grpMotor
        '
        Me.grpMotor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpMotor.Controls.Add(Me.lblPaginados)
        Me.grpMotor.Controls.Add(Me.chkHoraFija)
        Me.grpMotor.Controls.Add(Me.txtHoraActual)
        Me.grpMotor.Controls.Add(Me.btnDesmarcar)
        Me.grpMotor.Controls.Add(Me.btnTodos)
        Me.grpMotor.Controls.Add(Me.TableLayoutPanel1)
        Me.grpMotor.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMotor.Location = New System.Drawing.Point(4, 181)
        Me.grpMotor.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grpMotor.Name = "grpMotor"
        Me.grpMotor.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grpMotor.Size = New System.Drawing.Size(928, 73)
        Me.grpMotor.TabIndex = 421
        Me.grpMotor.TabStop = False
        Me.grpMotor.Text = "Intentar contacto en estos rangos horarios"
        '
        'chkHoraFija
        '
        Me.chkHoraFija.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHoraFija.Location = New System.Drawing.Point(536, 3)
        Me.chkHoraFija.Name = "chkHoraFija"
        Me.chkHoraFija.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.chkHoraFija.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkHoraFija.Size = New System.Drawing.Size(139, 23)
        Me.chkHoraFija.TabIndex = 411
        Me.chkHoraFija.Text = "Mantener hora"
        Me.chkHoraFija.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkHoraFija.UseVisualStyleBackColor = True
        '
        'txtHoraActual
        '
        Me.txtHoraActual.Location = New System.Drawing.Point(676, 0)
        Me.txtHoraActual.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtHoraActual.Name = "txtHoraActual"
        Me.txtHoraActual.Size = New System.Drawing.Size(56, 27)
        Me.txtHoraActual.TabIndex = 11
        Me.txtHoraActual.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnDesmarcar
        '
        Me.btnDesmarcar.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDesmarcar.Location = New System.Drawing.Point(738, -1)
        Me.btnDesmarcar.Name = "btnDesmarcar"
        Me.btnDesmarcar.Size = New System.Drawing.Size(90, 27)
        Me.btnDesmarcar.TabIndex = 3
        Me.btnDesmarcar.Text = "Desmarcar todos"
        Me.btnDesmarcar.UseVisualStyleBackColor = True
        '
        'btnTodos
        '
        Me.btnTodos.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTodos.Location = New System.Drawing.Point(827, -1)
        Me.btnTodos.Name = "btnTodos"
        Me.btnTodos.Size = New System.Drawing.Size(87, 27)
        Me.btnTodos.TabIndex = 2
        Me.btnTodos.Text = "Marcar todos"
        Me.btnTodos.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Inset
        Me.TableLayoutPanel1.ColumnCount = 12
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.chkH20, 11, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.chkH19, 10, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.chkH18, 9, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.chkH17, 8, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.chkH16, 7, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.chkH15, 6, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.chkH14, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.chkH13, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.chkH12, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.chkH11, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.chkH10, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.chkH9, 0, 0)
        Me.TableLayoutPanel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(10, 28)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 81.81818!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(904, 40)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'chkH20
        '
        Me.chkH20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkH20.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkH20.Location = New System.Drawing.Point(830, 5)
        Me.chkH20.Name = "chkH20"
        Me.chkH20.Size = New System.Drawing.Size(69, 30)
        Me.chkH20.TabIndex = 11
        Me.chkH20.Text = "20-21"
        Me.chkH20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkH20.UseVisualStyleBackColor = True
        '
        'chkH19
        '
        Me.chkH19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkH19.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkH19.Location = New System.Drawing.Point(755, 5)
        Me.chkH19.Name = "chkH19"
        Me.chkH19.Size = New System.Drawing.Size(67, 30)
        Me.chkH19.TabIndex = 10
        Me.chkH19.Text = "19-20"
        Me.chkH19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkH19.UseVisualStyleBackColor = True
        '
        'chkH18
        '
        Me.chkH18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkH18.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkH18.Location = New System.Drawing.Point(680, 5)
        Me.chkH18.Name = "chkH18"
        Me.chkH18.Size = New System.Drawing.Size(67, 30)
        Me.chkH18.TabIndex = 9
        Me.chkH18.Text = "18-19"
        Me.chkH18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkH18.UseVisualStyleBackColor = True
        '
        'chkH17
        '
        Me.chkH17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkH17.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkH17.Location = New System.Drawing.Point(605, 5)
        Me.chkH17.Name = "chkH17"
        Me.chkH17.Size = New System.Drawing.Size(67, 30)
        Me.chkH17.TabIndex = 8
        Me.chkH17.Text = "17-18"
        Me.chkH17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkH17.UseVisualStyleBackColor = True
        '
        'chkH16
        '
        Me.chkH16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkH16.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkH16.Location = New System.Drawing.Point(530, 5)
        Me.chkH16.Name = "chkH16"
        Me.chkH16.Size = New System.Drawing.Size(67, 30)
        Me.chkH16.TabIndex = 7
        Me.chkH16.Text = "16-17"
        Me.chkH16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkH16.UseVisualStyleBackColor = True
        '
        'chkH15
        '
        Me.chkH15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkH15.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkH15.Location = New System.Drawing.Point(455, 5)
        Me.chkH15.Name = "chkH15"
        Me.chkH15.Size = New System.Drawing.Size(67, 30)
        Me.chkH15.TabIndex = 6
        Me.chkH15.Text = "15-16"
        Me.chkH15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkH15.UseVisualStyleBackColor = True
        '
        'chkH14
        '
        Me.chkH14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkH14.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkH14.Location = New System.Drawing.Point(380, 5)
        Me.chkH14.Name = "chkH14"
        Me.chkH14.Size = New System.Drawing.Size(67, 30)
        Me.chkH14.TabIndex = 5
        Me.chkH14.Text = "14-15"
        Me.chkH14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkH14.UseVisualStyleBackColor = True
        '
        'chkH13
        '
        Me.chkH13.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkH13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkH13.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkH13.Location = New System.Drawing.Point(305, 5)
        Me.chkH13.Name = "chkH13"
        Me.chkH13.Size = New System.Drawing.Size(67, 30)
        Me.chkH13.TabIndex = 4
        Me.chkH13.Text = "13-14"
        Me.chkH13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkH13.UseVisualStyleBackColor = False
        '
        'chkH12
        '
        Me.chkH12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkH12.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkH12.Location = New System.Drawing.Point(230, 5)
        Me.chkH12.Name = "chkH12"
        Me.chkH12.Size = New System.Drawing.Size(67, 30)
        Me.chkH12.TabIndex = 3
        Me.chkH12.Text = "12-13"
        Me.chkH12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkH12.UseVisualStyleBackColor = True
        '
        'chkH11
        '
        Me.chkH11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkH11.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkH11.Location = New System.Drawing.Point(155, 5)
        Me.chkH11.Name = "chkH11"
        Me.chkH11.Size = New System.Drawing.Size(67, 30)
        Me.chkH11.TabIndex = 2
        Me.chkH11.Text = "11-12"
        Me.chkH11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkH11.UseVisualStyleBackColor = True
        '
        'chkH10
        '
        Me.chkH10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkH10.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkH10.Location = New System.Drawing.Point(80, 5)
        Me.chkH10.Name = "chkH10"
        Me.chkH10.Size = New System.Drawing.Size(67, 30)
        Me.chkH10.TabIndex = 1
        Me.chkH10.Text = "10-11"
        Me.chkH10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkH10.UseVisualStyleBackColor = True
        '
        'chkH9
        '
        Me.chkH9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkH9.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkH9.Location = New System.Drawing.Point(5, 5)
        Me.chkH9.Name = "chkH9"
        Me.chkH9.Size = New System.Drawing.Size(67, 30)
        Me.chkH9.TabIndex = 0
        Me.chkH9.Text = "9-10"
        Me.chkH9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkH9.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.GroupBox1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.GroupBox2, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.gpProgreso, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.GroupBox25, 0, 1)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(4, 6)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(691, 170)
        Me.TableLayoutPanel2.TabIndex = 422
        '
        'lblPaginados
        '
        Me.lblPaginados.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPaginados.AutoSize = True
        Me.lblPaginados.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaginados.Location = New System.Drawing.Point(371, -1)
        Me.lblPaginados.Name = "lblPaginados"
        Me.lblPaginados.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblPaginados.Size = New System.Drawing.Size(23, 20)
        Me.lblPaginados.TabIndex = 412
        Me.lblPaginados.Text = "..."
        Me.lblPaginados.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmQualify
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.btnHistorico)
        Me.Controls.Add(Me.btnFicha)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.grpMotor)
        Me.Controls.Add(Me.stFooter)
        Me.Controls.Add(Me.grVpLista)
        Me.Controls.Add(Me.btnInicioNOP)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.btnGrabar)
        Me.Controls.Add(Me.btnSalir)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmQualify"
        Me.Text = "CallaRia qualify"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        CType(Me.numRingWait, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbTEstLLamada, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        CType(Me.tbVelocidadRefresco, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.gpProgreso.ResumeLayout(False)
        Me.gpProgreso.PerformLayout()
        CType(Me.numRondas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.numMaxCallsParalell, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grVpLista.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.stFooter.ResumeLayout(False)
        Me.stFooter.PerformLayout()
        Me.grpMotor.ResumeLayout(False)
        Me.grpMotor.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnGrabar As Button
    Friend WithEvents btnSalir As Button
    Friend WithEvents GroupBox2 As GroupBox
    Private WithEvents cboLista As ComboBox
    Friend WithEvents GroupBox1 As GroupBox
    Private WithEvents cboCampana As ComboBox
    Friend WithEvents GroupBox25 As GroupBox
    Friend WithEvents Label30 As Label
    Friend WithEvents tbTEstLLamada As TrackBar
    Friend WithEvents GroupBox22 As GroupBox
    Friend WithEvents Label21 As Label
    Private WithEvents txtVelRefreso As TextBox
    Friend WithEvents tbVelocidadRefresco As TrackBar
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents txtExtenRegistered As TextBox
    Friend WithEvents HoraI4 As MaskedTextBox
    Private WithEvents lblT4 As Label
    Friend WithEvents HoraF4 As MaskedTextBox
    Friend WithEvents HoraI3 As MaskedTextBox
    Private WithEvents lblT3 As Label
    Friend WithEvents HoraF3 As MaskedTextBox
    Friend WithEvents HoraI2 As MaskedTextBox
    Private WithEvents lblT2 As Label
    Friend WithEvents HoraF2 As MaskedTextBox
    Friend WithEvents HoraI1 As MaskedTextBox
    Private WithEvents lblT1 As Label
    Friend WithEvents HoraF1 As MaskedTextBox
    Friend WithEvents gpProgreso As GroupBox
    Friend WithEvents Avance As ProgressBar
    Private WithEvents txtRonda As TextBox
    Friend WithEvents numRondas As NumericUpDown
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents ToolTip1 As ToolTip
    Private WithEvents btnInicioNOP As Button
    Friend WithEvents grVpLista As GroupBox
    Private WithEvents Label54 As Label
    Friend WithEvents Grid As DataGridView
    Friend WithEvents btnR As Button
    Private WithEvents Label53 As Label
    Friend WithEvents btnS As Button
    Friend WithEvents cboTodos As ComboBox
    Friend WithEvents cboPagina As ComboBox
    Friend WithEvents stFooter As StatusStrip
    Friend WithEvents progEspera As ToolStripProgressBar
    Friend WithEvents lbStatus As ToolStripStatusLabel
    Friend WithEvents lblAyuda As ToolStripStatusLabel
    Friend WithEvents TimerNOP As Timer
    Friend WithEvents TimerRingWait As Timer
    Friend WithEvents numRingWait As NumericUpDown
    Private WithEvents numMaxCallsParalell As NumericUpDown
    Friend WithEvents lstCalls As ListBox
    Friend WithEvents lblNumero As ToolStripStatusLabel
    Friend WithEvents btnLimpiar As Button
    Friend WithEvents grpMotor As GroupBox
    Friend WithEvents chkH9 As CheckBox
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents chkH20 As CheckBox
    Friend WithEvents chkH19 As CheckBox
    Friend WithEvents chkH18 As CheckBox
    Friend WithEvents chkH17 As CheckBox
    Friend WithEvents chkH16 As CheckBox
    Friend WithEvents chkH15 As CheckBox
    Friend WithEvents chkH14 As CheckBox
    Friend WithEvents chkH13 As CheckBox
    Friend WithEvents chkH12 As CheckBox
    Friend WithEvents chkH11 As CheckBox
    Friend WithEvents chkH10 As CheckBox
    Friend WithEvents btnTodos As Button
    Friend WithEvents btnDesmarcar As Button
    Friend WithEvents chkHoraFija As CheckBox
    Private WithEvents txtHoraActual As TextBox
    Private WithEvents cboListaL As ComboBox
    Private WithEvents cboCampanaL As ComboBox
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents Button2 As Button
    Friend WithEvents btnFicha As Button
    Friend WithEvents btnHistorico As Button
    Private WithEvents lblPaginados As Label
End Class

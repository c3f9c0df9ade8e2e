Imports System.ComponentModel

Partial Class frmPredictivaConfig
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tabControl1 = New System.Windows.Forms.TabControl()
        Me.tabCampana = New System.Windows.Forms.TabPage()
        Me.GroupBox25 = New System.Windows.Forms.GroupBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtMaxCallsParalell = New System.Windows.Forms.TextBox()
        Me.tbTEstLLamada = New System.Windows.Forms.TrackBar()
        Me.txtT_MEDIO_ENTRE_LLAMADAS = New System.Windows.Forms.TextBox()
        Me.chkVerExtens = New System.Windows.Forms.CheckBox()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtVelRefreso = New System.Windows.Forms.TextBox()
        Me.tbVelocidadRefresco = New System.Windows.Forms.TrackBar()
        Me.btnInicioPredictiva = New System.Windows.Forms.Button()
        Me.btnInicioNOP = New System.Windows.Forms.Button()
        Me.gExtens = New System.Windows.Forms.DataGridView()
        Me.Exten = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Estado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.InCall = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.InPause = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.GroupBox26 = New System.Windows.Forms.GroupBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtT_MEDIO_LLAMADA = New System.Windows.Forms.TextBox()
        Me.GroupBox24 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtMAX_TIEMPO_ESPERA = New System.Windows.Forms.TextBox()
        Me.txtMAX_CALLS_COLA = New System.Windows.Forms.TextBox()
        Me.gpProgreso = New System.Windows.Forms.GroupBox()
        Me.Avance = New System.Windows.Forms.ProgressBar()
        Me.txtRonda = New System.Windows.Forms.TextBox()
        Me.grVpLista = New System.Windows.Forms.GroupBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.btnR = New System.Windows.Forms.Button()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.btnS = New System.Windows.Forms.Button()
        Me.cboTodos = New System.Windows.Forms.ComboBox()
        Me.cboPagina = New System.Windows.Forms.ComboBox()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtVelCalls = New System.Windows.Forms.TextBox()
        Me.tbLlamadas = New System.Windows.Forms.TrackBar()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.txtExtenRegistered = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtExtens4 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtExtens3 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtExtens2 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtExtens1 = New System.Windows.Forms.TextBox()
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
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Hasta = New System.Windows.Forms.DateTimePicker()
        Me.Desde = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtIntentos = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cboLista = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cboCampana = New System.Windows.Forms.ComboBox()
        Me.btnGrabar = New System.Windows.Forms.Button()
        Me.tabCentralita = New System.Windows.Forms.TabPage()
        Me.GroupBox27 = New System.Windows.Forms.GroupBox()
        Me.btnVerLogsAgentes = New System.Windows.Forms.Button()
        Me.FechaLogs = New System.Windows.Forms.DateTimePicker()
        Me.btnVerLogsAdmin = New System.Windows.Forms.Button()
        Me.chkLogs = New System.Windows.Forms.CheckBox()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.txtTeltest = New System.Windows.Forms.TextBox()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.txtMaxTimeWaiting = New System.Windows.Forms.TextBox()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.txtAmiPort = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtAmiHost = New System.Windows.Forms.TextBox()
        Me.btnCGrabar = New System.Windows.Forms.Button()
        Me.btnCLeer = New System.Windows.Forms.Button()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.txtDialMode = New System.Windows.Forms.TextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.txtQueues = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.txtPriority = New System.Windows.Forms.TextBox()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.txtExten = New System.Windows.Forms.TextBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.txtContext = New System.Windows.Forms.TextBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.txtBaseChannel = New System.Windows.Forms.TextBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.txtAsync = New System.Windows.Forms.TextBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.txtTimeout = New System.Windows.Forms.TextBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.txtSecret = New System.Windows.Forms.TextBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.txtServer = New System.Windows.Forms.TextBox()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.txtMaxCallsWaiting = New System.Windows.Forms.TextBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.txtUserName = New System.Windows.Forms.TextBox()
        Me.tabMonitor = New System.Windows.Forms.TabPage()
        Me.btnGrabarDatosLista = New System.Windows.Forms.Button()
        Me.btnLeerDatosLista = New System.Windows.Forms.Button()
        Me.tableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.label4 = New System.Windows.Forms.Label()
        Me.lblCONTACTOS = New System.Windows.Forms.Label()
        Me.label10 = New System.Windows.Forms.Label()
        Me.lblCONTACTADOS = New System.Windows.Forms.Label()
        Me.lblSR = New System.Windows.Forms.Label()
        Me.label8 = New System.Windows.Forms.Label()
        Me.label7 = New System.Windows.Forms.Label()
        Me.label26 = New System.Windows.Forms.Label()
        Me.label9 = New System.Windows.Forms.Label()
        Me.label18 = New System.Windows.Forms.Label()
        Me.label27 = New System.Windows.Forms.Label()
        Me.label16 = New System.Windows.Forms.Label()
        Me.label17 = New System.Windows.Forms.Label()
        Me.label13 = New System.Windows.Forms.Label()
        Me.label15 = New System.Windows.Forms.Label()
        Me.label11 = New System.Windows.Forms.Label()
        Me.label14 = New System.Windows.Forms.Label()
        Me.label6 = New System.Windows.Forms.Label()
        Me.lblATENDIDOS_SIN_ESPERA = New System.Windows.Forms.Label()
        Me.lblEN_COLA = New System.Windows.Forms.Label()
        Me.lblABANDONOS_COLA = New System.Windows.Forms.Label()
        Me.lblATENDIDOS_COLA = New System.Windows.Forms.Label()
        Me.lblATENDIDOS_TOTALES = New System.Windows.Forms.Label()
        Me.lblVENTAS = New System.Windows.Forms.Label()
        Me.lblLEADS = New System.Windows.Forms.Label()
        Me.lblAGENDADOS_SR = New System.Windows.Forms.Label()
        Me.lblAGENDADOS_ABANDONOS = New System.Windows.Forms.Label()
        Me.lblAGENDADOS_OCUPADO = New System.Windows.Forms.Label()
        Me.lblNO_INTERESA = New System.Windows.Forms.Label()
        Me.lblERROR_NUMERO = New System.Windows.Forms.Label()
        Me.label19 = New System.Windows.Forms.Label()
        Me.label23 = New System.Windows.Forms.Label()
        Me.label24 = New System.Windows.Forms.Label()
        Me.label25 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.lblT_MEDIO_VENTA = New System.Windows.Forms.Label()
        Me.lblT_MEDIO_LEAD = New System.Windows.Forms.Label()
        Me.lblT_MEDIO_VOLVER_LLAMAR = New System.Windows.Forms.Label()
        Me.lblT_MEDIO_NO = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblERROR_FAX = New System.Windows.Forms.Label()
        Me.lblROBINSON = New System.Windows.Forms.Label()
        Me.lblT_MEDIO_ESPERA = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.stFooter = New System.Windows.Forms.StatusStrip()
        Me.progEspera = New System.Windows.Forms.ToolStripProgressBar()
        Me.lbStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblAyuda = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TimerRefresco = New System.Windows.Forms.Timer(Me.components)
        Me.TimerNop = New System.Windows.Forms.Timer(Me.components)
        Me.TimerLaunch = New System.Windows.Forms.Timer(Me.components)
        Me.tabControl1.SuspendLayout()
        Me.tabCampana.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        CType(Me.tbTEstLLamada, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox22.SuspendLayout()
        CType(Me.tbVelocidadRefresco, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gExtens, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox26.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.gpProgreso.SuspendLayout()
        Me.grVpLista.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox23.SuspendLayout()
        CType(Me.tbLlamadas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tabCentralita.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.tabMonitor.SuspendLayout()
        Me.tableLayoutPanel3.SuspendLayout()
        Me.stFooter.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabControl1
        '
        Me.tabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tabControl1.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.tabControl1.Controls.Add(Me.tabCampana)
        Me.tabControl1.Controls.Add(Me.tabCentralita)
        Me.tabControl1.Controls.Add(Me.tabMonitor)
        Me.tabControl1.HotTrack = True
        Me.tabControl1.Location = New System.Drawing.Point(13, 25)
        Me.tabControl1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.tabControl1.Name = "tabControl1"
        Me.tabControl1.SelectedIndex = 0
        Me.tabControl1.Size = New System.Drawing.Size(982, 659)
        Me.tabControl1.TabIndex = 1
        '
        'tabCampana
        '
        Me.tabCampana.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabCampana.Controls.Add(Me.GroupBox25)
        Me.tabCampana.Controls.Add(Me.chkVerExtens)
        Me.tabCampana.Controls.Add(Me.GroupBox22)
        Me.tabCampana.Controls.Add(Me.btnInicioPredictiva)
        Me.tabCampana.Controls.Add(Me.btnInicioNOP)
        Me.tabCampana.Controls.Add(Me.gExtens)
        Me.tabCampana.Controls.Add(Me.GroupBox26)
        Me.tabCampana.Controls.Add(Me.GroupBox24)
        Me.tabCampana.Controls.Add(Me.gpProgreso)
        Me.tabCampana.Controls.Add(Me.grVpLista)
        Me.tabCampana.Controls.Add(Me.GroupBox23)
        Me.tabCampana.Controls.Add(Me.GroupBox6)
        Me.tabCampana.Controls.Add(Me.GroupBox4)
        Me.tabCampana.Controls.Add(Me.GroupBox3)
        Me.tabCampana.Controls.Add(Me.GroupBox2)
        Me.tabCampana.Controls.Add(Me.GroupBox1)
        Me.tabCampana.Controls.Add(Me.btnGrabar)
        Me.tabCampana.Location = New System.Drawing.Point(4, 32)
        Me.tabCampana.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.tabCampana.Name = "tabCampana"
        Me.tabCampana.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.tabCampana.Size = New System.Drawing.Size(974, 623)
        Me.tabCampana.TabIndex = 0
        Me.tabCampana.Text = "CONFIGURACIÓN CAMPAÑA"
        Me.tabCampana.UseVisualStyleBackColor = True
        '
        'GroupBox25
        '
        Me.GroupBox25.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox25.Controls.Add(Me.Label30)
        Me.GroupBox25.Controls.Add(Me.Label34)
        Me.GroupBox25.Controls.Add(Me.txtMaxCallsParalell)
        Me.GroupBox25.Controls.Add(Me.tbTEstLLamada)
        Me.GroupBox25.Controls.Add(Me.txtT_MEDIO_ENTRE_LLAMADAS)
        Me.GroupBox25.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox25.Location = New System.Drawing.Point(426, 145)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(468, 97)
        Me.GroupBox25.TabIndex = 411
        Me.GroupBox25.TabStop = False
        Me.GroupBox25.Text = "Tiempo necesario para establecer llamada"
        Me.ToolTip1.SetToolTip(Me.GroupBox25, "Un valor alto (máx: 1800 seg, 30min) lanzará más llamadas")
        '
        'Label30
        '
        Me.Label30.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(351, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(111, 20)
        Me.Label30.TabIndex = 11
        Me.Label30.Text = "| en segundos |"
        '
        'Label34
        '
        Me.Label34.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label34.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(17, 62)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(335, 25)
        Me.Label34.TabIndex = 409
        Me.Label34.Text = "Máx. llamadas lanzadas simultáneamente"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label34, "Nº máximo de llamadas lanzadas simultáneamente")
        '
        'txtMaxCallsParalell
        '
        Me.txtMaxCallsParalell.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMaxCallsParalell.Location = New System.Drawing.Point(355, 60)
        Me.txtMaxCallsParalell.Margin = New System.Windows.Forms.Padding(10, 2, 10, 0)
        Me.txtMaxCallsParalell.Name = "txtMaxCallsParalell"
        Me.txtMaxCallsParalell.Size = New System.Drawing.Size(101, 27)
        Me.txtMaxCallsParalell.TabIndex = 408
        Me.txtMaxCallsParalell.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbTEstLLamada
        '
        Me.tbTEstLLamada.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbTEstLLamada.Location = New System.Drawing.Point(6, 22)
        Me.tbTEstLLamada.Maximum = 1800
        Me.tbTEstLLamada.Name = "tbTEstLLamada"
        Me.tbTEstLLamada.Size = New System.Drawing.Size(346, 45)
        Me.tbTEstLLamada.TabIndex = 8
        Me.tbTEstLLamada.TickFrequency = 5
        Me.tbTEstLLamada.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tbTEstLLamada.Value = 3
        '
        'txtT_MEDIO_ENTRE_LLAMADAS
        '
        Me.txtT_MEDIO_ENTRE_LLAMADAS.Location = New System.Drawing.Point(355, 26)
        Me.txtT_MEDIO_ENTRE_LLAMADAS.Margin = New System.Windows.Forms.Padding(10, 2, 10, 0)
        Me.txtT_MEDIO_ENTRE_LLAMADAS.Name = "txtT_MEDIO_ENTRE_LLAMADAS"
        Me.txtT_MEDIO_ENTRE_LLAMADAS.Size = New System.Drawing.Size(101, 27)
        Me.txtT_MEDIO_ENTRE_LLAMADAS.TabIndex = 51
        Me.txtT_MEDIO_ENTRE_LLAMADAS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkVerExtens
        '
        Me.chkVerExtens.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkVerExtens.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkVerExtens.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkVerExtens.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.chkVerExtens.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkVerExtens.Location = New System.Drawing.Point(900, 253)
        Me.chkVerExtens.Name = "chkVerExtens"
        Me.chkVerExtens.Size = New System.Drawing.Size(68, 61)
        Me.chkVerExtens.TabIndex = 410
        Me.chkVerExtens.Text = "Ver estado"
        Me.chkVerExtens.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkVerExtens.UseVisualStyleBackColor = True
        '
        'GroupBox22
        '
        Me.GroupBox22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox22.Controls.Add(Me.Label21)
        Me.GroupBox22.Controls.Add(Me.txtVelRefreso)
        Me.GroupBox22.Controls.Add(Me.tbVelocidadRefresco)
        Me.GroupBox22.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox22.Location = New System.Drawing.Point(426, 243)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(468, 71)
        Me.GroupBox22.TabIndex = 9
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "Velocidad de refresco datos"
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(351, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(111, 20)
        Me.Label21.TabIndex = 11
        Me.Label21.Text = "| en segundos |"
        '
        'txtVelRefreso
        '
        Me.txtVelRefreso.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVelRefreso.Location = New System.Drawing.Point(355, 26)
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
        Me.tbVelocidadRefresco.Maximum = 180
        Me.tbVelocidadRefresco.Name = "tbVelocidadRefresco"
        Me.tbVelocidadRefresco.Size = New System.Drawing.Size(346, 45)
        Me.tbVelocidadRefresco.TabIndex = 8
        Me.tbVelocidadRefresco.TickFrequency = 5
        Me.tbVelocidadRefresco.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tbVelocidadRefresco.Value = 3
        '
        'btnInicioPredictiva
        '
        Me.btnInicioPredictiva.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInicioPredictiva.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnInicioPredictiva.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnInicioPredictiva.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInicioPredictiva.Image = Global.NorviNor.CRM.My.Resources.Resources.cohete
        Me.btnInicioPredictiva.Location = New System.Drawing.Point(900, 150)
        Me.btnInicioPredictiva.Name = "btnInicioPredictiva"
        Me.btnInicioPredictiva.Size = New System.Drawing.Size(68, 92)
        Me.btnInicioPredictiva.TabIndex = 404
        Me.ToolTip1.SetToolTip(Me.btnInicioPredictiva, "Iniciar/detener marcado predictivo")
        Me.btnInicioPredictiva.UseVisualStyleBackColor = True
        '
        'btnInicioNOP
        '
        Me.btnInicioNOP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInicioNOP.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnInicioNOP.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnInicioNOP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInicioNOP.Image = Global.NorviNor.CRM.My.Resources.Resources.iniciollamadas
        Me.btnInicioNOP.Location = New System.Drawing.Point(900, 80)
        Me.btnInicioNOP.Name = "btnInicioNOP"
        Me.btnInicioNOP.Size = New System.Drawing.Size(68, 64)
        Me.btnInicioNOP.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.btnInicioNOP, "Iniciar marcado según velocidad de lanzamiento NOP indicado. Para detener poner v" &
        "elocidad a 0")
        Me.btnInicioNOP.UseVisualStyleBackColor = True
        '
        'gExtens
        '
        Me.gExtens.AllowUserToAddRows = False
        Me.gExtens.AllowUserToDeleteRows = False
        Me.gExtens.AllowUserToResizeRows = False
        Me.gExtens.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gExtens.BackgroundColor = System.Drawing.Color.White
        Me.gExtens.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.gExtens.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.Info
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gExtens.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.gExtens.ColumnHeadersHeight = 30
        Me.gExtens.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.gExtens.ColumnHeadersVisible = False
        Me.gExtens.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Exten, Me.Estado, Me.InCall, Me.InPause})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gExtens.DefaultCellStyle = DataGridViewCellStyle3
        Me.gExtens.GridColor = System.Drawing.Color.White
        Me.gExtens.Location = New System.Drawing.Point(900, 320)
        Me.gExtens.Name = "gExtens"
        Me.gExtens.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gExtens.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.gExtens.RowHeadersVisible = False
        Me.gExtens.RowHeadersWidth = 80
        Me.gExtens.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gExtens.Size = New System.Drawing.Size(69, 293)
        Me.gExtens.TabIndex = 404
        '
        'Exten
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Exten.DefaultCellStyle = DataGridViewCellStyle5
        Me.Exten.HeaderText = "Exten"
        Me.Exten.Name = "Exten"
        Me.Exten.ReadOnly = True
        Me.Exten.Width = 65
        '
        'Estado
        '
        Me.Estado.HeaderText = "Estado"
        Me.Estado.Name = "Estado"
        Me.Estado.ReadOnly = True
        Me.Estado.Visible = False
        Me.Estado.Width = 50
        '
        'InCall
        '
        Me.InCall.HeaderText = "InCall"
        Me.InCall.Name = "InCall"
        Me.InCall.ReadOnly = True
        Me.InCall.Visible = False
        Me.InCall.Width = 40
        '
        'InPause
        '
        Me.InPause.HeaderText = "InPause"
        Me.InPause.Name = "InPause"
        Me.InPause.ReadOnly = True
        Me.InPause.Visible = False
        Me.InPause.Width = 40
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.Label28)
        Me.GroupBox26.Controls.Add(Me.txtT_MEDIO_LLAMADA)
        Me.GroupBox26.Location = New System.Drawing.Point(7, 320)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(199, 73)
        Me.GroupBox26.TabIndex = 408
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Text = "Tiempo medio"
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(6, 28)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(104, 25)
        Me.Label28.TabIndex = 403
        Me.Label28.Text = "Conversación"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label28, "Tiempo medio en conversación")
        '
        'txtT_MEDIO_LLAMADA
        '
        Me.txtT_MEDIO_LLAMADA.Location = New System.Drawing.Point(132, 28)
        Me.txtT_MEDIO_LLAMADA.Margin = New System.Windows.Forms.Padding(10, 2, 10, 0)
        Me.txtT_MEDIO_LLAMADA.Name = "txtT_MEDIO_LLAMADA"
        Me.txtT_MEDIO_LLAMADA.Size = New System.Drawing.Size(52, 27)
        Me.txtT_MEDIO_LLAMADA.TabIndex = 53
        Me.txtT_MEDIO_LLAMADA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.Label3)
        Me.GroupBox24.Controls.Add(Me.Label2)
        Me.GroupBox24.Controls.Add(Me.txtMAX_TIEMPO_ESPERA)
        Me.GroupBox24.Controls.Add(Me.txtMAX_CALLS_COLA)
        Me.GroupBox24.Location = New System.Drawing.Point(7, 243)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(407, 71)
        Me.GroupBox24.TabIndex = 406
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "Cola"
        Me.ToolTip1.SetToolTip(Me.GroupBox24, "Configurqación de la cola")
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(216, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 25)
        Me.Label3.TabIndex = 402
        Me.Label3.Text = "T. medio espera"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label3, "Tiempo medio espera en cola")
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(114, 25)
        Me.Label2.TabIndex = 401
        Me.Label2.Text = "Máx. llamadas"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label2, "Máximas llamadas en cola")
        '
        'txtMAX_TIEMPO_ESPERA
        '
        Me.txtMAX_TIEMPO_ESPERA.Location = New System.Drawing.Point(342, 26)
        Me.txtMAX_TIEMPO_ESPERA.Margin = New System.Windows.Forms.Padding(10, 2, 10, 0)
        Me.txtMAX_TIEMPO_ESPERA.Name = "txtMAX_TIEMPO_ESPERA"
        Me.txtMAX_TIEMPO_ESPERA.Size = New System.Drawing.Size(52, 27)
        Me.txtMAX_TIEMPO_ESPERA.TabIndex = 52
        Me.txtMAX_TIEMPO_ESPERA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMAX_CALLS_COLA
        '
        Me.txtMAX_CALLS_COLA.Location = New System.Drawing.Point(132, 26)
        Me.txtMAX_CALLS_COLA.Margin = New System.Windows.Forms.Padding(10, 2, 10, 0)
        Me.txtMAX_CALLS_COLA.Name = "txtMAX_CALLS_COLA"
        Me.txtMAX_CALLS_COLA.Size = New System.Drawing.Size(52, 27)
        Me.txtMAX_CALLS_COLA.TabIndex = 56
        Me.txtMAX_CALLS_COLA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'gpProgreso
        '
        Me.gpProgreso.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gpProgreso.Controls.Add(Me.Avance)
        Me.gpProgreso.Controls.Add(Me.txtRonda)
        Me.gpProgreso.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpProgreso.Location = New System.Drawing.Point(426, 311)
        Me.gpProgreso.Name = "gpProgreso"
        Me.gpProgreso.Size = New System.Drawing.Size(468, 73)
        Me.gpProgreso.TabIndex = 405
        Me.gpProgreso.TabStop = False
        Me.gpProgreso.Text = "Ronda |"
        '
        'Avance
        '
        Me.Avance.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Avance.Location = New System.Drawing.Point(61, 27)
        Me.Avance.Name = "Avance"
        Me.Avance.Size = New System.Drawing.Size(401, 28)
        Me.Avance.TabIndex = 2
        '
        'txtRonda
        '
        Me.txtRonda.Location = New System.Drawing.Point(6, 28)
        Me.txtRonda.Name = "txtRonda"
        Me.txtRonda.Size = New System.Drawing.Size(49, 27)
        Me.txtRonda.TabIndex = 1
        Me.txtRonda.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'grVpLista
        '
        Me.grVpLista.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grVpLista.Controls.Add(Me.Label54)
        Me.grVpLista.Controls.Add(Me.Grid)
        Me.grVpLista.Controls.Add(Me.btnR)
        Me.grVpLista.Controls.Add(Me.Label53)
        Me.grVpLista.Controls.Add(Me.btnS)
        Me.grVpLista.Controls.Add(Me.cboTodos)
        Me.grVpLista.Controls.Add(Me.cboPagina)
        Me.grVpLista.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grVpLista.Location = New System.Drawing.Point(7, 390)
        Me.grVpLista.Name = "grVpLista"
        Me.grVpLista.Size = New System.Drawing.Size(881, 223)
        Me.grVpLista.TabIndex = 403
        Me.grVpLista.TabStop = False
        Me.grVpLista.Text = "Vista previa     "
        '
        'Label54
        '
        Me.Label54.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label54.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(507, 2)
        Me.Label54.Name = "Label54"
        Me.Label54.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.Label54.Size = New System.Drawing.Size(47, 25)
        Me.Label54.TabIndex = 403
        Me.Label54.Text = "Ver"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label54, "Lista de colaboradores del turno separados por comas (,)")
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.AllowUserToResizeRows = False
        Me.Grid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Grid.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Grid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.Grid.ColumnHeadersHeight = 30
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid.DefaultCellStyle = DataGridViewCellStyle6
        Me.Grid.GridColor = System.Drawing.SystemColors.Control
        Me.Grid.Location = New System.Drawing.Point(10, 37)
        Me.Grid.Name = "Grid"
        Me.Grid.ReadOnly = True
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.Grid.RowHeadersWidth = 80
        Me.Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid.Size = New System.Drawing.Size(865, 180)
        Me.Grid.TabIndex = 23
        '
        'btnR
        '
        Me.btnR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnR.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnR.Font = New System.Drawing.Font("Arial Rounded MT Bold", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnR.ForeColor = System.Drawing.Color.White
        Me.btnR.Location = New System.Drawing.Point(854, 0)
        Me.btnR.Margin = New System.Windows.Forms.Padding(0)
        Me.btnR.Name = "btnR"
        Me.btnR.Size = New System.Drawing.Size(22, 27)
        Me.btnR.TabIndex = 383
        Me.btnR.Text = "-"
        Me.btnR.UseVisualStyleBackColor = False
        '
        'Label53
        '
        Me.Label53.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label53.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(668, 1)
        Me.Label53.Name = "Label53"
        Me.Label53.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.Label53.Size = New System.Drawing.Size(74, 25)
        Me.Label53.TabIndex = 401
        Me.Label53.Text = "Página"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label53, "Lista de colaboradores del turno separados por comas (,)")
        '
        'btnS
        '
        Me.btnS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnS.BackColor = System.Drawing.Color.Green
        Me.btnS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnS.Font = New System.Drawing.Font("Arial Rounded MT Bold", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnS.ForeColor = System.Drawing.Color.White
        Me.btnS.Location = New System.Drawing.Point(833, 0)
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
        Me.cboTodos.Location = New System.Drawing.Point(556, 1)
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
        Me.cboPagina.Location = New System.Drawing.Point(744, 0)
        Me.cboPagina.Name = "cboPagina"
        Me.cboPagina.Size = New System.Drawing.Size(89, 27)
        Me.cboPagina.TabIndex = 381
        '
        'GroupBox23
        '
        Me.GroupBox23.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox23.Controls.Add(Me.Label20)
        Me.GroupBox23.Controls.Add(Me.txtVelCalls)
        Me.GroupBox23.Controls.Add(Me.tbLlamadas)
        Me.GroupBox23.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox23.Location = New System.Drawing.Point(426, 74)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(468, 70)
        Me.GroupBox23.TabIndex = 24
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "Velocidad de lanzamiento de llamadas (NOP)"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(351, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(111, 20)
        Me.Label20.TabIndex = 10
        Me.Label20.Text = "| en segundos |"
        '
        'txtVelCalls
        '
        Me.txtVelCalls.Location = New System.Drawing.Point(355, 26)
        Me.txtVelCalls.Name = "txtVelCalls"
        Me.txtVelCalls.Size = New System.Drawing.Size(100, 27)
        Me.txtVelCalls.TabIndex = 9
        Me.txtVelCalls.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbLlamadas
        '
        Me.tbLlamadas.Location = New System.Drawing.Point(6, 20)
        Me.tbLlamadas.Maximum = 180
        Me.tbLlamadas.Name = "tbLlamadas"
        Me.tbLlamadas.Size = New System.Drawing.Size(346, 45)
        Me.tbLlamadas.TabIndex = 8
        Me.tbLlamadas.TickFrequency = 5
        Me.tbLlamadas.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tbLlamadas.Value = 3
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.txtExtenRegistered)
        Me.GroupBox6.Controls.Add(Me.Label33)
        Me.GroupBox6.Controls.Add(Me.txtExtens4)
        Me.GroupBox6.Controls.Add(Me.Label32)
        Me.GroupBox6.Controls.Add(Me.txtExtens3)
        Me.GroupBox6.Controls.Add(Me.Label31)
        Me.GroupBox6.Controls.Add(Me.txtExtens2)
        Me.GroupBox6.Controls.Add(Me.Label1)
        Me.GroupBox6.Controls.Add(Me.txtExtens1)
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
        Me.GroupBox6.Location = New System.Drawing.Point(7, 75)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(413, 167)
        Me.GroupBox6.TabIndex = 4
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Equipos y horarios de llamada por turnos"
        '
        'txtExtenRegistered
        '
        Me.txtExtenRegistered.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtExtenRegistered.Location = New System.Drawing.Point(356, 5)
        Me.txtExtenRegistered.Margin = New System.Windows.Forms.Padding(10, 2, 10, 0)
        Me.txtExtenRegistered.Name = "txtExtenRegistered"
        Me.txtExtenRegistered.Size = New System.Drawing.Size(52, 27)
        Me.txtExtenRegistered.TabIndex = 410
        Me.txtExtenRegistered.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtExtenRegistered, "Nº de extensiones registradas ")
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(166, 128)
        Me.Label33.Name = "Label33"
        Me.Label33.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.Label33.Size = New System.Drawing.Size(57, 25)
        Me.Label33.TabIndex = 406
        Me.Label33.Text = "Extens"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label33, "Lista de colaboradores del turno separados por  comas (,)")
        '
        'txtExtens4
        '
        Me.txtExtens4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtExtens4.Location = New System.Drawing.Point(229, 127)
        Me.txtExtens4.Name = "txtExtens4"
        Me.txtExtens4.Size = New System.Drawing.Size(179, 27)
        Me.txtExtens4.TabIndex = 11
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(166, 100)
        Me.Label32.Name = "Label32"
        Me.Label32.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.Label32.Size = New System.Drawing.Size(57, 25)
        Me.Label32.TabIndex = 404
        Me.Label32.Text = "Extens"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label32, "Lista de colaboradores del turno separados por  comas (,)")
        '
        'txtExtens3
        '
        Me.txtExtens3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtExtens3.Location = New System.Drawing.Point(229, 99)
        Me.txtExtens3.Name = "txtExtens3"
        Me.txtExtens3.Size = New System.Drawing.Size(179, 27)
        Me.txtExtens3.TabIndex = 8
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(166, 72)
        Me.Label31.Name = "Label31"
        Me.Label31.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.Label31.Size = New System.Drawing.Size(57, 25)
        Me.Label31.TabIndex = 402
        Me.Label31.Text = "Extens"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label31, "Lista de colaboradores del turno separados  por comas (,)")
        '
        'txtExtens2
        '
        Me.txtExtens2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtExtens2.Location = New System.Drawing.Point(229, 71)
        Me.txtExtens2.Name = "txtExtens2"
        Me.txtExtens2.Size = New System.Drawing.Size(179, 27)
        Me.txtExtens2.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(166, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.Label1.Size = New System.Drawing.Size(57, 25)
        Me.Label1.TabIndex = 400
        Me.Label1.Text = "Extens"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label1, "Lista de colaboradores del turno separados por comas (,)")
        '
        'txtExtens1
        '
        Me.txtExtens1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtExtens1.Location = New System.Drawing.Point(229, 43)
        Me.txtExtens1.Name = "txtExtens1"
        Me.txtExtens1.Size = New System.Drawing.Size(179, 27)
        Me.txtExtens1.TabIndex = 2
        '
        'HoraI4
        '
        Me.HoraI4.Location = New System.Drawing.Point(76, 127)
        Me.HoraI4.Margin = New System.Windows.Forms.Padding(2)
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
        Me.lblT4.Location = New System.Drawing.Point(7, 129)
        Me.lblT4.Name = "lblT4"
        Me.lblT4.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblT4.Size = New System.Drawing.Size(64, 25)
        Me.lblT4.TabIndex = 3
        Me.lblT4.Text = "[4]"
        Me.lblT4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'HoraF4
        '
        Me.HoraF4.Location = New System.Drawing.Point(121, 127)
        Me.HoraF4.Margin = New System.Windows.Forms.Padding(2)
        Me.HoraF4.Mask = "00:00"
        Me.HoraF4.Name = "HoraF4"
        Me.HoraF4.Size = New System.Drawing.Size(44, 27)
        Me.HoraF4.TabIndex = 10
        Me.HoraF4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HoraF4.ValidatingType = GetType(Date)
        '
        'HoraI3
        '
        Me.HoraI3.Location = New System.Drawing.Point(76, 99)
        Me.HoraI3.Margin = New System.Windows.Forms.Padding(2)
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
        Me.lblT3.Location = New System.Drawing.Point(7, 100)
        Me.lblT3.Name = "lblT3"
        Me.lblT3.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblT3.Size = New System.Drawing.Size(64, 25)
        Me.lblT3.TabIndex = 19
        Me.lblT3.Text = "[3]"
        Me.lblT3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'HoraF3
        '
        Me.HoraF3.Location = New System.Drawing.Point(121, 98)
        Me.HoraF3.Margin = New System.Windows.Forms.Padding(2)
        Me.HoraF3.Mask = "00:00"
        Me.HoraF3.Name = "HoraF3"
        Me.HoraF3.Size = New System.Drawing.Size(44, 27)
        Me.HoraF3.TabIndex = 7
        Me.HoraF3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HoraF3.ValidatingType = GetType(Date)
        '
        'HoraI2
        '
        Me.HoraI2.Location = New System.Drawing.Point(76, 70)
        Me.HoraI2.Margin = New System.Windows.Forms.Padding(2)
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
        Me.lblT2.Location = New System.Drawing.Point(7, 73)
        Me.lblT2.Name = "lblT2"
        Me.lblT2.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblT2.Size = New System.Drawing.Size(64, 25)
        Me.lblT2.TabIndex = 15
        Me.lblT2.Text = "[2]"
        Me.lblT2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'HoraF2
        '
        Me.HoraF2.Location = New System.Drawing.Point(121, 70)
        Me.HoraF2.Margin = New System.Windows.Forms.Padding(2)
        Me.HoraF2.Mask = "00:00"
        Me.HoraF2.Name = "HoraF2"
        Me.HoraF2.Size = New System.Drawing.Size(44, 27)
        Me.HoraF2.TabIndex = 4
        Me.HoraF2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HoraF2.ValidatingType = GetType(Date)
        '
        'HoraI1
        '
        Me.HoraI1.Location = New System.Drawing.Point(76, 42)
        Me.HoraI1.Margin = New System.Windows.Forms.Padding(2)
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
        Me.lblT1.Location = New System.Drawing.Point(7, 45)
        Me.lblT1.Name = "lblT1"
        Me.lblT1.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblT1.Size = New System.Drawing.Size(64, 25)
        Me.lblT1.TabIndex = 7
        Me.lblT1.Text = "[1]"
        Me.lblT1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'HoraF1
        '
        Me.HoraF1.Location = New System.Drawing.Point(121, 42)
        Me.HoraF1.Margin = New System.Windows.Forms.Padding(2)
        Me.HoraF1.Mask = "00:00"
        Me.HoraF1.Name = "HoraF1"
        Me.HoraF1.Size = New System.Drawing.Size(44, 27)
        Me.HoraF1.TabIndex = 1
        Me.HoraF1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HoraF1.ValidatingType = GetType(Date)
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.Hasta)
        Me.GroupBox4.Controls.Add(Me.Desde)
        Me.GroupBox4.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(644, 8)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(250, 61)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Desde"
        '
        'Hasta
        '
        Me.Hasta.CustomFormat = "dd/MM/yyyy"
        Me.Hasta.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Hasta.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Hasta.Location = New System.Drawing.Point(127, 24)
        Me.Hasta.Name = "Hasta"
        Me.Hasta.Size = New System.Drawing.Size(113, 27)
        Me.Hasta.TabIndex = 1
        '
        'Desde
        '
        Me.Desde.CustomFormat = "dd/MM/yyyy"
        Me.Desde.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Desde.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Desde.Location = New System.Drawing.Point(6, 24)
        Me.Desde.Name = "Desde"
        Me.Desde.Size = New System.Drawing.Size(115, 27)
        Me.Desde.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.txtIntentos)
        Me.GroupBox3.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(561, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(82, 61)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Intentos"
        '
        'txtIntentos
        '
        Me.txtIntentos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIntentos.Location = New System.Drawing.Point(8, 26)
        Me.txtIntentos.Name = "txtIntentos"
        Me.txtIntentos.Size = New System.Drawing.Size(68, 27)
        Me.txtIntentos.TabIndex = 0
        Me.txtIntentos.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.cboLista)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(229, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(330, 61)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Lista"
        '
        'cboLista
        '
        Me.cboLista.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLista.FormattingEnabled = True
        Me.cboLista.Location = New System.Drawing.Point(6, 26)
        Me.cboLista.Name = "cboLista"
        Me.cboLista.Size = New System.Drawing.Size(318, 28)
        Me.cboLista.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.cboCampana)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(7, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(219, 61)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Campaña"
        '
        'cboCampana
        '
        Me.cboCampana.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboCampana.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCampana.FormattingEnabled = True
        Me.cboCampana.Location = New System.Drawing.Point(6, 26)
        Me.cboCampana.Name = "cboCampana"
        Me.cboCampana.Size = New System.Drawing.Size(207, 28)
        Me.cboCampana.TabIndex = 0
        '
        'btnGrabar
        '
        Me.btnGrabar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGrabar.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnGrabar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnGrabar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGrabar.Image = Global.NorviNor.CRM.My.Resources.Resources.database_save
        Me.btnGrabar.Location = New System.Drawing.Point(900, 8)
        Me.btnGrabar.Name = "btnGrabar"
        Me.btnGrabar.Size = New System.Drawing.Size(68, 63)
        Me.btnGrabar.TabIndex = 5
        Me.btnGrabar.UseVisualStyleBackColor = True
        '
        'tabCentralita
        '
        Me.tabCentralita.Controls.Add(Me.GroupBox27)
        Me.tabCentralita.Controls.Add(Me.chkLogs)
        Me.tabCentralita.Controls.Add(Me.GroupBox21)
        Me.tabCentralita.Controls.Add(Me.GroupBox20)
        Me.tabCentralita.Controls.Add(Me.GroupBox18)
        Me.tabCentralita.Controls.Add(Me.GroupBox5)
        Me.tabCentralita.Controls.Add(Me.btnCGrabar)
        Me.tabCentralita.Controls.Add(Me.btnCLeer)
        Me.tabCentralita.Controls.Add(Me.GroupBox17)
        Me.tabCentralita.Controls.Add(Me.GroupBox7)
        Me.tabCentralita.Controls.Add(Me.Button1)
        Me.tabCentralita.Controls.Add(Me.GroupBox16)
        Me.tabCentralita.Controls.Add(Me.GroupBox15)
        Me.tabCentralita.Controls.Add(Me.GroupBox14)
        Me.tabCentralita.Controls.Add(Me.GroupBox13)
        Me.tabCentralita.Controls.Add(Me.GroupBox9)
        Me.tabCentralita.Controls.Add(Me.GroupBox12)
        Me.tabCentralita.Controls.Add(Me.GroupBox11)
        Me.tabCentralita.Controls.Add(Me.GroupBox10)
        Me.tabCentralita.Controls.Add(Me.GroupBox8)
        Me.tabCentralita.Location = New System.Drawing.Point(4, 32)
        Me.tabCentralita.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.tabCentralita.Name = "tabCentralita"
        Me.tabCentralita.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.tabCentralita.Size = New System.Drawing.Size(974, 623)
        Me.tabCentralita.TabIndex = 1
        Me.tabCentralita.Text = "CONFIGURACIÓN CENTRALITA"
        Me.tabCentralita.UseVisualStyleBackColor = True
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.btnVerLogsAgentes)
        Me.GroupBox27.Controls.Add(Me.FechaLogs)
        Me.GroupBox27.Controls.Add(Me.btnVerLogsAdmin)
        Me.GroupBox27.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox27.Location = New System.Drawing.Point(243, 209)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(441, 61)
        Me.GroupBox27.TabIndex = 27
        Me.GroupBox27.TabStop = False
        Me.GroupBox27.Text = "Ver logs"
        '
        'btnVerLogsAgentes
        '
        Me.btnVerLogsAgentes.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVerLogsAgentes.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnVerLogsAgentes.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnVerLogsAgentes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVerLogsAgentes.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVerLogsAgentes.Location = New System.Drawing.Point(293, 20)
        Me.btnVerLogsAgentes.Name = "btnVerLogsAgentes"
        Me.btnVerLogsAgentes.Size = New System.Drawing.Size(134, 35)
        Me.btnVerLogsAgentes.TabIndex = 25
        Me.btnVerLogsAgentes.Text = "Agentes"
        Me.ToolTip1.SetToolTip(Me.btnVerLogsAgentes, "Borrar contenido de lista")
        Me.btnVerLogsAgentes.UseVisualStyleBackColor = True
        '
        'FechaLogs
        '
        Me.FechaLogs.CustomFormat = "dd/MM/yyyy"
        Me.FechaLogs.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FechaLogs.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.FechaLogs.Location = New System.Drawing.Point(6, 24)
        Me.FechaLogs.Name = "FechaLogs"
        Me.FechaLogs.Size = New System.Drawing.Size(115, 27)
        Me.FechaLogs.TabIndex = 0
        '
        'btnVerLogsAdmin
        '
        Me.btnVerLogsAdmin.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVerLogsAdmin.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnVerLogsAdmin.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnVerLogsAdmin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVerLogsAdmin.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVerLogsAdmin.Location = New System.Drawing.Point(153, 20)
        Me.btnVerLogsAdmin.Name = "btnVerLogsAdmin"
        Me.btnVerLogsAdmin.Size = New System.Drawing.Size(134, 35)
        Me.btnVerLogsAdmin.TabIndex = 24
        Me.btnVerLogsAdmin.Text = "Administrador"
        Me.ToolTip1.SetToolTip(Me.btnVerLogsAdmin, "Borrar contenido de lista")
        Me.btnVerLogsAdmin.UseVisualStyleBackColor = True
        '
        'chkLogs
        '
        Me.chkLogs.AutoSize = True
        Me.chkLogs.Location = New System.Drawing.Point(23, 229)
        Me.chkLogs.Name = "chkLogs"
        Me.chkLogs.Size = New System.Drawing.Size(133, 24)
        Me.chkLogs.TabIndex = 25
        Me.chkLogs.Text = "Logs ampliados"
        Me.chkLogs.UseVisualStyleBackColor = True
        '
        'GroupBox21
        '
        Me.GroupBox21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox21.Controls.Add(Me.txtTeltest)
        Me.GroupBox21.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox21.Location = New System.Drawing.Point(723, 142)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(156, 61)
        Me.GroupBox21.TabIndex = 23
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "Teléfono Test"
        '
        'txtTeltest
        '
        Me.txtTeltest.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTeltest.Location = New System.Drawing.Point(6, 26)
        Me.txtTeltest.Name = "txtTeltest"
        Me.txtTeltest.Size = New System.Drawing.Size(144, 27)
        Me.txtTeltest.TabIndex = 0
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.txtMaxTimeWaiting)
        Me.GroupBox20.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox20.Location = New System.Drawing.Point(278, 6)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(10, 61)
        Me.GroupBox20.TabIndex = 13
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Máx. tiempo en espera"
        Me.GroupBox20.Visible = False
        '
        'txtMaxTimeWaiting
        '
        Me.txtMaxTimeWaiting.Location = New System.Drawing.Point(56, 24)
        Me.txtMaxTimeWaiting.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.txtMaxTimeWaiting.Name = "txtMaxTimeWaiting"
        Me.txtMaxTimeWaiting.Size = New System.Drawing.Size(82, 27)
        Me.txtMaxTimeWaiting.TabIndex = 1
        Me.txtMaxTimeWaiting.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.txtAmiPort)
        Me.GroupBox18.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox18.Location = New System.Drawing.Point(243, 142)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(125, 61)
        Me.GroupBox18.TabIndex = 11
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Port"
        '
        'txtAmiPort
        '
        Me.txtAmiPort.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAmiPort.Location = New System.Drawing.Point(6, 26)
        Me.txtAmiPort.Name = "txtAmiPort"
        Me.txtAmiPort.Size = New System.Drawing.Size(113, 27)
        Me.txtAmiPort.TabIndex = 0
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtAmiHost)
        Me.GroupBox5.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox5.Location = New System.Drawing.Point(17, 142)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(220, 61)
        Me.GroupBox5.TabIndex = 10
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "AMI host"
        '
        'txtAmiHost
        '
        Me.txtAmiHost.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAmiHost.Location = New System.Drawing.Point(6, 26)
        Me.txtAmiHost.Name = "txtAmiHost"
        Me.txtAmiHost.Size = New System.Drawing.Size(208, 27)
        Me.txtAmiHost.TabIndex = 0
        '
        'btnCGrabar
        '
        Me.btnCGrabar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCGrabar.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnCGrabar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnCGrabar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCGrabar.Image = Global.NorviNor.CRM.My.Resources.Resources.database_save
        Me.btnCGrabar.Location = New System.Drawing.Point(885, 72)
        Me.btnCGrabar.Name = "btnCGrabar"
        Me.btnCGrabar.Size = New System.Drawing.Size(82, 59)
        Me.btnCGrabar.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.btnCGrabar, "Grabar configuración")
        Me.btnCGrabar.UseVisualStyleBackColor = True
        '
        'btnCLeer
        '
        Me.btnCLeer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCLeer.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnCLeer.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnCLeer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCLeer.Image = Global.NorviNor.CRM.My.Resources.Resources.database_refresh
        Me.btnCLeer.Location = New System.Drawing.Point(885, 8)
        Me.btnCLeer.Name = "btnCLeer"
        Me.btnCLeer.Size = New System.Drawing.Size(82, 59)
        Me.btnCLeer.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.btnCLeer, "Leer Configuración")
        Me.btnCLeer.UseVisualStyleBackColor = True
        '
        'GroupBox17
        '
        Me.GroupBox17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox17.Controls.Add(Me.txtDialMode)
        Me.GroupBox17.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox17.Location = New System.Drawing.Point(696, 75)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(103, 61)
        Me.GroupBox17.TabIndex = 8
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Dial Mode"
        '
        'txtDialMode
        '
        Me.txtDialMode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDialMode.Location = New System.Drawing.Point(6, 26)
        Me.txtDialMode.Name = "txtDialMode"
        Me.txtDialMode.Size = New System.Drawing.Size(91, 27)
        Me.txtDialMode.TabIndex = 0
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Controls.Add(Me.txtQueues)
        Me.GroupBox7.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox7.Location = New System.Drawing.Point(374, 142)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(343, 61)
        Me.GroupBox7.TabIndex = 14
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Queues or Extens for calls waiting"
        Me.ToolTip1.SetToolTip(Me.GroupBox7, "Separadas por comas (,)")
        '
        'txtQueues
        '
        Me.txtQueues.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtQueues.Location = New System.Drawing.Point(6, 26)
        Me.txtQueues.Name = "txtQueues"
        Me.txtQueues.Size = New System.Drawing.Size(331, 27)
        Me.txtQueues.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(885, 136)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(82, 59)
        Me.Button1.TabIndex = 18
        Me.Button1.Text = "Test Connect"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox16
        '
        Me.GroupBox16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox16.Controls.Add(Me.txtPriority)
        Me.GroupBox16.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox16.Location = New System.Drawing.Point(803, 75)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(76, 61)
        Me.GroupBox16.TabIndex = 9
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Priotity"
        '
        'txtPriority
        '
        Me.txtPriority.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPriority.Location = New System.Drawing.Point(6, 26)
        Me.txtPriority.Name = "txtPriority"
        Me.txtPriority.Size = New System.Drawing.Size(64, 27)
        Me.txtPriority.TabIndex = 0
        '
        'GroupBox15
        '
        Me.GroupBox15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox15.Controls.Add(Me.txtExten)
        Me.GroupBox15.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox15.Location = New System.Drawing.Point(536, 75)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(154, 61)
        Me.GroupBox15.TabIndex = 7
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Exten"
        '
        'txtExten
        '
        Me.txtExten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtExten.Location = New System.Drawing.Point(6, 26)
        Me.txtExten.Name = "txtExten"
        Me.txtExten.Size = New System.Drawing.Size(142, 27)
        Me.txtExten.TabIndex = 0
        '
        'GroupBox14
        '
        Me.GroupBox14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox14.Controls.Add(Me.txtContext)
        Me.GroupBox14.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox14.Location = New System.Drawing.Point(316, 75)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(214, 61)
        Me.GroupBox14.TabIndex = 6
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Context"
        '
        'txtContext
        '
        Me.txtContext.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtContext.Location = New System.Drawing.Point(6, 26)
        Me.txtContext.Name = "txtContext"
        Me.txtContext.Size = New System.Drawing.Size(202, 27)
        Me.txtContext.TabIndex = 0
        '
        'GroupBox13
        '
        Me.GroupBox13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox13.Controls.Add(Me.txtBaseChannel)
        Me.GroupBox13.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox13.Location = New System.Drawing.Point(17, 75)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(293, 61)
        Me.GroupBox13.TabIndex = 5
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Base channel out"
        '
        'txtBaseChannel
        '
        Me.txtBaseChannel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBaseChannel.Location = New System.Drawing.Point(6, 26)
        Me.txtBaseChannel.Name = "txtBaseChannel"
        Me.txtBaseChannel.Size = New System.Drawing.Size(281, 27)
        Me.txtBaseChannel.TabIndex = 0
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox9.Controls.Add(Me.txtAsync)
        Me.GroupBox9.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(805, 8)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(74, 61)
        Me.GroupBox9.TabIndex = 4
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Async"
        Me.ToolTip1.SetToolTip(Me.GroupBox9, "Valores administros: yes o no")
        '
        'txtAsync
        '
        Me.txtAsync.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAsync.Location = New System.Drawing.Point(6, 26)
        Me.txtAsync.Name = "txtAsync"
        Me.txtAsync.Size = New System.Drawing.Size(62, 27)
        Me.txtAsync.TabIndex = 0
        '
        'GroupBox12
        '
        Me.GroupBox12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox12.Controls.Add(Me.txtTimeout)
        Me.GroupBox12.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.Location = New System.Drawing.Point(696, 8)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(103, 61)
        Me.GroupBox12.TabIndex = 3
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Timeout"
        '
        'txtTimeout
        '
        Me.txtTimeout.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTimeout.Location = New System.Drawing.Point(6, 26)
        Me.txtTimeout.Name = "txtTimeout"
        Me.txtTimeout.Size = New System.Drawing.Size(91, 27)
        Me.txtTimeout.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtTimeout, "Indique segundos")
        '
        'GroupBox11
        '
        Me.GroupBox11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox11.Controls.Add(Me.txtSecret)
        Me.GroupBox11.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox11.Location = New System.Drawing.Point(536, 8)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(154, 61)
        Me.GroupBox11.TabIndex = 2
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Secret"
        '
        'txtSecret
        '
        Me.txtSecret.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSecret.Location = New System.Drawing.Point(6, 26)
        Me.txtSecret.Name = "txtSecret"
        Me.txtSecret.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSecret.Size = New System.Drawing.Size(142, 27)
        Me.txtSecret.TabIndex = 0
        '
        'GroupBox10
        '
        Me.GroupBox10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox10.Controls.Add(Me.txtServer)
        Me.GroupBox10.Controls.Add(Me.GroupBox19)
        Me.GroupBox10.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.Location = New System.Drawing.Point(17, 8)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(293, 61)
        Me.GroupBox10.TabIndex = 0
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Server"
        '
        'txtServer
        '
        Me.txtServer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtServer.Location = New System.Drawing.Point(6, 26)
        Me.txtServer.Name = "txtServer"
        Me.txtServer.Size = New System.Drawing.Size(281, 27)
        Me.txtServer.TabIndex = 0
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.txtMaxCallsWaiting)
        Me.GroupBox19.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox19.Location = New System.Drawing.Point(232, 0)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(18, 61)
        Me.GroupBox19.TabIndex = 12
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "Máx. llamadas en espera"
        Me.GroupBox19.Visible = False
        '
        'txtMaxCallsWaiting
        '
        Me.txtMaxCallsWaiting.Location = New System.Drawing.Point(53, 24)
        Me.txtMaxCallsWaiting.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.txtMaxCallsWaiting.Name = "txtMaxCallsWaiting"
        Me.txtMaxCallsWaiting.Size = New System.Drawing.Size(82, 27)
        Me.txtMaxCallsWaiting.TabIndex = 0
        Me.txtMaxCallsWaiting.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.txtUserName)
        Me.GroupBox8.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(316, 8)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(214, 61)
        Me.GroupBox8.TabIndex = 1
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "User name"
        '
        'txtUserName
        '
        Me.txtUserName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUserName.Location = New System.Drawing.Point(6, 26)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(202, 27)
        Me.txtUserName.TabIndex = 0
        '
        'tabMonitor
        '
        Me.tabMonitor.Controls.Add(Me.btnGrabarDatosLista)
        Me.tabMonitor.Controls.Add(Me.btnLeerDatosLista)
        Me.tabMonitor.Controls.Add(Me.tableLayoutPanel3)
        Me.tabMonitor.Location = New System.Drawing.Point(4, 32)
        Me.tabMonitor.Name = "tabMonitor"
        Me.tabMonitor.Padding = New System.Windows.Forms.Padding(3)
        Me.tabMonitor.Size = New System.Drawing.Size(974, 623)
        Me.tabMonitor.TabIndex = 2
        Me.tabMonitor.Text = "..."
        Me.tabMonitor.UseVisualStyleBackColor = True
        '
        'btnGrabarDatosLista
        '
        Me.btnGrabarDatosLista.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGrabarDatosLista.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnGrabarDatosLista.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnGrabarDatosLista.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGrabarDatosLista.Image = Global.NorviNor.CRM.My.Resources.Resources.database_save
        Me.btnGrabarDatosLista.Location = New System.Drawing.Point(903, 79)
        Me.btnGrabarDatosLista.Name = "btnGrabarDatosLista"
        Me.btnGrabarDatosLista.Size = New System.Drawing.Size(65, 59)
        Me.btnGrabarDatosLista.TabIndex = 7
        Me.btnGrabarDatosLista.UseVisualStyleBackColor = True
        Me.btnGrabarDatosLista.Visible = False
        '
        'btnLeerDatosLista
        '
        Me.btnLeerDatosLista.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLeerDatosLista.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnLeerDatosLista.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnLeerDatosLista.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLeerDatosLista.Image = Global.NorviNor.CRM.My.Resources.Resources.database_refresh
        Me.btnLeerDatosLista.Location = New System.Drawing.Point(903, 14)
        Me.btnLeerDatosLista.Name = "btnLeerDatosLista"
        Me.btnLeerDatosLista.Size = New System.Drawing.Size(65, 59)
        Me.btnLeerDatosLista.TabIndex = 6
        Me.btnLeerDatosLista.UseVisualStyleBackColor = True
        Me.btnLeerDatosLista.Visible = False
        '
        'tableLayoutPanel3
        '
        Me.tableLayoutPanel3.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Inset
        Me.tableLayoutPanel3.ColumnCount = 4
        Me.tableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 54.62185!))
        Me.tableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 45.37815!))
        Me.tableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 215.0!))
        Me.tableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 178.0!))
        Me.tableLayoutPanel3.Controls.Add(Me.label4, 0, 0)
        Me.tableLayoutPanel3.Controls.Add(Me.lblCONTACTOS, 1, 0)
        Me.tableLayoutPanel3.Controls.Add(Me.label10, 0, 2)
        Me.tableLayoutPanel3.Controls.Add(Me.lblCONTACTADOS, 1, 1)
        Me.tableLayoutPanel3.Controls.Add(Me.lblSR, 1, 2)
        Me.tableLayoutPanel3.Controls.Add(Me.label8, 0, 1)
        Me.tableLayoutPanel3.Controls.Add(Me.label7, 0, 3)
        Me.tableLayoutPanel3.Controls.Add(Me.label26, 0, 4)
        Me.tableLayoutPanel3.Controls.Add(Me.label9, 0, 5)
        Me.tableLayoutPanel3.Controls.Add(Me.label18, 0, 6)
        Me.tableLayoutPanel3.Controls.Add(Me.label27, 0, 7)
        Me.tableLayoutPanel3.Controls.Add(Me.label16, 0, 8)
        Me.tableLayoutPanel3.Controls.Add(Me.label17, 0, 9)
        Me.tableLayoutPanel3.Controls.Add(Me.label13, 0, 13)
        Me.tableLayoutPanel3.Controls.Add(Me.label15, 0, 10)
        Me.tableLayoutPanel3.Controls.Add(Me.label11, 0, 14)
        Me.tableLayoutPanel3.Controls.Add(Me.label14, 0, 16)
        Me.tableLayoutPanel3.Controls.Add(Me.label6, 0, 15)
        Me.tableLayoutPanel3.Controls.Add(Me.lblATENDIDOS_SIN_ESPERA, 1, 3)
        Me.tableLayoutPanel3.Controls.Add(Me.lblEN_COLA, 1, 4)
        Me.tableLayoutPanel3.Controls.Add(Me.lblABANDONOS_COLA, 1, 5)
        Me.tableLayoutPanel3.Controls.Add(Me.lblATENDIDOS_COLA, 1, 6)
        Me.tableLayoutPanel3.Controls.Add(Me.lblATENDIDOS_TOTALES, 1, 7)
        Me.tableLayoutPanel3.Controls.Add(Me.lblVENTAS, 1, 8)
        Me.tableLayoutPanel3.Controls.Add(Me.lblLEADS, 1, 9)
        Me.tableLayoutPanel3.Controls.Add(Me.lblAGENDADOS_SR, 1, 10)
        Me.tableLayoutPanel3.Controls.Add(Me.lblAGENDADOS_ABANDONOS, 1, 11)
        Me.tableLayoutPanel3.Controls.Add(Me.lblAGENDADOS_OCUPADO, 1, 12)
        Me.tableLayoutPanel3.Controls.Add(Me.lblNO_INTERESA, 1, 13)
        Me.tableLayoutPanel3.Controls.Add(Me.lblERROR_NUMERO, 1, 14)
        Me.tableLayoutPanel3.Controls.Add(Me.label19, 2, 1)
        Me.tableLayoutPanel3.Controls.Add(Me.label23, 2, 6)
        Me.tableLayoutPanel3.Controls.Add(Me.label24, 2, 8)
        Me.tableLayoutPanel3.Controls.Add(Me.label25, 2, 9)
        Me.tableLayoutPanel3.Controls.Add(Me.Label45, 2, 10)
        Me.tableLayoutPanel3.Controls.Add(Me.Label46, 2, 11)
        Me.tableLayoutPanel3.Controls.Add(Me.lblT_MEDIO_VENTA, 3, 8)
        Me.tableLayoutPanel3.Controls.Add(Me.lblT_MEDIO_LEAD, 3, 9)
        Me.tableLayoutPanel3.Controls.Add(Me.lblT_MEDIO_VOLVER_LLAMAR, 3, 10)
        Me.tableLayoutPanel3.Controls.Add(Me.lblT_MEDIO_NO, 3, 11)
        Me.tableLayoutPanel3.Controls.Add(Me.Label5, 0, 11)
        Me.tableLayoutPanel3.Controls.Add(Me.Label12, 0, 12)
        Me.tableLayoutPanel3.Controls.Add(Me.lblERROR_FAX, 1, 15)
        Me.tableLayoutPanel3.Controls.Add(Me.lblROBINSON, 1, 16)
        Me.tableLayoutPanel3.Controls.Add(Me.lblT_MEDIO_ESPERA, 3, 6)
        Me.tableLayoutPanel3.Location = New System.Drawing.Point(52, 14)
        Me.tableLayoutPanel3.Name = "tableLayoutPanel3"
        Me.tableLayoutPanel3.RowCount = 17
        Me.tableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tableLayoutPanel3.Size = New System.Drawing.Size(715, 463)
        Me.tableLayoutPanel3.TabIndex = 5
        Me.tableLayoutPanel3.Visible = False
        '
        'label4
        '
        Me.label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.label4.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label4.Location = New System.Drawing.Point(5, 2)
        Me.label4.Name = "label4"
        Me.label4.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.label4.Size = New System.Drawing.Size(164, 25)
        Me.label4.TabIndex = 0
        Me.label4.Text = "Contactos Lista"
        Me.label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCONTACTOS
        '
        Me.lblCONTACTOS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCONTACTOS.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCONTACTOS.Location = New System.Drawing.Point(177, 2)
        Me.lblCONTACTOS.Name = "lblCONTACTOS"
        Me.lblCONTACTOS.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblCONTACTOS.Size = New System.Drawing.Size(135, 25)
        Me.lblCONTACTOS.TabIndex = 1
        Me.lblCONTACTOS.Text = "0"
        Me.lblCONTACTOS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'label10
        '
        Me.label10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.label10.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label10.Location = New System.Drawing.Point(5, 56)
        Me.label10.Name = "label10"
        Me.label10.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.label10.Size = New System.Drawing.Size(164, 25)
        Me.label10.TabIndex = 12
        Me.label10.Text = "Sin Respuesta"
        Me.label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCONTACTADOS
        '
        Me.lblCONTACTADOS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCONTACTADOS.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCONTACTADOS.Location = New System.Drawing.Point(177, 29)
        Me.lblCONTACTADOS.Name = "lblCONTACTADOS"
        Me.lblCONTACTADOS.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblCONTACTADOS.Size = New System.Drawing.Size(135, 25)
        Me.lblCONTACTADOS.TabIndex = 22
        Me.lblCONTACTADOS.Text = "0 (100%)"
        Me.lblCONTACTADOS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSR
        '
        Me.lblSR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSR.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSR.Location = New System.Drawing.Point(177, 56)
        Me.lblSR.Name = "lblSR"
        Me.lblSR.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblSR.Size = New System.Drawing.Size(135, 25)
        Me.lblSR.TabIndex = 23
        Me.lblSR.Text = "0 (100%)"
        Me.lblSR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'label8
        '
        Me.label8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.label8.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label8.Location = New System.Drawing.Point(5, 29)
        Me.label8.Name = "label8"
        Me.label8.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.label8.Size = New System.Drawing.Size(164, 25)
        Me.label8.TabIndex = 8
        Me.label8.Text = "Contactados predictiva"
        Me.label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'label7
        '
        Me.label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.label7.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label7.Location = New System.Drawing.Point(5, 83)
        Me.label7.Name = "label7"
        Me.label7.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.label7.Size = New System.Drawing.Size(164, 25)
        Me.label7.TabIndex = 10
        Me.label7.Text = "Atendidos sin espera (A)"
        Me.label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'label26
        '
        Me.label26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.label26.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label26.Location = New System.Drawing.Point(5, 110)
        Me.label26.Name = "label26"
        Me.label26.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.label26.Size = New System.Drawing.Size(164, 25)
        Me.label26.TabIndex = 28
        Me.label26.Text = "Llamadas a la cola"
        Me.label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'label9
        '
        Me.label9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.label9.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label9.Location = New System.Drawing.Point(5, 137)
        Me.label9.Name = "label9"
        Me.label9.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.label9.Size = New System.Drawing.Size(164, 25)
        Me.label9.TabIndex = 11
        Me.label9.Text = "Abandonos de la cola"
        Me.label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'label18
        '
        Me.label18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.label18.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label18.Location = New System.Drawing.Point(5, 164)
        Me.label18.Name = "label18"
        Me.label18.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.label18.Size = New System.Drawing.Size(164, 25)
        Me.label18.TabIndex = 20
        Me.label18.Text = "Atendidos de la cola (C)"
        Me.label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'label27
        '
        Me.label27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.label27.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label27.Location = New System.Drawing.Point(5, 191)
        Me.label27.Name = "label27"
        Me.label27.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.label27.Size = New System.Drawing.Size(164, 25)
        Me.label27.TabIndex = 29
        Me.label27.Text = "Atendidos totales (A+C)"
        Me.label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'label16
        '
        Me.label16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.label16.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label16.Location = New System.Drawing.Point(5, 218)
        Me.label16.Name = "label16"
        Me.label16.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.label16.Size = New System.Drawing.Size(164, 25)
        Me.label16.TabIndex = 18
        Me.label16.Text = "Ventas (+)"
        Me.label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'label17
        '
        Me.label17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.label17.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label17.Location = New System.Drawing.Point(5, 245)
        Me.label17.Name = "label17"
        Me.label17.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.label17.Size = New System.Drawing.Size(164, 25)
        Me.label17.TabIndex = 19
        Me.label17.Text = "Citas - Leads (+)"
        Me.label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'label13
        '
        Me.label13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.label13.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label13.Location = New System.Drawing.Point(5, 353)
        Me.label13.Name = "label13"
        Me.label13.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.label13.Size = New System.Drawing.Size(164, 25)
        Me.label13.TabIndex = 15
        Me.label13.Text = "No Interesa"
        Me.label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'label15
        '
        Me.label15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.label15.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label15.Location = New System.Drawing.Point(5, 272)
        Me.label15.Name = "label15"
        Me.label15.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.label15.Size = New System.Drawing.Size(164, 25)
        Me.label15.TabIndex = 17
        Me.label15.Text = "Agendados por No responder"
        Me.label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'label11
        '
        Me.label11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.label11.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label11.Location = New System.Drawing.Point(5, 380)
        Me.label11.Name = "label11"
        Me.label11.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.label11.Size = New System.Drawing.Size(164, 25)
        Me.label11.TabIndex = 13
        Me.label11.Text = "Error Nº"
        Me.label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'label14
        '
        Me.label14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.label14.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label14.Location = New System.Drawing.Point(5, 434)
        Me.label14.Name = "label14"
        Me.label14.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.label14.Size = New System.Drawing.Size(164, 27)
        Me.label14.TabIndex = 16
        Me.label14.Text = "Robinson"
        Me.label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'label6
        '
        Me.label6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.label6.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label6.Location = New System.Drawing.Point(5, 407)
        Me.label6.Name = "label6"
        Me.label6.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.label6.Size = New System.Drawing.Size(164, 25)
        Me.label6.TabIndex = 9
        Me.label6.Text = "Error Fax"
        Me.label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblATENDIDOS_SIN_ESPERA
        '
        Me.lblATENDIDOS_SIN_ESPERA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblATENDIDOS_SIN_ESPERA.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblATENDIDOS_SIN_ESPERA.Location = New System.Drawing.Point(177, 83)
        Me.lblATENDIDOS_SIN_ESPERA.Name = "lblATENDIDOS_SIN_ESPERA"
        Me.lblATENDIDOS_SIN_ESPERA.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblATENDIDOS_SIN_ESPERA.Size = New System.Drawing.Size(135, 25)
        Me.lblATENDIDOS_SIN_ESPERA.TabIndex = 30
        Me.lblATENDIDOS_SIN_ESPERA.Text = "0 (100%)"
        Me.lblATENDIDOS_SIN_ESPERA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEN_COLA
        '
        Me.lblEN_COLA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblEN_COLA.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEN_COLA.Location = New System.Drawing.Point(177, 110)
        Me.lblEN_COLA.Name = "lblEN_COLA"
        Me.lblEN_COLA.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblEN_COLA.Size = New System.Drawing.Size(135, 25)
        Me.lblEN_COLA.TabIndex = 31
        Me.lblEN_COLA.Text = "0 (100%)"
        Me.lblEN_COLA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblABANDONOS_COLA
        '
        Me.lblABANDONOS_COLA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblABANDONOS_COLA.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblABANDONOS_COLA.Location = New System.Drawing.Point(177, 137)
        Me.lblABANDONOS_COLA.Name = "lblABANDONOS_COLA"
        Me.lblABANDONOS_COLA.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblABANDONOS_COLA.Size = New System.Drawing.Size(135, 25)
        Me.lblABANDONOS_COLA.TabIndex = 32
        Me.lblABANDONOS_COLA.Text = "0 (100%)"
        Me.lblABANDONOS_COLA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblATENDIDOS_COLA
        '
        Me.lblATENDIDOS_COLA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblATENDIDOS_COLA.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblATENDIDOS_COLA.Location = New System.Drawing.Point(177, 164)
        Me.lblATENDIDOS_COLA.Name = "lblATENDIDOS_COLA"
        Me.lblATENDIDOS_COLA.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblATENDIDOS_COLA.Size = New System.Drawing.Size(135, 25)
        Me.lblATENDIDOS_COLA.TabIndex = 33
        Me.lblATENDIDOS_COLA.Text = "0 (100%)"
        Me.lblATENDIDOS_COLA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblATENDIDOS_TOTALES
        '
        Me.lblATENDIDOS_TOTALES.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblATENDIDOS_TOTALES.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblATENDIDOS_TOTALES.Location = New System.Drawing.Point(177, 191)
        Me.lblATENDIDOS_TOTALES.Name = "lblATENDIDOS_TOTALES"
        Me.lblATENDIDOS_TOTALES.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblATENDIDOS_TOTALES.Size = New System.Drawing.Size(135, 25)
        Me.lblATENDIDOS_TOTALES.TabIndex = 34
        Me.lblATENDIDOS_TOTALES.Text = "0 (100%)"
        Me.lblATENDIDOS_TOTALES.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblVENTAS
        '
        Me.lblVENTAS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblVENTAS.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVENTAS.Location = New System.Drawing.Point(177, 218)
        Me.lblVENTAS.Name = "lblVENTAS"
        Me.lblVENTAS.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblVENTAS.Size = New System.Drawing.Size(135, 25)
        Me.lblVENTAS.TabIndex = 35
        Me.lblVENTAS.Text = "0 (100%)"
        Me.lblVENTAS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLEADS
        '
        Me.lblLEADS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblLEADS.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLEADS.Location = New System.Drawing.Point(177, 245)
        Me.lblLEADS.Name = "lblLEADS"
        Me.lblLEADS.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblLEADS.Size = New System.Drawing.Size(135, 25)
        Me.lblLEADS.TabIndex = 36
        Me.lblLEADS.Text = "0 (100%)"
        Me.lblLEADS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAGENDADOS_SR
        '
        Me.lblAGENDADOS_SR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAGENDADOS_SR.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAGENDADOS_SR.Location = New System.Drawing.Point(177, 272)
        Me.lblAGENDADOS_SR.Name = "lblAGENDADOS_SR"
        Me.lblAGENDADOS_SR.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblAGENDADOS_SR.Size = New System.Drawing.Size(135, 25)
        Me.lblAGENDADOS_SR.TabIndex = 37
        Me.lblAGENDADOS_SR.Text = "0 (100%)"
        Me.lblAGENDADOS_SR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAGENDADOS_ABANDONOS
        '
        Me.lblAGENDADOS_ABANDONOS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAGENDADOS_ABANDONOS.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAGENDADOS_ABANDONOS.Location = New System.Drawing.Point(177, 299)
        Me.lblAGENDADOS_ABANDONOS.Name = "lblAGENDADOS_ABANDONOS"
        Me.lblAGENDADOS_ABANDONOS.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblAGENDADOS_ABANDONOS.Size = New System.Drawing.Size(135, 25)
        Me.lblAGENDADOS_ABANDONOS.TabIndex = 38
        Me.lblAGENDADOS_ABANDONOS.Text = "0 (100%)"
        Me.lblAGENDADOS_ABANDONOS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAGENDADOS_OCUPADO
        '
        Me.lblAGENDADOS_OCUPADO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAGENDADOS_OCUPADO.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAGENDADOS_OCUPADO.Location = New System.Drawing.Point(177, 326)
        Me.lblAGENDADOS_OCUPADO.Name = "lblAGENDADOS_OCUPADO"
        Me.lblAGENDADOS_OCUPADO.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblAGENDADOS_OCUPADO.Size = New System.Drawing.Size(135, 25)
        Me.lblAGENDADOS_OCUPADO.TabIndex = 39
        Me.lblAGENDADOS_OCUPADO.Text = "0 (100%)"
        Me.lblAGENDADOS_OCUPADO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNO_INTERESA
        '
        Me.lblNO_INTERESA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblNO_INTERESA.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNO_INTERESA.Location = New System.Drawing.Point(177, 353)
        Me.lblNO_INTERESA.Name = "lblNO_INTERESA"
        Me.lblNO_INTERESA.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblNO_INTERESA.Size = New System.Drawing.Size(135, 25)
        Me.lblNO_INTERESA.TabIndex = 40
        Me.lblNO_INTERESA.Text = "0 (100%)"
        Me.lblNO_INTERESA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblERROR_NUMERO
        '
        Me.lblERROR_NUMERO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblERROR_NUMERO.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblERROR_NUMERO.Location = New System.Drawing.Point(177, 380)
        Me.lblERROR_NUMERO.Name = "lblERROR_NUMERO"
        Me.lblERROR_NUMERO.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblERROR_NUMERO.Size = New System.Drawing.Size(135, 25)
        Me.lblERROR_NUMERO.TabIndex = 41
        Me.lblERROR_NUMERO.Text = "0 (100%)"
        Me.lblERROR_NUMERO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'label19
        '
        Me.label19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.label19.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label19.Location = New System.Drawing.Point(320, 29)
        Me.label19.Name = "label19"
        Me.label19.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.label19.Size = New System.Drawing.Size(209, 25)
        Me.label19.TabIndex = 21
        Me.label19.Text = "Tiempo medio entre llamadas"
        Me.label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'label23
        '
        Me.label23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.label23.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label23.Location = New System.Drawing.Point(320, 164)
        Me.label23.Name = "label23"
        Me.label23.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.label23.Size = New System.Drawing.Size(209, 25)
        Me.label23.TabIndex = 25
        Me.label23.Text = "Tiempo medio espera"
        Me.label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'label24
        '
        Me.label24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.label24.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label24.Location = New System.Drawing.Point(320, 218)
        Me.label24.Name = "label24"
        Me.label24.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.label24.Size = New System.Drawing.Size(209, 25)
        Me.label24.TabIndex = 26
        Me.label24.Text = "Tiempo medio venta"
        Me.label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'label25
        '
        Me.label25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.label25.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label25.Location = New System.Drawing.Point(320, 245)
        Me.label25.Name = "label25"
        Me.label25.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.label25.Size = New System.Drawing.Size(209, 25)
        Me.label25.TabIndex = 27
        Me.label25.Text = "Tiempo medio cita - lead"
        Me.label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label45
        '
        Me.Label45.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label45.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(320, 272)
        Me.Label45.Name = "Label45"
        Me.Label45.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.Label45.Size = New System.Drawing.Size(209, 25)
        Me.Label45.TabIndex = 43
        Me.Label45.Text = "Tiempo medio volver a llamar"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label46
        '
        Me.Label46.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label46.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(320, 299)
        Me.Label46.Name = "Label46"
        Me.Label46.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.Label46.Size = New System.Drawing.Size(209, 25)
        Me.Label46.TabIndex = 44
        Me.Label46.Text = "Tiempo medio no interesa"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblT_MEDIO_VENTA
        '
        Me.lblT_MEDIO_VENTA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblT_MEDIO_VENTA.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT_MEDIO_VENTA.Location = New System.Drawing.Point(537, 218)
        Me.lblT_MEDIO_VENTA.Name = "lblT_MEDIO_VENTA"
        Me.lblT_MEDIO_VENTA.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblT_MEDIO_VENTA.Size = New System.Drawing.Size(173, 25)
        Me.lblT_MEDIO_VENTA.TabIndex = 47
        Me.lblT_MEDIO_VENTA.Text = "0 s"
        Me.lblT_MEDIO_VENTA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblT_MEDIO_LEAD
        '
        Me.lblT_MEDIO_LEAD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblT_MEDIO_LEAD.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT_MEDIO_LEAD.Location = New System.Drawing.Point(537, 245)
        Me.lblT_MEDIO_LEAD.Name = "lblT_MEDIO_LEAD"
        Me.lblT_MEDIO_LEAD.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblT_MEDIO_LEAD.Size = New System.Drawing.Size(173, 25)
        Me.lblT_MEDIO_LEAD.TabIndex = 48
        Me.lblT_MEDIO_LEAD.Text = "0 s"
        Me.lblT_MEDIO_LEAD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblT_MEDIO_VOLVER_LLAMAR
        '
        Me.lblT_MEDIO_VOLVER_LLAMAR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblT_MEDIO_VOLVER_LLAMAR.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT_MEDIO_VOLVER_LLAMAR.Location = New System.Drawing.Point(537, 272)
        Me.lblT_MEDIO_VOLVER_LLAMAR.Name = "lblT_MEDIO_VOLVER_LLAMAR"
        Me.lblT_MEDIO_VOLVER_LLAMAR.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblT_MEDIO_VOLVER_LLAMAR.Size = New System.Drawing.Size(173, 25)
        Me.lblT_MEDIO_VOLVER_LLAMAR.TabIndex = 49
        Me.lblT_MEDIO_VOLVER_LLAMAR.Text = "0 s"
        Me.lblT_MEDIO_VOLVER_LLAMAR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblT_MEDIO_NO
        '
        Me.lblT_MEDIO_NO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblT_MEDIO_NO.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT_MEDIO_NO.Location = New System.Drawing.Point(537, 299)
        Me.lblT_MEDIO_NO.Name = "lblT_MEDIO_NO"
        Me.lblT_MEDIO_NO.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblT_MEDIO_NO.Size = New System.Drawing.Size(173, 25)
        Me.lblT_MEDIO_NO.TabIndex = 50
        Me.lblT_MEDIO_NO.Text = "0 s"
        Me.lblT_MEDIO_NO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(5, 299)
        Me.Label5.Name = "Label5"
        Me.Label5.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.Label5.Size = New System.Drawing.Size(121, 25)
        Me.Label5.TabIndex = 58
        Me.Label5.Text = "Agendados por Abandonos"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(5, 326)
        Me.Label12.Name = "Label12"
        Me.Label12.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.Label12.Size = New System.Drawing.Size(121, 25)
        Me.Label12.TabIndex = 59
        Me.Label12.Text = "Agendados por Ocupado"
        '
        'lblERROR_FAX
        '
        Me.lblERROR_FAX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblERROR_FAX.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblERROR_FAX.Location = New System.Drawing.Point(177, 407)
        Me.lblERROR_FAX.Name = "lblERROR_FAX"
        Me.lblERROR_FAX.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblERROR_FAX.Size = New System.Drawing.Size(135, 25)
        Me.lblERROR_FAX.TabIndex = 60
        Me.lblERROR_FAX.Text = "0 (100%)"
        Me.lblERROR_FAX.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblROBINSON
        '
        Me.lblROBINSON.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblROBINSON.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblROBINSON.Location = New System.Drawing.Point(177, 434)
        Me.lblROBINSON.Name = "lblROBINSON"
        Me.lblROBINSON.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblROBINSON.Size = New System.Drawing.Size(135, 27)
        Me.lblROBINSON.TabIndex = 61
        Me.lblROBINSON.Text = "0 (100%)"
        Me.lblROBINSON.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblT_MEDIO_ESPERA
        '
        Me.lblT_MEDIO_ESPERA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblT_MEDIO_ESPERA.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT_MEDIO_ESPERA.Location = New System.Drawing.Point(537, 164)
        Me.lblT_MEDIO_ESPERA.Name = "lblT_MEDIO_ESPERA"
        Me.lblT_MEDIO_ESPERA.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblT_MEDIO_ESPERA.Size = New System.Drawing.Size(173, 25)
        Me.lblT_MEDIO_ESPERA.TabIndex = 62
        Me.lblT_MEDIO_ESPERA.Text = "0 s"
        Me.lblT_MEDIO_ESPERA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'stFooter
        '
        Me.stFooter.AutoSize = False
        Me.stFooter.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stFooter.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.progEspera, Me.lbStatus, Me.lblAyuda})
        Me.stFooter.Location = New System.Drawing.Point(0, 689)
        Me.stFooter.Name = "stFooter"
        Me.stFooter.Size = New System.Drawing.Size(1008, 40)
        Me.stFooter.TabIndex = 2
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
        'lblAyuda
        '
        Me.lblAyuda.Name = "lblAyuda"
        Me.lblAyuda.Size = New System.Drawing.Size(21, 35)
        Me.lblAyuda.Text = "--"
        '
        'TimerLaunch
        '
        Me.TimerLaunch.Interval = 1000
        '
        'frmPredictivaConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.stFooter)
        Me.Controls.Add(Me.tabControl1)
        Me.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmPredictivaConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Marcador predictivo (Configuración y Supervisión)"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tabControl1.ResumeLayout(False)
        Me.tabCampana.ResumeLayout(False)
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        CType(Me.tbTEstLLamada, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        CType(Me.tbVelocidadRefresco, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gExtens, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox26.PerformLayout()
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        Me.gpProgreso.ResumeLayout(False)
        Me.gpProgreso.PerformLayout()
        Me.grVpLista.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        CType(Me.tbLlamadas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.tabCentralita.ResumeLayout(False)
        Me.tabCentralita.PerformLayout()
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.tabMonitor.ResumeLayout(False)
        Me.tableLayoutPanel3.ResumeLayout(False)
        Me.tableLayoutPanel3.PerformLayout()
        Me.stFooter.ResumeLayout(False)
        Me.stFooter.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class

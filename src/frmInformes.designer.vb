Partial Class frmInformes
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInformes))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkI5V5 = New System.Windows.Forms.CheckBox()
        Me.chkI5V4 = New System.Windows.Forms.CheckBox()
        Me.chkI5V3 = New System.Windows.Forms.CheckBox()
        Me.chkI5V2 = New System.Windows.Forms.CheckBox()
        Me.chkI3V5 = New System.Windows.Forms.CheckBox()
        Me.chkI3V4 = New System.Windows.Forms.CheckBox()
        Me.chkI3V3 = New System.Windows.Forms.CheckBox()
        Me.chkI3V2 = New System.Windows.Forms.CheckBox()
        Me.chkI5V1 = New System.Windows.Forms.CheckBox()
        Me.chkIP5v4 = New System.Windows.Forms.CheckBox()
        Me.chkIP4v4 = New System.Windows.Forms.CheckBox()
        Me.chkIP3v4 = New System.Windows.Forms.CheckBox()
        Me.chkIP2v4 = New System.Windows.Forms.CheckBox()
        Me.chkIP1v4 = New System.Windows.Forms.CheckBox()
        Me.chkVV5 = New System.Windows.Forms.CheckBox()
        Me.chkVV4 = New System.Windows.Forms.CheckBox()
        Me.chkVV3 = New System.Windows.Forms.CheckBox()
        Me.chkVV2 = New System.Windows.Forms.CheckBox()
        Me.chkVV1 = New System.Windows.Forms.CheckBox()
        Me.chkIP5v3 = New System.Windows.Forms.CheckBox()
        Me.chkIP5v2 = New System.Windows.Forms.CheckBox()
        Me.chkIP5v1 = New System.Windows.Forms.CheckBox()
        Me.chkIP4v3 = New System.Windows.Forms.CheckBox()
        Me.chkIP4v2 = New System.Windows.Forms.CheckBox()
        Me.chkIP4v1 = New System.Windows.Forms.CheckBox()
        Me.chkIP3v3 = New System.Windows.Forms.CheckBox()
        Me.chkIP3v2 = New System.Windows.Forms.CheckBox()
        Me.chkIP3v1 = New System.Windows.Forms.CheckBox()
        Me.chkIP2v3 = New System.Windows.Forms.CheckBox()
        Me.chkIP2v2 = New System.Windows.Forms.CheckBox()
        Me.chkIP2v1 = New System.Windows.Forms.CheckBox()
        Me.chkIP1v3 = New System.Windows.Forms.CheckBox()
        Me.chkIP1v2 = New System.Windows.Forms.CheckBox()
        Me.chkIP1v1 = New System.Windows.Forms.CheckBox()
        Me.chkI3V1 = New System.Windows.Forms.CheckBox()
        Me.chkI1V5 = New System.Windows.Forms.CheckBox()
        Me.chkI1V4 = New System.Windows.Forms.CheckBox()
        Me.chkI1V3 = New System.Windows.Forms.CheckBox()
        Me.chkI1V2 = New System.Windows.Forms.CheckBox()
        Me.chkI1V1 = New System.Windows.Forms.CheckBox()
        Me.chkIP5 = New System.Windows.Forms.CheckBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.chkIP4 = New System.Windows.Forms.CheckBox()
        Me.chkIP3 = New System.Windows.Forms.CheckBox()
        Me.chkIP2 = New System.Windows.Forms.CheckBox()
        Me.chkIP1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.chkProductividad = New System.Windows.Forms.CheckBox()
        Me.chkOportunidades = New System.Windows.Forms.CheckBox()
        Me.chkLeads = New System.Windows.Forms.CheckBox()
        Me.chkV = New System.Windows.Forms.CheckBox()
        Me.chkActividad = New System.Windows.Forms.CheckBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.lblMenosEmail = New System.Windows.Forms.Label()
        Me.lblMasEmail = New System.Windows.Forms.Label()
        Me.Hora = New System.Windows.Forms.MaskedTextBox()
        Me.chkDiario = New System.Windows.Forms.CheckBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.btnQuitar = New System.Windows.Forms.Label()
        Me.btnMasCampo = New System.Windows.Forms.Label()
        Me.Lista = New System.Windows.Forms.ListBox()
        Me.cboNivel = New System.Windows.Forms.ComboBox()
        Me.chkPDF = New System.Windows.Forms.CheckBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Variante1 = New System.Windows.Forms.RadioButton()
        Me.Variante4 = New System.Windows.Forms.RadioButton()
        Me.Variante2 = New System.Windows.Forms.RadioButton()
        Me.Variante3 = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkComerciales = New System.Windows.Forms.CheckBox()
        Me.chkCerradas = New System.Windows.Forms.CheckBox()
        Me.chkAgendadas = New System.Windows.Forms.CheckBox()
        Me.frameSit = New System.Windows.Forms.GroupBox()
        Me.cboSituacion = New System.Windows.Forms.ComboBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.cboResultado = New System.Windows.Forms.ComboBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.cboMotivo = New System.Windows.Forms.ComboBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.cboAccion = New System.Windows.Forms.ComboBox()
        Me.cboOperador = New System.Windows.Forms.ComboBox()
        Me.btnOperador = New System.Windows.Forms.Button()
        Me.btnCampana = New System.Windows.Forms.Button()
        Me.btnListaT = New System.Windows.Forms.Button()
        Me.cboCampana = New System.Windows.Forms.ComboBox()
        Me.cboLista = New System.Windows.Forms.ComboBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Fecha = New System.Windows.Forms.MonthCalendar()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnTodo = New System.Windows.Forms.RadioButton()
        Me.btnA = New System.Windows.Forms.RadioButton()
        Me.btn6 = New System.Windows.Forms.RadioButton()
        Me.btnT = New System.Windows.Forms.RadioButton()
        Me.btnM = New System.Windows.Forms.RadioButton()
        Me.btnQ = New System.Windows.Forms.RadioButton()
        Me.btnS = New System.Windows.Forms.RadioButton()
        Me.btnD = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Desde = New System.Windows.Forms.TextBox()
        Me.Desde1 = New System.Windows.Forms.DateTimePicker()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Hasta = New System.Windows.Forms.TextBox()
        Me.Hasta1 = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.cboImpresora = New System.Windows.Forms.ComboBox()
        Me.btnVideo = New System.Windows.Forms.Button()
        Me.btnManual = New System.Windows.Forms.Button()
        Me.btnInicio = New System.Windows.Forms.Button()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnBorrarParametros = New System.Windows.Forms.Button()
        Me.lblDemo = New System.Windows.Forms.Label()
        Me.stStatus = New System.Windows.Forms.StatusStrip()
        Me.Ayuda = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Progreso = New System.Windows.Forms.ToolStripProgressBar()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.frameSit.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.stStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkI5V5)
        Me.GroupBox1.Controls.Add(Me.chkI5V4)
        Me.GroupBox1.Controls.Add(Me.chkI5V3)
        Me.GroupBox1.Controls.Add(Me.chkI5V2)
        Me.GroupBox1.Controls.Add(Me.chkI3V5)
        Me.GroupBox1.Controls.Add(Me.chkI3V4)
        Me.GroupBox1.Controls.Add(Me.chkI3V3)
        Me.GroupBox1.Controls.Add(Me.chkI3V2)
        Me.GroupBox1.Controls.Add(Me.chkI5V1)
        Me.GroupBox1.Controls.Add(Me.chkIP5v4)
        Me.GroupBox1.Controls.Add(Me.chkIP4v4)
        Me.GroupBox1.Controls.Add(Me.chkIP3v4)
        Me.GroupBox1.Controls.Add(Me.chkIP2v4)
        Me.GroupBox1.Controls.Add(Me.chkIP1v4)
        Me.GroupBox1.Controls.Add(Me.chkVV5)
        Me.GroupBox1.Controls.Add(Me.chkVV4)
        Me.GroupBox1.Controls.Add(Me.chkVV3)
        Me.GroupBox1.Controls.Add(Me.chkVV2)
        Me.GroupBox1.Controls.Add(Me.chkVV1)
        Me.GroupBox1.Controls.Add(Me.chkIP5v3)
        Me.GroupBox1.Controls.Add(Me.chkIP5v2)
        Me.GroupBox1.Controls.Add(Me.chkIP5v1)
        Me.GroupBox1.Controls.Add(Me.chkIP4v3)
        Me.GroupBox1.Controls.Add(Me.chkIP4v2)
        Me.GroupBox1.Controls.Add(Me.chkIP4v1)
        Me.GroupBox1.Controls.Add(Me.chkIP3v3)
        Me.GroupBox1.Controls.Add(Me.chkIP3v2)
        Me.GroupBox1.Controls.Add(Me.chkIP3v1)
        Me.GroupBox1.Controls.Add(Me.chkIP2v3)
        Me.GroupBox1.Controls.Add(Me.chkIP2v2)
        Me.GroupBox1.Controls.Add(Me.chkIP2v1)
        Me.GroupBox1.Controls.Add(Me.chkIP1v3)
        Me.GroupBox1.Controls.Add(Me.chkIP1v2)
        Me.GroupBox1.Controls.Add(Me.chkIP1v1)
        Me.GroupBox1.Controls.Add(Me.chkI3V1)
        Me.GroupBox1.Controls.Add(Me.chkI1V5)
        Me.GroupBox1.Controls.Add(Me.chkI1V4)
        Me.GroupBox1.Controls.Add(Me.chkI1V3)
        Me.GroupBox1.Controls.Add(Me.chkI1V2)
        Me.GroupBox1.Controls.Add(Me.chkI1V1)
        Me.GroupBox1.Controls.Add(Me.chkIP5)
        Me.GroupBox1.Controls.Add(Me.chkIP4)
        Me.GroupBox1.Controls.Add(Me.chkIP3)
        Me.GroupBox1.Controls.Add(Me.chkIP2)
        Me.GroupBox1.Controls.Add(Me.chkIP1)
        Me.GroupBox1.Controls.Add(Me.CheckBox7)
        Me.GroupBox1.Controls.Add(Me.CheckBox6)
        Me.GroupBox1.Controls.Add(Me.chkProductividad)
        Me.GroupBox1.Controls.Add(Me.chkOportunidades)
        Me.GroupBox1.Controls.Add(Me.chkLeads)
        Me.GroupBox1.Controls.Add(Me.chkV)
        Me.GroupBox1.Controls.Add(Me.chkActividad)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 86)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(341, 607)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'chkI5V5
        '
        Me.chkI5V5.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkI5V5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkI5V5.ImageIndex = 10
        Me.chkI5V5.Location = New System.Drawing.Point(308, 186)
        Me.chkI5V5.Name = "chkI5V5"
        Me.chkI5V5.Size = New System.Drawing.Size(26, 42)
        Me.chkI5V5.TabIndex = 56
        Me.chkI5V5.Text = "5"
        Me.chkI5V5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkI5V5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkI5V5.UseVisualStyleBackColor = True
        '
        'chkI5V4
        '
        Me.chkI5V4.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkI5V4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkI5V4.ImageIndex = 10
        Me.chkI5V4.Location = New System.Drawing.Point(282, 186)
        Me.chkI5V4.Name = "chkI5V4"
        Me.chkI5V4.Size = New System.Drawing.Size(26, 42)
        Me.chkI5V4.TabIndex = 55
        Me.chkI5V4.Text = "4"
        Me.chkI5V4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkI5V4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkI5V4.UseVisualStyleBackColor = True
        '
        'chkI5V3
        '
        Me.chkI5V3.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkI5V3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkI5V3.ImageIndex = 10
        Me.chkI5V3.Location = New System.Drawing.Point(256, 186)
        Me.chkI5V3.Name = "chkI5V3"
        Me.chkI5V3.Size = New System.Drawing.Size(26, 42)
        Me.chkI5V3.TabIndex = 54
        Me.chkI5V3.Text = "3"
        Me.chkI5V3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkI5V3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkI5V3.UseVisualStyleBackColor = True
        '
        'chkI5V2
        '
        Me.chkI5V2.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkI5V2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkI5V2.ImageIndex = 10
        Me.chkI5V2.Location = New System.Drawing.Point(230, 186)
        Me.chkI5V2.Name = "chkI5V2"
        Me.chkI5V2.Size = New System.Drawing.Size(26, 42)
        Me.chkI5V2.TabIndex = 53
        Me.chkI5V2.Text = "2"
        Me.chkI5V2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkI5V2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkI5V2.UseVisualStyleBackColor = True
        '
        'chkI3V5
        '
        Me.chkI3V5.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkI3V5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkI3V5.ImageIndex = 10
        Me.chkI3V5.Location = New System.Drawing.Point(308, 102)
        Me.chkI3V5.Name = "chkI3V5"
        Me.chkI3V5.Size = New System.Drawing.Size(26, 42)
        Me.chkI3V5.TabIndex = 52
        Me.chkI3V5.Text = "5"
        Me.chkI3V5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkI3V5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.chkI3V5, "Generar PDFs para archivo en GD\Año\")
        Me.chkI3V5.UseVisualStyleBackColor = True
        '
        'chkI3V4
        '
        Me.chkI3V4.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkI3V4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkI3V4.ImageIndex = 10
        Me.chkI3V4.Location = New System.Drawing.Point(282, 102)
        Me.chkI3V4.Name = "chkI3V4"
        Me.chkI3V4.Size = New System.Drawing.Size(26, 42)
        Me.chkI3V4.TabIndex = 51
        Me.chkI3V4.Text = "4"
        Me.chkI3V4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkI3V4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkI3V4.UseVisualStyleBackColor = True
        '
        'chkI3V3
        '
        Me.chkI3V3.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkI3V3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkI3V3.ImageIndex = 10
        Me.chkI3V3.Location = New System.Drawing.Point(256, 102)
        Me.chkI3V3.Name = "chkI3V3"
        Me.chkI3V3.Size = New System.Drawing.Size(26, 42)
        Me.chkI3V3.TabIndex = 50
        Me.chkI3V3.Text = "3"
        Me.chkI3V3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkI3V3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkI3V3.UseVisualStyleBackColor = True
        '
        'chkI3V2
        '
        Me.chkI3V2.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkI3V2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkI3V2.ImageIndex = 10
        Me.chkI3V2.Location = New System.Drawing.Point(230, 102)
        Me.chkI3V2.Name = "chkI3V2"
        Me.chkI3V2.Size = New System.Drawing.Size(26, 42)
        Me.chkI3V2.TabIndex = 49
        Me.chkI3V2.Text = "2"
        Me.chkI3V2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkI3V2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkI3V2.UseVisualStyleBackColor = True
        '
        'chkI5V1
        '
        Me.chkI5V1.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkI5V1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkI5V1.ImageIndex = 10
        Me.chkI5V1.Location = New System.Drawing.Point(204, 186)
        Me.chkI5V1.Name = "chkI5V1"
        Me.chkI5V1.Size = New System.Drawing.Size(26, 42)
        Me.chkI5V1.TabIndex = 48
        Me.chkI5V1.Text = "1"
        Me.chkI5V1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkI5V1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkI5V1.UseVisualStyleBackColor = True
        '
        'chkIP5v4
        '
        Me.chkIP5v4.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkIP5v4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkIP5v4.ImageIndex = 10
        Me.chkIP5v4.Location = New System.Drawing.Point(308, 480)
        Me.chkIP5v4.Name = "chkIP5v4"
        Me.chkIP5v4.Size = New System.Drawing.Size(26, 42)
        Me.chkIP5v4.TabIndex = 47
        Me.chkIP5v4.Text = "4"
        Me.chkIP5v4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkIP5v4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkIP5v4.UseVisualStyleBackColor = True
        '
        'chkIP4v4
        '
        Me.chkIP4v4.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkIP4v4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkIP4v4.ImageIndex = 10
        Me.chkIP4v4.Location = New System.Drawing.Point(308, 438)
        Me.chkIP4v4.Name = "chkIP4v4"
        Me.chkIP4v4.Size = New System.Drawing.Size(26, 42)
        Me.chkIP4v4.TabIndex = 46
        Me.chkIP4v4.Text = "4"
        Me.chkIP4v4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkIP4v4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkIP4v4.UseVisualStyleBackColor = True
        '
        'chkIP3v4
        '
        Me.chkIP3v4.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkIP3v4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkIP3v4.ImageIndex = 10
        Me.chkIP3v4.Location = New System.Drawing.Point(308, 396)
        Me.chkIP3v4.Name = "chkIP3v4"
        Me.chkIP3v4.Size = New System.Drawing.Size(26, 42)
        Me.chkIP3v4.TabIndex = 45
        Me.chkIP3v4.Text = "4"
        Me.chkIP3v4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkIP3v4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkIP3v4.UseVisualStyleBackColor = True
        '
        'chkIP2v4
        '
        Me.chkIP2v4.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkIP2v4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkIP2v4.ImageIndex = 10
        Me.chkIP2v4.Location = New System.Drawing.Point(308, 354)
        Me.chkIP2v4.Name = "chkIP2v4"
        Me.chkIP2v4.Size = New System.Drawing.Size(26, 42)
        Me.chkIP2v4.TabIndex = 44
        Me.chkIP2v4.Text = "4"
        Me.chkIP2v4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkIP2v4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkIP2v4.UseVisualStyleBackColor = True
        '
        'chkIP1v4
        '
        Me.chkIP1v4.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkIP1v4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkIP1v4.ImageIndex = 10
        Me.chkIP1v4.Location = New System.Drawing.Point(308, 312)
        Me.chkIP1v4.Name = "chkIP1v4"
        Me.chkIP1v4.Size = New System.Drawing.Size(26, 42)
        Me.chkIP1v4.TabIndex = 43
        Me.chkIP1v4.Text = "4"
        Me.chkIP1v4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkIP1v4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkIP1v4.UseVisualStyleBackColor = True
        '
        'chkVV5
        '
        Me.chkVV5.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkVV5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkVV5.ImageIndex = 10
        Me.chkVV5.Location = New System.Drawing.Point(308, 60)
        Me.chkVV5.Name = "chkVV5"
        Me.chkVV5.Size = New System.Drawing.Size(26, 42)
        Me.chkVV5.TabIndex = 42
        Me.chkVV5.Text = "5"
        Me.chkVV5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkVV5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkVV5.UseVisualStyleBackColor = True
        '
        'chkVV4
        '
        Me.chkVV4.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkVV4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkVV4.ImageIndex = 10
        Me.chkVV4.Location = New System.Drawing.Point(282, 60)
        Me.chkVV4.Name = "chkVV4"
        Me.chkVV4.Size = New System.Drawing.Size(26, 42)
        Me.chkVV4.TabIndex = 41
        Me.chkVV4.Text = "4"
        Me.chkVV4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkVV4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkVV4.UseVisualStyleBackColor = True
        '
        'chkVV3
        '
        Me.chkVV3.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkVV3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkVV3.ImageIndex = 10
        Me.chkVV3.Location = New System.Drawing.Point(256, 60)
        Me.chkVV3.Name = "chkVV3"
        Me.chkVV3.Size = New System.Drawing.Size(26, 42)
        Me.chkVV3.TabIndex = 40
        Me.chkVV3.Text = "3"
        Me.chkVV3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkVV3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkVV3.UseVisualStyleBackColor = True
        '
        'chkVV2
        '
        Me.chkVV2.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkVV2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkVV2.ImageIndex = 10
        Me.chkVV2.Location = New System.Drawing.Point(230, 60)
        Me.chkVV2.Name = "chkVV2"
        Me.chkVV2.Size = New System.Drawing.Size(26, 42)
        Me.chkVV2.TabIndex = 39
        Me.chkVV2.Text = "2"
        Me.chkVV2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkVV2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkVV2.UseVisualStyleBackColor = True
        '
        'chkVV1
        '
        Me.chkVV1.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkVV1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkVV1.ImageIndex = 10
        Me.chkVV1.Location = New System.Drawing.Point(204, 60)
        Me.chkVV1.Name = "chkVV1"
        Me.chkVV1.Size = New System.Drawing.Size(26, 42)
        Me.chkVV1.TabIndex = 38
        Me.chkVV1.Text = "1"
        Me.chkVV1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkVV1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkVV1.UseVisualStyleBackColor = True
        '
        'chkIP5v3
        '
        Me.chkIP5v3.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkIP5v3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkIP5v3.ImageIndex = 10
        Me.chkIP5v3.Location = New System.Drawing.Point(282, 480)
        Me.chkIP5v3.Name = "chkIP5v3"
        Me.chkIP5v3.Size = New System.Drawing.Size(26, 42)
        Me.chkIP5v3.TabIndex = 37
        Me.chkIP5v3.Text = "3"
        Me.chkIP5v3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkIP5v3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkIP5v3.UseVisualStyleBackColor = True
        '
        'chkIP5v2
        '
        Me.chkIP5v2.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkIP5v2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkIP5v2.ImageIndex = 10
        Me.chkIP5v2.Location = New System.Drawing.Point(256, 480)
        Me.chkIP5v2.Name = "chkIP5v2"
        Me.chkIP5v2.Size = New System.Drawing.Size(26, 42)
        Me.chkIP5v2.TabIndex = 36
        Me.chkIP5v2.Text = "2"
        Me.chkIP5v2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkIP5v2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkIP5v2.UseVisualStyleBackColor = True
        '
        'chkIP5v1
        '
        Me.chkIP5v1.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkIP5v1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkIP5v1.ImageIndex = 10
        Me.chkIP5v1.Location = New System.Drawing.Point(230, 480)
        Me.chkIP5v1.Name = "chkIP5v1"
        Me.chkIP5v1.Size = New System.Drawing.Size(26, 42)
        Me.chkIP5v1.TabIndex = 35
        Me.chkIP5v1.Text = "1"
        Me.chkIP5v1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkIP5v1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkIP5v1.UseVisualStyleBackColor = True
        '
        'chkIP4v3
        '
        Me.chkIP4v3.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkIP4v3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkIP4v3.ImageIndex = 10
        Me.chkIP4v3.Location = New System.Drawing.Point(282, 438)
        Me.chkIP4v3.Name = "chkIP4v3"
        Me.chkIP4v3.Size = New System.Drawing.Size(26, 42)
        Me.chkIP4v3.TabIndex = 34
        Me.chkIP4v3.Text = "3"
        Me.chkIP4v3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkIP4v3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkIP4v3.UseVisualStyleBackColor = True
        '
        'chkIP4v2
        '
        Me.chkIP4v2.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkIP4v2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkIP4v2.ImageIndex = 10
        Me.chkIP4v2.Location = New System.Drawing.Point(256, 438)
        Me.chkIP4v2.Name = "chkIP4v2"
        Me.chkIP4v2.Size = New System.Drawing.Size(26, 42)
        Me.chkIP4v2.TabIndex = 33
        Me.chkIP4v2.Text = "2"
        Me.chkIP4v2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkIP4v2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkIP4v2.UseVisualStyleBackColor = True
        '
        'chkIP4v1
        '
        Me.chkIP4v1.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkIP4v1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkIP4v1.ImageIndex = 10
        Me.chkIP4v1.Location = New System.Drawing.Point(230, 438)
        Me.chkIP4v1.Name = "chkIP4v1"
        Me.chkIP4v1.Size = New System.Drawing.Size(26, 42)
        Me.chkIP4v1.TabIndex = 32
        Me.chkIP4v1.Text = "1"
        Me.chkIP4v1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkIP4v1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkIP4v1.UseVisualStyleBackColor = True
        '
        'chkIP3v3
        '
        Me.chkIP3v3.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkIP3v3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkIP3v3.ImageIndex = 10
        Me.chkIP3v3.Location = New System.Drawing.Point(282, 396)
        Me.chkIP3v3.Name = "chkIP3v3"
        Me.chkIP3v3.Size = New System.Drawing.Size(26, 42)
        Me.chkIP3v3.TabIndex = 31
        Me.chkIP3v3.Text = "3"
        Me.chkIP3v3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkIP3v3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkIP3v3.UseVisualStyleBackColor = True
        '
        'chkIP3v2
        '
        Me.chkIP3v2.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkIP3v2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkIP3v2.ImageIndex = 10
        Me.chkIP3v2.Location = New System.Drawing.Point(256, 396)
        Me.chkIP3v2.Name = "chkIP3v2"
        Me.chkIP3v2.Size = New System.Drawing.Size(26, 42)
        Me.chkIP3v2.TabIndex = 30
        Me.chkIP3v2.Text = "2"
        Me.chkIP3v2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkIP3v2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkIP3v2.UseVisualStyleBackColor = True
        '
        'chkIP3v1
        '
        Me.chkIP3v1.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkIP3v1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkIP3v1.ImageIndex = 10
        Me.chkIP3v1.Location = New System.Drawing.Point(230, 396)
        Me.chkIP3v1.Name = "chkIP3v1"
        Me.chkIP3v1.Size = New System.Drawing.Size(26, 42)
        Me.chkIP3v1.TabIndex = 29
        Me.chkIP3v1.Text = "1"
        Me.chkIP3v1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkIP3v1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkIP3v1.UseVisualStyleBackColor = True
        '
        'chkIP2v3
        '
        Me.chkIP2v3.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkIP2v3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkIP2v3.ImageIndex = 10
        Me.chkIP2v3.Location = New System.Drawing.Point(282, 354)
        Me.chkIP2v3.Name = "chkIP2v3"
        Me.chkIP2v3.Size = New System.Drawing.Size(26, 42)
        Me.chkIP2v3.TabIndex = 28
        Me.chkIP2v3.Text = "3"
        Me.chkIP2v3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkIP2v3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkIP2v3.UseVisualStyleBackColor = True
        '
        'chkIP2v2
        '
        Me.chkIP2v2.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkIP2v2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkIP2v2.ImageIndex = 10
        Me.chkIP2v2.Location = New System.Drawing.Point(256, 354)
        Me.chkIP2v2.Name = "chkIP2v2"
        Me.chkIP2v2.Size = New System.Drawing.Size(26, 42)
        Me.chkIP2v2.TabIndex = 27
        Me.chkIP2v2.Text = "2"
        Me.chkIP2v2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkIP2v2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkIP2v2.UseVisualStyleBackColor = True
        '
        'chkIP2v1
        '
        Me.chkIP2v1.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkIP2v1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkIP2v1.ImageIndex = 10
        Me.chkIP2v1.Location = New System.Drawing.Point(230, 354)
        Me.chkIP2v1.Name = "chkIP2v1"
        Me.chkIP2v1.Size = New System.Drawing.Size(26, 42)
        Me.chkIP2v1.TabIndex = 26
        Me.chkIP2v1.Text = "1"
        Me.chkIP2v1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkIP2v1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkIP2v1.UseVisualStyleBackColor = True
        '
        'chkIP1v3
        '
        Me.chkIP1v3.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkIP1v3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkIP1v3.ImageIndex = 10
        Me.chkIP1v3.Location = New System.Drawing.Point(282, 312)
        Me.chkIP1v3.Name = "chkIP1v3"
        Me.chkIP1v3.Size = New System.Drawing.Size(26, 42)
        Me.chkIP1v3.TabIndex = 25
        Me.chkIP1v3.Text = "3"
        Me.chkIP1v3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkIP1v3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkIP1v3.UseVisualStyleBackColor = True
        '
        'chkIP1v2
        '
        Me.chkIP1v2.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkIP1v2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkIP1v2.ImageIndex = 10
        Me.chkIP1v2.Location = New System.Drawing.Point(256, 312)
        Me.chkIP1v2.Name = "chkIP1v2"
        Me.chkIP1v2.Size = New System.Drawing.Size(26, 42)
        Me.chkIP1v2.TabIndex = 24
        Me.chkIP1v2.Text = "2"
        Me.chkIP1v2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkIP1v2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkIP1v2.UseVisualStyleBackColor = True
        '
        'chkIP1v1
        '
        Me.chkIP1v1.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkIP1v1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkIP1v1.ImageIndex = 10
        Me.chkIP1v1.Location = New System.Drawing.Point(230, 312)
        Me.chkIP1v1.Name = "chkIP1v1"
        Me.chkIP1v1.Size = New System.Drawing.Size(26, 42)
        Me.chkIP1v1.TabIndex = 23
        Me.chkIP1v1.Text = "1"
        Me.chkIP1v1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkIP1v1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkIP1v1.UseVisualStyleBackColor = True
        '
        'chkI3V1
        '
        Me.chkI3V1.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkI3V1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkI3V1.ImageIndex = 10
        Me.chkI3V1.Location = New System.Drawing.Point(204, 102)
        Me.chkI3V1.Name = "chkI3V1"
        Me.chkI3V1.Size = New System.Drawing.Size(26, 42)
        Me.chkI3V1.TabIndex = 22
        Me.chkI3V1.Text = "1"
        Me.chkI3V1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkI3V1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkI3V1.UseVisualStyleBackColor = True
        '
        'chkI1V5
        '
        Me.chkI1V5.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkI1V5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkI1V5.ImageIndex = 10
        Me.chkI1V5.Location = New System.Drawing.Point(308, 18)
        Me.chkI1V5.Name = "chkI1V5"
        Me.chkI1V5.Size = New System.Drawing.Size(26, 42)
        Me.chkI1V5.TabIndex = 21
        Me.chkI1V5.Text = "5"
        Me.chkI1V5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkI1V5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkI1V5.UseVisualStyleBackColor = True
        '
        'chkI1V4
        '
        Me.chkI1V4.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkI1V4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkI1V4.ImageIndex = 10
        Me.chkI1V4.Location = New System.Drawing.Point(282, 18)
        Me.chkI1V4.Name = "chkI1V4"
        Me.chkI1V4.Size = New System.Drawing.Size(26, 42)
        Me.chkI1V4.TabIndex = 20
        Me.chkI1V4.Text = "4"
        Me.chkI1V4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkI1V4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkI1V4.UseVisualStyleBackColor = True
        '
        'chkI1V3
        '
        Me.chkI1V3.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkI1V3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkI1V3.ImageIndex = 10
        Me.chkI1V3.Location = New System.Drawing.Point(256, 18)
        Me.chkI1V3.Name = "chkI1V3"
        Me.chkI1V3.Size = New System.Drawing.Size(26, 42)
        Me.chkI1V3.TabIndex = 19
        Me.chkI1V3.Text = "3"
        Me.chkI1V3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkI1V3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkI1V3.UseVisualStyleBackColor = True
        '
        'chkI1V2
        '
        Me.chkI1V2.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkI1V2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkI1V2.ImageIndex = 10
        Me.chkI1V2.Location = New System.Drawing.Point(230, 18)
        Me.chkI1V2.Name = "chkI1V2"
        Me.chkI1V2.Size = New System.Drawing.Size(26, 42)
        Me.chkI1V2.TabIndex = 18
        Me.chkI1V2.Text = "2"
        Me.chkI1V2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkI1V2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkI1V2.UseVisualStyleBackColor = True
        '
        'chkI1V1
        '
        Me.chkI1V1.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkI1V1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkI1V1.ImageIndex = 10
        Me.chkI1V1.Location = New System.Drawing.Point(204, 18)
        Me.chkI1V1.Name = "chkI1V1"
        Me.chkI1V1.Size = New System.Drawing.Size(26, 42)
        Me.chkI1V1.TabIndex = 17
        Me.chkI1V1.Text = "1"
        Me.chkI1V1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkI1V1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkI1V1.UseVisualStyleBackColor = True
        '
        'chkIP5
        '
        Me.chkIP5.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkIP5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkIP5.ImageIndex = 10
        Me.chkIP5.ImageList = Me.ImageList1
        Me.chkIP5.Location = New System.Drawing.Point(5, 480)
        Me.chkIP5.Name = "chkIP5"
        Me.chkIP5.Size = New System.Drawing.Size(225, 42)
        Me.chkIP5.TabIndex = 16
        Me.chkIP5.Text = "Informe Personalizado 5"
        Me.chkIP5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkIP5.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Log-Out-icon.png")
        Me.ImageList1.Images.SetKeyName(1, "Help.ico")
        Me.ImageList1.Images.SetKeyName(2, "You-Tube-icon.png")
        Me.ImageList1.Images.SetKeyName(3, "Actions-document-preview-icon.png")
        Me.ImageList1.Images.SetKeyName(4, "Actions-document-print-icon.png")
        Me.ImageList1.Images.SetKeyName(5, "Anouncement.ico")
        Me.ImageList1.Images.SetKeyName(6, "Rename.ico")
        Me.ImageList1.Images.SetKeyName(7, "Buddy-Blue.ico")
        Me.ImageList1.Images.SetKeyName(8, "Symbol-Add.ico")
        Me.ImageList1.Images.SetKeyName(9, "Symbol-Restricted.ico")
        Me.ImageList1.Images.SetKeyName(10, "My-Documents-icon.png")
        Me.ImageList1.Images.SetKeyName(11, "Blank-Alt.ico")
        '
        'chkIP4
        '
        Me.chkIP4.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkIP4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkIP4.ImageIndex = 10
        Me.chkIP4.ImageList = Me.ImageList1
        Me.chkIP4.Location = New System.Drawing.Point(5, 438)
        Me.chkIP4.Name = "chkIP4"
        Me.chkIP4.Size = New System.Drawing.Size(225, 42)
        Me.chkIP4.TabIndex = 15
        Me.chkIP4.Text = "Informe Personalizado 4"
        Me.chkIP4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkIP4.UseVisualStyleBackColor = True
        '
        'chkIP3
        '
        Me.chkIP3.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkIP3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkIP3.ImageIndex = 10
        Me.chkIP3.ImageList = Me.ImageList1
        Me.chkIP3.Location = New System.Drawing.Point(5, 396)
        Me.chkIP3.Name = "chkIP3"
        Me.chkIP3.Size = New System.Drawing.Size(225, 42)
        Me.chkIP3.TabIndex = 14
        Me.chkIP3.Text = "Informe Personalizado 3"
        Me.chkIP3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkIP3.UseVisualStyleBackColor = True
        '
        'chkIP2
        '
        Me.chkIP2.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkIP2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkIP2.ImageIndex = 10
        Me.chkIP2.ImageList = Me.ImageList1
        Me.chkIP2.Location = New System.Drawing.Point(5, 354)
        Me.chkIP2.Name = "chkIP2"
        Me.chkIP2.Size = New System.Drawing.Size(225, 42)
        Me.chkIP2.TabIndex = 13
        Me.chkIP2.Text = "Informe Personalizado 2"
        Me.chkIP2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkIP2.UseVisualStyleBackColor = True
        '
        'chkIP1
        '
        Me.chkIP1.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkIP1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkIP1.ImageIndex = 10
        Me.chkIP1.ImageList = Me.ImageList1
        Me.chkIP1.Location = New System.Drawing.Point(5, 312)
        Me.chkIP1.Name = "chkIP1"
        Me.chkIP1.Size = New System.Drawing.Size(225, 42)
        Me.chkIP1.TabIndex = 12
        Me.chkIP1.Text = "Informe Personalizado 1"
        Me.chkIP1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkIP1.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CheckBox7.ImageIndex = 10
        Me.CheckBox7.ImageList = Me.ImageList1
        Me.CheckBox7.Location = New System.Drawing.Point(5, 228)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(329, 42)
        Me.CheckBox7.TabIndex = 6
        Me.CheckBox7.Text = "Resumen de Ventas a Clientes"
        Me.CheckBox7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox7.UseVisualStyleBackColor = True
        Me.CheckBox7.Visible = False
        '
        'CheckBox6
        '
        Me.CheckBox6.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CheckBox6.ImageIndex = 10
        Me.CheckBox6.ImageList = Me.ImageList1
        Me.CheckBox6.Location = New System.Drawing.Point(5, 270)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(329, 42)
        Me.CheckBox6.TabIndex = 5
        Me.CheckBox6.Text = "IRPF"
        Me.CheckBox6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox6.UseVisualStyleBackColor = True
        Me.CheckBox6.Visible = False
        '
        'chkProductividad
        '
        Me.chkProductividad.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkProductividad.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkProductividad.ImageIndex = 10
        Me.chkProductividad.ImageList = Me.ImageList1
        Me.chkProductividad.Location = New System.Drawing.Point(5, 186)
        Me.chkProductividad.Name = "chkProductividad"
        Me.chkProductividad.Size = New System.Drawing.Size(197, 42)
        Me.chkProductividad.TabIndex = 4
        Me.chkProductividad.Text = "Productividad"
        Me.chkProductividad.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkProductividad.UseVisualStyleBackColor = True
        '
        'chkOportunidades
        '
        Me.chkOportunidades.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkOportunidades.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkOportunidades.ImageIndex = 10
        Me.chkOportunidades.ImageList = Me.ImageList1
        Me.chkOportunidades.Location = New System.Drawing.Point(5, 144)
        Me.chkOportunidades.Name = "chkOportunidades"
        Me.chkOportunidades.Size = New System.Drawing.Size(329, 42)
        Me.chkOportunidades.TabIndex = 3
        Me.chkOportunidades.Text = "Oportunidades (Pipe Line)"
        Me.chkOportunidades.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkOportunidades.UseVisualStyleBackColor = True
        '
        'chkLeads
        '
        Me.chkLeads.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkLeads.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkLeads.ImageIndex = 10
        Me.chkLeads.ImageList = Me.ImageList1
        Me.chkLeads.Location = New System.Drawing.Point(5, 102)
        Me.chkLeads.Name = "chkLeads"
        Me.chkLeads.Size = New System.Drawing.Size(197, 42)
        Me.chkLeads.TabIndex = 2
        Me.chkLeads.Text = "LEADS"
        Me.chkLeads.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkLeads.UseVisualStyleBackColor = True
        '
        'chkV
        '
        Me.chkV.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkV.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkV.ImageIndex = 10
        Me.chkV.ImageList = Me.ImageList1
        Me.chkV.Location = New System.Drawing.Point(5, 60)
        Me.chkV.Name = "chkV"
        Me.chkV.Size = New System.Drawing.Size(197, 42)
        Me.chkV.TabIndex = 1
        Me.chkV.Text = "Ventas  "
        Me.chkV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkV.UseVisualStyleBackColor = True
        '
        'chkActividad
        '
        Me.chkActividad.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkActividad.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkActividad.ImageIndex = 10
        Me.chkActividad.ImageList = Me.ImageList1
        Me.chkActividad.Location = New System.Drawing.Point(5, 18)
        Me.chkActividad.Name = "chkActividad"
        Me.chkActividad.Size = New System.Drawing.Size(197, 42)
        Me.chkActividad.TabIndex = 0
        Me.chkActividad.Text = "Actividad"
        Me.chkActividad.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkActividad.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.lblMenosEmail)
        Me.GroupBox9.Controls.Add(Me.lblMasEmail)
        Me.GroupBox9.Controls.Add(Me.Hora)
        Me.GroupBox9.Controls.Add(Me.chkDiario)
        Me.GroupBox9.Controls.Add(Me.ListBox1)
        Me.GroupBox9.Controls.Add(Me.txtEmail)
        Me.GroupBox9.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(53, 550)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(119, 65)
        Me.GroupBox9.TabIndex = 12
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Enviar a la dirección de email"
        Me.GroupBox9.Visible = False
        '
        'lblMenosEmail
        '
        Me.lblMenosEmail.ImageIndex = 9
        Me.lblMenosEmail.ImageList = Me.ImageList1
        Me.lblMenosEmail.Location = New System.Drawing.Point(6, 17)
        Me.lblMenosEmail.Name = "lblMenosEmail"
        Me.lblMenosEmail.Size = New System.Drawing.Size(46, 39)
        Me.lblMenosEmail.TabIndex = 318
        '
        'lblMasEmail
        '
        Me.lblMasEmail.ImageIndex = 8
        Me.lblMasEmail.ImageList = Me.ImageList1
        Me.lblMasEmail.Location = New System.Drawing.Point(273, 19)
        Me.lblMasEmail.Name = "lblMasEmail"
        Me.lblMasEmail.Size = New System.Drawing.Size(43, 37)
        Me.lblMasEmail.TabIndex = 317
        '
        'Hora
        '
        Me.Hora.Location = New System.Drawing.Point(191, 105)
        Me.Hora.Mask = "00:00"
        Me.Hora.Name = "Hora"
        Me.Hora.Size = New System.Drawing.Size(69, 29)
        Me.Hora.TabIndex = 314
        Me.Hora.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Hora.ValidatingType = GetType(Date)
        '
        'chkDiario
        '
        Me.chkDiario.AutoSize = True
        Me.chkDiario.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDiario.Location = New System.Drawing.Point(9, 90)
        Me.chkDiario.Name = "chkDiario"
        Me.chkDiario.Size = New System.Drawing.Size(164, 25)
        Me.chkDiario.TabIndex = 313
        Me.chkDiario.Text = "Todos los días a las "
        Me.chkDiario.UseVisualStyleBackColor = True
        '
        'ListBox1
        '
        Me.ListBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 18
        Me.ListBox1.Location = New System.Drawing.Point(5, 140)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(306, 238)
        Me.ListBox1.TabIndex = 312
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(6, 57)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(310, 29)
        Me.txtEmail.TabIndex = 11
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.btnQuitar)
        Me.GroupBox6.Controls.Add(Me.btnMasCampo)
        Me.GroupBox6.Controls.Add(Me.Lista)
        Me.GroupBox6.Controls.Add(Me.cboNivel)
        Me.GroupBox6.Location = New System.Drawing.Point(92, 48)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(154, 75)
        Me.GroupBox6.TabIndex = 312
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Agrupar totales por "
        Me.GroupBox6.Visible = False
        '
        'btnQuitar
        '
        Me.btnQuitar.ImageIndex = 9
        Me.btnQuitar.ImageList = Me.ImageList1
        Me.btnQuitar.Location = New System.Drawing.Point(267, 71)
        Me.btnQuitar.Name = "btnQuitar"
        Me.btnQuitar.Size = New System.Drawing.Size(49, 45)
        Me.btnQuitar.TabIndex = 319
        '
        'btnMasCampo
        '
        Me.btnMasCampo.ImageIndex = 8
        Me.btnMasCampo.ImageList = Me.ImageList1
        Me.btnMasCampo.Location = New System.Drawing.Point(267, 28)
        Me.btnMasCampo.Name = "btnMasCampo"
        Me.btnMasCampo.Size = New System.Drawing.Size(49, 43)
        Me.btnMasCampo.TabIndex = 318
        '
        'Lista
        '
        Me.Lista.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lista.FormattingEnabled = True
        Me.Lista.ItemHeight = 18
        Me.Lista.Location = New System.Drawing.Point(6, 69)
        Me.Lista.Name = "Lista"
        Me.Lista.Size = New System.Drawing.Size(254, 40)
        Me.Lista.TabIndex = 311
        '
        'cboNivel
        '
        Me.cboNivel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNivel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNivel.FormattingEnabled = True
        Me.cboNivel.Items.AddRange(New Object() {"Fecha", "Campaña", "Lista", "Operador", "Hora", "Mes"})
        Me.cboNivel.Location = New System.Drawing.Point(6, 35)
        Me.cboNivel.Name = "cboNivel"
        Me.cboNivel.Size = New System.Drawing.Size(255, 28)
        Me.cboNivel.TabIndex = 310
        '
        'chkPDF
        '
        Me.chkPDF.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPDF.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPDF.Image = Global.NorviNor.CRM.My.Resources.Resources.file_extension_pdf
        Me.chkPDF.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkPDF.Location = New System.Drawing.Point(295, 51)
        Me.chkPDF.Name = "chkPDF"
        Me.chkPDF.Size = New System.Drawing.Size(61, 44)
        Me.chkPDF.TabIndex = 324
        Me.chkPDF.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.chkPDF, "Archivar como PDF")
        Me.chkPDF.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Variante1)
        Me.GroupBox11.Controls.Add(Me.Variante4)
        Me.GroupBox11.Controls.Add(Me.Variante2)
        Me.GroupBox11.Controls.Add(Me.Variante3)
        Me.GroupBox11.Location = New System.Drawing.Point(82, 75)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(200, 70)
        Me.GroupBox11.TabIndex = 11
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Visible = False
        '
        'Variante1
        '
        Me.Variante1.AutoSize = True
        Me.Variante1.Location = New System.Drawing.Point(10, 38)
        Me.Variante1.Name = "Variante1"
        Me.Variante1.Size = New System.Drawing.Size(72, 24)
        Me.Variante1.TabIndex = 7
        Me.Variante1.TabStop = True
        Me.Variante1.Text = "Fecha"
        Me.Variante1.UseVisualStyleBackColor = True
        '
        'Variante4
        '
        Me.Variante4.AutoSize = True
        Me.Variante4.Location = New System.Drawing.Point(10, 130)
        Me.Variante4.Name = "Variante4"
        Me.Variante4.Size = New System.Drawing.Size(96, 24)
        Me.Variante4.TabIndex = 10
        Me.Variante4.TabStop = True
        Me.Variante4.Text = "Campaña"
        Me.Variante4.UseVisualStyleBackColor = True
        '
        'Variante2
        '
        Me.Variante2.AutoSize = True
        Me.Variante2.Location = New System.Drawing.Point(10, 69)
        Me.Variante2.Name = "Variante2"
        Me.Variante2.Size = New System.Drawing.Size(114, 24)
        Me.Variante2.TabIndex = 8
        Me.Variante2.TabStop = True
        Me.Variante2.Text = "Colaborador"
        Me.Variante2.UseVisualStyleBackColor = True
        '
        'Variante3
        '
        Me.Variante3.AutoSize = True
        Me.Variante3.Location = New System.Drawing.Point(10, 99)
        Me.Variante3.Name = "Variante3"
        Me.Variante3.Size = New System.Drawing.Size(136, 24)
        Me.Variante3.TabIndex = 9
        Me.Variante3.TabStop = True
        Me.Variante3.Text = "Lista de trabajo"
        Me.Variante3.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkComerciales)
        Me.GroupBox2.Controls.Add(Me.chkCerradas)
        Me.GroupBox2.Controls.Add(Me.chkAgendadas)
        Me.GroupBox2.Controls.Add(Me.frameSit)
        Me.GroupBox2.Controls.Add(Me.GroupBox14)
        Me.GroupBox2.Controls.Add(Me.GroupBox13)
        Me.GroupBox2.Controls.Add(Me.GroupBox12)
        Me.GroupBox2.Controls.Add(Me.GroupBox9)
        Me.GroupBox2.Controls.Add(Me.cboOperador)
        Me.GroupBox2.Controls.Add(Me.btnOperador)
        Me.GroupBox2.Controls.Add(Me.btnCampana)
        Me.GroupBox2.Controls.Add(Me.btnListaT)
        Me.GroupBox2.Controls.Add(Me.cboCampana)
        Me.GroupBox2.Controls.Add(Me.cboLista)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(369, 86)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(348, 607)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'chkComerciales
        '
        Me.chkComerciales.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkComerciales.Location = New System.Drawing.Point(54, 513)
        Me.chkComerciales.Name = "chkComerciales"
        Me.chkComerciales.Size = New System.Drawing.Size(280, 25)
        Me.chkComerciales.TabIndex = 313
        Me.chkComerciales.Text = "Incluir Comerciales"
        Me.chkComerciales.UseVisualStyleBackColor = True
        '
        'chkCerradas
        '
        Me.chkCerradas.AutoSize = True
        Me.chkCerradas.Location = New System.Drawing.Point(53, 16)
        Me.chkCerradas.Name = "chkCerradas"
        Me.chkCerradas.Size = New System.Drawing.Size(138, 25)
        Me.chkCerradas.TabIndex = 312
        Me.chkCerradas.Text = "Incluir Cerradas"
        Me.chkCerradas.UseVisualStyleBackColor = True
        '
        'chkAgendadas
        '
        Me.chkAgendadas.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAgendadas.Location = New System.Drawing.Point(54, 478)
        Me.chkAgendadas.Name = "chkAgendadas"
        Me.chkAgendadas.Size = New System.Drawing.Size(280, 25)
        Me.chkAgendadas.TabIndex = 311
        Me.chkAgendadas.Text = "Incluir Agendadas"
        Me.chkAgendadas.UseVisualStyleBackColor = True
        '
        'frameSit
        '
        Me.frameSit.Controls.Add(Me.cboSituacion)
        Me.frameSit.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frameSit.Location = New System.Drawing.Point(10, 396)
        Me.frameSit.Name = "frameSit"
        Me.frameSit.Size = New System.Drawing.Size(328, 58)
        Me.frameSit.TabIndex = 310
        Me.frameSit.TabStop = False
        Me.frameSit.Text = "Situación"
        Me.frameSit.Visible = False
        '
        'cboSituacion
        '
        Me.cboSituacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSituacion.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSituacion.FormattingEnabled = True
        Me.cboSituacion.Location = New System.Drawing.Point(44, 25)
        Me.cboSituacion.Margin = New System.Windows.Forms.Padding(2, 0, 2, 2)
        Me.cboSituacion.Name = "cboSituacion"
        Me.cboSituacion.Size = New System.Drawing.Size(280, 26)
        Me.cboSituacion.TabIndex = 307
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.cboResultado)
        Me.GroupBox14.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox14.Location = New System.Drawing.Point(10, 325)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(328, 58)
        Me.GroupBox14.TabIndex = 309
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Resultado"
        '
        'cboResultado
        '
        Me.cboResultado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboResultado.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboResultado.FormattingEnabled = True
        Me.cboResultado.Location = New System.Drawing.Point(44, 25)
        Me.cboResultado.Margin = New System.Windows.Forms.Padding(2, 0, 2, 2)
        Me.cboResultado.Name = "cboResultado"
        Me.cboResultado.Size = New System.Drawing.Size(280, 26)
        Me.cboResultado.TabIndex = 307
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.cboMotivo)
        Me.GroupBox13.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox13.Location = New System.Drawing.Point(10, 247)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(328, 63)
        Me.GroupBox13.TabIndex = 308
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Motivo"
        '
        'cboMotivo
        '
        Me.cboMotivo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMotivo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMotivo.FormattingEnabled = True
        Me.cboMotivo.Location = New System.Drawing.Point(44, 25)
        Me.cboMotivo.Margin = New System.Windows.Forms.Padding(2, 0, 2, 2)
        Me.cboMotivo.Name = "cboMotivo"
        Me.cboMotivo.Size = New System.Drawing.Size(280, 26)
        Me.cboMotivo.TabIndex = 307
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.cboAccion)
        Me.GroupBox12.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.Location = New System.Drawing.Point(10, 174)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(328, 58)
        Me.GroupBox12.TabIndex = 307
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Acción"
        '
        'cboAccion
        '
        Me.cboAccion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAccion.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAccion.FormattingEnabled = True
        Me.cboAccion.Location = New System.Drawing.Point(44, 25)
        Me.cboAccion.Margin = New System.Windows.Forms.Padding(2, 0, 2, 2)
        Me.cboAccion.Name = "cboAccion"
        Me.cboAccion.Size = New System.Drawing.Size(280, 26)
        Me.cboAccion.TabIndex = 307
        '
        'cboOperador
        '
        Me.cboOperador.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOperador.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOperador.FormattingEnabled = True
        Me.cboOperador.Location = New System.Drawing.Point(54, 124)
        Me.cboOperador.Margin = New System.Windows.Forms.Padding(2, 0, 2, 2)
        Me.cboOperador.Name = "cboOperador"
        Me.cboOperador.Size = New System.Drawing.Size(280, 26)
        Me.cboOperador.TabIndex = 306
        '
        'btnOperador
        '
        Me.btnOperador.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOperador.Image = Global.NorviNor.CRM.My.Resources.Resources.headphone_mic1
        Me.btnOperador.Location = New System.Drawing.Point(6, 123)
        Me.btnOperador.Name = "btnOperador"
        Me.btnOperador.Size = New System.Drawing.Size(41, 28)
        Me.btnOperador.TabIndex = 305
        Me.ToolTip1.SetToolTip(Me.btnOperador, "Haga clic para cargar todos los Colaboradores")
        Me.btnOperador.UseVisualStyleBackColor = True
        '
        'btnCampana
        '
        Me.btnCampana.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnCampana.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCampana.Image = Global.NorviNor.CRM.My.Resources.Resources.events1
        Me.btnCampana.Location = New System.Drawing.Point(6, 43)
        Me.btnCampana.Name = "btnCampana"
        Me.btnCampana.Size = New System.Drawing.Size(41, 28)
        Me.btnCampana.TabIndex = 304
        Me.ToolTip1.SetToolTip(Me.btnCampana, "Seleccione Campaña")
        Me.btnCampana.UseVisualStyleBackColor = True
        '
        'btnListaT
        '
        Me.btnListaT.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnListaT.Image = Global.NorviNor.CRM.My.Resources.Resources.text_list_numbers1
        Me.btnListaT.Location = New System.Drawing.Point(6, 83)
        Me.btnListaT.Name = "btnListaT"
        Me.btnListaT.Size = New System.Drawing.Size(41, 29)
        Me.btnListaT.TabIndex = 303
        Me.ToolTip1.SetToolTip(Me.btnListaT, "Seleccione lista de trabajo")
        Me.btnListaT.UseVisualStyleBackColor = True
        '
        'cboCampana
        '
        Me.cboCampana.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCampana.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCampana.FormattingEnabled = True
        Me.cboCampana.Location = New System.Drawing.Point(53, 44)
        Me.cboCampana.Margin = New System.Windows.Forms.Padding(2, 0, 2, 2)
        Me.cboCampana.Name = "cboCampana"
        Me.cboCampana.Size = New System.Drawing.Size(281, 26)
        Me.cboCampana.TabIndex = 302
        '
        'cboLista
        '
        Me.cboLista.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLista.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLista.FormattingEnabled = True
        Me.cboLista.Location = New System.Drawing.Point(54, 84)
        Me.cboLista.Margin = New System.Windows.Forms.Padding(2, 0, 2, 2)
        Me.cboLista.Name = "cboLista"
        Me.cboLista.Size = New System.Drawing.Size(280, 26)
        Me.cboLista.TabIndex = 301
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.GroupBox6)
        Me.GroupBox7.Controls.Add(Me.NumericUpDown1)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(4, 476)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(261, 55)
        Me.GroupBox7.TabIndex = 313
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Copias"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(136, 16)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(61, 26)
        Me.NumericUpDown1.TabIndex = 314
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.NumericUpDown1, "De 1 a 10 copias")
        Me.NumericUpDown1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Fecha
        '
        Me.Fecha.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fecha.BackColor = System.Drawing.SystemColors.Control
        Me.Fecha.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fecha.Location = New System.Drawing.Point(42, 49)
        Me.Fecha.Margin = New System.Windows.Forms.Padding(0)
        Me.Fecha.MaxSelectionCount = 730
        Me.Fecha.Name = "Fecha"
        Me.Fecha.ShowToday = False
        Me.Fecha.ShowTodayCircle = False
        Me.Fecha.TabIndex = 307
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnTodo)
        Me.GroupBox3.Controls.Add(Me.btnA)
        Me.GroupBox3.Controls.Add(Me.btn6)
        Me.GroupBox3.Controls.Add(Me.btnT)
        Me.GroupBox3.Controls.Add(Me.btnM)
        Me.GroupBox3.Controls.Add(Me.btnQ)
        Me.GroupBox3.Controls.Add(Me.GroupBox11)
        Me.GroupBox3.Controls.Add(Me.btnS)
        Me.GroupBox3.Controls.Add(Me.btnD)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(6, 247)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(261, 85)
        Me.GroupBox3.TabIndex = 308
        Me.GroupBox3.TabStop = False
        '
        'btnTodo
        '
        Me.btnTodo.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnTodo.Location = New System.Drawing.Point(232, 48)
        Me.btnTodo.Name = "btnTodo"
        Me.btnTodo.Size = New System.Drawing.Size(28, 30)
        Me.btnTodo.TabIndex = 21
        Me.btnTodo.TabStop = True
        Me.btnTodo.Text = "~"
        Me.btnTodo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.btnTodo, "Todo")
        Me.btnTodo.UseVisualStyleBackColor = True
        '
        'btnA
        '
        Me.btnA.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnA.Location = New System.Drawing.Point(182, 48)
        Me.btnA.Name = "btnA"
        Me.btnA.Size = New System.Drawing.Size(48, 30)
        Me.btnA.TabIndex = 20
        Me.btnA.TabStop = True
        Me.btnA.Text = "Año"
        Me.btnA.UseVisualStyleBackColor = True
        '
        'btn6
        '
        Me.btn6.Appearance = System.Windows.Forms.Appearance.Button
        Me.btn6.Location = New System.Drawing.Point(92, 48)
        Me.btn6.Name = "btn6"
        Me.btn6.Size = New System.Drawing.Size(88, 30)
        Me.btn6.TabIndex = 19
        Me.btn6.TabStop = True
        Me.btn6.Text = "Semestre"
        Me.btn6.UseVisualStyleBackColor = True
        '
        'btnT
        '
        Me.btnT.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnT.Location = New System.Drawing.Point(6, 48)
        Me.btnT.Name = "btnT"
        Me.btnT.Size = New System.Drawing.Size(85, 30)
        Me.btnT.TabIndex = 18
        Me.btnT.TabStop = True
        Me.btnT.Text = "Trimestre"
        Me.btnT.UseVisualStyleBackColor = True
        '
        'btnM
        '
        Me.btnM.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnM.Location = New System.Drawing.Point(210, 17)
        Me.btnM.Name = "btnM"
        Me.btnM.Size = New System.Drawing.Size(49, 30)
        Me.btnM.TabIndex = 17
        Me.btnM.TabStop = True
        Me.btnM.Text = "Mes"
        Me.btnM.UseVisualStyleBackColor = True
        '
        'btnQ
        '
        Me.btnQ.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnQ.Location = New System.Drawing.Point(123, 17)
        Me.btnQ.Name = "btnQ"
        Me.btnQ.Size = New System.Drawing.Size(87, 30)
        Me.btnQ.TabIndex = 16
        Me.btnQ.TabStop = True
        Me.btnQ.Text = "Quincena"
        Me.btnQ.UseVisualStyleBackColor = True
        '
        'btnS
        '
        Me.btnS.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnS.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnS.Location = New System.Drawing.Point(48, 17)
        Me.btnS.Name = "btnS"
        Me.btnS.Size = New System.Drawing.Size(76, 30)
        Me.btnS.TabIndex = 15
        Me.btnS.TabStop = True
        Me.btnS.Text = "Semana"
        Me.btnS.UseVisualStyleBackColor = True
        '
        'btnD
        '
        Me.btnD.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnD.Location = New System.Drawing.Point(6, 17)
        Me.btnD.Name = "btnD"
        Me.btnD.Size = New System.Drawing.Size(43, 30)
        Me.btnD.TabIndex = 14
        Me.btnD.TabStop = True
        Me.btnD.Text = "Día"
        Me.btnD.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Desde)
        Me.GroupBox4.Controls.Add(Me.Desde1)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(6, 347)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(261, 60)
        Me.GroupBox4.TabIndex = 309
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Desde "
        '
        'Desde
        '
        Me.Desde.Location = New System.Drawing.Point(78, 21)
        Me.Desde.MaxLength = 8
        Me.Desde.Name = "Desde"
        Me.Desde.Size = New System.Drawing.Size(105, 26)
        Me.Desde.TabIndex = 1
        '
        'Desde1
        '
        Me.Desde1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Desde1.Location = New System.Drawing.Point(60, 21)
        Me.Desde1.Name = "Desde1"
        Me.Desde1.Size = New System.Drawing.Size(14, 26)
        Me.Desde1.TabIndex = 0
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Hasta)
        Me.GroupBox5.Controls.Add(Me.Hasta1)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(5, 413)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(261, 57)
        Me.GroupBox5.TabIndex = 310
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Hasta "
        '
        'Hasta
        '
        Me.Hasta.Location = New System.Drawing.Point(78, 21)
        Me.Hasta.MaxLength = 8
        Me.Hasta.Name = "Hasta"
        Me.Hasta.Size = New System.Drawing.Size(105, 26)
        Me.Hasta.TabIndex = 2
        '
        'Hasta1
        '
        Me.Hasta1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Hasta1.Location = New System.Drawing.Point(60, 21)
        Me.Hasta1.Name = "Hasta1"
        Me.Hasta1.Size = New System.Drawing.Size(14, 26)
        Me.Hasta1.TabIndex = 0
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.GroupBox10)
        Me.GroupBox8.Controls.Add(Me.Fecha)
        Me.GroupBox8.Controls.Add(Me.GroupBox7)
        Me.GroupBox8.Controls.Add(Me.GroupBox5)
        Me.GroupBox8.Controls.Add(Me.GroupBox3)
        Me.GroupBox8.Controls.Add(Me.GroupBox4)
        Me.GroupBox8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(723, 86)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(273, 607)
        Me.GroupBox8.TabIndex = 311
        Me.GroupBox8.TabStop = False
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.cboImpresora)
        Me.GroupBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.Location = New System.Drawing.Point(6, 533)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(261, 68)
        Me.GroupBox10.TabIndex = 314
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Impresora"
        Me.GroupBox10.Visible = False
        '
        'cboImpresora
        '
        Me.cboImpresora.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboImpresora.FormattingEnabled = True
        Me.cboImpresora.Location = New System.Drawing.Point(6, 30)
        Me.cboImpresora.Name = "cboImpresora"
        Me.cboImpresora.Size = New System.Drawing.Size(249, 24)
        Me.cboImpresora.TabIndex = 1
        '
        'btnVideo
        '
        Me.btnVideo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnVideo.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnVideo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnVideo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVideo.Image = Global.NorviNor.CRM.My.Resources.Resources.youtube32
        Me.btnVideo.Location = New System.Drawing.Point(776, 6)
        Me.btnVideo.Name = "btnVideo"
        Me.btnVideo.Size = New System.Drawing.Size(50, 42)
        Me.btnVideo.TabIndex = 319
        Me.ToolTip1.SetToolTip(Me.btnVideo, "Ver vídeo")
        Me.btnVideo.UseVisualStyleBackColor = True
        '
        'btnManual
        '
        Me.btnManual.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnManual.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnManual.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnManual.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnManual.Image = Global.NorviNor.CRM.My.Resources.Resources.health
        Me.btnManual.Location = New System.Drawing.Point(724, 6)
        Me.btnManual.Name = "btnManual"
        Me.btnManual.Size = New System.Drawing.Size(50, 42)
        Me.btnManual.TabIndex = 318
        Me.ToolTip1.SetToolTip(Me.btnManual, "Ver Manual")
        Me.btnManual.UseVisualStyleBackColor = True
        '
        'btnInicio
        '
        Me.btnInicio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInicio.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnInicio.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnInicio.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInicio.Image = CType(resources.GetObject("btnInicio.Image"), System.Drawing.Image)
        Me.btnInicio.Location = New System.Drawing.Point(828, 6)
        Me.btnInicio.Name = "btnInicio"
        Me.btnInicio.Size = New System.Drawing.Size(114, 42)
        Me.btnInicio.TabIndex = 315
        Me.ToolTip1.SetToolTip(Me.btnInicio, "Vista prévia informe")
        Me.btnInicio.UseVisualStyleBackColor = True
        '
        'btnSalir
        '
        Me.btnSalir.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnSalir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalir.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalir.Image = Global.NorviNor.CRM.My.Resources.Resources.salir
        Me.btnSalir.Location = New System.Drawing.Point(944, 6)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(50, 42)
        Me.btnSalir.TabIndex = 316
        Me.btnSalir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSalir.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(12, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(277, 44)
        Me.Label1.TabIndex = 320
        Me.Label1.Text = "SELECCIONE INFORMES"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Green
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(369, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(301, 44)
        Me.Label2.TabIndex = 321
        Me.Label2.Text = "INDIQUE PARÁMETROS"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Blue
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(723, 51)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(274, 44)
        Me.Label3.TabIndex = 322
        Me.Label3.Text = "SELECCIONE EL PERÍODO"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnBorrarParametros
        '
        Me.btnBorrarParametros.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnBorrarParametros.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBorrarParametros.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBorrarParametros.ImageIndex = 11
        Me.btnBorrarParametros.ImageList = Me.ImageList1
        Me.btnBorrarParametros.Location = New System.Drawing.Point(676, 51)
        Me.btnBorrarParametros.Name = "btnBorrarParametros"
        Me.btnBorrarParametros.Size = New System.Drawing.Size(41, 44)
        Me.btnBorrarParametros.TabIndex = 325
        Me.ToolTip1.SetToolTip(Me.btnBorrarParametros, "Limpiar parámetros")
        Me.btnBorrarParametros.UseVisualStyleBackColor = True
        '
        'lblDemo
        '
        Me.lblDemo.BackColor = System.Drawing.Color.Transparent
        Me.lblDemo.Font = New System.Drawing.Font("Arial Rounded MT Bold", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDemo.ForeColor = System.Drawing.Color.White
        Me.lblDemo.Location = New System.Drawing.Point(12, -1)
        Me.lblDemo.Name = "lblDemo"
        Me.lblDemo.Size = New System.Drawing.Size(391, 49)
        Me.lblDemo.TabIndex = 323
        Me.lblDemo.Text = "MODO DEMO"
        Me.lblDemo.Visible = False
        '
        'stStatus
        '
        Me.stStatus.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Ayuda, Me.Progreso})
        Me.stStatus.Location = New System.Drawing.Point(0, 708)
        Me.stStatus.Name = "stStatus"
        Me.stStatus.Size = New System.Drawing.Size(1008, 22)
        Me.stStatus.TabIndex = 326
        Me.stStatus.Text = "StatusStrip1"
        '
        'Ayuda
        '
        Me.Ayuda.Name = "Ayuda"
        Me.Ayuda.Size = New System.Drawing.Size(660, 17)
        Me.Ayuda.Spring = True
        '
        'Progreso
        '
        Me.Progreso.Name = "Progreso"
        Me.Progreso.Size = New System.Drawing.Size(300, 16)
        '
        'frmInformes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 730)
        Me.Controls.Add(Me.stStatus)
        Me.Controls.Add(Me.btnBorrarParametros)
        Me.Controls.Add(Me.lblDemo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnVideo)
        Me.Controls.Add(Me.btnManual)
        Me.Controls.Add(Me.btnInicio)
        Me.Controls.Add(Me.btnSalir)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.chkPDF)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmInformes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Informes"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.frameSit.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.stStatus.ResumeLayout(False)
        Me.stStatus.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

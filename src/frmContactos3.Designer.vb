Partial Class frmContactos3
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Label2 As System.Windows.Forms.Label
        Dim Label1 As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
        Dim Label6 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmContactos3))
        Me.cboCargoRL = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.txtTelefono2 = New System.Windows.Forms.TextBox()
        Me.txtTelefono1 = New System.Windows.Forms.TextBox()
        Me.panCnae = New System.Windows.Forms.Panel()
        Me.txtEmpleados = New System.Windows.Forms.TextBox()
        Me.txtCnae = New System.Windows.Forms.TextBox()
        Me.txtCtaCotSS = New System.Windows.Forms.TextBox()
        Me.panProvincia = New System.Windows.Forms.Panel()
        Me.txtProvincia = New System.Windows.Forms.TextBox()
        Me.txtCP = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtPoblacion = New System.Windows.Forms.TextBox()
        Me.txtDomicilio = New System.Windows.Forms.TextBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.btnEnviarEmail = New System.Windows.Forms.Button()
        Me.txtAlias = New System.Windows.Forms.TextBox()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.btnTratamiento = New System.Windows.Forms.Button()
        Me.txtMovil = New System.Windows.Forms.TextBox()
        Me.txtSaldo = New System.Windows.Forms.TextBox()
        Me.btnTel1 = New System.Windows.Forms.Button()
        Me.lblTipoID = New System.Windows.Forms.Label()
        Me.txtCIF = New System.Windows.Forms.TextBox()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.cboCargo = New System.Windows.Forms.ComboBox()
        Me.txtContacto = New System.Windows.Forms.TextBox()
        Me.btnMovil = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblCL = New System.Windows.Forms.Label()
        Me.txtCampoLibre = New System.Windows.Forms.TextBox()
        Me.FConstitucion = New System.Windows.Forms.MaskedTextBox()
        Me.txtRL = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.txtEmailRL = New System.Windows.Forms.TextBox()
        Me.txtTelRL = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtNifRL = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.txtEmailBanco = New System.Windows.Forms.TextBox()
        Me.txtTelBanco = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtIBAN = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtContactoBanco = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtAsesoria = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtEmailAsesoria = New System.Windows.Forms.TextBox()
        Me.txtTelAsesoria = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtContactoAsesoria = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtRLT = New System.Windows.Forms.TextBox()
        Me.txtTelRLT = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtNombreRLT = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.chkRLT = New System.Windows.Forms.CheckBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.txtNotasT = New System.Windows.Forms.TextBox()
        Me.grTrabajadores = New System.Windows.Forms.GroupBox()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.btnGrabarD = New System.Windows.Forms.Button()
        Me.btnNuevoTrabajador = New System.Windows.Forms.Button()
        Me.btnEditar = New System.Windows.Forms.Button()
        Me.btnInforme = New System.Windows.Forms.Button()
        Me.grVentas = New System.Windows.Forms.GroupBox()
        Me.GridV = New System.Windows.Forms.DataGridView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnPDF = New System.Windows.Forms.Button()
        Label2 = New System.Windows.Forms.Label()
        Label1 = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        Label6 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.panCnae.SuspendLayout()
        Me.panProvincia.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.grTrabajadores.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grVentas.SuspendLayout()
        CType(Me.GridV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'Label2
        Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Label2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.White
        Label2.Location = New System.Drawing.Point(661, 1)
        Label2.Margin = New System.Windows.Forms.Padding(1)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(108, 26)
        Label2.TabIndex = 89
        Label2.Text = "Nombre Cial."
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label1
        Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.White
        Label1.Location = New System.Drawing.Point(1, 57)
        Label1.Margin = New System.Windows.Forms.Padding(1)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(108, 27)
        Label1.TabIndex = 369
        Label1.Text = "Domicilio"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label3
        Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Label3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.ForeColor = System.Drawing.Color.White
        Label3.Location = New System.Drawing.Point(331, 57)
        Label3.Margin = New System.Windows.Forms.Padding(1)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(108, 27)
        Label3.TabIndex = 371
        Label3.Text = "Población"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label6
        Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Label6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label6.ForeColor = System.Drawing.Color.White
        Label6.Location = New System.Drawing.Point(661, 57)
        Label6.Margin = New System.Windows.Forms.Padding(1)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(108, 27)
        Label6.TabIndex = 369
        Label6.Text = "CP | Provincia"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'cboCargoRL
        Me.cboCargoRL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboCargoRL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCargoRL.FormattingEnabled = True
        Me.cboCargoRL.Location = New System.Drawing.Point(2, 2)
        Me.cboCargoRL.Margin = New System.Windows.Forms.Padding(2, 2, 2, 0)
        Me.cboCargoRL.Name = "cboCargoRL"
        Me.cboCargoRL.Size = New System.Drawing.Size(106, 25)
        Me.cboCargoRL.TabIndex = 0
        'TableLayoutPanel2
        Me.TableLayoutPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.ColumnCount = 6
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.22222!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.22222!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.22222!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label15, 4, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel5, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.panCnae, 1, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.txtCtaCotSS, 3, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.panProvincia, 5, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label11, 2, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.Label14, 0, 5)
        Me.TableLayoutPanel2.Controls.Add(Label6, 4, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.txtPoblacion, 3, 2)
        Me.TableLayoutPanel2.Controls.Add(Label3, 2, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.txtDomicilio, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Label1, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.txtEmail, 5, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.btnEnviarEmail, 4, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.txtAlias, 5, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.txtNombre, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnTratamiento, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.txtMovil, 3, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.txtSaldo, 1, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.btnTel1, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Label2, 4, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblTipoID, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.txtCIF, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Button14, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cboCargo, 3, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.txtContacto, 4, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.btnMovil, 2, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Label4, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.lblCL, 2, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.txtCampoLibre, 3, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.FConstitucion, 5, 5)
        Me.TableLayoutPanel2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(5, 25)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 6
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(992, 171)
        Me.TableLayoutPanel2.TabIndex = 368
        'Label15
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(661, 142)
        Me.Label15.Margin = New System.Windows.Forms.Padding(1)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(108, 34)
        Me.Label15.TabIndex = 373
        Me.Label15.Text = "F. Constitución"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Panel5
        Me.Panel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel5.Controls.Add(Me.txtTelefono2)
        Me.Panel5.Controls.Add(Me.txtTelefono1)
        Me.Panel5.Location = New System.Drawing.Point(110, 85)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(220, 28)
        Me.Panel5.TabIndex = 378
        'txtTelefono2
        Me.txtTelefono2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTelefono2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelefono2.Location = New System.Drawing.Point(106, 0)
        Me.txtTelefono2.Margin = New System.Windows.Forms.Padding(0)
        Me.txtTelefono2.MaxLength = 25
        Me.txtTelefono2.Name = "txtTelefono2"
        Me.txtTelefono2.Size = New System.Drawing.Size(113, 27)
        Me.txtTelefono2.TabIndex = 0
        'txtTelefono1
        Me.txtTelefono1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTelefono1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelefono1.Location = New System.Drawing.Point(0, 0)
        Me.txtTelefono1.Margin = New System.Windows.Forms.Padding(0)
        Me.txtTelefono1.MaxLength = 25
        Me.txtTelefono1.Name = "txtTelefono1"
        Me.txtTelefono1.Size = New System.Drawing.Size(101, 27)
        Me.txtTelefono1.TabIndex = 0
        'panCnae
        Me.panCnae.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panCnae.Controls.Add(Me.txtEmpleados)
        Me.panCnae.Controls.Add(Me.txtCnae)
        Me.panCnae.Location = New System.Drawing.Point(110, 141)
        Me.panCnae.Margin = New System.Windows.Forms.Padding(0)
        Me.panCnae.Name = "panCnae"
        Me.panCnae.Size = New System.Drawing.Size(220, 36)
        Me.panCnae.TabIndex = 373
        'txtEmpleados
        Me.txtEmpleados.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtEmpleados.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmpleados.Location = New System.Drawing.Point(105, 1)
        Me.txtEmpleados.Margin = New System.Windows.Forms.Padding(0)
        Me.txtEmpleados.MaxLength = 6
        Me.txtEmpleados.Name = "txtEmpleados"
        Me.txtEmpleados.Size = New System.Drawing.Size(113, 27)
        Me.txtEmpleados.TabIndex = 1
        Me.txtEmpleados.Visible = False
        'txtCnae
        Me.txtCnae.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCnae.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCnae.Location = New System.Drawing.Point(2, 1)
        Me.txtCnae.Margin = New System.Windows.Forms.Padding(0)
        Me.txtCnae.MaxLength = 10
        Me.txtCnae.Name = "txtCnae"
        Me.txtCnae.Size = New System.Drawing.Size(99, 27)
        Me.txtCnae.TabIndex = 0
        'txtCtaCotSS
        Me.txtCtaCotSS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCtaCotSS.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCtaCotSS.Location = New System.Drawing.Point(440, 141)
        Me.txtCtaCotSS.Margin = New System.Windows.Forms.Padding(0)
        Me.txtCtaCotSS.MaxLength = 150
        Me.txtCtaCotSS.Name = "txtCtaCotSS"
        Me.txtCtaCotSS.Size = New System.Drawing.Size(220, 27)
        Me.txtCtaCotSS.TabIndex = 10
        'panProvincia
        Me.panProvincia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panProvincia.Controls.Add(Me.txtProvincia)
        Me.panProvincia.Controls.Add(Me.txtCP)
        Me.panProvincia.Location = New System.Drawing.Point(770, 56)
        Me.panProvincia.Margin = New System.Windows.Forms.Padding(0)
        Me.panProvincia.Name = "panProvincia"
        Me.panProvincia.Size = New System.Drawing.Size(222, 29)
        Me.panProvincia.TabIndex = 369
        'txtProvincia
        Me.txtProvincia.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProvincia.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProvincia.Location = New System.Drawing.Point(67, 1)
        Me.txtProvincia.Margin = New System.Windows.Forms.Padding(0)
        Me.txtProvincia.MaxLength = 150
        Me.txtProvincia.Name = "txtProvincia"
        Me.txtProvincia.Size = New System.Drawing.Size(153, 27)
        Me.txtProvincia.TabIndex = 1
        'txtCP
        Me.txtCP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCP.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCP.Location = New System.Drawing.Point(1, 1)
        Me.txtCP.Margin = New System.Windows.Forms.Padding(0)
        Me.txtCP.MaxLength = 10
        Me.txtCP.Name = "txtCP"
        Me.txtCP.Size = New System.Drawing.Size(64, 27)
        Me.txtCP.TabIndex = 0
        'Label11
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(331, 142)
        Me.Label11.Margin = New System.Windows.Forms.Padding(1)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(108, 34)
        Me.Label11.TabIndex = 372
        Me.Label11.Text = "Cta. Cotiz. SS"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label14
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(1, 142)
        Me.Label14.Margin = New System.Windows.Forms.Padding(1)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(108, 34)
        Me.Label14.TabIndex = 373
        Me.Label14.Text = "CNAE "
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtPoblacion
        Me.txtPoblacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPoblacion.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPoblacion.Location = New System.Drawing.Point(440, 56)
        Me.txtPoblacion.Margin = New System.Windows.Forms.Padding(0)
        Me.txtPoblacion.MaxLength = 150
        Me.txtPoblacion.Name = "txtPoblacion"
        Me.txtPoblacion.Size = New System.Drawing.Size(220, 27)
        Me.txtPoblacion.TabIndex = 5
        'txtDomicilio
        Me.txtDomicilio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDomicilio.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDomicilio.Location = New System.Drawing.Point(110, 56)
        Me.txtDomicilio.Margin = New System.Windows.Forms.Padding(0)
        Me.txtDomicilio.MaxLength = 150
        Me.txtDomicilio.Name = "txtDomicilio"
        Me.txtDomicilio.Size = New System.Drawing.Size(220, 27)
        Me.txtDomicilio.TabIndex = 4
        'txtEmail
        Me.txtEmail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtEmail.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(770, 85)
        Me.txtEmail.Margin = New System.Windows.Forms.Padding(0)
        Me.txtEmail.MaxLength = 100
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(222, 27)
        Me.txtEmail.TabIndex = 7
        'btnEnviarEmail
        Me.btnEnviarEmail.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnEnviarEmail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnEnviarEmail.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnEnviarEmail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnviarEmail.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.btnEnviarEmail.ForeColor = System.Drawing.Color.White
        Me.btnEnviarEmail.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEnviarEmail.Location = New System.Drawing.Point(661, 86)
        Me.btnEnviarEmail.Margin = New System.Windows.Forms.Padding(1, 1, 0, 0)
        Me.btnEnviarEmail.Name = "btnEnviarEmail"
        Me.btnEnviarEmail.Size = New System.Drawing.Size(109, 27)
        Me.btnEnviarEmail.TabIndex = 369
        Me.btnEnviarEmail.Text = "Email"
        Me.btnEnviarEmail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEnviarEmail.UseVisualStyleBackColor = False
        'txtAlias
        Me.txtAlias.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAlias.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAlias.Location = New System.Drawing.Point(770, 0)
        Me.txtAlias.Margin = New System.Windows.Forms.Padding(0)
        Me.txtAlias.MaxLength = 100
        Me.txtAlias.Name = "txtAlias"
        Me.txtAlias.Size = New System.Drawing.Size(222, 27)
        Me.txtAlias.TabIndex = 1
        'txtNombre
        Me.TableLayoutPanel2.SetColumnSpan(Me.txtNombre, 3)
        Me.txtNombre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNombre.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNombre.Location = New System.Drawing.Point(110, 0)
        Me.txtNombre.Margin = New System.Windows.Forms.Padding(0)
        Me.txtNombre.MaxLength = 150
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(550, 27)
        Me.txtNombre.TabIndex = 0
        'btnTratamiento
        Me.btnTratamiento.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnTratamiento.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnTratamiento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTratamiento.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTratamiento.ForeColor = System.Drawing.Color.White
        Me.btnTratamiento.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTratamiento.Location = New System.Drawing.Point(1, 1)
        Me.btnTratamiento.Margin = New System.Windows.Forms.Padding(1)
        Me.btnTratamiento.Name = "btnTratamiento"
        Me.btnTratamiento.Size = New System.Drawing.Size(108, 26)
        Me.btnTratamiento.TabIndex = 117
        Me.btnTratamiento.Text = "Razón Social"
        Me.btnTratamiento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnTratamiento.UseVisualStyleBackColor = False
        'txtMovil
        Me.txtMovil.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMovil.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMovil.Location = New System.Drawing.Point(440, 85)
        Me.txtMovil.Margin = New System.Windows.Forms.Padding(0)
        Me.txtMovil.MaxLength = 25
        Me.txtMovil.Name = "txtMovil"
        Me.txtMovil.Size = New System.Drawing.Size(220, 27)
        Me.txtMovil.TabIndex = 6
        'txtSaldo
        Me.txtSaldo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSaldo.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtSaldo.Location = New System.Drawing.Point(110, 113)
        Me.txtSaldo.Margin = New System.Windows.Forms.Padding(0)
        Me.txtSaldo.MaxLength = 15
        Me.txtSaldo.Name = "txtSaldo"
        Me.txtSaldo.Size = New System.Drawing.Size(220, 27)
        Me.txtSaldo.TabIndex = 8
        'btnTel1
        Me.btnTel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnTel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnTel1.FlatAppearance.BorderSize = 0
        Me.btnTel1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTel1.ForeColor = System.Drawing.Color.White
        Me.btnTel1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTel1.Location = New System.Drawing.Point(1, 86)
        Me.btnTel1.Margin = New System.Windows.Forms.Padding(1)
        Me.btnTel1.Name = "btnTel1"
        Me.btnTel1.Size = New System.Drawing.Size(108, 26)
        Me.btnTel1.TabIndex = 283
        Me.btnTel1.Text = "Teléfonos"
        Me.btnTel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnTel1.UseVisualStyleBackColor = False
        'lblTipoID
        Me.lblTipoID.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTipoID.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTipoID.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipoID.ForeColor = System.Drawing.Color.White
        Me.lblTipoID.Location = New System.Drawing.Point(1, 29)
        Me.lblTipoID.Margin = New System.Windows.Forms.Padding(1)
        Me.lblTipoID.Name = "lblTipoID"
        Me.lblTipoID.Size = New System.Drawing.Size(108, 26)
        Me.lblTipoID.TabIndex = 369
        Me.lblTipoID.Text = "CIF/NIF"
        Me.lblTipoID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtCIF
        Me.txtCIF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCIF.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCIF.Location = New System.Drawing.Point(110, 28)
        Me.txtCIF.Margin = New System.Windows.Forms.Padding(0)
        Me.txtCIF.MaxLength = 15
        Me.txtCIF.Name = "txtCIF"
        Me.txtCIF.Size = New System.Drawing.Size(220, 27)
        Me.txtCIF.TabIndex = 2
        'Button14
        Me.Button14.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.ForeColor = System.Drawing.Color.White
        Me.Button14.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button14.Location = New System.Drawing.Point(330, 28)
        Me.Button14.Margin = New System.Windows.Forms.Padding(0)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(110, 28)
        Me.Button14.TabIndex = 322
        Me.Button14.Text = "Contacto"
        Me.Button14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button14.UseVisualStyleBackColor = False
        'cboCargo
        Me.cboCargo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboCargo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCargo.FormattingEnabled = True
        Me.cboCargo.Location = New System.Drawing.Point(440, 30)
        Me.cboCargo.Margin = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.cboCargo.Name = "cboCargo"
        Me.cboCargo.Size = New System.Drawing.Size(220, 25)
        Me.cboCargo.TabIndex = 3
        'txtContacto
        Me.TableLayoutPanel2.SetColumnSpan(Me.txtContacto, 2)
        Me.txtContacto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtContacto.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContacto.Location = New System.Drawing.Point(660, 28)
        Me.txtContacto.Margin = New System.Windows.Forms.Padding(0)
        Me.txtContacto.MaxLength = 150
        Me.txtContacto.Name = "txtContacto"
        Me.txtContacto.Size = New System.Drawing.Size(332, 29)
        Me.txtContacto.TabIndex = 3
        'btnMovil
        Me.btnMovil.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnMovil.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMovil.FlatAppearance.BorderSize = 0
        Me.btnMovil.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMovil.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMovil.ForeColor = System.Drawing.Color.White
        Me.btnMovil.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMovil.Location = New System.Drawing.Point(331, 86)
        Me.btnMovil.Margin = New System.Windows.Forms.Padding(1)
        Me.btnMovil.Name = "btnMovil"
        Me.btnMovil.Size = New System.Drawing.Size(108, 26)
        Me.btnMovil.TabIndex = 301
        Me.btnMovil.Text = "Móvil"
        Me.btnMovil.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnMovil.UseVisualStyleBackColor = False
        'Label4
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(1, 114)
        Me.Label4.Margin = New System.Windows.Forms.Padding(1)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(108, 26)
        Me.Label4.TabIndex = 378
        Me.Label4.Text = "Contrato actual"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblCL
        Me.lblCL.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblCL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblCL.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.lblCL.ForeColor = System.Drawing.Color.White
        Me.lblCL.Location = New System.Drawing.Point(331, 114)
        Me.lblCL.Margin = New System.Windows.Forms.Padding(1)
        Me.lblCL.Name = "lblCL"
        Me.lblCL.Size = New System.Drawing.Size(108, 26)
        Me.lblCL.TabIndex = 369
        Me.lblCL.Text = "Campo Libre"
        Me.lblCL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtCampoLibre
        Me.TableLayoutPanel2.SetColumnSpan(Me.txtCampoLibre, 3)
        Me.txtCampoLibre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCampoLibre.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCampoLibre.Location = New System.Drawing.Point(440, 113)
        Me.txtCampoLibre.Margin = New System.Windows.Forms.Padding(0)
        Me.txtCampoLibre.MaxLength = 120
        Me.txtCampoLibre.Name = "txtCampoLibre"
        Me.txtCampoLibre.Size = New System.Drawing.Size(552, 27)
        Me.txtCampoLibre.TabIndex = 9
        'FConstitucion
        Me.FConstitucion.Dock = System.Windows.Forms.DockStyle.Left
        Me.FConstitucion.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FConstitucion.Location = New System.Drawing.Point(771, 142)
        Me.FConstitucion.Margin = New System.Windows.Forms.Padding(1)
        Me.FConstitucion.Mask = "00/00/0000"
        Me.FConstitucion.Name = "FConstitucion"
        Me.FConstitucion.Size = New System.Drawing.Size(100, 27)
        Me.FConstitucion.TabIndex = 379
        Me.FConstitucion.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.FConstitucion.ValidatingType = GetType(Date)
        'txtRL
        Me.txtRL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtRL.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRL.Location = New System.Drawing.Point(112, 2)
        Me.txtRL.Margin = New System.Windows.Forms.Padding(2)
        Me.txtRL.MaxLength = 150
        Me.txtRL.Name = "txtRL"
        Me.txtRL.Size = New System.Drawing.Size(216, 27)
        Me.txtRL.TabIndex = 0
        'GroupBox3
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBox3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(4, 215)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(1001, 58)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Representante legal de la Empresa"
        'TableLayoutPanel1
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 6
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.22222!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.22222!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.22222!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel6, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtNifRL, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCargoRL, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtRL, 1, 0)
        Me.TableLayoutPanel1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(5, 22)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(992, 31)
        Me.TableLayoutPanel1.TabIndex = 0
        'Panel6
        Me.Panel6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel6.Controls.Add(Me.txtEmailRL)
        Me.Panel6.Controls.Add(Me.txtTelRL)
        Me.Panel6.Location = New System.Drawing.Point(770, 0)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(222, 31)
        Me.Panel6.TabIndex = 378
        'txtEmailRL
        Me.txtEmailRL.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEmailRL.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmailRL.Location = New System.Drawing.Point(105, 2)
        Me.txtEmailRL.Margin = New System.Windows.Forms.Padding(2)
        Me.txtEmailRL.MaxLength = 100
        Me.txtEmailRL.Name = "txtEmailRL"
        Me.txtEmailRL.Size = New System.Drawing.Size(115, 27)
        Me.txtEmailRL.TabIndex = 1
        'txtTelRL
        Me.txtTelRL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTelRL.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelRL.Location = New System.Drawing.Point(2, 2)
        Me.txtTelRL.Margin = New System.Windows.Forms.Padding(0)
        Me.txtTelRL.MaxLength = 25
        Me.txtTelRL.Name = "txtTelRL"
        Me.txtTelRL.Size = New System.Drawing.Size(99, 27)
        Me.txtTelRL.TabIndex = 0
        'Label5
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(661, 1)
        Me.Label5.Margin = New System.Windows.Forms.Padding(1)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(108, 29)
        Me.Label5.TabIndex = 378
        Me.Label5.Text = "Tel. | Email"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtNifRL
        Me.txtNifRL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNifRL.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNifRL.Location = New System.Drawing.Point(442, 2)
        Me.txtNifRL.Margin = New System.Windows.Forms.Padding(2)
        Me.txtNifRL.MaxLength = 15
        Me.txtNifRL.Name = "txtNifRL"
        Me.txtNifRL.Size = New System.Drawing.Size(216, 27)
        Me.txtNifRL.TabIndex = 1
        'Label10
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(331, 1)
        Me.Label10.Margin = New System.Windows.Forms.Padding(1)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(108, 29)
        Me.Label10.TabIndex = 372
        Me.Label10.Text = "NIF"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'GroupBox4
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.TableLayoutPanel2)
        Me.GroupBox4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(4, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(1001, 208)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Empresa"
        'GroupBox1
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.TableLayoutPanel4)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(4, 279)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1001, 58)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Cuenta bancaria y contacto en Banco"
        'TableLayoutPanel4
        Me.TableLayoutPanel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel4.ColumnCount = 6
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.22222!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.22222!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.22222!))
        Me.TableLayoutPanel4.Controls.Add(Me.Panel4, 5, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label7, 4, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label27, 2, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.txtIBAN, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label17, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.txtContactoBanco, 3, 0)
        Me.TableLayoutPanel4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(5, 22)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(992, 30)
        Me.TableLayoutPanel4.TabIndex = 0
        'Panel4
        Me.Panel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.Controls.Add(Me.txtEmailBanco)
        Me.Panel4.Controls.Add(Me.txtTelBanco)
        Me.Panel4.Location = New System.Drawing.Point(770, 0)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(222, 30)
        Me.Panel4.TabIndex = 377
        'txtEmailBanco
        Me.txtEmailBanco.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEmailBanco.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmailBanco.Location = New System.Drawing.Point(105, 2)
        Me.txtEmailBanco.Margin = New System.Windows.Forms.Padding(2)
        Me.txtEmailBanco.MaxLength = 100
        Me.txtEmailBanco.Name = "txtEmailBanco"
        Me.txtEmailBanco.Size = New System.Drawing.Size(115, 27)
        Me.txtEmailBanco.TabIndex = 1
        'txtTelBanco
        Me.txtTelBanco.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelBanco.Location = New System.Drawing.Point(2, 2)
        Me.txtTelBanco.Margin = New System.Windows.Forms.Padding(0)
        Me.txtTelBanco.MaxLength = 25
        Me.txtTelBanco.Name = "txtTelBanco"
        Me.txtTelBanco.Size = New System.Drawing.Size(99, 27)
        Me.txtTelBanco.TabIndex = 0
        'Label7
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(661, 1)
        Me.Label7.Margin = New System.Windows.Forms.Padding(1)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(108, 28)
        Me.Label7.TabIndex = 377
        Me.Label7.Text = "Tel. | Email"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label27
        Me.Label27.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(331, 1)
        Me.Label27.Margin = New System.Windows.Forms.Padding(1)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(108, 28)
        Me.Label27.TabIndex = 377
        Me.Label27.Text = "Contacto"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtIBAN
        Me.txtIBAN.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtIBAN.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIBAN.Location = New System.Drawing.Point(112, 2)
        Me.txtIBAN.Margin = New System.Windows.Forms.Padding(2)
        Me.txtIBAN.MaxLength = 24
        Me.txtIBAN.Name = "txtIBAN"
        Me.txtIBAN.Size = New System.Drawing.Size(216, 27)
        Me.txtIBAN.TabIndex = 0
        'Label17
        Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(1, 1)
        Me.Label17.Margin = New System.Windows.Forms.Padding(1)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(108, 28)
        Me.Label17.TabIndex = 373
        Me.Label17.Text = "IBAN"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtContactoBanco
        Me.txtContactoBanco.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtContactoBanco.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContactoBanco.Location = New System.Drawing.Point(442, 2)
        Me.txtContactoBanco.Margin = New System.Windows.Forms.Padding(2)
        Me.txtContactoBanco.MaxLength = 150
        Me.txtContactoBanco.Name = "txtContactoBanco"
        Me.txtContactoBanco.Size = New System.Drawing.Size(216, 27)
        Me.txtContactoBanco.TabIndex = 1
        'GroupBox2
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.TableLayoutPanel5)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(4, 343)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1001, 58)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Gestoría"
        'TableLayoutPanel5
        Me.TableLayoutPanel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel5.ColumnCount = 6
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.22222!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.22222!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.22222!))
        Me.TableLayoutPanel5.Controls.Add(Me.txtAsesoria, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Panel1, 5, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Label19, 4, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Label20, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.txtContactoAsesoria, 3, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Label21, 2, 0)
        Me.TableLayoutPanel5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(5, 22)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(992, 30)
        Me.TableLayoutPanel5.TabIndex = 0
        'txtAsesoria
        Me.txtAsesoria.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAsesoria.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAsesoria.Location = New System.Drawing.Point(112, 2)
        Me.txtAsesoria.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAsesoria.MaxLength = 150
        Me.txtAsesoria.Name = "txtAsesoria"
        Me.txtAsesoria.Size = New System.Drawing.Size(216, 25)
        Me.txtAsesoria.TabIndex = 0
        'Panel1
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.txtEmailAsesoria)
        Me.Panel1.Controls.Add(Me.txtTelAsesoria)
        Me.Panel1.Location = New System.Drawing.Point(770, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(222, 30)
        Me.Panel1.TabIndex = 376
        'txtEmailAsesoria
        Me.txtEmailAsesoria.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEmailAsesoria.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmailAsesoria.Location = New System.Drawing.Point(105, 2)
        Me.txtEmailAsesoria.Margin = New System.Windows.Forms.Padding(2)
        Me.txtEmailAsesoria.MaxLength = 100
        Me.txtEmailAsesoria.Name = "txtEmailAsesoria"
        Me.txtEmailAsesoria.Size = New System.Drawing.Size(115, 25)
        Me.txtEmailAsesoria.TabIndex = 1
        'txtTelAsesoria
        Me.txtTelAsesoria.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTelAsesoria.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelAsesoria.Location = New System.Drawing.Point(2, 2)
        Me.txtTelAsesoria.Margin = New System.Windows.Forms.Padding(0)
        Me.txtTelAsesoria.MaxLength = 25
        Me.txtTelAsesoria.Name = "txtTelAsesoria"
        Me.txtTelAsesoria.Size = New System.Drawing.Size(99, 25)
        Me.txtTelAsesoria.TabIndex = 0
        'Label19
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(661, 1)
        Me.Label19.Margin = New System.Windows.Forms.Padding(1)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(108, 28)
        Me.Label19.TabIndex = 373
        Me.Label19.Text = "Tel. | Email"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label20
        Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(1, 1)
        Me.Label20.Margin = New System.Windows.Forms.Padding(1)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(108, 28)
        Me.Label20.TabIndex = 373
        Me.Label20.Text = "Nombre"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtContactoAsesoria
        Me.txtContactoAsesoria.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtContactoAsesoria.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContactoAsesoria.Location = New System.Drawing.Point(442, 2)
        Me.txtContactoAsesoria.Margin = New System.Windows.Forms.Padding(2)
        Me.txtContactoAsesoria.MaxLength = 150
        Me.txtContactoAsesoria.Name = "txtContactoAsesoria"
        Me.txtContactoAsesoria.Size = New System.Drawing.Size(216, 25)
        Me.txtContactoAsesoria.TabIndex = 1
        'Label21
        Me.Label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(331, 1)
        Me.Label21.Margin = New System.Windows.Forms.Padding(1)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(108, 28)
        Me.Label21.TabIndex = 372
        Me.Label21.Text = "Contacto"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'GroupBox5
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.TableLayoutPanel6)
        Me.GroupBox5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(4, 407)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(1001, 58)
        Me.GroupBox5.TabIndex = 4
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Representante Legal de los trabajadores"
        'TableLayoutPanel6
        Me.TableLayoutPanel6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel6.ColumnCount = 6
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.22222!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.22222!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.22222!))
        Me.TableLayoutPanel6.Controls.Add(Me.Panel2, 5, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Label31, 4, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Label29, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.txtNombreRLT, 3, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Label30, 2, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.chkRLT, 1, 0)
        Me.TableLayoutPanel6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(5, 22)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 1
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(992, 30)
        Me.TableLayoutPanel6.TabIndex = 0
        'Panel2
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.txtRLT)
        Me.Panel2.Controls.Add(Me.txtTelRLT)
        Me.Panel2.Location = New System.Drawing.Point(770, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(222, 30)
        Me.Panel2.TabIndex = 377
        'txtRLT
        Me.txtRLT.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRLT.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRLT.Location = New System.Drawing.Point(105, 2)
        Me.txtRLT.Margin = New System.Windows.Forms.Padding(2)
        Me.txtRLT.MaxLength = 100
        Me.txtRLT.Name = "txtRLT"
        Me.txtRLT.Size = New System.Drawing.Size(115, 27)
        Me.txtRLT.TabIndex = 1
        'txtTelRLT
        Me.txtTelRLT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTelRLT.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelRLT.Location = New System.Drawing.Point(2, 2)
        Me.txtTelRLT.Margin = New System.Windows.Forms.Padding(0)
        Me.txtTelRLT.MaxLength = 25
        Me.txtTelRLT.Name = "txtTelRLT"
        Me.txtTelRLT.Size = New System.Drawing.Size(99, 27)
        Me.txtTelRLT.TabIndex = 0
        'Label31
        Me.Label31.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label31.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.Location = New System.Drawing.Point(661, 1)
        Me.Label31.Margin = New System.Windows.Forms.Padding(1)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(108, 28)
        Me.Label31.TabIndex = 376
        Me.Label31.Text = "Tel. | Email"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label29
        Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label29.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Location = New System.Drawing.Point(1, 1)
        Me.Label29.Margin = New System.Windows.Forms.Padding(1)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(108, 28)
        Me.Label29.TabIndex = 373
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtNombreRLT
        Me.txtNombreRLT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNombreRLT.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNombreRLT.Location = New System.Drawing.Point(442, 2)
        Me.txtNombreRLT.Margin = New System.Windows.Forms.Padding(2)
        Me.txtNombreRLT.MaxLength = 150
        Me.txtNombreRLT.Name = "txtNombreRLT"
        Me.txtNombreRLT.Size = New System.Drawing.Size(216, 27)
        Me.txtNombreRLT.TabIndex = 1
        'Label30
        Me.Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label30.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Location = New System.Drawing.Point(331, 1)
        Me.Label30.Margin = New System.Windows.Forms.Padding(1)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(108, 28)
        Me.Label30.TabIndex = 372
        Me.Label30.Text = "Nombre"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'chkRLT
        Me.chkRLT.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkRLT.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkRLT.Location = New System.Drawing.Point(113, 3)
        Me.chkRLT.Name = "chkRLT"
        Me.chkRLT.Size = New System.Drawing.Size(170, 24)
        Me.chkRLT.TabIndex = 0
        Me.chkRLT.Text = "Hay representante legal"
        Me.chkRLT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkRLT.UseVisualStyleBackColor = True
        'GroupBox6
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.txtNotasT)
        Me.GroupBox6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(4, 471)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(804, 75)
        Me.GroupBox6.TabIndex = 5
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Notas"
        'txtNotasT
        Me.txtNotasT.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNotasT.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotasT.Location = New System.Drawing.Point(4, 23)
        Me.txtNotasT.Margin = New System.Windows.Forms.Padding(2)
        Me.txtNotasT.MaxLength = 2500
        Me.txtNotasT.Multiline = True
        Me.txtNotasT.Name = "txtNotasT"
        Me.txtNotasT.Size = New System.Drawing.Size(795, 47)
        Me.txtNotasT.TabIndex = 0
        'grTrabajadores
        Me.grTrabajadores.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grTrabajadores.Controls.Add(Me.Grid)
        Me.grTrabajadores.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grTrabajadores.Location = New System.Drawing.Point(329, 551)
        Me.grTrabajadores.Name = "grTrabajadores"
        Me.grTrabajadores.Size = New System.Drawing.Size(624, 165)
        Me.grTrabajadores.TabIndex = 377
        Me.grTrabajadores.TabStop = False
        Me.grTrabajadores.Text = "Trabajadores"
        'Grid
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grid.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.Grid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Location = New System.Drawing.Point(6, 23)
        Me.Grid.Name = "Grid"
        Me.Grid.ReadOnly = True
        Me.Grid.RowHeadersVisible = False
        Me.Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid.Size = New System.Drawing.Size(612, 136)
        Me.Grid.TabIndex = 0
        'btnSalir
        Me.btnSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSalir.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnSalir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalir.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalir.Image = Global.NorviNor.CRM.My.Resources.Resources.salir
        Me.btnSalir.Location = New System.Drawing.Point(955, 480)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(44, 65)
        Me.btnSalir.TabIndex = 379
        Me.ToolTip1.SetToolTip(Me.btnSalir, "Salir (recuerde guardar los cambios  antes)")
        Me.btnSalir.UseVisualStyleBackColor = True
        'btnGrabarD
        Me.btnGrabarD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGrabarD.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnGrabarD.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnGrabarD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGrabarD.Image = CType(resources.GetObject("btnGrabarD.Image"), System.Drawing.Image)
        Me.btnGrabarD.Location = New System.Drawing.Point(814, 480)
        Me.btnGrabarD.Name = "btnGrabarD"
        Me.btnGrabarD.Size = New System.Drawing.Size(45, 65)
        Me.btnGrabarD.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.btnGrabarD, "Guardar datos")
        Me.btnGrabarD.UseVisualStyleBackColor = True
        'btnNuevoTrabajador
        Me.btnNuevoTrabajador.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNuevoTrabajador.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnNuevoTrabajador.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnNuevoTrabajador.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNuevoTrabajador.Image = Global.NorviNor.CRM.My.Resources.Resources.page
        Me.btnNuevoTrabajador.Location = New System.Drawing.Point(956, 562)
        Me.btnNuevoTrabajador.Name = "btnNuevoTrabajador"
        Me.btnNuevoTrabajador.Size = New System.Drawing.Size(44, 44)
        Me.btnNuevoTrabajador.TabIndex = 380
        Me.ToolTip1.SetToolTip(Me.btnNuevoTrabajador, "Dar de alta de trabajador(a)")
        Me.btnNuevoTrabajador.UseVisualStyleBackColor = True
        'btnEditar
        Me.btnEditar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditar.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnEditar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnEditar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditar.Image = Global.NorviNor.CRM.My.Resources.Resources.user_edit
        Me.btnEditar.Location = New System.Drawing.Point(956, 612)
        Me.btnEditar.Name = "btnEditar"
        Me.btnEditar.Size = New System.Drawing.Size(44, 44)
        Me.btnEditar.TabIndex = 381
        Me.ToolTip1.SetToolTip(Me.btnEditar, "Editar actual trabajador(a)")
        Me.btnEditar.UseVisualStyleBackColor = True
        'btnInforme
        Me.btnInforme.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInforme.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnInforme.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnInforme.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInforme.Image = Global.NorviNor.CRM.My.Resources.Resources.printer
        Me.btnInforme.Location = New System.Drawing.Point(908, 480)
        Me.btnInforme.Name = "btnInforme"
        Me.btnInforme.Size = New System.Drawing.Size(45, 65)
        Me.btnInforme.TabIndex = 383
        Me.ToolTip1.SetToolTip(Me.btnInforme, "Ver Informe")
        Me.btnInforme.UseVisualStyleBackColor = True
        'grVentas
        Me.grVentas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grVentas.Controls.Add(Me.GridV)
        Me.grVentas.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grVentas.Location = New System.Drawing.Point(4, 551)
        Me.grVentas.Name = "grVentas"
        Me.grVentas.Size = New System.Drawing.Size(319, 165)
        Me.grVentas.TabIndex = 384
        Me.grVentas.TabStop = False
        Me.grVentas.Text = "Ventas"
        'GridV
        Me.GridV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridV.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.GridV.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridV.Location = New System.Drawing.Point(6, 23)
        Me.GridV.Name = "GridV"
        Me.GridV.ReadOnly = True
        Me.GridV.RowHeadersVisible = False
        Me.GridV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridV.Size = New System.Drawing.Size(307, 136)
        Me.GridV.TabIndex = 0
        'btnPDF
        Me.btnPDF.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPDF.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnPDF.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnPDF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPDF.Image = Global.NorviNor.CRM.My.Resources.Resources.file_extension_pdf
        Me.btnPDF.Location = New System.Drawing.Point(861, 480)
        Me.btnPDF.Name = "btnPDF"
        Me.btnPDF.Size = New System.Drawing.Size(45, 65)
        Me.btnPDF.TabIndex = 404
        Me.ToolTip1.SetToolTip(Me.btnPDF, "Ver Informe PDF")
        Me.btnPDF.UseVisualStyleBackColor = True
        'frmContactos3
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.btnPDF)
        Me.Controls.Add(Me.grVentas)
        Me.Controls.Add(Me.btnGrabarD)
        Me.Controls.Add(Me.btnInforme)
        Me.Controls.Add(Me.grTrabajadores)
        Me.Controls.Add(Me.btnEditar)
        Me.Controls.Add(Me.btnNuevoTrabajador)
        Me.Controls.Add(Me.btnSalir)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmContactos3"
        Me.Text = "Datos para Contratos de Formación"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.panCnae.ResumeLayout(False)
        Me.panCnae.PerformLayout()
        Me.panProvincia.ResumeLayout(False)
        Me.panProvincia.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.grTrabajadores.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grVentas.ResumeLayout(False)
        CType(Me.GridV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class

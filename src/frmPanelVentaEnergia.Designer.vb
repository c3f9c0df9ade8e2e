<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPanelVentaEnergia
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Label6 As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
        Dim Label1 As System.Windows.Forms.Label
        Dim Label5 As System.Windows.Forms.Label
        Dim Label7 As System.Windows.Forms.Label
        Dim Label8 As System.Windows.Forms.Label
        Dim Label9 As System.Windows.Forms.Label
        Dim Label10 As System.Windows.Forms.Label
        Dim Label12 As System.Windows.Forms.Label
        Dim Label13 As System.Windows.Forms.Label
        Dim Label17 As System.Windows.Forms.Label
        Dim Label11 As System.Windows.Forms.Label
        Dim Label14 As System.Windows.Forms.Label
        Dim Label15 As System.Windows.Forms.Label
        Dim Label18 As System.Windows.Forms.Label
        Dim Label19 As System.Windows.Forms.Label
        Dim Label20 As System.Windows.Forms.Label
        Dim Label21 As System.Windows.Forms.Label
        Dim Label22 As System.Windows.Forms.Label
        Dim Label23 As System.Windows.Forms.Label
        Dim Label4 As System.Windows.Forms.Label
        Dim Label25 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPanelVentaEnergia))
        Me.txtTelefono1 = New System.Windows.Forms.TextBox()
        Me.txtCnae = New System.Windows.Forms.TextBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.lblTipoID = New System.Windows.Forms.Label()
        Me.txtCIF = New System.Windows.Forms.TextBox()
        Me.txtCampoLibre = New System.Windows.Forms.TextBox()
        Me.cboTratamiento = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnPDF = New System.Windows.Forms.Button()
        Me.btnGrabarD = New System.Windows.Forms.Button()
        Me.btnInforme = New System.Windows.Forms.Button()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.grpApe1 = New System.Windows.Forms.GroupBox()
        Me.txtApellido1 = New System.Windows.Forms.TextBox()
        Me.grpApe2 = New System.Windows.Forms.GroupBox()
        Me.txtApellido2 = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtP6 = New System.Windows.Forms.TextBox()
        Me.txtP5 = New System.Windows.Forms.TextBox()
        Me.txtP4 = New System.Windows.Forms.TextBox()
        Me.txtP3 = New System.Windows.Forms.TextBox()
        Me.txtP2 = New System.Windows.Forms.TextBox()
        Me.txtP1 = New System.Windows.Forms.TextBox()
        Me.chkViviendaH = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtCProvinciaS = New System.Windows.Forms.TextBox()
        Me.txtPoblacionS = New System.Windows.Forms.TextBox()
        Me.txtPisoS = New System.Windows.Forms.TextBox()
        Me.txtNumeroS = New System.Windows.Forms.TextBox()
        Me.txtAclaradorS = New System.Windows.Forms.TextBox()
        Me.txtDomicilioS = New System.Windows.Forms.TextBox()
        Me.txtProvinciaS = New System.Windows.Forms.TextBox()
        Me.txtCPS = New System.Windows.Forms.TextBox()
        Me.cboTipoViaS = New System.Windows.Forms.ComboBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.chkDireccion = New System.Windows.Forms.CheckBox()
        Me.txtCProvT = New System.Windows.Forms.TextBox()
        Me.txtPoblacionT = New System.Windows.Forms.TextBox()
        Me.txtPisoT = New System.Windows.Forms.TextBox()
        Me.txtNumeroT = New System.Windows.Forms.TextBox()
        Me.txtAclaradorT = New System.Windows.Forms.TextBox()
        Me.txtDomicilioT = New System.Windows.Forms.TextBox()
        Me.txtProvinciaT = New System.Windows.Forms.TextBox()
        Me.txtCpT = New System.Windows.Forms.TextBox()
        Me.cboTipoViaT = New System.Windows.Forms.ComboBox()
        Me.txtNombrePersona = New System.Windows.Forms.TextBox()
        Me.grpNombre = New System.Windows.Forms.GroupBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.txtMovil = New System.Windows.Forms.TextBox()
        Me.txtTelefono3 = New System.Windows.Forms.TextBox()
        Me.txtTelefono2 = New System.Windows.Forms.TextBox()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.txtIBAN = New System.Windows.Forms.TextBox()
        Me.linkNorvinor = New System.Windows.Forms.PictureBox()
        Label6 = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        Label1 = New System.Windows.Forms.Label()
        Label5 = New System.Windows.Forms.Label()
        Label7 = New System.Windows.Forms.Label()
        Label8 = New System.Windows.Forms.Label()
        Label9 = New System.Windows.Forms.Label()
        Label10 = New System.Windows.Forms.Label()
        Label12 = New System.Windows.Forms.Label()
        Label13 = New System.Windows.Forms.Label()
        Label17 = New System.Windows.Forms.Label()
        Label11 = New System.Windows.Forms.Label()
        Label14 = New System.Windows.Forms.Label()
        Label15 = New System.Windows.Forms.Label()
        Label18 = New System.Windows.Forms.Label()
        Label19 = New System.Windows.Forms.Label()
        Label20 = New System.Windows.Forms.Label()
        Label21 = New System.Windows.Forms.Label()
        Label22 = New System.Windows.Forms.Label()
        Label23 = New System.Windows.Forms.Label()
        Label4 = New System.Windows.Forms.Label()
        Label25 = New System.Windows.Forms.Label()
        Me.grpApe1.SuspendLayout()
        Me.grpApe2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.grpNombre.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.linkNorvinor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label6
        '
        Label6.BackColor = System.Drawing.Color.Transparent
        Label6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label6.ForeColor = System.Drawing.Color.Black
        Label6.Location = New System.Drawing.Point(631, 87)
        Label6.Margin = New System.Windows.Forms.Padding(1)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(91, 27)
        Label6.TabIndex = 372
        Label6.Text = "Provincia"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Label3.BackColor = System.Drawing.Color.Transparent
        Label3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.ForeColor = System.Drawing.Color.Black
        Label3.Location = New System.Drawing.Point(9, 58)
        Label3.Margin = New System.Windows.Forms.Padding(1)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(133, 27)
        Label3.TabIndex = 374
        Label3.Text = "Aclarador"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Label1.BackColor = System.Drawing.Color.Transparent
        Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.Black
        Label1.Location = New System.Drawing.Point(675, 27)
        Label1.Margin = New System.Windows.Forms.Padding(1)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(47, 27)
        Label1.TabIndex = 380
        Label1.Text = "Nº"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Label5.BackColor = System.Drawing.Color.Transparent
        Label5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label5.ForeColor = System.Drawing.Color.Black
        Label5.Location = New System.Drawing.Point(805, 30)
        Label5.Margin = New System.Windows.Forms.Padding(1)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(81, 27)
        Label5.TabIndex = 381
        Label5.Text = "Piso-Puerta"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Label7.BackColor = System.Drawing.Color.Transparent
        Label7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label7.ForeColor = System.Drawing.Color.Black
        Label7.Image = Global.NorviNor.CRM.My.Resources.Resources.find1
        Label7.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Label7.Location = New System.Drawing.Point(9, 85)
        Label7.Margin = New System.Windows.Forms.Padding(1)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(133, 27)
        Label7.TabIndex = 383
        Label7.Text = "CP | Población        "
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        AddHandler Label7.Click, AddressOf Label7_Click
        AddHandler Label7.Click, AddressOf Me.Label7_Click
        '
        'Label8
        '
        Label8.BackColor = System.Drawing.Color.Transparent
        Label8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label8.ForeColor = System.Drawing.Color.Black
        Label8.Location = New System.Drawing.Point(805, 28)
        Label8.Margin = New System.Windows.Forms.Padding(1)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(81, 27)
        Label8.TabIndex = 381
        Label8.Text = "Piso-Puerta"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Label9.BackColor = System.Drawing.Color.Transparent
        Label9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label9.ForeColor = System.Drawing.Color.Black
        Label9.Location = New System.Drawing.Point(675, 30)
        Label9.Margin = New System.Windows.Forms.Padding(1)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(47, 27)
        Label9.TabIndex = 380
        Label9.Text = "Nº"
        Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Label10.BackColor = System.Drawing.Color.Transparent
        Label10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label10.ForeColor = System.Drawing.Color.Black
        Label10.Location = New System.Drawing.Point(571, 86)
        Label10.Margin = New System.Windows.Forms.Padding(1)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(151, 27)
        Label10.TabIndex = 372
        Label10.Text = "Provincia"
        Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Label12.BackColor = System.Drawing.Color.Transparent
        Label12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label12.ForeColor = System.Drawing.Color.Black
        Label12.Location = New System.Drawing.Point(9, 58)
        Label12.Margin = New System.Windows.Forms.Padding(1)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(133, 27)
        Label12.TabIndex = 374
        Label12.Text = "Aclarador"
        Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Label13.BackColor = System.Drawing.Color.Transparent
        Label13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label13.ForeColor = System.Drawing.Color.Black
        Label13.Location = New System.Drawing.Point(305, 93)
        Label13.Margin = New System.Windows.Forms.Padding(1)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(67, 27)
        Label13.TabIndex = 384
        Label13.Text = "Teléfonos"
        Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Label17.BackColor = System.Drawing.Color.Transparent
        Label17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label17.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label17.ForeColor = System.Drawing.Color.Black
        Label17.Location = New System.Drawing.Point(446, 121)
        Label17.Margin = New System.Windows.Forms.Padding(1)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(59, 27)
        Label17.TabIndex = 386
        Label17.Text = "Email"
        Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Label11.BackColor = System.Drawing.Color.Transparent
        Label11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label11.ForeColor = System.Drawing.Color.Black
        Label11.Location = New System.Drawing.Point(9, 114)
        Label11.Margin = New System.Windows.Forms.Padding(1)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(133, 27)
        Label11.TabIndex = 388
        Label11.Text = "CUPS"
        Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Label14.BackColor = System.Drawing.Color.Transparent
        Label14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label14.ForeColor = System.Drawing.Color.Black
        Label14.Location = New System.Drawing.Point(-2, 142)
        Label14.Margin = New System.Windows.Forms.Padding(1)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(133, 27)
        Label14.TabIndex = 389
        Label14.Text = "Potencia contratada"
        Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Label15.BackColor = System.Drawing.Color.Transparent
        Label15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label15.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label15.ForeColor = System.Drawing.Color.Black
        Label15.Location = New System.Drawing.Point(145, 142)
        Label15.Margin = New System.Windows.Forms.Padding(1)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(39, 27)
        Label15.TabIndex = 391
        Label15.Text = "P1"
        Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Label18.BackColor = System.Drawing.Color.Transparent
        Label18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label18.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label18.ForeColor = System.Drawing.Color.Black
        Label18.Location = New System.Drawing.Point(281, 142)
        Label18.Margin = New System.Windows.Forms.Padding(1)
        Label18.Name = "Label18"
        Label18.Size = New System.Drawing.Size(39, 27)
        Label18.TabIndex = 393
        Label18.Text = "P2"
        Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Label19.BackColor = System.Drawing.Color.Transparent
        Label19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label19.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label19.ForeColor = System.Drawing.Color.Black
        Label19.Location = New System.Drawing.Point(412, 142)
        Label19.Margin = New System.Windows.Forms.Padding(1)
        Label19.Name = "Label19"
        Label19.Size = New System.Drawing.Size(33, 27)
        Label19.TabIndex = 395
        Label19.Text = "P3"
        Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Label20.BackColor = System.Drawing.Color.Transparent
        Label20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label20.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label20.ForeColor = System.Drawing.Color.Black
        Label20.Location = New System.Drawing.Point(526, 142)
        Label20.Margin = New System.Windows.Forms.Padding(1)
        Label20.Name = "Label20"
        Label20.Size = New System.Drawing.Size(42, 27)
        Label20.TabIndex = 397
        Label20.Text = "P4"
        Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Label21.BackColor = System.Drawing.Color.Transparent
        Label21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label21.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label21.ForeColor = System.Drawing.Color.Black
        Label21.Location = New System.Drawing.Point(683, 142)
        Label21.Margin = New System.Windows.Forms.Padding(1)
        Label21.Name = "Label21"
        Label21.Size = New System.Drawing.Size(39, 27)
        Label21.TabIndex = 399
        Label21.Text = "P5"
        Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Label22.BackColor = System.Drawing.Color.Transparent
        Label22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label22.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label22.ForeColor = System.Drawing.Color.Black
        Label22.Location = New System.Drawing.Point(814, 142)
        Label22.Margin = New System.Windows.Forms.Padding(1)
        Label22.Name = "Label22"
        Label22.Size = New System.Drawing.Size(39, 27)
        Label22.TabIndex = 401
        Label22.Text = "P6"
        Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Label23.BackColor = System.Drawing.Color.Transparent
        Label23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label23.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label23.ForeColor = System.Drawing.Color.Black
        Label23.Location = New System.Drawing.Point(787, 94)
        Label23.Margin = New System.Windows.Forms.Padding(1)
        Label23.Name = "Label23"
        Label23.Size = New System.Drawing.Size(67, 27)
        Label23.TabIndex = 393
        Label23.Text = "Móvil"
        Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Label4.BackColor = System.Drawing.Color.Transparent
        Label4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label4.ForeColor = System.Drawing.Color.Black
        Label4.Image = Global.NorviNor.CRM.My.Resources.Resources.find1
        Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Label4.Location = New System.Drawing.Point(9, 85)
        Label4.Margin = New System.Windows.Forms.Padding(1)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(133, 27)
        Label4.TabIndex = 386
        Label4.Text = "CP | Población        "
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        AddHandler Label4.Click, AddressOf Label4_Click
        AddHandler Label4.Click, AddressOf Me.Label4_Click
        '
        'Label25
        '
        Label25.BackColor = System.Drawing.Color.White
        Label25.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label25.Font = New System.Drawing.Font("Segoe UI Black", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label25.ForeColor = System.Drawing.Color.RoyalBlue
        Label25.Location = New System.Drawing.Point(-4, -5)
        Label25.Margin = New System.Windows.Forms.Padding(1)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(1016, 80)
        Label25.TabIndex = 410
        Label25.Text = "Formulario de venta (Energía)"
        Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTelefono1
        '
        Me.txtTelefono1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTelefono1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelefono1.Location = New System.Drawing.Point(381, 93)
        Me.txtTelefono1.Margin = New System.Windows.Forms.Padding(0)
        Me.txtTelefono1.MaxLength = 25
        Me.txtTelefono1.Name = "txtTelefono1"
        Me.txtTelefono1.Size = New System.Drawing.Size(128, 27)
        Me.txtTelefono1.TabIndex = 2
        '
        'txtCnae
        '
        Me.txtCnae.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCnae.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCnae.Location = New System.Drawing.Point(508, 0)
        Me.txtCnae.Margin = New System.Windows.Forms.Padding(0)
        Me.txtCnae.MaxLength = 10
        Me.txtCnae.Name = "txtCnae"
        Me.txtCnae.ReadOnly = True
        Me.txtCnae.Size = New System.Drawing.Size(60, 27)
        Me.txtCnae.TabIndex = 0
        Me.txtCnae.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtEmail
        '
        Me.txtEmail.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(509, 121)
        Me.txtEmail.Margin = New System.Windows.Forms.Padding(0)
        Me.txtEmail.MaxLength = 100
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(478, 27)
        Me.txtEmail.TabIndex = 7
        '
        'lblTipoID
        '
        Me.lblTipoID.BackColor = System.Drawing.Color.Transparent
        Me.lblTipoID.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipoID.ForeColor = System.Drawing.Color.Black
        Me.lblTipoID.Location = New System.Drawing.Point(35, 93)
        Me.lblTipoID.Margin = New System.Windows.Forms.Padding(1)
        Me.lblTipoID.Name = "lblTipoID"
        Me.lblTipoID.Size = New System.Drawing.Size(108, 26)
        Me.lblTipoID.TabIndex = 369
        Me.lblTipoID.Text = "NIF-NIE-CIF"
        Me.lblTipoID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblTipoID, "NIF-NIE (persona física) - CIF (empresa)")
        '
        'txtCIF
        '
        Me.txtCIF.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCIF.Location = New System.Drawing.Point(144, 93)
        Me.txtCIF.Margin = New System.Windows.Forms.Padding(0)
        Me.txtCIF.MaxLength = 15
        Me.txtCIF.Name = "txtCIF"
        Me.txtCIF.Size = New System.Drawing.Size(144, 27)
        Me.txtCIF.TabIndex = 1
        '
        'txtCampoLibre
        '
        Me.txtCampoLibre.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCampoLibre.Location = New System.Drawing.Point(146, 113)
        Me.txtCampoLibre.Margin = New System.Windows.Forms.Padding(0)
        Me.txtCampoLibre.MaxLength = 120
        Me.txtCampoLibre.Name = "txtCampoLibre"
        Me.txtCampoLibre.Size = New System.Drawing.Size(509, 27)
        Me.txtCampoLibre.TabIndex = 8
        '
        'cboTratamiento
        '
        Me.cboTratamiento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTratamiento.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTratamiento.FormattingEnabled = True
        Me.cboTratamiento.Location = New System.Drawing.Point(12, 25)
        Me.cboTratamiento.Margin = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.cboTratamiento.Name = "cboTratamiento"
        Me.cboTratamiento.Size = New System.Drawing.Size(130, 28)
        Me.cboTratamiento.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(26, 121)
        Me.Label2.Margin = New System.Windows.Forms.Padding(1)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(108, 26)
        Me.Label2.TabIndex = 387
        Me.Label2.Text = "IBAN"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label2, "NIF-NIE (persona física) - CIF (empresa)")
        '
        'btnPDF
        '
        Me.btnPDF.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPDF.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnPDF.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnPDF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPDF.Image = Global.NorviNor.CRM.My.Resources.Resources.file_extension_pdf
        Me.btnPDF.Location = New System.Drawing.Point(823, 4)
        Me.btnPDF.Name = "btnPDF"
        Me.btnPDF.Size = New System.Drawing.Size(45, 65)
        Me.btnPDF.TabIndex = 408
        Me.ToolTip1.SetToolTip(Me.btnPDF, "Ver Informe PDF")
        Me.btnPDF.UseVisualStyleBackColor = True
        Me.btnPDF.Visible = False
        '
        'btnGrabarD
        '
        Me.btnGrabarD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGrabarD.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnGrabarD.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnGrabarD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGrabarD.Image = CType(resources.GetObject("btnGrabarD.Image"), System.Drawing.Image)
        Me.btnGrabarD.Location = New System.Drawing.Point(901, 4)
        Me.btnGrabarD.Name = "btnGrabarD"
        Me.btnGrabarD.Size = New System.Drawing.Size(45, 65)
        Me.btnGrabarD.TabIndex = 405
        Me.ToolTip1.SetToolTip(Me.btnGrabarD, "Guardar datos")
        Me.btnGrabarD.UseVisualStyleBackColor = True
        '
        'btnInforme
        '
        Me.btnInforme.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInforme.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnInforme.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnInforme.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInforme.Image = Global.NorviNor.CRM.My.Resources.Resources.printer
        Me.btnInforme.Location = New System.Drawing.Point(772, 4)
        Me.btnInforme.Name = "btnInforme"
        Me.btnInforme.Size = New System.Drawing.Size(45, 65)
        Me.btnInforme.TabIndex = 407
        Me.ToolTip1.SetToolTip(Me.btnInforme, "Ver Informe")
        Me.btnInforme.UseVisualStyleBackColor = True
        Me.btnInforme.Visible = False
        '
        'btnSalir
        '
        Me.btnSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSalir.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnSalir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalir.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalir.Image = Global.NorviNor.CRM.My.Resources.Resources.salir
        Me.btnSalir.Location = New System.Drawing.Point(952, 4)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(44, 65)
        Me.btnSalir.TabIndex = 406
        Me.ToolTip1.SetToolTip(Me.btnSalir, "Salir (recuerde guardar los cambios  antes)")
        Me.btnSalir.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(7, 66)
        Me.Label24.Margin = New System.Windows.Forms.Padding(1)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(131, 26)
        Me.Label24.TabIndex = 394
        Me.Label24.Text = "Nombre completo"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label24, "NIF-NIE (persona física) - CIF (empresa)")
        '
        'grpApe1
        '
        Me.grpApe1.Controls.Add(Me.txtApellido1)
        Me.grpApe1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpApe1.Location = New System.Drawing.Point(476, 3)
        Me.grpApe1.Name = "grpApe1"
        Me.grpApe1.Size = New System.Drawing.Size(258, 59)
        Me.grpApe1.TabIndex = 370
        Me.grpApe1.TabStop = False
        Me.grpApe1.Text = "Apellido 1"
        '
        'txtApellido1
        '
        Me.txtApellido1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtApellido1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtApellido1.Location = New System.Drawing.Point(4, 24)
        Me.txtApellido1.Margin = New System.Windows.Forms.Padding(0)
        Me.txtApellido1.MaxLength = 100
        Me.txtApellido1.Name = "txtApellido1"
        Me.txtApellido1.Size = New System.Drawing.Size(250, 27)
        Me.txtApellido1.TabIndex = 0
        '
        'grpApe2
        '
        Me.grpApe2.Controls.Add(Me.txtApellido2)
        Me.grpApe2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpApe2.Location = New System.Drawing.Point(733, 3)
        Me.grpApe2.Name = "grpApe2"
        Me.grpApe2.Size = New System.Drawing.Size(258, 59)
        Me.grpApe2.TabIndex = 371
        Me.grpApe2.TabStop = False
        Me.grpApe2.Text = "Apellido 2"
        '
        'txtApellido2
        '
        Me.txtApellido2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtApellido2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtApellido2.Location = New System.Drawing.Point(4, 24)
        Me.txtApellido2.Margin = New System.Windows.Forms.Padding(0)
        Me.txtApellido2.MaxLength = 100
        Me.txtApellido2.Name = "txtApellido2"
        Me.txtApellido2.Size = New System.Drawing.Size(250, 27)
        Me.txtApellido2.TabIndex = 0
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Label22)
        Me.GroupBox5.Controls.Add(Me.txtP6)
        Me.GroupBox5.Controls.Add(Label21)
        Me.GroupBox5.Controls.Add(Me.txtP5)
        Me.GroupBox5.Controls.Add(Label20)
        Me.GroupBox5.Controls.Add(Me.txtP4)
        Me.GroupBox5.Controls.Add(Label19)
        Me.GroupBox5.Controls.Add(Me.txtP3)
        Me.GroupBox5.Controls.Add(Label18)
        Me.GroupBox5.Controls.Add(Me.txtP2)
        Me.GroupBox5.Controls.Add(Label15)
        Me.GroupBox5.Controls.Add(Me.txtP1)
        Me.GroupBox5.Controls.Add(Label14)
        Me.GroupBox5.Controls.Add(Label11)
        Me.GroupBox5.Controls.Add(Me.chkViviendaH)
        Me.GroupBox5.Controls.Add(Me.txtCnae)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.txtCampoLibre)
        Me.GroupBox5.Controls.Add(Me.txtCProvinciaS)
        Me.GroupBox5.Controls.Add(Me.txtPoblacionS)
        Me.GroupBox5.Controls.Add(Label7)
        Me.GroupBox5.Controls.Add(Me.txtPisoS)
        Me.GroupBox5.Controls.Add(Label5)
        Me.GroupBox5.Controls.Add(Label1)
        Me.GroupBox5.Controls.Add(Me.txtNumeroS)
        Me.GroupBox5.Controls.Add(Me.txtAclaradorS)
        Me.GroupBox5.Controls.Add(Me.txtDomicilioS)
        Me.GroupBox5.Controls.Add(Me.txtProvinciaS)
        Me.GroupBox5.Controls.Add(Me.txtCPS)
        Me.GroupBox5.Controls.Add(Label6)
        Me.GroupBox5.Controls.Add(Label3)
        Me.GroupBox5.Controls.Add(Me.cboTipoViaS)
        Me.GroupBox5.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(6, 91)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(991, 179)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Datos de Suministro            "
        '
        'txtP6
        '
        Me.txtP6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtP6.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtP6.Location = New System.Drawing.Point(861, 142)
        Me.txtP6.Margin = New System.Windows.Forms.Padding(0)
        Me.txtP6.MaxLength = 10
        Me.txtP6.Name = "txtP6"
        Me.txtP6.Size = New System.Drawing.Size(79, 27)
        Me.txtP6.TabIndex = 14
        Me.txtP6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtP5
        '
        Me.txtP5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtP5.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtP5.Location = New System.Drawing.Point(725, 142)
        Me.txtP5.Margin = New System.Windows.Forms.Padding(0)
        Me.txtP5.MaxLength = 10
        Me.txtP5.Name = "txtP5"
        Me.txtP5.Size = New System.Drawing.Size(79, 27)
        Me.txtP5.TabIndex = 13
        Me.txtP5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtP4
        '
        Me.txtP4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtP4.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtP4.Location = New System.Drawing.Point(576, 142)
        Me.txtP4.Margin = New System.Windows.Forms.Padding(0)
        Me.txtP4.MaxLength = 10
        Me.txtP4.Name = "txtP4"
        Me.txtP4.Size = New System.Drawing.Size(79, 27)
        Me.txtP4.TabIndex = 12
        Me.txtP4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtP3
        '
        Me.txtP3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtP3.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtP3.Location = New System.Drawing.Point(446, 142)
        Me.txtP3.Margin = New System.Windows.Forms.Padding(0)
        Me.txtP3.MaxLength = 10
        Me.txtP3.Name = "txtP3"
        Me.txtP3.Size = New System.Drawing.Size(79, 27)
        Me.txtP3.TabIndex = 11
        Me.txtP3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtP2
        '
        Me.txtP2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtP2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtP2.Location = New System.Drawing.Point(323, 142)
        Me.txtP2.Margin = New System.Windows.Forms.Padding(0)
        Me.txtP2.MaxLength = 10
        Me.txtP2.Name = "txtP2"
        Me.txtP2.Size = New System.Drawing.Size(79, 27)
        Me.txtP2.TabIndex = 10
        Me.txtP2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtP1
        '
        Me.txtP1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtP1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtP1.Location = New System.Drawing.Point(187, 142)
        Me.txtP1.Margin = New System.Windows.Forms.Padding(0)
        Me.txtP1.MaxLength = 10
        Me.txtP1.Name = "txtP1"
        Me.txtP1.Size = New System.Drawing.Size(79, 27)
        Me.txtP1.TabIndex = 9
        Me.txtP1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkViviendaH
        '
        Me.chkViviendaH.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkViviendaH.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkViviendaH.Location = New System.Drawing.Point(233, 0)
        Me.chkViviendaH.Name = "chkViviendaH"
        Me.chkViviendaH.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.chkViviendaH.Size = New System.Drawing.Size(204, 26)
        Me.chkViviendaH.TabIndex = 387
        Me.chkViviendaH.Text = "|   ¿ es vivienda habitual ? "
        Me.chkViviendaH.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkViviendaH.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.White
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(438, 0)
        Me.Label16.Margin = New System.Windows.Forms.Padding(1)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(85, 26)
        Me.Label16.TabIndex = 385
        Me.Label16.Text = "|  CNAE     "
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCProvinciaS
        '
        Me.txtCProvinciaS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCProvinciaS.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCProvinciaS.Location = New System.Drawing.Point(946, 85)
        Me.txtCProvinciaS.Margin = New System.Windows.Forms.Padding(0)
        Me.txtCProvinciaS.MaxLength = 10
        Me.txtCProvinciaS.Name = "txtCProvinciaS"
        Me.txtCProvinciaS.ReadOnly = True
        Me.txtCProvinciaS.Size = New System.Drawing.Size(37, 27)
        Me.txtCProvinciaS.TabIndex = 385
        Me.txtCProvinciaS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPoblacionS
        '
        Me.txtPoblacionS.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPoblacionS.Location = New System.Drawing.Point(211, 85)
        Me.txtPoblacionS.Margin = New System.Windows.Forms.Padding(0)
        Me.txtPoblacionS.MaxLength = 150
        Me.txtPoblacionS.Name = "txtPoblacionS"
        Me.txtPoblacionS.Size = New System.Drawing.Size(444, 27)
        Me.txtPoblacionS.TabIndex = 5
        '
        'txtPisoS
        '
        Me.txtPisoS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtPisoS.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPisoS.Location = New System.Drawing.Point(895, 29)
        Me.txtPisoS.Margin = New System.Windows.Forms.Padding(0)
        Me.txtPisoS.MaxLength = 10
        Me.txtPisoS.Name = "txtPisoS"
        Me.txtPisoS.Size = New System.Drawing.Size(88, 27)
        Me.txtPisoS.TabIndex = 3
        '
        'txtNumeroS
        '
        Me.txtNumeroS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtNumeroS.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumeroS.Location = New System.Drawing.Point(725, 27)
        Me.txtNumeroS.Margin = New System.Windows.Forms.Padding(0)
        Me.txtNumeroS.MaxLength = 10
        Me.txtNumeroS.Name = "txtNumeroS"
        Me.txtNumeroS.Size = New System.Drawing.Size(79, 27)
        Me.txtNumeroS.TabIndex = 2
        '
        'txtAclaradorS
        '
        Me.txtAclaradorS.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAclaradorS.Location = New System.Drawing.Point(146, 57)
        Me.txtAclaradorS.Margin = New System.Windows.Forms.Padding(0)
        Me.txtAclaradorS.MaxLength = 150
        Me.txtAclaradorS.Name = "txtAclaradorS"
        Me.txtAclaradorS.Size = New System.Drawing.Size(509, 27)
        Me.txtAclaradorS.TabIndex = 4
        '
        'txtDomicilioS
        '
        Me.txtDomicilioS.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDomicilioS.Location = New System.Drawing.Point(146, 29)
        Me.txtDomicilioS.Margin = New System.Windows.Forms.Padding(0)
        Me.txtDomicilioS.MaxLength = 150
        Me.txtDomicilioS.Name = "txtDomicilioS"
        Me.txtDomicilioS.Size = New System.Drawing.Size(509, 27)
        Me.txtDomicilioS.TabIndex = 1
        '
        'txtProvinciaS
        '
        Me.txtProvinciaS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProvinciaS.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProvinciaS.Location = New System.Drawing.Point(725, 85)
        Me.txtProvinciaS.Margin = New System.Windows.Forms.Padding(0)
        Me.txtProvinciaS.MaxLength = 150
        Me.txtProvinciaS.Name = "txtProvinciaS"
        Me.txtProvinciaS.Size = New System.Drawing.Size(215, 27)
        Me.txtProvinciaS.TabIndex = 7
        '
        'txtCPS
        '
        Me.txtCPS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCPS.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCPS.Location = New System.Drawing.Point(146, 85)
        Me.txtCPS.Margin = New System.Windows.Forms.Padding(0)
        Me.txtCPS.MaxLength = 10
        Me.txtCPS.Name = "txtCPS"
        Me.txtCPS.Size = New System.Drawing.Size(64, 27)
        Me.txtCPS.TabIndex = 6
        '
        'cboTipoViaS
        '
        Me.cboTipoViaS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipoViaS.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTipoViaS.FormattingEnabled = True
        Me.cboTipoViaS.Location = New System.Drawing.Point(9, 28)
        Me.cboTipoViaS.Margin = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.cboTipoViaS.Name = "cboTipoViaS"
        Me.cboTipoViaS.Size = New System.Drawing.Size(133, 28)
        Me.cboTipoViaS.TabIndex = 0
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Label4)
        Me.GroupBox6.Controls.Add(Me.chkDireccion)
        Me.GroupBox6.Controls.Add(Me.txtCProvT)
        Me.GroupBox6.Controls.Add(Me.txtPoblacionT)
        Me.GroupBox6.Controls.Add(Me.txtPisoT)
        Me.GroupBox6.Controls.Add(Label8)
        Me.GroupBox6.Controls.Add(Label9)
        Me.GroupBox6.Controls.Add(Me.txtNumeroT)
        Me.GroupBox6.Controls.Add(Me.txtAclaradorT)
        Me.GroupBox6.Controls.Add(Me.txtDomicilioT)
        Me.GroupBox6.Controls.Add(Me.txtProvinciaT)
        Me.GroupBox6.Controls.Add(Me.txtCpT)
        Me.GroupBox6.Controls.Add(Label10)
        Me.GroupBox6.Controls.Add(Label12)
        Me.GroupBox6.Controls.Add(Me.cboTipoViaT)
        Me.GroupBox6.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(5, 284)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(991, 123)
        Me.GroupBox6.TabIndex = 3
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Dirección del Titular           "
        '
        'chkDireccion
        '
        Me.chkDireccion.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDireccion.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDireccion.Location = New System.Drawing.Point(233, 0)
        Me.chkDireccion.Name = "chkDireccion"
        Me.chkDireccion.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.chkDireccion.Size = New System.Drawing.Size(264, 26)
        Me.chkDireccion.TabIndex = 0
        Me.chkDireccion.Text = "| igual a la dirección de Suministro"
        Me.chkDireccion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDireccion.UseVisualStyleBackColor = True
        '
        'txtCProvT
        '
        Me.txtCProvT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCProvT.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCProvT.Location = New System.Drawing.Point(946, 85)
        Me.txtCProvT.Margin = New System.Windows.Forms.Padding(0)
        Me.txtCProvT.MaxLength = 10
        Me.txtCProvT.Name = "txtCProvT"
        Me.txtCProvT.ReadOnly = True
        Me.txtCProvT.Size = New System.Drawing.Size(37, 27)
        Me.txtCProvT.TabIndex = 385
        Me.txtCProvT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPoblacionT
        '
        Me.txtPoblacionT.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPoblacionT.Location = New System.Drawing.Point(211, 85)
        Me.txtPoblacionT.Margin = New System.Windows.Forms.Padding(0)
        Me.txtPoblacionT.MaxLength = 150
        Me.txtPoblacionT.Name = "txtPoblacionT"
        Me.txtPoblacionT.Size = New System.Drawing.Size(444, 27)
        Me.txtPoblacionT.TabIndex = 6
        '
        'txtPisoT
        '
        Me.txtPisoT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtPisoT.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPisoT.Location = New System.Drawing.Point(895, 27)
        Me.txtPisoT.Margin = New System.Windows.Forms.Padding(0)
        Me.txtPisoT.MaxLength = 10
        Me.txtPisoT.Name = "txtPisoT"
        Me.txtPisoT.Size = New System.Drawing.Size(88, 27)
        Me.txtPisoT.TabIndex = 4
        '
        'txtNumeroT
        '
        Me.txtNumeroT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtNumeroT.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumeroT.Location = New System.Drawing.Point(725, 30)
        Me.txtNumeroT.Margin = New System.Windows.Forms.Padding(0)
        Me.txtNumeroT.MaxLength = 10
        Me.txtNumeroT.Name = "txtNumeroT"
        Me.txtNumeroT.Size = New System.Drawing.Size(79, 27)
        Me.txtNumeroT.TabIndex = 3
        '
        'txtAclaradorT
        '
        Me.txtAclaradorT.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAclaradorT.Location = New System.Drawing.Point(146, 57)
        Me.txtAclaradorT.Margin = New System.Windows.Forms.Padding(0)
        Me.txtAclaradorT.MaxLength = 150
        Me.txtAclaradorT.Name = "txtAclaradorT"
        Me.txtAclaradorT.Size = New System.Drawing.Size(509, 27)
        Me.txtAclaradorT.TabIndex = 5
        '
        'txtDomicilioT
        '
        Me.txtDomicilioT.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDomicilioT.Location = New System.Drawing.Point(146, 29)
        Me.txtDomicilioT.Margin = New System.Windows.Forms.Padding(0)
        Me.txtDomicilioT.MaxLength = 150
        Me.txtDomicilioT.Name = "txtDomicilioT"
        Me.txtDomicilioT.Size = New System.Drawing.Size(509, 27)
        Me.txtDomicilioT.TabIndex = 2
        '
        'txtProvinciaT
        '
        Me.txtProvinciaT.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProvinciaT.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProvinciaT.Location = New System.Drawing.Point(725, 85)
        Me.txtProvinciaT.Margin = New System.Windows.Forms.Padding(0)
        Me.txtProvinciaT.MaxLength = 150
        Me.txtProvinciaT.Name = "txtProvinciaT"
        Me.txtProvinciaT.Size = New System.Drawing.Size(215, 27)
        Me.txtProvinciaT.TabIndex = 8
        '
        'txtCpT
        '
        Me.txtCpT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCpT.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCpT.Location = New System.Drawing.Point(146, 85)
        Me.txtCpT.Margin = New System.Windows.Forms.Padding(0)
        Me.txtCpT.MaxLength = 10
        Me.txtCpT.Name = "txtCpT"
        Me.txtCpT.Size = New System.Drawing.Size(64, 27)
        Me.txtCpT.TabIndex = 7
        '
        'cboTipoViaT
        '
        Me.cboTipoViaT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipoViaT.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTipoViaT.FormattingEnabled = True
        Me.cboTipoViaT.Location = New System.Drawing.Point(9, 28)
        Me.cboTipoViaT.Margin = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.cboTipoViaT.Name = "cboTipoViaT"
        Me.cboTipoViaT.Size = New System.Drawing.Size(133, 28)
        Me.cboTipoViaT.TabIndex = 1
        '
        'txtNombrePersona
        '
        Me.txtNombrePersona.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNombrePersona.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNombrePersona.Location = New System.Drawing.Point(4, 24)
        Me.txtNombrePersona.Margin = New System.Windows.Forms.Padding(0)
        Me.txtNombrePersona.MaxLength = 100
        Me.txtNombrePersona.Name = "txtNombrePersona"
        Me.txtNombrePersona.Size = New System.Drawing.Size(324, 27)
        Me.txtNombrePersona.TabIndex = 0
        '
        'grpNombre
        '
        Me.grpNombre.Controls.Add(Me.txtNombrePersona)
        Me.grpNombre.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpNombre.Location = New System.Drawing.Point(145, 3)
        Me.grpNombre.Name = "grpNombre"
        Me.grpNombre.Size = New System.Drawing.Size(332, 59)
        Me.grpNombre.TabIndex = 369
        Me.grpNombre.TabStop = False
        Me.grpNombre.Text = "Nombre"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label24)
        Me.GroupBox7.Controls.Add(Label23)
        Me.GroupBox7.Controls.Add(Me.txtMovil)
        Me.GroupBox7.Controls.Add(Me.txtTelefono3)
        Me.GroupBox7.Controls.Add(Me.txtTelefono2)
        Me.GroupBox7.Controls.Add(Me.txtNombre)
        Me.GroupBox7.Controls.Add(Me.txtIBAN)
        Me.GroupBox7.Controls.Add(Me.Label2)
        Me.GroupBox7.Controls.Add(Label17)
        Me.GroupBox7.Controls.Add(Label13)
        Me.GroupBox7.Controls.Add(Me.txtTelefono1)
        Me.GroupBox7.Controls.Add(Me.grpApe2)
        Me.GroupBox7.Controls.Add(Me.cboTratamiento)
        Me.GroupBox7.Controls.Add(Me.grpApe1)
        Me.GroupBox7.Controls.Add(Me.txtEmail)
        Me.GroupBox7.Controls.Add(Me.grpNombre)
        Me.GroupBox7.Controls.Add(Me.lblTipoID)
        Me.GroupBox7.Controls.Add(Me.txtCIF)
        Me.GroupBox7.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(5, 421)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(991, 156)
        Me.GroupBox7.TabIndex = 4
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Titular"
        '
        'txtMovil
        '
        Me.txtMovil.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtMovil.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMovil.Location = New System.Drawing.Point(859, 93)
        Me.txtMovil.Margin = New System.Windows.Forms.Padding(0)
        Me.txtMovil.MaxLength = 25
        Me.txtMovil.Name = "txtMovil"
        Me.txtMovil.Size = New System.Drawing.Size(128, 27)
        Me.txtMovil.TabIndex = 5
        '
        'txtTelefono3
        '
        Me.txtTelefono3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTelefono3.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelefono3.Location = New System.Drawing.Point(639, 93)
        Me.txtTelefono3.Margin = New System.Windows.Forms.Padding(0)
        Me.txtTelefono3.MaxLength = 25
        Me.txtTelefono3.Name = "txtTelefono3"
        Me.txtTelefono3.Size = New System.Drawing.Size(128, 27)
        Me.txtTelefono3.TabIndex = 4
        '
        'txtTelefono2
        '
        Me.txtTelefono2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTelefono2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelefono2.Location = New System.Drawing.Point(510, 93)
        Me.txtTelefono2.Margin = New System.Windows.Forms.Padding(0)
        Me.txtTelefono2.MaxLength = 25
        Me.txtTelefono2.Name = "txtTelefono2"
        Me.txtTelefono2.Size = New System.Drawing.Size(128, 27)
        Me.txtTelefono2.TabIndex = 3
        '
        'txtNombre
        '
        Me.txtNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNombre.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNombre.Location = New System.Drawing.Point(144, 65)
        Me.txtNombre.Margin = New System.Windows.Forms.Padding(0)
        Me.txtNombre.MaxLength = 100
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.ReadOnly = True
        Me.txtNombre.Size = New System.Drawing.Size(843, 27)
        Me.txtNombre.TabIndex = 389
        '
        'txtIBAN
        '
        Me.txtIBAN.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIBAN.Location = New System.Drawing.Point(144, 121)
        Me.txtIBAN.Margin = New System.Windows.Forms.Padding(0)
        Me.txtIBAN.MaxLength = 24
        Me.txtIBAN.Name = "txtIBAN"
        Me.txtIBAN.Size = New System.Drawing.Size(212, 27)
        Me.txtIBAN.TabIndex = 6
        '
        'linkNorvinor
        '
        Me.linkNorvinor.Location = New System.Drawing.Point(4, 2)
        Me.linkNorvinor.Name = "linkNorvinor"
        Me.linkNorvinor.Size = New System.Drawing.Size(180, 70)
        Me.linkNorvinor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.linkNorvinor.TabIndex = 409
        Me.linkNorvinor.TabStop = False
        '
        'frmPanelVentaEnergia
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1008, 582)
        Me.Controls.Add(Me.linkNorvinor)
        Me.Controls.Add(Me.btnPDF)
        Me.Controls.Add(Me.btnGrabarD)
        Me.Controls.Add(Me.btnInforme)
        Me.Controls.Add(Me.btnSalir)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Label25)
        Me.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmPanelVentaEnergia"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.grpApe1.ResumeLayout(False)
        Me.grpApe1.PerformLayout()
        Me.grpApe2.ResumeLayout(False)
        Me.grpApe2.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.grpNombre.ResumeLayout(False)
        Me.grpNombre.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.linkNorvinor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtTelefono1 As System.Windows.Forms.TextBox
    Friend WithEvents txtCnae As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblTipoID As System.Windows.Forms.Label
    Friend WithEvents txtCIF As System.Windows.Forms.TextBox
    Friend WithEvents txtCampoLibre As System.Windows.Forms.TextBox
    Friend WithEvents cboTratamiento As System.Windows.Forms.ComboBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents grpApe2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtApellido2 As System.Windows.Forms.TextBox
    Friend WithEvents grpApe1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtApellido1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPisoS As System.Windows.Forms.TextBox
    Friend WithEvents txtNumeroS As System.Windows.Forms.TextBox
    Friend WithEvents txtAclaradorS As System.Windows.Forms.TextBox
    Friend WithEvents txtDomicilioS As System.Windows.Forms.TextBox
    Friend WithEvents txtProvinciaS As System.Windows.Forms.TextBox
    Friend WithEvents txtCPS As System.Windows.Forms.TextBox
    Friend WithEvents cboTipoViaS As System.Windows.Forms.ComboBox
    Friend WithEvents txtP6 As System.Windows.Forms.TextBox
    Friend WithEvents txtP5 As System.Windows.Forms.TextBox
    Friend WithEvents txtP4 As System.Windows.Forms.TextBox
    Friend WithEvents txtP3 As System.Windows.Forms.TextBox
    Friend WithEvents txtP2 As System.Windows.Forms.TextBox
    Friend WithEvents txtP1 As System.Windows.Forms.TextBox
    Friend WithEvents chkViviendaH As System.Windows.Forms.CheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtCProvinciaS As System.Windows.Forms.TextBox
    Friend WithEvents txtPoblacionS As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents chkDireccion As System.Windows.Forms.CheckBox
    Friend WithEvents txtCProvT As System.Windows.Forms.TextBox
    Friend WithEvents txtPoblacionT As System.Windows.Forms.TextBox
    Friend WithEvents txtPisoT As System.Windows.Forms.TextBox
    Friend WithEvents txtNumeroT As System.Windows.Forms.TextBox
    Friend WithEvents txtAclaradorT As System.Windows.Forms.TextBox
    Friend WithEvents txtDomicilioT As System.Windows.Forms.TextBox
    Friend WithEvents txtProvinciaT As System.Windows.Forms.TextBox
    Friend WithEvents txtCpT As System.Windows.Forms.TextBox
    Friend WithEvents cboTipoViaT As System.Windows.Forms.ComboBox
    Friend WithEvents txtNombrePersona As System.Windows.Forms.TextBox
    Friend WithEvents grpNombre As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents txtIBAN As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnPDF As System.Windows.Forms.Button
    Friend WithEvents btnGrabarD As System.Windows.Forms.Button
    Friend WithEvents btnInforme As System.Windows.Forms.Button
    Friend WithEvents btnSalir As System.Windows.Forms.Button
    Friend WithEvents linkNorvinor As PictureBox
    Friend WithEvents txtMovil As TextBox
    Friend WithEvents txtTelefono3 As TextBox
    Friend WithEvents txtTelefono2 As TextBox
    Friend WithEvents Label24 As Label
End Class

Partial Class frmEmpresas
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Label8 As System.Windows.Forms.Label
        Dim ProvinciaLabel As System.Windows.Forms.Label
        Dim PoblacionLabel As System.Windows.Forms.Label
        Dim Label13 As System.Windows.Forms.Label
        Dim Label4 As System.Windows.Forms.Label
        Dim Label1 As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
        Dim Label5 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEmpresas))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.MenuSuperior = New System.Windows.Forms.ToolStrip()
        Me.btnSalir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnBorrar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnPrimero = New System.Windows.Forms.ToolStripButton()
        Me.btnAnterior = New System.Windows.Forms.ToolStripButton()
        Me.lblID = New System.Windows.Forms.ToolStripLabel()
        Me.lblRegistro = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.lblNumCltes = New System.Windows.Forms.ToolStripLabel()
        Me.btnSiguiente = New System.Windows.Forms.ToolStripButton()
        Me.btnUltimo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnBuscar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnNuevo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnGrabar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnImprimir = New System.Windows.Forms.ToolStripButton()
        Me.lblOrigen = New System.Windows.Forms.ToolStripLabel()
        Me.lblIDIntercambio = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnVideo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.txtCIF = New System.Windows.Forms.TextBox()
        Me.txtRS = New System.Windows.Forms.TextBox()
        Me.txtNCial = New System.Windows.Forms.TextBox()
        Me.Ayuda = New System.Windows.Forms.StatusStrip()
        Me.lblAyuda = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Tab = New System.Windows.Forms.TabControl()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.btnFP = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtEmailE = New System.Windows.Forms.TextBox()
        Me.btnWeb = New System.Windows.Forms.Button()
        Me.btnEnviarEmail = New System.Windows.Forms.Button()
        Me.txtWebE = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtGoogle = New System.Windows.Forms.TextBox()
        Me.txtSkype = New System.Windows.Forms.TextBox()
        Me.txttwitter = New System.Windows.Forms.TextBox()
        Me.txtFacebook = New System.Windows.Forms.TextBox()
        Me.btnTalk = New System.Windows.Forms.Button()
        Me.btnSkype = New System.Windows.Forms.Button()
        Me.btnTwitter = New System.Windows.Forms.Button()
        Me.btnFacebook = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.btnMovil = New System.Windows.Forms.Button()
        Me.btnTel1 = New System.Windows.Forms.Button()
        Me.txtFaxE = New System.Windows.Forms.TextBox()
        Me.txtTel2E = New System.Windows.Forms.TextBox()
        Me.txtTel1E = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblIBANno = New System.Windows.Forms.Label()
        Me.lblIBANsi = New System.Windows.Forms.Label()
        Me.lblCtaNO = New System.Windows.Forms.Label()
        Me.txtCCCO = New System.Windows.Forms.TextBox()
        Me.lblEntidad = New System.Windows.Forms.Label()
        Me.txtCCCE = New System.Windows.Forms.TextBox()
        Me.lblCtaSI = New System.Windows.Forms.Label()
        Me.txtCCCD = New System.Windows.Forms.TextBox()
        Me.txtIBAN = New System.Windows.Forms.TextBox()
        Me.txtCCCC = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.chkLOPD = New System.Windows.Forms.CheckBox()
        Me.btnAgregarTV = New System.Windows.Forms.Button()
        Me.CboTipoVia = New System.Windows.Forms.ComboBox()
        Me.txtDireccion = New System.Windows.Forms.TextBox()
        Me.txtDireccion1 = New System.Windows.Forms.TextBox()
        Me.txtCPostal = New System.Windows.Forms.TextBox()
        Me.txtPoblacion = New System.Windows.Forms.TextBox()
        Me.btnCPostal = New System.Windows.Forms.Button()
        Me.txtProvincia = New System.Windows.Forms.TextBox()
        Me.cboFP = New System.Windows.Forms.ComboBox()
        Me.TabNota = New System.Windows.Forms.TabPage()
        Me.txtNota = New System.Windows.Forms.TextBox()
        Me.Contacto = New System.Windows.Forms.TabPage()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnCargo = New System.Windows.Forms.Button()
        Me.txtNotaC = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.txtFax = New System.Windows.Forms.TextBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.txtTelefono1 = New System.Windows.Forms.TextBox()
        Me.btnEmail = New System.Windows.Forms.Button()
        Me.txtTelefono = New System.Windows.Forms.TextBox()
        Me.cboCargo = New System.Windows.Forms.ComboBox()
        Me.btnNuevoContacto = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnVerContactos = New System.Windows.Forms.Button()
        Me.btnBorrarGarantia = New System.Windows.Forms.Button()
        Me.btnGrabarContacto = New System.Windows.Forms.Button()
        Me.cboDpto = New System.Windows.Forms.ComboBox()
        Me.txtContacto = New System.Windows.Forms.TextBox()
        Me.btnDpto = New System.Windows.Forms.Button()
        Me.GridC = New System.Windows.Forms.DataGridView()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CDpto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Dpto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codcontacto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cargo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TelefonoC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FaxC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Campanas = New System.Windows.Forms.TabPage()
        Me.btnVerCampana = New System.Windows.Forms.Button()
        Me.lblIF = New System.Windows.Forms.MaskedTextBox()
        Me.lblNF = New System.Windows.Forms.MaskedTextBox()
        Me.lblIPF = New System.Windows.Forms.MaskedTextBox()
        Me.lblPF = New System.Windows.Forms.MaskedTextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lblNP = New System.Windows.Forms.MaskedTextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lblIP = New System.Windows.Forms.MaskedTextBox()
        Me.GridCamp = New System.Windows.Forms.DataGridView()
        Me.btnPolizaPDF = New System.Windows.Forms.Button()
        Me.txtMovil = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Label8 = New System.Windows.Forms.Label()
        ProvinciaLabel = New System.Windows.Forms.Label()
        PoblacionLabel = New System.Windows.Forms.Label()
        Label13 = New System.Windows.Forms.Label()
        Label4 = New System.Windows.Forms.Label()
        Label1 = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        Label5 = New System.Windows.Forms.Label()
        Me.MenuSuperior.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Ayuda.SuspendLayout()
        Me.Tab.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabNota.SuspendLayout()
        Me.Contacto.SuspendLayout()
        CType(Me.GridC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Campanas.SuspendLayout()
        CType(Me.GridCamp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label8
        '
        Label8.Location = New System.Drawing.Point(6, 63)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(131, 20)
        Label8.TabIndex = 158
        Label8.Text = "Dirección 2"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ProvinciaLabel
        '
        ProvinciaLabel.AutoSize = True
        ProvinciaLabel.Location = New System.Drawing.Point(240, 92)
        ProvinciaLabel.Name = "ProvinciaLabel"
        ProvinciaLabel.Size = New System.Drawing.Size(72, 20)
        ProvinciaLabel.TabIndex = 5
        ProvinciaLabel.Text = "Provincia"
        '
        'PoblacionLabel
        '
        PoblacionLabel.AutoSize = True
        PoblacionLabel.Location = New System.Drawing.Point(57, 121)
        PoblacionLabel.Name = "PoblacionLabel"
        PoblacionLabel.Size = New System.Drawing.Size(78, 20)
        PoblacionLabel.TabIndex = 7
        PoblacionLabel.Text = "Población"
        PoblacionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Label13.AutoSize = True
        Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label13.Location = New System.Drawing.Point(6, 56)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(286, 18)
        Label13.TabIndex = 160
        Label13.Text = "IBAN      ENTIDAD OFICINA DC  CUENTA"
        '
        'Label4
        '
        Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label4.ForeColor = System.Drawing.Color.White
        Label4.Location = New System.Drawing.Point(4, 4)
        Label4.Margin = New System.Windows.Forms.Padding(2)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(117, 24)
        Label4.TabIndex = 184
        Label4.Text = "CODIGO"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.White
        Label1.Location = New System.Drawing.Point(666, 4)
        Label1.Margin = New System.Windows.Forms.Padding(2)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(418, 24)
        Label1.TabIndex = 187
        Label1.Text = "NOMBRE COMERCIAL"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.ForeColor = System.Drawing.Color.White
        Label3.Location = New System.Drawing.Point(290, 4)
        Label3.Margin = New System.Windows.Forms.Padding(2)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(370, 24)
        Label3.TabIndex = 188
        Label3.Text = "RAZÓN SOCIAL"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label5.ForeColor = System.Drawing.Color.White
        Label5.Location = New System.Drawing.Point(127, 4)
        Label5.Margin = New System.Windows.Forms.Padding(2)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(157, 24)
        Label5.TabIndex = 189
        Label5.Text = "C.I.F."
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MenuSuperior
        '
        Me.MenuSuperior.AutoSize = False
        Me.MenuSuperior.BackColor = System.Drawing.Color.LemonChiffon
        Me.MenuSuperior.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.MenuSuperior.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSalir, Me.ToolStripSeparator1, Me.btnBorrar, Me.ToolStripSeparator2, Me.btnPrimero, Me.btnAnterior, Me.lblID, Me.lblRegistro, Me.ToolStripLabel1, Me.lblNumCltes, Me.btnSiguiente, Me.btnUltimo, Me.ToolStripSeparator3, Me.btnBuscar, Me.ToolStripSeparator4, Me.btnNuevo, Me.ToolStripSeparator5, Me.btnGrabar, Me.ToolStripSeparator6, Me.btnImprimir, Me.lblOrigen, Me.lblIDIntercambio, Me.ToolStripSeparator7, Me.btnAyuda, Me.ToolStripSeparator8, Me.btnVideo, Me.ToolStripSeparator9})
        Me.MenuSuperior.Location = New System.Drawing.Point(0, 0)
        Me.MenuSuperior.Name = "MenuSuperior"
        Me.MenuSuperior.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MenuSuperior.Size = New System.Drawing.Size(1008, 61)
        Me.MenuSuperior.TabIndex = 1
        Me.MenuSuperior.Text = "ToolStrip1"
        '
        'btnSalir
        '
        Me.btnSalir.AutoSize = False
        Me.btnSalir.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalir.ForeColor = System.Drawing.Color.MediumSeaGreen
        Me.btnSalir.Image = CType(resources.GetObject("btnSalir.Image"), System.Drawing.Image)
        Me.btnSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(65, 55)
        Me.btnSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSalir.ToolTipText = "Salir"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 61)
        '
        'btnBorrar
        '
        Me.btnBorrar.AutoSize = False
        Me.btnBorrar.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBorrar.ForeColor = System.Drawing.Color.MediumSeaGreen
        Me.btnBorrar.Image = CType(resources.GetObject("btnBorrar.Image"), System.Drawing.Image)
        Me.btnBorrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBorrar.Name = "btnBorrar"
        Me.btnBorrar.Size = New System.Drawing.Size(65, 55)
        Me.btnBorrar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnBorrar.ToolTipText = "Borrar"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 61)
        '
        'btnPrimero
        '
        Me.btnPrimero.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnPrimero.Image = CType(resources.GetObject("btnPrimero.Image"), System.Drawing.Image)
        Me.btnPrimero.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPrimero.Name = "btnPrimero"
        Me.btnPrimero.Size = New System.Drawing.Size(36, 58)
        Me.btnPrimero.Text = "Primer registro"
        '
        'btnAnterior
        '
        Me.btnAnterior.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAnterior.Image = CType(resources.GetObject("btnAnterior.Image"), System.Drawing.Image)
        Me.btnAnterior.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAnterior.Name = "btnAnterior"
        Me.btnAnterior.Size = New System.Drawing.Size(36, 58)
        Me.btnAnterior.Text = "Anterior Registro"
        '
        'lblID
        '
        Me.lblID.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(0, 58)
        Me.lblID.Visible = False
        '
        'lblRegistro
        '
        Me.lblRegistro.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegistro.Name = "lblRegistro"
        Me.lblRegistro.Size = New System.Drawing.Size(17, 58)
        Me.lblRegistro.Text = "0"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(12, 58)
        Me.ToolStripLabel1.Text = "/"
        '
        'lblNumCltes
        '
        Me.lblNumCltes.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumCltes.Name = "lblNumCltes"
        Me.lblNumCltes.Size = New System.Drawing.Size(17, 58)
        Me.lblNumCltes.Text = "0"
        '
        'btnSiguiente
        '
        Me.btnSiguiente.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSiguiente.Image = CType(resources.GetObject("btnSiguiente.Image"), System.Drawing.Image)
        Me.btnSiguiente.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSiguiente.Name = "btnSiguiente"
        Me.btnSiguiente.Size = New System.Drawing.Size(36, 58)
        Me.btnSiguiente.Text = "Siguiente Registro"
        '
        'btnUltimo
        '
        Me.btnUltimo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnUltimo.Image = CType(resources.GetObject("btnUltimo.Image"), System.Drawing.Image)
        Me.btnUltimo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnUltimo.Name = "btnUltimo"
        Me.btnUltimo.Size = New System.Drawing.Size(36, 58)
        Me.btnUltimo.Text = "Último Registro"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 61)
        '
        'btnBuscar
        '
        Me.btnBuscar.AutoSize = False
        Me.btnBuscar.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuscar.ForeColor = System.Drawing.Color.MediumSeaGreen
        Me.btnBuscar.Image = CType(resources.GetObject("btnBuscar.Image"), System.Drawing.Image)
        Me.btnBuscar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(60, 55)
        Me.btnBuscar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnBuscar.ToolTipText = "Buscar"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 61)
        '
        'btnNuevo
        '
        Me.btnNuevo.AutoSize = False
        Me.btnNuevo.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNuevo.ForeColor = System.Drawing.Color.MediumSeaGreen
        Me.btnNuevo.Image = CType(resources.GetObject("btnNuevo.Image"), System.Drawing.Image)
        Me.btnNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNuevo.Name = "btnNuevo"
        Me.btnNuevo.Size = New System.Drawing.Size(60, 55)
        Me.btnNuevo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnNuevo.ToolTipText = "Nuevo"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 61)
        '
        'btnGrabar
        '
        Me.btnGrabar.AutoSize = False
        Me.btnGrabar.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGrabar.ForeColor = System.Drawing.Color.MediumSeaGreen
        Me.btnGrabar.Image = CType(resources.GetObject("btnGrabar.Image"), System.Drawing.Image)
        Me.btnGrabar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnGrabar.Name = "btnGrabar"
        Me.btnGrabar.Size = New System.Drawing.Size(60, 55)
        Me.btnGrabar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnGrabar.ToolTipText = "Grabar"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 61)
        '
        'btnImprimir
        '
        Me.btnImprimir.AutoSize = False
        Me.btnImprimir.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImprimir.ForeColor = System.Drawing.Color.MediumSeaGreen
        Me.btnImprimir.Image = CType(resources.GetObject("btnImprimir.Image"), System.Drawing.Image)
        Me.btnImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(75, 55)
        Me.btnImprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnImprimir.ToolTipText = "Imprimir"
        '
        'lblOrigen
        '
        Me.lblOrigen.Name = "lblOrigen"
        Me.lblOrigen.Size = New System.Drawing.Size(12, 58)
        Me.lblOrigen.Text = "-"
        Me.lblOrigen.Visible = False
        '
        'lblIDIntercambio
        '
        Me.lblIDIntercambio.Name = "lblIDIntercambio"
        Me.lblIDIntercambio.Size = New System.Drawing.Size(0, 58)
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 61)
        '
        'btnAyuda
        '
        Me.btnAyuda.AutoSize = False
        Me.btnAyuda.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAyuda.ForeColor = System.Drawing.Color.MediumSeaGreen
        Me.btnAyuda.Image = CType(resources.GetObject("btnAyuda.Image"), System.Drawing.Image)
        Me.btnAyuda.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAyuda.Name = "btnAyuda"
        Me.btnAyuda.Size = New System.Drawing.Size(58, 55)
        Me.btnAyuda.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAyuda.ToolTipText = "Ayuda"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 61)
        '
        'btnVideo
        '
        Me.btnVideo.AutoSize = False
        Me.btnVideo.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVideo.ForeColor = System.Drawing.Color.MediumSeaGreen
        Me.btnVideo.Image = CType(resources.GetObject("btnVideo.Image"), System.Drawing.Image)
        Me.btnVideo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnVideo.Name = "btnVideo"
        Me.btnVideo.Size = New System.Drawing.Size(53, 55)
        Me.btnVideo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnVideo.ToolTipText = "Vídeo"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 61)
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Inset
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 121.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 161.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 374.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 422.0!))
        Me.TableLayoutPanel1.Controls.Add(Label4, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCodigo, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Label5, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCIF, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtRS, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Label1, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Label3, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtNCial, 3, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(6, 64)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(998, 69)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'txtCodigo
        '
        Me.txtCodigo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCodigo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigo.Location = New System.Drawing.Point(5, 35)
        Me.txtCodigo.MaxLength = 4
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(115, 26)
        Me.txtCodigo.TabIndex = 163
        '
        'txtCIF
        '
        Me.txtCIF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCIF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCIF.Location = New System.Drawing.Point(128, 35)
        Me.txtCIF.MaxLength = 15
        Me.txtCIF.Name = "txtCIF"
        Me.txtCIF.Size = New System.Drawing.Size(155, 26)
        Me.txtCIF.TabIndex = 160
        '
        'txtRS
        '
        Me.txtRS.BackColor = System.Drawing.SystemColors.Window
        Me.txtRS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtRS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRS.Location = New System.Drawing.Point(291, 35)
        Me.txtRS.MaxLength = 50
        Me.txtRS.Name = "txtRS"
        Me.txtRS.Size = New System.Drawing.Size(368, 26)
        Me.txtRS.TabIndex = 181
        '
        'txtNCial
        '
        Me.txtNCial.BackColor = System.Drawing.SystemColors.Window
        Me.txtNCial.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNCial.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNCial.Location = New System.Drawing.Point(667, 35)
        Me.txtNCial.MaxLength = 50
        Me.txtNCial.Name = "txtNCial"
        Me.txtNCial.Size = New System.Drawing.Size(416, 26)
        Me.txtNCial.TabIndex = 165
        '
        'Ayuda
        '
        Me.Ayuda.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Ayuda.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ayuda.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.Ayuda.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblAyuda})
        Me.Ayuda.Location = New System.Drawing.Point(0, 708)
        Me.Ayuda.Name = "Ayuda"
        Me.Ayuda.Size = New System.Drawing.Size(1008, 22)
        Me.Ayuda.TabIndex = 3
        Me.Ayuda.Text = "StatusStrip1"
        '
        'lblAyuda
        '
        Me.lblAyuda.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblAyuda.Name = "lblAyuda"
        Me.lblAyuda.Size = New System.Drawing.Size(993, 17)
        Me.lblAyuda.Spring = True
        '
        'Tab
        '
        Me.Tab.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tab.Controls.Add(Me.TabPage7)
        Me.Tab.Controls.Add(Me.TabNota)
        Me.Tab.Controls.Add(Me.Contacto)
        Me.Tab.Controls.Add(Me.Campanas)
        Me.Tab.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tab.Location = New System.Drawing.Point(6, 138)
        Me.Tab.Name = "Tab"
        Me.Tab.SelectedIndex = 0
        Me.Tab.Size = New System.Drawing.Size(1002, 567)
        Me.Tab.TabIndex = 4
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage7.Controls.Add(Me.btnFP)
        Me.TabPage7.Controls.Add(Me.GroupBox3)
        Me.TabPage7.Controls.Add(Me.GroupBox1)
        Me.TabPage7.Controls.Add(Me.GroupBox2)
        Me.TabPage7.Controls.Add(Me.GroupBox4)
        Me.TabPage7.Controls.Add(Me.cboFP)
        Me.TabPage7.Location = New System.Drawing.Point(4, 29)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(994, 534)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "+ Datos"
        '
        'btnFP
        '
        Me.btnFP.Image = CType(resources.GetObject("btnFP.Image"), System.Drawing.Image)
        Me.btnFP.Location = New System.Drawing.Point(638, 11)
        Me.btnFP.Name = "btnFP"
        Me.btnFP.Size = New System.Drawing.Size(44, 29)
        Me.btnFP.TabIndex = 175
        Me.btnFP.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtEmailE)
        Me.GroupBox3.Controls.Add(Me.btnWeb)
        Me.GroupBox3.Controls.Add(Me.btnEnviarEmail)
        Me.GroupBox3.Controls.Add(Me.txtWebE)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 167)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(611, 84)
        Me.GroupBox3.TabIndex = 193
        Me.GroupBox3.TabStop = False
        '
        'txtEmailE
        '
        Me.txtEmailE.Location = New System.Drawing.Point(139, 52)
        Me.txtEmailE.MaxLength = 100
        Me.txtEmailE.Name = "txtEmailE"
        Me.txtEmailE.Size = New System.Drawing.Size(466, 26)
        Me.txtEmailE.TabIndex = 284
        '
        'btnWeb
        '
        Me.btnWeb.Image = CType(resources.GetObject("btnWeb.Image"), System.Drawing.Image)
        Me.btnWeb.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnWeb.Location = New System.Drawing.Point(3, 22)
        Me.btnWeb.Margin = New System.Windows.Forms.Padding(0)
        Me.btnWeb.Name = "btnWeb"
        Me.btnWeb.Size = New System.Drawing.Size(132, 27)
        Me.btnWeb.TabIndex = 283
        Me.btnWeb.Text = "Web"
        Me.btnWeb.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnWeb.UseVisualStyleBackColor = True
        '
        'btnEnviarEmail
        '
        Me.btnEnviarEmail.Image = CType(resources.GetObject("btnEnviarEmail.Image"), System.Drawing.Image)
        Me.btnEnviarEmail.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEnviarEmail.Location = New System.Drawing.Point(3, 49)
        Me.btnEnviarEmail.Margin = New System.Windows.Forms.Padding(0)
        Me.btnEnviarEmail.Name = "btnEnviarEmail"
        Me.btnEnviarEmail.Size = New System.Drawing.Size(132, 27)
        Me.btnEnviarEmail.TabIndex = 281
        Me.btnEnviarEmail.Text = "Email"
        Me.btnEnviarEmail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEnviarEmail.UseVisualStyleBackColor = True
        '
        'txtWebE
        '
        Me.txtWebE.Location = New System.Drawing.Point(139, 23)
        Me.txtWebE.MaxLength = 150
        Me.txtWebE.Name = "txtWebE"
        Me.txtWebE.Size = New System.Drawing.Size(466, 26)
        Me.txtWebE.TabIndex = 161
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtGoogle)
        Me.GroupBox1.Controls.Add(Me.txtSkype)
        Me.GroupBox1.Controls.Add(Me.txttwitter)
        Me.GroupBox1.Controls.Add(Me.txtFacebook)
        Me.GroupBox1.Controls.Add(Me.btnTalk)
        Me.GroupBox1.Controls.Add(Me.btnSkype)
        Me.GroupBox1.Controls.Add(Me.btnTwitter)
        Me.GroupBox1.Controls.Add(Me.btnFacebook)
        Me.GroupBox1.Controls.Add(Me.Button6)
        Me.GroupBox1.Controls.Add(Me.btnMovil)
        Me.GroupBox1.Controls.Add(Me.btnTel1)
        Me.GroupBox1.Controls.Add(Me.txtFaxE)
        Me.GroupBox1.Controls.Add(Me.txtTel2E)
        Me.GroupBox1.Controls.Add(Me.txtTel1E)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 257)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(611, 234)
        Me.GroupBox1.TabIndex = 192
        Me.GroupBox1.TabStop = False
        '
        'txtGoogle
        '
        Me.txtGoogle.Location = New System.Drawing.Point(139, 201)
        Me.txtGoogle.Margin = New System.Windows.Forms.Padding(1)
        Me.txtGoogle.MaxLength = 150
        Me.txtGoogle.Name = "txtGoogle"
        Me.txtGoogle.Size = New System.Drawing.Size(466, 26)
        Me.txtGoogle.TabIndex = 312
        '
        'txtSkype
        '
        Me.txtSkype.Location = New System.Drawing.Point(139, 174)
        Me.txtSkype.Margin = New System.Windows.Forms.Padding(1)
        Me.txtSkype.MaxLength = 150
        Me.txtSkype.Name = "txtSkype"
        Me.txtSkype.Size = New System.Drawing.Size(466, 26)
        Me.txtSkype.TabIndex = 311
        '
        'txttwitter
        '
        Me.txttwitter.Location = New System.Drawing.Point(139, 147)
        Me.txttwitter.Margin = New System.Windows.Forms.Padding(1)
        Me.txttwitter.MaxLength = 150
        Me.txttwitter.Name = "txttwitter"
        Me.txttwitter.Size = New System.Drawing.Size(466, 26)
        Me.txttwitter.TabIndex = 310
        '
        'txtFacebook
        '
        Me.txtFacebook.Location = New System.Drawing.Point(139, 120)
        Me.txtFacebook.Margin = New System.Windows.Forms.Padding(1)
        Me.txtFacebook.MaxLength = 150
        Me.txtFacebook.Name = "txtFacebook"
        Me.txtFacebook.Size = New System.Drawing.Size(466, 26)
        Me.txtFacebook.TabIndex = 309
        '
        'btnTalk
        '
        Me.btnTalk.Image = CType(resources.GetObject("btnTalk.Image"), System.Drawing.Image)
        Me.btnTalk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTalk.Location = New System.Drawing.Point(3, 200)
        Me.btnTalk.Margin = New System.Windows.Forms.Padding(0)
        Me.btnTalk.Name = "btnTalk"
        Me.btnTalk.Size = New System.Drawing.Size(131, 28)
        Me.btnTalk.TabIndex = 306
        Me.btnTalk.Text = "Google"
        Me.btnTalk.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnTalk.UseVisualStyleBackColor = True
        '
        'btnSkype
        '
        Me.btnSkype.Image = CType(resources.GetObject("btnSkype.Image"), System.Drawing.Image)
        Me.btnSkype.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSkype.Location = New System.Drawing.Point(3, 173)
        Me.btnSkype.Margin = New System.Windows.Forms.Padding(0)
        Me.btnSkype.Name = "btnSkype"
        Me.btnSkype.Size = New System.Drawing.Size(131, 27)
        Me.btnSkype.TabIndex = 305
        Me.btnSkype.Text = "Skype"
        Me.btnSkype.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSkype.UseVisualStyleBackColor = True
        '
        'btnTwitter
        '
        Me.btnTwitter.Image = CType(resources.GetObject("btnTwitter.Image"), System.Drawing.Image)
        Me.btnTwitter.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTwitter.Location = New System.Drawing.Point(3, 146)
        Me.btnTwitter.Margin = New System.Windows.Forms.Padding(0)
        Me.btnTwitter.Name = "btnTwitter"
        Me.btnTwitter.Size = New System.Drawing.Size(131, 27)
        Me.btnTwitter.TabIndex = 308
        Me.btnTwitter.Text = "Twitter"
        Me.btnTwitter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnTwitter.UseVisualStyleBackColor = True
        '
        'btnFacebook
        '
        Me.btnFacebook.Image = CType(resources.GetObject("btnFacebook.Image"), System.Drawing.Image)
        Me.btnFacebook.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFacebook.Location = New System.Drawing.Point(3, 119)
        Me.btnFacebook.Margin = New System.Windows.Forms.Padding(0)
        Me.btnFacebook.Name = "btnFacebook"
        Me.btnFacebook.Size = New System.Drawing.Size(131, 27)
        Me.btnFacebook.TabIndex = 307
        Me.btnFacebook.Text = "Facebook"
        Me.btnFacebook.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFacebook.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button6.Location = New System.Drawing.Point(3, 77)
        Me.Button6.Margin = New System.Windows.Forms.Padding(2)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(131, 26)
        Me.Button6.TabIndex = 304
        Me.Button6.Text = "Fax"
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button6.UseVisualStyleBackColor = True
        '
        'btnMovil
        '
        Me.btnMovil.Image = CType(resources.GetObject("btnMovil.Image"), System.Drawing.Image)
        Me.btnMovil.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMovil.Location = New System.Drawing.Point(3, 49)
        Me.btnMovil.Margin = New System.Windows.Forms.Padding(2)
        Me.btnMovil.Name = "btnMovil"
        Me.btnMovil.Size = New System.Drawing.Size(131, 26)
        Me.btnMovil.TabIndex = 303
        Me.btnMovil.Text = "Teléfono 2"
        Me.btnMovil.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnMovil.UseVisualStyleBackColor = True
        '
        'btnTel1
        '
        Me.btnTel1.Image = CType(resources.GetObject("btnTel1.Image"), System.Drawing.Image)
        Me.btnTel1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTel1.Location = New System.Drawing.Point(3, 21)
        Me.btnTel1.Margin = New System.Windows.Forms.Padding(2)
        Me.btnTel1.Name = "btnTel1"
        Me.btnTel1.Size = New System.Drawing.Size(132, 26)
        Me.btnTel1.TabIndex = 302
        Me.btnTel1.Text = "Teléfono 1"
        Me.btnTel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnTel1.UseVisualStyleBackColor = True
        '
        'txtFaxE
        '
        Me.txtFaxE.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFaxE.Location = New System.Drawing.Point(139, 78)
        Me.txtFaxE.MaxLength = 15
        Me.txtFaxE.Name = "txtFaxE"
        Me.txtFaxE.Size = New System.Drawing.Size(223, 26)
        Me.txtFaxE.TabIndex = 286
        '
        'txtTel2E
        '
        Me.txtTel2E.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTel2E.Location = New System.Drawing.Point(139, 49)
        Me.txtTel2E.MaxLength = 15
        Me.txtTel2E.Name = "txtTel2E"
        Me.txtTel2E.Size = New System.Drawing.Size(223, 26)
        Me.txtTel2E.TabIndex = 285
        '
        'txtTel1E
        '
        Me.txtTel1E.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTel1E.Location = New System.Drawing.Point(139, 21)
        Me.txtTel1E.MaxLength = 15
        Me.txtTel1E.Name = "txtTel1E"
        Me.txtTel1E.Size = New System.Drawing.Size(223, 26)
        Me.txtTel1E.TabIndex = 284
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblIBANno)
        Me.GroupBox2.Controls.Add(Me.lblIBANsi)
        Me.GroupBox2.Controls.Add(Me.lblCtaNO)
        Me.GroupBox2.Controls.Add(Me.txtCCCO)
        Me.GroupBox2.Controls.Add(Me.lblEntidad)
        Me.GroupBox2.Controls.Add(Me.txtCCCE)
        Me.GroupBox2.Controls.Add(Me.lblCtaSI)
        Me.GroupBox2.Controls.Add(Me.txtCCCD)
        Me.GroupBox2.Controls.Add(Me.txtIBAN)
        Me.GroupBox2.Controls.Add(Label13)
        Me.GroupBox2.Controls.Add(Me.txtCCCC)
        Me.GroupBox2.Location = New System.Drawing.Point(628, 177)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(363, 155)
        Me.GroupBox2.TabIndex = 169
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Forma de pago"
        Me.GroupBox2.Visible = False
        '
        'lblIBANno
        '
        Me.lblIBANno.Image = CType(resources.GetObject("lblIBANno.Image"), System.Drawing.Image)
        Me.lblIBANno.Location = New System.Drawing.Point(334, 114)
        Me.lblIBANno.Name = "lblIBANno"
        Me.lblIBANno.Size = New System.Drawing.Size(24, 22)
        Me.lblIBANno.TabIndex = 138
        Me.lblIBANno.Visible = False
        '
        'lblIBANsi
        '
        Me.lblIBANsi.Image = CType(resources.GetObject("lblIBANsi.Image"), System.Drawing.Image)
        Me.lblIBANsi.Location = New System.Drawing.Point(335, 115)
        Me.lblIBANsi.Name = "lblIBANsi"
        Me.lblIBANsi.Size = New System.Drawing.Size(23, 20)
        Me.lblIBANsi.TabIndex = 137
        Me.lblIBANsi.Visible = False
        '
        'lblCtaNO
        '
        Me.lblCtaNO.Image = CType(resources.GetObject("lblCtaNO.Image"), System.Drawing.Image)
        Me.lblCtaNO.Location = New System.Drawing.Point(334, 81)
        Me.lblCtaNO.Name = "lblCtaNO"
        Me.lblCtaNO.Size = New System.Drawing.Size(24, 19)
        Me.lblCtaNO.TabIndex = 136
        '
        'txtCCCO
        '
        Me.txtCCCO.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCCCO.Location = New System.Drawing.Point(134, 79)
        Me.txtCCCO.MaxLength = 4
        Me.txtCCCO.Name = "txtCCCO"
        Me.txtCCCO.Size = New System.Drawing.Size(52, 26)
        Me.txtCCCO.TabIndex = 102
        '
        'lblEntidad
        '
        Me.lblEntidad.Location = New System.Drawing.Point(6, 114)
        Me.lblEntidad.Name = "lblEntidad"
        Me.lblEntidad.Size = New System.Drawing.Size(322, 23)
        Me.lblEntidad.TabIndex = 131
        Me.lblEntidad.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCCCE
        '
        Me.txtCCCE.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCCCE.Location = New System.Drawing.Point(73, 79)
        Me.txtCCCE.MaxLength = 4
        Me.txtCCCE.Name = "txtCCCE"
        Me.txtCCCE.Size = New System.Drawing.Size(55, 26)
        Me.txtCCCE.TabIndex = 101
        '
        'lblCtaSI
        '
        Me.lblCtaSI.Image = CType(resources.GetObject("lblCtaSI.Image"), System.Drawing.Image)
        Me.lblCtaSI.Location = New System.Drawing.Point(334, 76)
        Me.lblCtaSI.Name = "lblCtaSI"
        Me.lblCtaSI.Size = New System.Drawing.Size(24, 25)
        Me.lblCtaSI.TabIndex = 135
        Me.lblCtaSI.Visible = False
        '
        'txtCCCD
        '
        Me.txtCCCD.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCCCD.Location = New System.Drawing.Point(192, 79)
        Me.txtCCCD.MaxLength = 2
        Me.txtCCCD.Name = "txtCCCD"
        Me.txtCCCD.Size = New System.Drawing.Size(30, 26)
        Me.txtCCCD.TabIndex = 103
        '
        'txtIBAN
        '
        Me.txtIBAN.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIBAN.Location = New System.Drawing.Point(6, 79)
        Me.txtIBAN.MaxLength = 4
        Me.txtIBAN.Name = "txtIBAN"
        Me.txtIBAN.Size = New System.Drawing.Size(61, 26)
        Me.txtIBAN.TabIndex = 106
        '
        'txtCCCC
        '
        Me.txtCCCC.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCCCC.Location = New System.Drawing.Point(228, 79)
        Me.txtCCCC.MaxLength = 10
        Me.txtCCCC.Name = "txtCCCC"
        Me.txtCCCC.Size = New System.Drawing.Size(100, 26)
        Me.txtCCCC.TabIndex = 104
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chkLOPD)
        Me.GroupBox4.Controls.Add(Me.btnAgregarTV)
        Me.GroupBox4.Controls.Add(Me.CboTipoVia)
        Me.GroupBox4.Controls.Add(Me.txtDireccion)
        Me.GroupBox4.Controls.Add(Me.txtDireccion1)
        Me.GroupBox4.Controls.Add(Label8)
        Me.GroupBox4.Controls.Add(Me.txtCPostal)
        Me.GroupBox4.Controls.Add(ProvinciaLabel)
        Me.GroupBox4.Controls.Add(Me.txtPoblacion)
        Me.GroupBox4.Controls.Add(Me.btnCPostal)
        Me.GroupBox4.Controls.Add(PoblacionLabel)
        Me.GroupBox4.Controls.Add(Me.txtProvincia)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(611, 155)
        Me.GroupBox4.TabIndex = 168
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Dirección"
        '
        'chkLOPD
        '
        Me.chkLOPD.AutoSize = True
        Me.chkLOPD.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkLOPD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLOPD.Location = New System.Drawing.Point(332, 5)
        Me.chkLOPD.Name = "chkLOPD"
        Me.chkLOPD.Size = New System.Drawing.Size(63, 20)
        Me.chkLOPD.TabIndex = 194
        Me.chkLOPD.Text = "LOPD"
        Me.chkLOPD.UseVisualStyleBackColor = True
        '
        'btnAgregarTV
        '
        Me.btnAgregarTV.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAgregarTV.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAgregarTV.Location = New System.Drawing.Point(422, 0)
        Me.btnAgregarTV.Margin = New System.Windows.Forms.Padding(2)
        Me.btnAgregarTV.Name = "btnAgregarTV"
        Me.btnAgregarTV.Size = New System.Drawing.Size(184, 26)
        Me.btnAgregarTV.TabIndex = 170
        Me.btnAgregarTV.Text = "Agregar Tipos Vías INE"
        Me.btnAgregarTV.UseVisualStyleBackColor = True
        '
        'CboTipoVia
        '
        Me.CboTipoVia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboTipoVia.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboTipoVia.FormattingEnabled = True
        Me.CboTipoVia.Items.AddRange(New Object() {"Hombre", "Mujer", "N/A"})
        Me.CboTipoVia.Location = New System.Drawing.Point(7, 31)
        Me.CboTipoVia.Name = "CboTipoVia"
        Me.CboTipoVia.Size = New System.Drawing.Size(128, 23)
        Me.CboTipoVia.TabIndex = 157
        '
        'txtDireccion
        '
        Me.txtDireccion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDireccion.Location = New System.Drawing.Point(139, 31)
        Me.txtDireccion.MaxLength = 50
        Me.txtDireccion.Name = "txtDireccion"
        Me.txtDireccion.Size = New System.Drawing.Size(466, 26)
        Me.txtDireccion.TabIndex = 1
        '
        'txtDireccion1
        '
        Me.txtDireccion1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDireccion1.Location = New System.Drawing.Point(139, 60)
        Me.txtDireccion1.MaxLength = 50
        Me.txtDireccion1.Name = "txtDireccion1"
        Me.txtDireccion1.Size = New System.Drawing.Size(466, 26)
        Me.txtDireccion1.TabIndex = 91
        '
        'txtCPostal
        '
        Me.txtCPostal.Location = New System.Drawing.Point(139, 89)
        Me.txtCPostal.MaxLength = 5
        Me.txtCPostal.Name = "txtCPostal"
        Me.txtCPostal.Size = New System.Drawing.Size(77, 26)
        Me.txtCPostal.TabIndex = 2
        '
        'txtPoblacion
        '
        Me.txtPoblacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPoblacion.Location = New System.Drawing.Point(139, 119)
        Me.txtPoblacion.MaxLength = 45
        Me.txtPoblacion.Name = "txtPoblacion"
        Me.txtPoblacion.Size = New System.Drawing.Size(466, 26)
        Me.txtPoblacion.TabIndex = 4
        '
        'btnCPostal
        '
        Me.btnCPostal.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCPostal.Image = CType(resources.GetObject("btnCPostal.Image"), System.Drawing.Image)
        Me.btnCPostal.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCPostal.Location = New System.Drawing.Point(5, 89)
        Me.btnCPostal.Margin = New System.Windows.Forms.Padding(2)
        Me.btnCPostal.Name = "btnCPostal"
        Me.btnCPostal.Size = New System.Drawing.Size(130, 26)
        Me.btnCPostal.TabIndex = 116
        Me.btnCPostal.Text = "C. Postal"
        Me.btnCPostal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCPostal.UseVisualStyleBackColor = True
        '
        'txtProvincia
        '
        Me.txtProvincia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProvincia.Location = New System.Drawing.Point(318, 89)
        Me.txtProvincia.MaxLength = 45
        Me.txtProvincia.Name = "txtProvincia"
        Me.txtProvincia.Size = New System.Drawing.Size(287, 26)
        Me.txtProvincia.TabIndex = 3
        '
        'cboFP
        '
        Me.cboFP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboFP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFP.FormattingEnabled = True
        Me.cboFP.Location = New System.Drawing.Point(685, 12)
        Me.cboFP.Name = "cboFP"
        Me.cboFP.Size = New System.Drawing.Size(306, 28)
        Me.cboFP.TabIndex = 87
        '
        'TabNota
        '
        Me.TabNota.Controls.Add(Me.txtNota)
        Me.TabNota.Location = New System.Drawing.Point(4, 29)
        Me.TabNota.Name = "TabNota"
        Me.TabNota.Padding = New System.Windows.Forms.Padding(3)
        Me.TabNota.Size = New System.Drawing.Size(994, 534)
        Me.TabNota.TabIndex = 7
        Me.TabNota.Text = "Notas"
        Me.TabNota.UseVisualStyleBackColor = True
        '
        'txtNota
        '
        Me.txtNota.AcceptsReturn = True
        Me.txtNota.AcceptsTab = True
        Me.txtNota.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNota.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNota.Location = New System.Drawing.Point(3, 3)
        Me.txtNota.Multiline = True
        Me.txtNota.Name = "txtNota"
        Me.txtNota.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNota.Size = New System.Drawing.Size(988, 528)
        Me.txtNota.TabIndex = 191
        Me.txtNota.WordWrap = False
        '
        'Contacto
        '
        Me.Contacto.BackColor = System.Drawing.SystemColors.Control
        Me.Contacto.Controls.Add(Me.Button3)
        Me.Contacto.Controls.Add(Me.Button1)
        Me.Contacto.Controls.Add(Me.btnCargo)
        Me.Contacto.Controls.Add(Me.txtNotaC)
        Me.Contacto.Controls.Add(Me.Button2)
        Me.Contacto.Controls.Add(Me.txtFax)
        Me.Contacto.Controls.Add(Me.txtEmail)
        Me.Contacto.Controls.Add(Me.txtTelefono1)
        Me.Contacto.Controls.Add(Me.btnEmail)
        Me.Contacto.Controls.Add(Me.txtTelefono)
        Me.Contacto.Controls.Add(Me.cboCargo)
        Me.Contacto.Controls.Add(Me.btnNuevoContacto)
        Me.Contacto.Controls.Add(Me.btnVerContactos)
        Me.Contacto.Controls.Add(Me.btnBorrarGarantia)
        Me.Contacto.Controls.Add(Me.btnGrabarContacto)
        Me.Contacto.Controls.Add(Me.cboDpto)
        Me.Contacto.Controls.Add(Me.txtContacto)
        Me.Contacto.Controls.Add(Me.btnDpto)
        Me.Contacto.Controls.Add(Me.GridC)
        Me.Contacto.Location = New System.Drawing.Point(4, 29)
        Me.Contacto.Name = "Contacto"
        Me.Contacto.Padding = New System.Windows.Forms.Padding(3)
        Me.Contacto.Size = New System.Drawing.Size(994, 534)
        Me.Contacto.TabIndex = 0
        Me.Contacto.Text = "Contacto"
        Me.Contacto.ToolTipText = "Ir a Departamentos"
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(660, 35)
        Me.Button3.Margin = New System.Windows.Forms.Padding(2)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(67, 28)
        Me.Button3.TabIndex = 195
        Me.Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.ToolTip1.SetToolTip(Me.Button3, "Fax")
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(286, 35)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(79, 28)
        Me.Button1.TabIndex = 193
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.ToolTip1.SetToolTip(Me.Button1, "Teléfono 2")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnCargo
        '
        Me.btnCargo.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCargo.Image = CType(resources.GetObject("btnCargo.Image"), System.Drawing.Image)
        Me.btnCargo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCargo.Location = New System.Drawing.Point(660, 4)
        Me.btnCargo.Name = "btnCargo"
        Me.btnCargo.Size = New System.Drawing.Size(67, 31)
        Me.btnCargo.TabIndex = 191
        Me.btnCargo.Text = "Dpto."
        Me.btnCargo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnCargo, "Departamento")
        Me.btnCargo.UseVisualStyleBackColor = True
        '
        'txtNotaC
        '
        Me.txtNotaC.AcceptsReturn = True
        Me.txtNotaC.AcceptsTab = True
        Me.txtNotaC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNotaC.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotaC.Location = New System.Drawing.Point(4, 374)
        Me.txtNotaC.Multiline = True
        Me.txtNotaC.Name = "txtNotaC"
        Me.txtNotaC.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotaC.Size = New System.Drawing.Size(943, 154)
        Me.txtNotaC.TabIndex = 190
        Me.txtNotaC.WordWrap = False
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(1, 34)
        Me.Button2.Margin = New System.Windows.Forms.Padding(2)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 29)
        Me.Button2.TabIndex = 189
        Me.Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.ToolTip1.SetToolTip(Me.Button2, "Teléfono 1")
        Me.Button2.UseVisualStyleBackColor = True
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(728, 35)
        Me.txtFax.MaxLength = 15
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(260, 26)
        Me.txtFax.TabIndex = 188
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(81, 64)
        Me.txtEmail.MaxLength = 100
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(574, 26)
        Me.txtEmail.TabIndex = 187
        '
        'txtTelefono1
        '
        Me.txtTelefono1.Location = New System.Drawing.Point(370, 35)
        Me.txtTelefono1.MaxLength = 15
        Me.txtTelefono1.Name = "txtTelefono1"
        Me.txtTelefono1.Size = New System.Drawing.Size(285, 26)
        Me.txtTelefono1.TabIndex = 185
        '
        'btnEmail
        '
        Me.btnEmail.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEmail.Image = CType(resources.GetObject("btnEmail.Image"), System.Drawing.Image)
        Me.btnEmail.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEmail.Location = New System.Drawing.Point(1, 63)
        Me.btnEmail.Margin = New System.Windows.Forms.Padding(2)
        Me.btnEmail.Name = "btnEmail"
        Me.btnEmail.Size = New System.Drawing.Size(75, 28)
        Me.btnEmail.TabIndex = 184
        Me.btnEmail.Text = "Email"
        Me.btnEmail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEmail.UseVisualStyleBackColor = True
        '
        'txtTelefono
        '
        Me.txtTelefono.Location = New System.Drawing.Point(81, 36)
        Me.txtTelefono.MaxLength = 15
        Me.txtTelefono.Name = "txtTelefono"
        Me.txtTelefono.Size = New System.Drawing.Size(200, 26)
        Me.txtTelefono.TabIndex = 183
        '
        'cboCargo
        '
        Me.cboCargo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboCargo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCargo.FormattingEnabled = True
        Me.cboCargo.Location = New System.Drawing.Point(81, 5)
        Me.cboCargo.Name = "cboCargo"
        Me.cboCargo.Size = New System.Drawing.Size(200, 28)
        Me.cboCargo.TabIndex = 181
        '
        'btnNuevoContacto
        '
        Me.btnNuevoContacto.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNuevoContacto.ImageIndex = 0
        Me.btnNuevoContacto.ImageList = Me.ImageList1
        Me.btnNuevoContacto.Location = New System.Drawing.Point(950, 94)
        Me.btnNuevoContacto.Margin = New System.Windows.Forms.Padding(2)
        Me.btnNuevoContacto.Name = "btnNuevoContacto"
        Me.btnNuevoContacto.Size = New System.Drawing.Size(42, 40)
        Me.btnNuevoContacto.TabIndex = 180
        Me.btnNuevoContacto.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.btnNuevoContacto.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Blank-Alt.ico")
        Me.ImageList1.Images.SetKeyName(1, "Save.ico")
        Me.ImageList1.Images.SetKeyName(2, "Refresh.ico")
        Me.ImageList1.Images.SetKeyName(3, "Erase02.ico")
        Me.ImageList1.Images.SetKeyName(4, "Anouncement.ico")
        '
        'btnVerContactos
        '
        Me.btnVerContactos.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVerContactos.ImageIndex = 2
        Me.btnVerContactos.ImageList = Me.ImageList1
        Me.btnVerContactos.Location = New System.Drawing.Point(950, 174)
        Me.btnVerContactos.Margin = New System.Windows.Forms.Padding(2)
        Me.btnVerContactos.Name = "btnVerContactos"
        Me.btnVerContactos.Size = New System.Drawing.Size(42, 40)
        Me.btnVerContactos.TabIndex = 179
        Me.btnVerContactos.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.btnVerContactos.UseVisualStyleBackColor = True
        '
        'btnBorrarGarantia
        '
        Me.btnBorrarGarantia.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBorrarGarantia.ImageIndex = 3
        Me.btnBorrarGarantia.ImageList = Me.ImageList1
        Me.btnBorrarGarantia.Location = New System.Drawing.Point(950, 214)
        Me.btnBorrarGarantia.Margin = New System.Windows.Forms.Padding(2)
        Me.btnBorrarGarantia.Name = "btnBorrarGarantia"
        Me.btnBorrarGarantia.Size = New System.Drawing.Size(42, 40)
        Me.btnBorrarGarantia.TabIndex = 178
        Me.btnBorrarGarantia.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.btnBorrarGarantia.UseVisualStyleBackColor = True
        '
        'btnGrabarContacto
        '
        Me.btnGrabarContacto.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGrabarContacto.ImageIndex = 1
        Me.btnGrabarContacto.ImageList = Me.ImageList1
        Me.btnGrabarContacto.Location = New System.Drawing.Point(950, 134)
        Me.btnGrabarContacto.Margin = New System.Windows.Forms.Padding(2)
        Me.btnGrabarContacto.Name = "btnGrabarContacto"
        Me.btnGrabarContacto.Size = New System.Drawing.Size(42, 40)
        Me.btnGrabarContacto.TabIndex = 177
        Me.btnGrabarContacto.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.btnGrabarContacto.UseVisualStyleBackColor = True
        '
        'cboDpto
        '
        Me.cboDpto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboDpto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDpto.FormattingEnabled = True
        Me.cboDpto.Location = New System.Drawing.Point(728, 5)
        Me.cboDpto.Name = "cboDpto"
        Me.cboDpto.Size = New System.Drawing.Size(260, 28)
        Me.cboDpto.TabIndex = 176
        '
        'txtContacto
        '
        Me.txtContacto.Location = New System.Drawing.Point(287, 6)
        Me.txtContacto.MaxLength = 50
        Me.txtContacto.Name = "txtContacto"
        Me.txtContacto.Size = New System.Drawing.Size(368, 26)
        Me.txtContacto.TabIndex = 175
        '
        'btnDpto
        '
        Me.btnDpto.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDpto.Image = CType(resources.GetObject("btnDpto.Image"), System.Drawing.Image)
        Me.btnDpto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDpto.Location = New System.Drawing.Point(1, 3)
        Me.btnDpto.Name = "btnDpto"
        Me.btnDpto.Size = New System.Drawing.Size(76, 31)
        Me.btnDpto.TabIndex = 174
        Me.btnDpto.Text = "Cargo"
        Me.btnDpto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDpto.UseVisualStyleBackColor = True
        '
        'GridC
        '
        Me.GridC.AllowUserToAddRows = False
        Me.GridC.AllowUserToDeleteRows = False
        Me.GridC.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.GridC.BackgroundColor = System.Drawing.SystemColors.Control
        Me.GridC.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridC.ColumnHeadersHeight = 34
        Me.GridC.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GridC.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.CDpto, Me.Dpto, Me.Nombre, Me.codcontacto, Me.Cargo, Me.TelefonoC, Me.FaxC})
        Me.GridC.Location = New System.Drawing.Point(3, 94)
        Me.GridC.Name = "GridC"
        Me.GridC.ReadOnly = True
        Me.GridC.RowHeadersVisible = False
        Me.GridC.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridC.Size = New System.Drawing.Size(944, 274)
        Me.GridC.TabIndex = 0
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Visible = False
        '
        'CDpto
        '
        Me.CDpto.DataPropertyName = "Dpto"
        Me.CDpto.HeaderText = "CDpto"
        Me.CDpto.Name = "CDpto"
        Me.CDpto.ReadOnly = True
        Me.CDpto.Visible = False
        Me.CDpto.Width = 5
        '
        'Dpto
        '
        Me.Dpto.DataPropertyName = "NDpto"
        Me.Dpto.HeaderText = "Departamento"
        Me.Dpto.Name = "Dpto"
        Me.Dpto.ReadOnly = True
        Me.Dpto.Width = 200
        '
        'Nombre
        '
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        Me.Nombre.Width = 335
        '
        'codcontacto
        '
        Me.codcontacto.DataPropertyName = "Cargo"
        Me.codcontacto.HeaderText = "Ccontacto"
        Me.codcontacto.Name = "codcontacto"
        Me.codcontacto.ReadOnly = True
        Me.codcontacto.Visible = False
        '
        'Cargo
        '
        Me.Cargo.DataPropertyName = "NCargo"
        Me.Cargo.HeaderText = "Cargo"
        Me.Cargo.Name = "Cargo"
        Me.Cargo.ReadOnly = True
        Me.Cargo.Width = 200
        '
        'TelefonoC
        '
        Me.TelefonoC.DataPropertyName = "Telefono"
        Me.TelefonoC.HeaderText = "Teléfono"
        Me.TelefonoC.Name = "TelefonoC"
        Me.TelefonoC.ReadOnly = True
        Me.TelefonoC.Width = 95
        '
        'FaxC
        '
        Me.FaxC.DataPropertyName = "Fax"
        Me.FaxC.HeaderText = "Fax"
        Me.FaxC.Name = "FaxC"
        Me.FaxC.ReadOnly = True
        Me.FaxC.Width = 93
        '
        'Campanas
        '
        Me.Campanas.BackColor = System.Drawing.SystemColors.Control
        Me.Campanas.Controls.Add(Me.btnVerCampana)
        Me.Campanas.Controls.Add(Me.lblIF)
        Me.Campanas.Controls.Add(Me.lblNF)
        Me.Campanas.Controls.Add(Me.lblIPF)
        Me.Campanas.Controls.Add(Me.lblPF)
        Me.Campanas.Controls.Add(Me.Label21)
        Me.Campanas.Controls.Add(Me.Label22)
        Me.Campanas.Controls.Add(Me.lblNP)
        Me.Campanas.Controls.Add(Me.Label23)
        Me.Campanas.Controls.Add(Me.lblIP)
        Me.Campanas.Controls.Add(Me.GridCamp)
        Me.Campanas.Controls.Add(Me.btnPolizaPDF)
        Me.Campanas.Location = New System.Drawing.Point(4, 29)
        Me.Campanas.Name = "Campanas"
        Me.Campanas.Padding = New System.Windows.Forms.Padding(3)
        Me.Campanas.Size = New System.Drawing.Size(994, 534)
        Me.Campanas.TabIndex = 1
        Me.Campanas.Text = "Campañas"
        '
        'btnVerCampana
        '
        Me.btnVerCampana.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnVerCampana.ImageIndex = 4
        Me.btnVerCampana.ImageList = Me.ImageList1
        Me.btnVerCampana.Location = New System.Drawing.Point(580, 449)
        Me.btnVerCampana.Name = "btnVerCampana"
        Me.btnVerCampana.Size = New System.Drawing.Size(94, 78)
        Me.btnVerCampana.TabIndex = 90
        Me.btnVerCampana.Text = "Editar"
        Me.btnVerCampana.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnVerCampana.UseVisualStyleBackColor = True
        '
        'lblIF
        '
        Me.lblIF.BackColor = System.Drawing.Color.Lime
        Me.lblIF.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIF.Location = New System.Drawing.Point(885, 477)
        Me.lblIF.Name = "lblIF"
        Me.lblIF.Size = New System.Drawing.Size(101, 26)
        Me.lblIF.TabIndex = 88
        Me.lblIF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblNF
        '
        Me.lblNF.BackColor = System.Drawing.Color.Lime
        Me.lblNF.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNF.Location = New System.Drawing.Point(680, 477)
        Me.lblNF.Name = "lblNF"
        Me.lblNF.Size = New System.Drawing.Size(49, 26)
        Me.lblNF.TabIndex = 87
        Me.lblNF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblIPF
        '
        Me.lblIPF.BackColor = System.Drawing.Color.Coral
        Me.lblIPF.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIPF.Location = New System.Drawing.Point(885, 505)
        Me.lblIPF.Name = "lblIPF"
        Me.lblIPF.Size = New System.Drawing.Size(101, 26)
        Me.lblIPF.TabIndex = 86
        Me.lblIPF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPF
        '
        Me.lblPF.BackColor = System.Drawing.Color.Coral
        Me.lblPF.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPF.Location = New System.Drawing.Point(680, 505)
        Me.lblPF.Name = "lblPF"
        Me.lblPF.Size = New System.Drawing.Size(49, 26)
        Me.lblPF.TabIndex = 85
        Me.lblPF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(797, 479)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(82, 20)
        Me.Label21.TabIndex = 84
        Me.Label21.Text = "Facturado"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(735, 507)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(144, 20)
        Me.Label22.TabIndex = 83
        Me.Label22.Text = "Pendiende Factura"
        '
        'lblNP
        '
        Me.lblNP.BackColor = System.Drawing.Color.White
        Me.lblNP.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNP.Location = New System.Drawing.Point(680, 449)
        Me.lblNP.Name = "lblNP"
        Me.lblNP.Size = New System.Drawing.Size(49, 26)
        Me.lblNP.TabIndex = 82
        Me.lblNP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(762, 451)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(117, 20)
        Me.Label23.TabIndex = 81
        Me.Label23.Text = "Realizadas"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblIP
        '
        Me.lblIP.BackColor = System.Drawing.Color.White
        Me.lblIP.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIP.Location = New System.Drawing.Point(885, 449)
        Me.lblIP.Name = "lblIP"
        Me.lblIP.Size = New System.Drawing.Size(101, 26)
        Me.lblIP.TabIndex = 80
        Me.lblIP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GridCamp
        '
        Me.GridCamp.AllowUserToAddRows = False
        Me.GridCamp.AllowUserToDeleteRows = False
        Me.GridCamp.AllowUserToResizeColumns = False
        Me.GridCamp.AllowUserToResizeRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        Me.GridCamp.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.GridCamp.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.GridCamp.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.GridCamp.BackgroundColor = System.Drawing.SystemColors.Control
        Me.GridCamp.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridCamp.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridCamp.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.GridCamp.ColumnHeadersHeight = 50
        Me.GridCamp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridCamp.DefaultCellStyle = DataGridViewCellStyle5
        Me.GridCamp.Dock = System.Windows.Forms.DockStyle.Top
        Me.GridCamp.Location = New System.Drawing.Point(3, 3)
        Me.GridCamp.Name = "GridCamp"
        Me.GridCamp.ReadOnly = True
        Me.GridCamp.RowHeadersVisible = False
        Me.GridCamp.RowTemplate.Height = 26 ' Mono sizes the rows by the grid's font, and a sunken cell draws no line of the 12 pt text in less
        Me.GridCamp.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.GridCamp.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridCamp.Size = New System.Drawing.Size(988, 442)
        Me.GridCamp.TabIndex = 79
        '
        'btnPolizaPDF
        '
        Me.btnPolizaPDF.BackColor = System.Drawing.SystemColors.Control
        Me.btnPolizaPDF.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPolizaPDF.Image = CType(resources.GetObject("btnPolizaPDF.Image"), System.Drawing.Image)
        Me.btnPolizaPDF.Location = New System.Drawing.Point(3, 449)
        Me.btnPolizaPDF.Name = "btnPolizaPDF"
        Me.btnPolizaPDF.Size = New System.Drawing.Size(96, 78)
        Me.btnPolizaPDF.TabIndex = 89
        Me.btnPolizaPDF.Text = "Ver Documento"
        Me.btnPolizaPDF.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPolizaPDF.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnPolizaPDF.UseVisualStyleBackColor = True
        Me.btnPolizaPDF.Visible = False
        '
        'txtMovil
        '
        Me.txtMovil.Location = New System.Drawing.Point(451, 299)
        Me.txtMovil.MaxLength = 15
        Me.txtMovil.Name = "txtMovil"
        Me.txtMovil.Size = New System.Drawing.Size(202, 20)
        Me.txtMovil.TabIndex = 185
        '
        'frmEmpresas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 730)
        Me.Controls.Add(Me.Tab)
        Me.Controls.Add(Me.Ayuda)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.MenuSuperior)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmEmpresas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Empresas"
        Me.MenuSuperior.ResumeLayout(False)
        Me.MenuSuperior.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Ayuda.ResumeLayout(False)
        Me.Ayuda.PerformLayout()
        Me.Tab.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabNota.ResumeLayout(False)
        Me.TabNota.PerformLayout()
        Me.Contacto.ResumeLayout(False)
        Me.Contacto.PerformLayout()
        CType(Me.GridC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Campanas.ResumeLayout(False)
        Me.Campanas.PerformLayout()
        CType(Me.GridCamp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

Partial Class frmCltesBuscar
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DireccionLabel As System.Windows.Forms.Label
        Dim CPLabel As System.Windows.Forms.Label
        Dim ProvinciaLabel As System.Windows.Forms.Label
        Dim PoblacionLabel As System.Windows.Forms.Label
        Dim EmailLabel As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim Label8 As System.Windows.Forms.Label
        Dim Label9 As System.Windows.Forms.Label
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCltesBuscar))
        Me.GridS = New System.Windows.Forms.DataGridView()
        Me.txtContacto = New System.Windows.Forms.TextBox()
        Me.txt_Direccion = New System.Windows.Forms.TextBox()
        Me.txt_CPostal = New System.Windows.Forms.TextBox()
        Me.txt_Provincia = New System.Windows.Forms.TextBox()
        Me.txt_Poblacion = New System.Windows.Forms.TextBox()
        Me.txt_Email = New System.Windows.Forms.TextBox()
        Me.txt_Nombre = New System.Windows.Forms.TextBox()
        Me.txt_Telefono = New System.Windows.Forms.TextBox()
        Me.cboTipo1 = New System.Windows.Forms.ComboBox()
        Me.cboTclte = New System.Windows.Forms.ComboBox()
        Me.cboZona = New System.Windows.Forms.ComboBox()
        Me.cboColaborador = New System.Windows.Forms.ComboBox()
        Me.txt_CIF = New System.Windows.Forms.TextBox()
        Me.cboRelacion = New System.Windows.Forms.ComboBox()
        Me.cboActividad = New System.Windows.Forms.ComboBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnSalir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnBuscar = New System.Windows.Forms.ToolStripSplitButton()
        Me.btnClientes = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnPotenciales = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnContactos = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTodo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.cboLineas = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.cboPropios = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnNuevo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAvanzado = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAbrir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSeleccionar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAcciones = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnMovimientos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnEmail = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSMS = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnWeb = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnImprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAyuda = New System.Windows.Forms.ToolStripButton()
        Me.btnYouTube = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.frame2 = New System.Windows.Forms.GroupBox()
        Me.lblCampoLibre = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_CampoLibre = New System.Windows.Forms.TextBox()
        Me.btnCopiar = New System.Windows.Forms.Button()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.chkBloqueados = New System.Windows.Forms.CheckBox()
        Me.lblSituacion = New System.Windows.Forms.Label()
        Me.lblPrioridad = New System.Windows.Forms.Label()
        Me.lblCategoria = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Desde = New System.Windows.Forms.MaskedTextBox()
        Me.calD = New System.Windows.Forms.DateTimePicker()
        Me.cboCategoria = New System.Windows.Forms.ComboBox()
        Me.cboPrioridad = New System.Windows.Forms.ComboBox()
        Me.cboResultado = New System.Windows.Forms.ComboBox()
        Me.cboTelefono = New System.Windows.Forms.ComboBox()
        Me.lblResultado = New System.Windows.Forms.Label()
        Me.cboSituacion = New System.Windows.Forms.ComboBox()
        Me.cboMas = New System.Windows.Forms.ComboBox()
        Me.lblC1 = New System.Windows.Forms.Label()
        Me.lblC2 = New System.Windows.Forms.Label()
        Me.lblC3 = New System.Windows.Forms.Label()
        Me.lblC4 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Hasta = New System.Windows.Forms.MaskedTextBox()
        Me.calH = New System.Windows.Forms.DateTimePicker()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnLimpiaFecha = New System.Windows.Forms.Button()
        Me.chkIncluirLista = New System.Windows.Forms.CheckBox()
        Me.chkFax = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnQuitar = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboCampo = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboCondicion = New System.Windows.Forms.ComboBox()
        Me.lblV1 = New System.Windows.Forms.Label()
        Me.txtValor1 = New System.Windows.Forms.TextBox()
        Me.lblV2 = New System.Windows.Forms.Label()
        Me.txtValor2 = New System.Windows.Forms.TextBox()
        Me.btnNuevaCondicion = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.frameAvanzado = New System.Windows.Forms.GroupBox()
        Me.Lista = New System.Windows.Forms.ListBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.StAyuda = New System.Windows.Forms.StatusStrip()
        Me.Ayuda = New System.Windows.Forms.ToolStripStatusLabel()
        DireccionLabel = New System.Windows.Forms.Label()
        CPLabel = New System.Windows.Forms.Label()
        ProvinciaLabel = New System.Windows.Forms.Label()
        PoblacionLabel = New System.Windows.Forms.Label()
        EmailLabel = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        Label8 = New System.Windows.Forms.Label()
        Label9 = New System.Windows.Forms.Label()
        CType(Me.GridS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.frame2.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.frameAvanzado.SuspendLayout()
        Me.StAyuda.SuspendLayout()
        Me.SuspendLayout()
        '
        'DireccionLabel
        '
        DireccionLabel.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DireccionLabel.Location = New System.Drawing.Point(10, 76)
        DireccionLabel.Name = "DirecciónLabel"
        DireccionLabel.Size = New System.Drawing.Size(118, 16)
        DireccionLabel.TabIndex = 0
        DireccionLabel.Text = "Dirección"
        DireccionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CPLabel
        '
        CPLabel.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CPLabel.Location = New System.Drawing.Point(4, 102)
        CPLabel.Name = "CPLabel"
        CPLabel.Size = New System.Drawing.Size(122, 16)
        CPLabel.TabIndex = 3
        CPLabel.Text = "Código Postal"
        CPLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ProvinciaLabel
        '
        ProvinciaLabel.Location = New System.Drawing.Point(224, 102)
        ProvinciaLabel.Name = "ProvinciaLabel"
        ProvinciaLabel.Size = New System.Drawing.Size(76, 20)
        ProvinciaLabel.TabIndex = 5
        ProvinciaLabel.Text = "Provincia "
        '
        'PoblacionLabel
        '
        PoblacionLabel.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        PoblacionLabel.Location = New System.Drawing.Point(4, 128)
        PoblacionLabel.Name = "PoblacionLabel"
        PoblacionLabel.Size = New System.Drawing.Size(120, 16)
        PoblacionLabel.TabIndex = 7
        PoblacionLabel.Text = "Población"
        PoblacionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EmailLabel
        '
        EmailLabel.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EmailLabel.Location = New System.Drawing.Point(6, 153)
        EmailLabel.Name = "EmailLabel"
        EmailLabel.Size = New System.Drawing.Size(116, 16)
        EmailLabel.TabIndex = 9
        EmailLabel.Text = "@Mail"
        EmailLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.Location = New System.Drawing.Point(5, 51)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(123, 16)
        Label2.TabIndex = 89
        Label2.Text = "Contacto"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Label8.Dock = System.Windows.Forms.DockStyle.Fill
        Label8.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label8.Location = New System.Drawing.Point(3, 133)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(125, 30)
        Label8.TabIndex = 135
        Label8.Text = "Colaborador"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Label9.Dock = System.Windows.Forms.DockStyle.Fill
        Label9.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label9.Location = New System.Drawing.Point(266, 107)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(123, 26)
        Label9.TabIndex = 137
        Label9.Text = "Resultado"
        Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GridS
        '
        Me.GridS.AllowUserToAddRows = False
        Me.GridS.AllowUserToDeleteRows = False
        Me.GridS.AllowUserToOrderColumns = True
        Me.GridS.AllowUserToResizeRows = False
        Me.GridS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridS.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.GridS.BackgroundColor = System.Drawing.SystemColors.Control
        Me.GridS.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridS.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.GridS.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridS.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.GridS.ColumnHeadersHeight = 32
        Me.GridS.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GridS.Location = New System.Drawing.Point(7, 308)
        Me.GridS.Name = "GridS"
        Me.GridS.ReadOnly = True
        Me.GridS.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Lime
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridS.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.GridS.RowHeadersVisible = False
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridS.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.GridS.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridS.Size = New System.Drawing.Size(990, 395)
        Me.GridS.TabIndex = 57
        '
        'txtContacto
        '
        Me.txtContacto.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContacto.Location = New System.Drawing.Point(128, 48)
        Me.txtContacto.MaxLength = 50
        Me.txtContacto.Name = "txtContacto"
        Me.txtContacto.Size = New System.Drawing.Size(324, 23)
        Me.txtContacto.TabIndex = 0
        '
        'txt_Direccion
        '
        Me.txt_Direccion.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Direccion.Location = New System.Drawing.Point(128, 73)
        Me.txt_Direccion.MaxLength = 50
        Me.txt_Direccion.Name = "txt_Direccion"
        Me.txt_Direccion.Size = New System.Drawing.Size(324, 23)
        Me.txt_Direccion.TabIndex = 1
        '
        'txt_CPostal
        '
        Me.txt_CPostal.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CPostal.Location = New System.Drawing.Point(128, 99)
        Me.txt_CPostal.MaxLength = 10
        Me.txt_CPostal.Name = "txt_CPostal"
        Me.txt_CPostal.Size = New System.Drawing.Size(90, 23)
        Me.txt_CPostal.TabIndex = 2
        '
        'txt_Provincia
        '
        Me.txt_Provincia.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Provincia.Location = New System.Drawing.Point(306, 99)
        Me.txt_Provincia.MaxLength = 50
        Me.txt_Provincia.Name = "txt_Provincia"
        Me.txt_Provincia.Size = New System.Drawing.Size(146, 23)
        Me.txt_Provincia.TabIndex = 3
        '
        'txt_Poblacion
        '
        Me.txt_Poblacion.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Poblacion.Location = New System.Drawing.Point(128, 125)
        Me.txt_Poblacion.MaxLength = 50
        Me.txt_Poblacion.Name = "txt_Poblacion"
        Me.txt_Poblacion.Size = New System.Drawing.Size(324, 23)
        Me.txt_Poblacion.TabIndex = 4
        '
        'txt_Email
        '
        Me.txt_Email.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Email.Location = New System.Drawing.Point(128, 150)
        Me.txt_Email.MaxLength = 50
        Me.txt_Email.Name = "txt_Email"
        Me.txt_Email.Size = New System.Drawing.Size(324, 23)
        Me.txt_Email.TabIndex = 5
        '
        'txt_Nombre
        '
        Me.txt_Nombre.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Nombre.Location = New System.Drawing.Point(128, 23)
        Me.txt_Nombre.MaxLength = 50
        Me.txt_Nombre.Name = "txt_Nombre"
        Me.txt_Nombre.Size = New System.Drawing.Size(324, 23)
        Me.txt_Nombre.TabIndex = 54
        '
        'txt_Telefono
        '
        Me.txt_Telefono.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Telefono.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Telefono.Location = New System.Drawing.Point(134, 3)
        Me.txt_Telefono.MaxLength = 15
        Me.txt_Telefono.Name = "txt_Telefono"
        Me.txt_Telefono.Size = New System.Drawing.Size(126, 23)
        Me.txt_Telefono.TabIndex = 60
        '
        'cboTipo1
        '
        Me.cboTipo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTipo1.FormattingEnabled = True
        Me.cboTipo1.Items.AddRange(New Object() {"", "D.", "Dña", "Sr.", "Sra.", "Empresa", "Autónomo", "Profesional", "-"})
        Me.cboTipo1.Location = New System.Drawing.Point(3, 24)
        Me.cboTipo1.MaxLength = 5
        Me.cboTipo1.Name = "cboTipo1"
        Me.cboTipo1.Size = New System.Drawing.Size(120, 24)
        Me.cboTipo1.TabIndex = 82
        '
        'cboTclte
        '
        Me.cboTclte.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboTclte.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTclte.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTclte.FormattingEnabled = True
        Me.cboTclte.Location = New System.Drawing.Point(132, 82)
        Me.cboTclte.Margin = New System.Windows.Forms.Padding(1)
        Me.cboTclte.Name = "cboTclte"
        Me.cboTclte.Size = New System.Drawing.Size(130, 22)
        Me.cboTclte.TabIndex = 84
        '
        'cboZona
        '
        Me.cboZona.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboZona.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboZona.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboZona.FormattingEnabled = True
        Me.cboZona.Location = New System.Drawing.Point(132, 108)
        Me.cboZona.Margin = New System.Windows.Forms.Padding(1)
        Me.cboZona.Name = "cboZona"
        Me.cboZona.Size = New System.Drawing.Size(130, 24)
        Me.cboZona.TabIndex = 86
        '
        'cboColaborador
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.cboColaborador, 2)
        Me.cboColaborador.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboColaborador.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboColaborador.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboColaborador.FormattingEnabled = True
        Me.cboColaborador.Location = New System.Drawing.Point(132, 134)
        Me.cboColaborador.Margin = New System.Windows.Forms.Padding(1)
        Me.cboColaborador.Name = "cboColaborador"
        Me.cboColaborador.Size = New System.Drawing.Size(259, 24)
        Me.cboColaborador.TabIndex = 87
        '
        'txt_CIF
        '
        Me.txt_CIF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_CIF.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CIF.Location = New System.Drawing.Point(395, 3)
        Me.txt_CIF.Margin = New System.Windows.Forms.Padding(3, 3, 5, 3)
        Me.txt_CIF.MaxLength = 15
        Me.txt_CIF.Name = "txt_CIF"
        Me.txt_CIF.Size = New System.Drawing.Size(124, 23)
        Me.txt_CIF.TabIndex = 90
        '
        'cboRelacion
        '
        Me.cboRelacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboRelacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRelacion.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRelacion.FormattingEnabled = True
        Me.cboRelacion.Location = New System.Drawing.Point(132, 56)
        Me.cboRelacion.Margin = New System.Windows.Forms.Padding(1)
        Me.cboRelacion.Name = "cboRelacion"
        Me.cboRelacion.Size = New System.Drawing.Size(130, 22)
        Me.cboRelacion.TabIndex = 124
        '
        'cboActividad
        '
        Me.cboActividad.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboActividad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboActividad.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboActividad.FormattingEnabled = True
        Me.cboActividad.Location = New System.Drawing.Point(132, 30)
        Me.cboActividad.Margin = New System.Windows.Forms.Padding(1)
        Me.cboActividad.Name = "cboActividad"
        Me.cboActividad.Size = New System.Drawing.Size(130, 22)
        Me.cboActividad.TabIndex = 125
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.GripMargin = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSalir, Me.ToolStripSeparator1, Me.btnBuscar, Me.ToolStripSeparator4, Me.cboLineas, Me.ToolStripSeparator6, Me.cboPropios, Me.ToolStripSeparator15, Me.btnNuevo, Me.ToolStripSeparator5, Me.btnAvanzado, Me.ToolStripSeparator9, Me.btnAbrir, Me.ToolStripSeparator10, Me.btnSeleccionar, Me.ToolStripSeparator11, Me.btnAcciones, Me.ToolStripSeparator13, Me.btnMovimientos, Me.ToolStripSeparator14, Me.btnEmail, Me.ToolStripSeparator2, Me.btnSMS, Me.ToolStripSeparator3, Me.btnWeb, Me.ToolStripSeparator12, Me.btnImprimir, Me.ToolStripSeparator7, Me.btnAyuda, Me.btnYouTube, Me.ToolStripSeparator8})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(1008, 74)
        Me.ToolStrip1.TabIndex = 61
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnSalir
        '
        Me.btnSalir.AutoSize = False
        Me.btnSalir.BackColor = System.Drawing.Color.Transparent
        Me.btnSalir.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalir.ForeColor = System.Drawing.Color.Black
        Me.btnSalir.Image = My.Resources.salir
        Me.btnSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(50, 50)
        Me.btnSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnSalir.ToolTipText = "Salir"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 74)
        '
        'btnBuscar
        '
        Me.btnBuscar.AutoSize = False
        Me.btnBuscar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnBuscar.DropDownButtonWidth = 25
        Me.btnBuscar.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClientes, Me.btnPotenciales, Me.btnContactos, Me.btnTodo})
        Me.btnBuscar.Image = My.Resources.find
        Me.btnBuscar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(80, 50)
        Me.btnBuscar.ToolTipText = "Buscar  TODO"
        '
        'btnClientes
        '
        Me.btnClientes.AutoSize = False
        Me.btnClientes.Image = My.Resources.group
        Me.btnClientes.Name = "btnClientes"
        Me.btnClientes.Size = New System.Drawing.Size(152, 40)
        Me.btnClientes.Text = "Clientes"
        '
        'btnPotenciales
        '
        Me.btnPotenciales.AutoSize = False
        Me.btnPotenciales.Image = My.Resources.group_error
        Me.btnPotenciales.Name = "btnPotenciales"
        Me.btnPotenciales.Size = New System.Drawing.Size(168, 40)
        Me.btnPotenciales.Text = "Potenciales"
        '
        'btnContactos
        '
        Me.btnContactos.AutoSize = False
        Me.btnContactos.Image = My.Resources.report_user
        Me.btnContactos.Name = "btnContactos"
        Me.btnContactos.Size = New System.Drawing.Size(168, 40)
        Me.btnContactos.Text = "Contactos"
        '
        'btnTodo
        '
        Me.btnTodo.Image = My.Resources.group_go
        Me.btnTodo.Name = "btnTodo"
        Me.btnTodo.Size = New System.Drawing.Size(134, 22)
        Me.btnTodo.Text = "Todo"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 74)
        '
        'cboLineas
        '
        Me.cboLineas.AutoSize = False
        Me.cboLineas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLineas.Items.AddRange(New Object() {"10", "25", "50", "100", "1000", ""})
        Me.cboLineas.Margin = New System.Windows.Forms.Padding(1, 30, 1, 0)
        Me.cboLineas.Name = "cboLineas"
        Me.cboLineas.Size = New System.Drawing.Size(70, 23)
        Me.cboLineas.ToolTipText = "Nº de resultados "
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 74)
        '
        'cboPropios
        '
        Me.cboPropios.AutoSize = False
        Me.cboPropios.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPropios.Items.AddRange(New Object() {"Propios", "Todos"})
        Me.cboPropios.Margin = New System.Windows.Forms.Padding(1, 30, 1, 0)
        Me.cboPropios.Name = "cboPropios"
        Me.cboPropios.Size = New System.Drawing.Size(80, 23)
        Me.cboPropios.ToolTipText = "Ver Contactos"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(6, 74)
        '
        'btnNuevo
        '
        Me.btnNuevo.AutoSize = False
        Me.btnNuevo.BackColor = System.Drawing.Color.Transparent
        Me.btnNuevo.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNuevo.Image = CType(resources.GetObject("btnNuevo.Image"), System.Drawing.Image)
        Me.btnNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNuevo.Name = "btnNuevo"
        Me.btnNuevo.Size = New System.Drawing.Size(45, 50)
        Me.btnNuevo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnNuevo.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnNuevo.ToolTipText = "Limpiar"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 74)
        '
        'btnAvanzado
        '
        Me.btnAvanzado.AutoSize = False
        Me.btnAvanzado.Image = CType(resources.GetObject("btnAvanzado.Image"), System.Drawing.Image)
        Me.btnAvanzado.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAvanzado.Name = "btnAvanzado"
        Me.btnAvanzado.Size = New System.Drawing.Size(45, 50)
        Me.btnAvanzado.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAvanzado.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnAvanzado.ToolTipText = "Avanzada"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 74)
        '
        'btnAbrir
        '
        Me.btnAbrir.AutoSize = False
        Me.btnAbrir.BackColor = System.Drawing.Color.Transparent
        Me.btnAbrir.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAbrir.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnAbrir.Image = My.Resources.group_gear
        Me.btnAbrir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAbrir.Name = "btnAbrir"
        Me.btnAbrir.Size = New System.Drawing.Size(45, 50)
        Me.btnAbrir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAbrir.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnAbrir.ToolTipText = "Abrir Ficha"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 74)
        '
        'btnSeleccionar
        '
        Me.btnSeleccionar.AutoSize = False
        Me.btnSeleccionar.BackColor = System.Drawing.Color.Transparent
        Me.btnSeleccionar.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSeleccionar.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnSeleccionar.Image = My.Resources.tick
        Me.btnSeleccionar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSeleccionar.Name = "btnSeleccionar"
        Me.btnSeleccionar.Size = New System.Drawing.Size(45, 50)
        Me.btnSeleccionar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSeleccionar.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnSeleccionar.ToolTipText = "Seleccionar"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 74)
        '
        'btnAcciones
        '
        Me.btnAcciones.AutoSize = False
        Me.btnAcciones.BackColor = System.Drawing.Color.Transparent
        Me.btnAcciones.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAcciones.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnAcciones.Image = CType(resources.GetObject("btnAcciones.Image"), System.Drawing.Image)
        Me.btnAcciones.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAcciones.Name = "btnAcciones"
        Me.btnAcciones.Size = New System.Drawing.Size(45, 50)
        Me.btnAcciones.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAcciones.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnAcciones.ToolTipText = "Acción"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 74)
        '
        'btnMovimientos
        '
        Me.btnMovimientos.AutoSize = False
        Me.btnMovimientos.BackColor = System.Drawing.Color.Transparent
        Me.btnMovimientos.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMovimientos.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnMovimientos.Image = CType(resources.GetObject("btnMovimientos.Image"), System.Drawing.Image)
        Me.btnMovimientos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnMovimientos.Name = "btnMovimientos"
        Me.btnMovimientos.Size = New System.Drawing.Size(45, 50)
        Me.btnMovimientos.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMovimientos.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnMovimientos.ToolTipText = "Histórico de movimientos"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 74)
        '
        'btnEmail
        '
        Me.btnEmail.AutoSize = False
        Me.btnEmail.BackColor = System.Drawing.Color.Transparent
        Me.btnEmail.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEmail.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnEmail.Image = CType(resources.GetObject("btnEmail.Image"), System.Drawing.Image)
        Me.btnEmail.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEmail.Name = "btnEmail"
        Me.btnEmail.Size = New System.Drawing.Size(45, 50)
        Me.btnEmail.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEmail.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnEmail.ToolTipText = "Email"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 74)
        '
        'btnSMS
        '
        Me.btnSMS.AutoSize = False
        Me.btnSMS.BackColor = System.Drawing.Color.Transparent
        Me.btnSMS.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSMS.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnSMS.Image = CType(resources.GetObject("btnSMS.Image"), System.Drawing.Image)
        Me.btnSMS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSMS.Name = "btnSMS"
        Me.btnSMS.Size = New System.Drawing.Size(45, 50)
        Me.btnSMS.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSMS.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnSMS.ToolTipText = "SMS"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 74)
        '
        'btnWeb
        '
        Me.btnWeb.AutoSize = False
        Me.btnWeb.BackColor = System.Drawing.Color.Transparent
        Me.btnWeb.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWeb.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnWeb.Image = My.Resources.internet_explorer
        Me.btnWeb.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnWeb.Name = "btnWeb"
        Me.btnWeb.Size = New System.Drawing.Size(45, 50)
        Me.btnWeb.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnWeb.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnWeb.ToolTipText = "Web"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 74)
        '
        'btnImprimir
        '
        Me.btnImprimir.AutoSize = False
        Me.btnImprimir.BackColor = System.Drawing.Color.Transparent
        Me.btnImprimir.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImprimir.Image = CType(resources.GetObject("btnImprimir.Image"), System.Drawing.Image)
        Me.btnImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(45, 50)
        Me.btnImprimir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnImprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnImprimir.ToolTipText = "Imprimir"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 74)
        '
        'btnAyuda
        '
        Me.btnAyuda.AutoSize = False
        Me.btnAyuda.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAyuda.Image = CType(resources.GetObject("btnAyuda.Image"), System.Drawing.Image)
        Me.btnAyuda.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAyuda.Name = "btnAyuda"
        Me.btnAyuda.Size = New System.Drawing.Size(45, 50)
        Me.btnAyuda.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAyuda.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnAyuda.ToolTipText = "Ayuda"
        Me.btnAyuda.Visible = False
        '
        'btnYouTube
        '
        Me.btnYouTube.AutoSize = False
        Me.btnYouTube.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnYouTube.Image = CType(resources.GetObject("btnYouTube.Image"), System.Drawing.Image)
        Me.btnYouTube.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnYouTube.Name = "btnYouTube"
        Me.btnYouTube.Size = New System.Drawing.Size(41, 50)
        Me.btnYouTube.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnYouTube.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.btnYouTube.ToolTipText = "Vídeo"
        Me.btnYouTube.Visible = False
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 74)
        Me.ToolStripSeparator8.Visible = False
        '
        'frame2
        '
        Me.frame2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frame2.Controls.Add(Me.lblCampoLibre)
        Me.frame2.Controls.Add(Me.Label1)
        Me.frame2.Controls.Add(Me.txt_CampoLibre)
        Me.frame2.Controls.Add(Me.btnCopiar)
        Me.frame2.Controls.Add(Me.TableLayoutPanel2)
        Me.frame2.Controls.Add(Me.chkIncluirLista)
        Me.frame2.Controls.Add(Me.chkFax)
        Me.frame2.Controls.Add(Label2)
        Me.frame2.Controls.Add(Me.cboTipo1)
        Me.frame2.Controls.Add(Me.txt_Nombre)
        Me.frame2.Controls.Add(EmailLabel)
        Me.frame2.Controls.Add(Me.txt_Email)
        Me.frame2.Controls.Add(PoblacionLabel)
        Me.frame2.Controls.Add(Me.txt_Poblacion)
        Me.frame2.Controls.Add(ProvinciaLabel)
        Me.frame2.Controls.Add(Me.txt_Provincia)
        Me.frame2.Controls.Add(CPLabel)
        Me.frame2.Controls.Add(Me.txt_CPostal)
        Me.frame2.Controls.Add(Me.txt_Direccion)
        Me.frame2.Controls.Add(DireccionLabel)
        Me.frame2.Controls.Add(Me.txtContacto)
        Me.frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frame2.Location = New System.Drawing.Point(5, 68)
        Me.frame2.Name = "frame2"
        Me.frame2.Size = New System.Drawing.Size(987, 234)
        Me.frame2.TabIndex = 60
        Me.frame2.TabStop = False
        '
        'lblCampoLibre
        '
        Me.lblCampoLibre.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCampoLibre.Location = New System.Drawing.Point(13, 175)
        Me.lblCampoLibre.Name = "lblCampoLibre"
        Me.lblCampoLibre.Size = New System.Drawing.Size(107, 23)
        Me.lblCampoLibre.TabIndex = 158
        Me.lblCampoLibre.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(136, 183)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 20)
        Me.Label1.TabIndex = 157
        Me.Label1.Text = "Label1"
        Me.Label1.Visible = False
        '
        'txt_CampoLibre
        '
        Me.txt_CampoLibre.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CampoLibre.Location = New System.Drawing.Point(128, 175)
        Me.txt_CampoLibre.MaxLength = 20
        Me.txt_CampoLibre.Name = "txt_CampoLibre"
        Me.txt_CampoLibre.Size = New System.Drawing.Size(172, 23)
        Me.txt_CampoLibre.TabIndex = 156
        '
        'btnCopiar
        '
        Me.btnCopiar.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopiar.Location = New System.Drawing.Point(7, 201)
        Me.btnCopiar.Name = "btnCopiar"
        Me.btnCopiar.Size = New System.Drawing.Size(113, 25)
        Me.btnCopiar.TabIndex = 155
        Me.btnCopiar.Text = "Copiar Resultados"
        Me.ToolTip1.SetToolTip(Me.btnCopiar, "Copiar Resultados")
        Me.btnCopiar.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.ColumnCount = 4
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.19084!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 24.80916!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.chkBloqueados, 3, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.lblSituacion, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPrioridad, 2, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.lblCategoria, 2, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel1, 1, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.cboCategoria, 3, 3)
        Me.TableLayoutPanel2.Controls.Add(Label9, 2, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.cboPrioridad, 3, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.cboResultado, 3, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.cboTelefono, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.txt_Telefono, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblResultado, 0, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.cboSituacion, 3, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cboMas, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.txt_CIF, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblC1, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cboActividad, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.lblC2, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.cboRelacion, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.lblC3, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.cboTclte, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.lblC4, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.cboZona, 1, 4)
        Me.TableLayoutPanel2.Controls.Add(Label8, 0, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.cboColaborador, 1, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel2, 3, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel3, 2, 6)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(465, 25)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 7
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(524, 201)
        Me.TableLayoutPanel2.TabIndex = 153
        '
        'chkBloqueados
        '
        Me.chkBloqueados.AutoSize = True
        Me.chkBloqueados.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkBloqueados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkBloqueados.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBloqueados.Location = New System.Drawing.Point(395, 136)
        Me.chkBloqueados.Name = "chkBloqueados"
        Me.chkBloqueados.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.chkBloqueados.Size = New System.Drawing.Size(126, 24)
        Me.chkBloqueados.TabIndex = 156
        Me.chkBloqueados.Text = "Bloqueados"
        Me.chkBloqueados.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.chkBloqueados, "Incluir sólo los contactos bloqueados (el filtro no aplica a las lista de trabajo)")
        Me.chkBloqueados.UseVisualStyleBackColor = True
        '
        'lblSituacion
        '
        Me.lblSituacion.AutoSize = True
        Me.lblSituacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSituacion.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSituacion.Location = New System.Drawing.Point(266, 29)
        Me.lblSituacion.Name = "lblSituacion"
        Me.lblSituacion.Size = New System.Drawing.Size(123, 26)
        Me.lblSituacion.TabIndex = 66
        Me.lblSituacion.Text = "Situación"
        Me.lblSituacion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPrioridad
        '
        Me.lblPrioridad.AutoSize = True
        Me.lblPrioridad.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPrioridad.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrioridad.Location = New System.Drawing.Point(266, 55)
        Me.lblPrioridad.Name = "lblPrioridad"
        Me.lblPrioridad.Size = New System.Drawing.Size(123, 26)
        Me.lblPrioridad.TabIndex = 66
        Me.lblPrioridad.Text = "Prioridad"
        Me.lblPrioridad.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCategoria
        '
        Me.lblCategoria.AutoSize = True
        Me.lblCategoria.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCategoria.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCategoria.Location = New System.Drawing.Point(266, 81)
        Me.lblCategoria.Name = "lblCategoria"
        Me.lblCategoria.Size = New System.Drawing.Size(123, 26)
        Me.lblCategoria.TabIndex = 66
        Me.lblCategoria.Text = "Categoría"
        Me.lblCategoria.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Desde)
        Me.Panel1.Controls.Add(Me.calD)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(134, 166)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(126, 32)
        Me.Panel1.TabIndex = 154
        '
        'Desde
        '
        Me.Desde.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Desde.Location = New System.Drawing.Point(24, 3)
        Me.Desde.Mask = "00/00/0000"
        Me.Desde.Name = "Desde"
        Me.Desde.Size = New System.Drawing.Size(99, 26)
        Me.Desde.TabIndex = 138
        Me.Desde.ValidatingType = GetType(Date)
        '
        'calD
        '
        Me.calD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.calD.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.calD.Location = New System.Drawing.Point(3, 3)
        Me.calD.Name = "calD"
        Me.calD.Size = New System.Drawing.Size(15, 26)
        Me.calD.TabIndex = 66
        '
        'cboCategoria
        '
        Me.cboCategoria.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboCategoria.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCategoria.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCategoria.FormattingEnabled = True
        Me.cboCategoria.Location = New System.Drawing.Point(393, 82)
        Me.cboCategoria.Margin = New System.Windows.Forms.Padding(1, 1, 5, 1)
        Me.cboCategoria.Name = "cboCategoria"
        Me.cboCategoria.Size = New System.Drawing.Size(126, 24)
        Me.cboCategoria.TabIndex = 155
        '
        'cboPrioridad
        '
        Me.cboPrioridad.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboPrioridad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPrioridad.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPrioridad.FormattingEnabled = True
        Me.cboPrioridad.Location = New System.Drawing.Point(393, 56)
        Me.cboPrioridad.Margin = New System.Windows.Forms.Padding(1, 1, 5, 1)
        Me.cboPrioridad.Name = "cboPrioridad"
        Me.cboPrioridad.Size = New System.Drawing.Size(126, 24)
        Me.cboPrioridad.TabIndex = 153
        '
        'cboResultado
        '
        Me.cboResultado.Dock = System.Windows.Forms.DockStyle.Top
        Me.cboResultado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboResultado.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboResultado.FormattingEnabled = True
        Me.cboResultado.Items.AddRange(New Object() {"", "D.", "Dña", "Sr.", "Sra.", "Empresa", "Autónomo", "Profesional", "-"})
        Me.cboResultado.Location = New System.Drawing.Point(393, 108)
        Me.cboResultado.Margin = New System.Windows.Forms.Padding(1, 1, 5, 1)
        Me.cboResultado.MaxLength = 5
        Me.cboResultado.Name = "cboResultado"
        Me.cboResultado.Size = New System.Drawing.Size(126, 24)
        Me.cboResultado.TabIndex = 136
        '
        'cboTelefono
        '
        Me.cboTelefono.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboTelefono.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTelefono.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTelefono.FormattingEnabled = True
        Me.cboTelefono.Items.AddRange(New Object() {"Teléfonos", "Móvil"})
        Me.cboTelefono.Location = New System.Drawing.Point(3, 3)
        Me.cboTelefono.Name = "cboTelefono"
        Me.cboTelefono.Size = New System.Drawing.Size(125, 22)
        Me.cboTelefono.TabIndex = 129
        '
        'lblResultado
        '
        Me.lblResultado.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblResultado.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResultado.Location = New System.Drawing.Point(3, 163)
        Me.lblResultado.Name = "lblResultado"
        Me.lblResultado.Size = New System.Drawing.Size(125, 38)
        Me.lblResultado.TabIndex = 141
        Me.lblResultado.Text = "Altas entre"
        Me.lblResultado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblResultado, "Haga clic para indicar fecha hoy")
        '
        'cboSituacion
        '
        Me.cboSituacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboSituacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSituacion.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSituacion.FormattingEnabled = True
        Me.cboSituacion.Location = New System.Drawing.Point(393, 30)
        Me.cboSituacion.Margin = New System.Windows.Forms.Padding(1, 1, 5, 1)
        Me.cboSituacion.Name = "cboSituacion"
        Me.cboSituacion.Size = New System.Drawing.Size(126, 24)
        Me.cboSituacion.TabIndex = 150
        '
        'cboMas
        '
        Me.cboMas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboMas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMas.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMas.FormattingEnabled = True
        Me.cboMas.Items.AddRange(New Object() {"ID", "Nemónico", "Edad", "CIF/NIF"})
        Me.cboMas.Location = New System.Drawing.Point(266, 3)
        Me.cboMas.Name = "cboMas"
        Me.cboMas.Size = New System.Drawing.Size(123, 22)
        Me.cboMas.TabIndex = 130
        '
        'lblC1
        '
        Me.lblC1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblC1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC1.Location = New System.Drawing.Point(3, 29)
        Me.lblC1.Name = "lblC1"
        Me.lblC1.Size = New System.Drawing.Size(125, 26)
        Me.lblC1.TabIndex = 145
        Me.lblC1.Text = "Actividad"
        Me.lblC1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblC2
        '
        Me.lblC2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblC2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC2.Location = New System.Drawing.Point(3, 55)
        Me.lblC2.Name = "lblC2"
        Me.lblC2.Size = New System.Drawing.Size(125, 26)
        Me.lblC2.TabIndex = 146
        Me.lblC2.Text = "Origen"
        Me.lblC2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblC3
        '
        Me.lblC3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblC3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC3.Location = New System.Drawing.Point(3, 81)
        Me.lblC3.Name = "lblC3"
        Me.lblC3.Size = New System.Drawing.Size(125, 26)
        Me.lblC3.TabIndex = 147
        Me.lblC3.Text = "Tipo"
        Me.lblC3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblC4
        '
        Me.lblC4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblC4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC4.Location = New System.Drawing.Point(3, 107)
        Me.lblC4.Name = "lblC4"
        Me.lblC4.Size = New System.Drawing.Size(125, 26)
        Me.lblC4.TabIndex = 148
        Me.lblC4.Text = "Zona"
        Me.lblC4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Hasta)
        Me.Panel2.Controls.Add(Me.calH)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(395, 166)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(126, 32)
        Me.Panel2.TabIndex = 154
        '
        'Hasta
        '
        Me.Hasta.Location = New System.Drawing.Point(22, 3)
        Me.Hasta.Mask = "00/00/0000"
        Me.Hasta.Name = "Hasta"
        Me.Hasta.Size = New System.Drawing.Size(100, 26)
        Me.Hasta.TabIndex = 140
        Me.Hasta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Hasta.ValidatingType = GetType(Date)
        '
        'calH
        '
        Me.calH.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calH.Location = New System.Drawing.Point(4, 3)
        Me.calH.Name = "calH"
        Me.calH.Size = New System.Drawing.Size(14, 26)
        Me.calH.TabIndex = 149
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Controls.Add(Me.btnLimpiaFecha)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(266, 166)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(123, 32)
        Me.Panel3.TabIndex = 157
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Teal
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(62, 1)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(58, 30)
        Me.Button1.TabIndex = 145
        Me.Button1.Text = "hoy"
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.ToolTip1.SetToolTip(Me.Button1, "Haga clic para poner hoy como fechas")
        Me.Button1.UseVisualStyleBackColor = False
        '
        'btnLimpiaFecha
        '
        Me.btnLimpiaFecha.BackColor = System.Drawing.Color.Transparent
        Me.btnLimpiaFecha.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnLimpiaFecha.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Teal
        Me.btnLimpiaFecha.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnLimpiaFecha.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLimpiaFecha.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLimpiaFecha.ForeColor = System.Drawing.Color.Black
        Me.btnLimpiaFecha.Location = New System.Drawing.Point(0, 1)
        Me.btnLimpiaFecha.Name = "btnLimpiaFecha"
        Me.btnLimpiaFecha.Size = New System.Drawing.Size(58, 30)
        Me.btnLimpiaFecha.TabIndex = 144
        Me.btnLimpiaFecha.Text = "~"
        Me.btnLimpiaFecha.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnLimpiaFecha, "Haga clic para limpiar campos de fechas")
        Me.btnLimpiaFecha.UseVisualStyleBackColor = False
        '
        'chkIncluirLista
        '
        Me.chkIncluirLista.AutoSize = True
        Me.chkIncluirLista.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIncluirLista.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIncluirLista.Location = New System.Drawing.Point(166, 203)
        Me.chkIncluirLista.Name = "chkIncluirLista"
        Me.chkIncluirLista.Size = New System.Drawing.Size(286, 24)
        Me.chkIncluirLista.TabIndex = 152
        Me.chkIncluirLista.Text = "Incluir en la búsqueda las Listas de Trabajo"
        Me.chkIncluirLista.UseVisualStyleBackColor = True
        '
        'chkFax
        '
        Me.chkFax.AutoSize = True
        Me.chkFax.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkFax.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFax.Location = New System.Drawing.Point(344, 179)
        Me.chkFax.Name = "chkFax"
        Me.chkFax.Size = New System.Drawing.Size(108, 24)
        Me.chkFax.TabIndex = 143
        Me.chkFax.Text = "Sólo con Fax"
        Me.ToolTip1.SetToolTip(Me.chkFax, "Incluir sólo los resultados con fax en la ficha")
        Me.chkFax.UseVisualStyleBackColor = True
        Me.chkFax.Visible = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 6
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 161.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 132.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 192.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 128.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnQuitar, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCampo, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCondicion, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblV1, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtValor1, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblV2, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtValor2, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnNuevaCondicion, 4, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(695, 60)
        Me.TableLayoutPanel1.TabIndex = 63
        '
        'btnQuitar
        '
        Me.btnQuitar.Image = My.Resources.filter_delete
        Me.btnQuitar.Location = New System.Drawing.Point(653, 0)
        Me.btnQuitar.Margin = New System.Windows.Forms.Padding(0)
        Me.btnQuitar.Name = "btnQuitar"
        Me.TableLayoutPanel1.SetRowSpan(Me.btnQuitar, 2)
        Me.btnQuitar.Size = New System.Drawing.Size(39, 60)
        Me.btnQuitar.TabIndex = 154
        Me.ToolTip1.SetToolTip(Me.btnQuitar, "Quitar línea seleccionada")
        Me.btnQuitar.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Green
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Margin = New System.Windows.Forms.Padding(0, 0, 1, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(160, 27)
        Me.Label3.TabIndex = 148
        Me.Label3.Text = "Campo"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboCampo
        '
        Me.cboCampo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboCampo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCampo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCampo.FormattingEnabled = True
        Me.cboCampo.Items.AddRange(New Object() {"Código Postal", "Zona", "Actividad", "Tipo", "Colaborador", "Teléfonos", "Móvil", "Edad", "NIF/CIF", "Dirección", "Población", "Provincia"})
        Me.cboCampo.Location = New System.Drawing.Point(2, 29)
        Me.cboCampo.Margin = New System.Windows.Forms.Padding(2)
        Me.cboCampo.Name = "cboCampo"
        Me.cboCampo.Size = New System.Drawing.Size(157, 26)
        Me.cboCampo.TabIndex = 145
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Green
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(161, 0)
        Me.Label5.Margin = New System.Windows.Forms.Padding(0, 0, 1, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(131, 27)
        Me.Label5.TabIndex = 149
        Me.Label5.Text = "Condición"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboCondicion
        '
        Me.cboCondicion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboCondicion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCondicion.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCondicion.FormattingEnabled = True
        Me.cboCondicion.Items.AddRange(New Object() {"=", "Empieza", "Contiene", "Entre", ">=", "<=", ">", "<"})
        Me.cboCondicion.Location = New System.Drawing.Point(163, 29)
        Me.cboCondicion.Margin = New System.Windows.Forms.Padding(2)
        Me.cboCondicion.Name = "cboCondicion"
        Me.cboCondicion.Size = New System.Drawing.Size(128, 26)
        Me.cboCondicion.TabIndex = 147
        '
        'lblV1
        '
        Me.lblV1.AutoSize = True
        Me.lblV1.BackColor = System.Drawing.Color.Green
        Me.lblV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblV1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblV1.ForeColor = System.Drawing.Color.White
        Me.lblV1.Location = New System.Drawing.Point(293, 0)
        Me.lblV1.Margin = New System.Windows.Forms.Padding(0, 0, 1, 0)
        Me.lblV1.Name = "lblV1"
        Me.lblV1.Size = New System.Drawing.Size(191, 27)
        Me.lblV1.TabIndex = 150
        Me.lblV1.Text = "Valor"
        Me.lblV1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtValor1
        '
        Me.txtValor1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtValor1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValor1.Location = New System.Drawing.Point(296, 30)
        Me.txtValor1.Name = "txtValor1"
        Me.txtValor1.Size = New System.Drawing.Size(186, 26)
        Me.txtValor1.TabIndex = 134
        '
        'lblV2
        '
        Me.lblV2.AutoSize = True
        Me.lblV2.BackColor = System.Drawing.Color.Green
        Me.lblV2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblV2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblV2.ForeColor = System.Drawing.Color.White
        Me.lblV2.Location = New System.Drawing.Point(485, 0)
        Me.lblV2.Margin = New System.Windows.Forms.Padding(0, 0, 1, 0)
        Me.lblV2.Name = "lblV2"
        Me.lblV2.Size = New System.Drawing.Size(127, 27)
        Me.lblV2.TabIndex = 151
        Me.lblV2.Text = "Valor 2"
        Me.lblV2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtValor2
        '
        Me.txtValor2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtValor2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValor2.Location = New System.Drawing.Point(488, 30)
        Me.txtValor2.Name = "txtValor2"
        Me.txtValor2.Size = New System.Drawing.Size(122, 26)
        Me.txtValor2.TabIndex = 152
        '
        'btnNuevaCondicion
        '
        Me.btnNuevaCondicion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnNuevaCondicion.Image = My.Resources.filter_add
        Me.btnNuevaCondicion.Location = New System.Drawing.Point(613, 0)
        Me.btnNuevaCondicion.Margin = New System.Windows.Forms.Padding(0)
        Me.btnNuevaCondicion.Name = "btnNuevaCondicion"
        Me.TableLayoutPanel1.SetRowSpan(Me.btnNuevaCondicion, 2)
        Me.btnNuevaCondicion.Size = New System.Drawing.Size(40, 60)
        Me.btnNuevaCondicion.TabIndex = 153
        Me.ToolTip1.SetToolTip(Me.btnNuevaCondicion, "Añadir criterio")
        Me.btnNuevaCondicion.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Plus.ico")
        Me.ImageList1.Images.SetKeyName(1, "Private.ico")
        '
        'frameAvanzado
        '
        Me.frameAvanzado.Controls.Add(Me.Lista)
        Me.frameAvanzado.Controls.Add(Me.TableLayoutPanel1)
        Me.frameAvanzado.Location = New System.Drawing.Point(5, 343)
        Me.frameAvanzado.Name = "frameAvanzado"
        Me.frameAvanzado.Size = New System.Drawing.Size(993, 92)
        Me.frameAvanzado.TabIndex = 64
        Me.frameAvanzado.TabStop = False
        Me.frameAvanzado.Visible = False
        '
        'Lista
        '
        Me.Lista.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lista.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lista.FormattingEnabled = True
        Me.Lista.ItemHeight = 18
        Me.Lista.Location = New System.Drawing.Point(701, 18)
        Me.Lista.MultiColumn = True
        Me.Lista.Name = "Lista"
        Me.Lista.Size = New System.Drawing.Size(286, 58)
        Me.Lista.TabIndex = 154
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'StAyuda
        '
        Me.StAyuda.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Ayuda})
        Me.StAyuda.Location = New System.Drawing.Point(0, 708)
        Me.StAyuda.Name = "StAyuda"
        Me.StAyuda.Size = New System.Drawing.Size(1008, 22)
        Me.StAyuda.TabIndex = 65
        Me.StAyuda.Text = "StatusStrip1"
        '
        'Ayuda
        '
        Me.Ayuda.Name = "Ayuda"
        Me.Ayuda.Size = New System.Drawing.Size(993, 17)
        Me.Ayuda.Spring = True
        '
        'frmCltesBuscar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 730)
        Me.Controls.Add(Me.StAyuda)
        Me.Controls.Add(Me.frameAvanzado)
        Me.Controls.Add(Me.GridS)
        Me.Controls.Add(Me.frame2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmCltesBuscar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Buscador"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.GridS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.frame2.ResumeLayout(False)
        Me.frame2.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.frameAvanzado.ResumeLayout(False)
        Me.StAyuda.ResumeLayout(False)
        Me.StAyuda.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

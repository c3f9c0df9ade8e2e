Partial Class frmImportar
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportar))
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.OFD = New System.Windows.Forms.OpenFileDialog()
        Me.txtFichero = New System.Windows.Forms.TextBox()
        Me.btnVP = New System.Windows.Forms.Button()
        Me.btnBuscarF = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ListaP = New System.Windows.Forms.ListBox()
        Me.chkDirecciones = New System.Windows.Forms.CheckBox()
        Me.chkPersonas = New System.Windows.Forms.CheckBox()
        Me.chkActualizar = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnE4 = New System.Windows.Forms.Button()
        Me.btnE3 = New System.Windows.Forms.Button()
        Me.btnE2 = New System.Windows.Forms.Button()
        Me.btnE1 = New System.Windows.Forms.Button()
        Me.btnCC = New System.Windows.Forms.Button()
        Me.ListaC = New System.Windows.Forms.ListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkE4 = New System.Windows.Forms.CheckBox()
        Me.chkE3 = New System.Windows.Forms.CheckBox()
        Me.chkE2 = New System.Windows.Forms.CheckBox()
        Me.chkE1 = New System.Windows.Forms.CheckBox()
        Me.chkContactos = New System.Windows.Forms.CheckBox()
        Me.cboOperador = New System.Windows.Forms.ComboBox()
        Me.btnOperador = New System.Windows.Forms.Button()
        Me.chkPotencial = New System.Windows.Forms.CheckBox()
        Me.btnLista = New System.Windows.Forms.Button()
        Me.cboLista = New System.Windows.Forms.ComboBox()
        Me.btnCampana = New System.Windows.Forms.Button()
        Me.cboCampana = New System.Windows.Forms.ComboBox()
        Me.chkClte = New System.Windows.Forms.CheckBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnManual = New System.Windows.Forms.Button()
        Me.btnVideo = New System.Windows.Forms.Button()
        Me.btnImportar = New System.Windows.Forms.Button()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnMantImportaciones = New System.Windows.Forms.Button()
        Me.GridC = New System.Windows.Forms.DataGridView()
        Me.lblEstado = New System.Windows.Forms.Label()
        Me.PanelAvance = New System.Windows.Forms.Panel()
        Me.Progreso = New System.Windows.Forms.ProgressBar()
        Me.cboPlantilla = New System.Windows.Forms.ComboBox()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.GridC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelAvance.SuspendLayout()
        Me.SuspendLayout()
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.AllowUserToResizeRows = False
        Me.Grid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.Grid.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Location = New System.Drawing.Point(3, 333)
        Me.Grid.Name = "Grid"
        Me.Grid.RowHeadersWidth = 50
        Me.Grid.Size = New System.Drawing.Size(992, 385)
        Me.Grid.TabIndex = 0
        '
        'OFD
        '
        Me.OFD.FileName = "OpenFileDialog1"
        '
        'txtFichero
        '
        Me.txtFichero.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFichero.Location = New System.Drawing.Point(4, 60)
        Me.txtFichero.Name = "txtFichero"
        Me.txtFichero.Size = New System.Drawing.Size(336, 29)
        Me.txtFichero.TabIndex = 1
        '
        'btnVP
        '
        Me.btnVP.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVP.Image = CType(resources.GetObject("btnVP.Image"), System.Drawing.Image)
        Me.btnVP.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnVP.Location = New System.Drawing.Point(346, 26)
        Me.btnVP.Name = "btnVP"
        Me.btnVP.Size = New System.Drawing.Size(76, 65)
        Me.btnVP.TabIndex = 3
        Me.btnVP.Text = "Ver"
        Me.btnVP.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnVP, "Vista prévia de los datos")
        Me.btnVP.UseVisualStyleBackColor = True
        '
        'btnBuscarF
        '
        Me.btnBuscarF.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuscarF.Image = CType(resources.GetObject("btnBuscarF.Image"), System.Drawing.Image)
        Me.btnBuscarF.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBuscarF.Location = New System.Drawing.Point(3, 26)
        Me.btnBuscarF.Name = "btnBuscarF"
        Me.btnBuscarF.Size = New System.Drawing.Size(338, 33)
        Me.btnBuscarF.TabIndex = 257
        Me.btnBuscarF.Text = "Fichero para importar - actualizar"
        Me.ToolTip1.SetToolTip(Me.btnBuscarF, "Seleccionar el fichero a importar")
        Me.btnBuscarF.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.ListaP)
        Me.GroupBox2.Controls.Add(Me.chkDirecciones)
        Me.GroupBox2.Controls.Add(Me.chkPersonas)
        Me.GroupBox2.Controls.Add(Me.chkActualizar)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.btnE4)
        Me.GroupBox2.Controls.Add(Me.btnE3)
        Me.GroupBox2.Controls.Add(Me.btnE2)
        Me.GroupBox2.Controls.Add(Me.btnE1)
        Me.GroupBox2.Controls.Add(Me.btnCC)
        Me.GroupBox2.Controls.Add(Me.ListaC)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.chkE4)
        Me.GroupBox2.Controls.Add(Me.chkE3)
        Me.GroupBox2.Controls.Add(Me.chkE2)
        Me.GroupBox2.Controls.Add(Me.chkE1)
        Me.GroupBox2.Controls.Add(Me.chkContactos)
        Me.GroupBox2.Controls.Add(Me.cboOperador)
        Me.GroupBox2.Controls.Add(Me.btnOperador)
        Me.GroupBox2.Controls.Add(Me.chkPotencial)
        Me.GroupBox2.Controls.Add(Me.btnLista)
        Me.GroupBox2.Controls.Add(Me.cboLista)
        Me.GroupBox2.Controls.Add(Me.btnCampana)
        Me.GroupBox2.Controls.Add(Me.cboCampana)
        Me.GroupBox2.Controls.Add(Me.chkClte)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(427, 2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(483, 325)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Importar - Actualizar en:"
        '
        'ListaP
        '
        Me.ListaP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListaP.FormattingEnabled = True
        Me.ListaP.ItemHeight = 16
        Me.ListaP.Location = New System.Drawing.Point(303, 213)
        Me.ListaP.Name = "ListaP"
        Me.ListaP.Size = New System.Drawing.Size(172, 52)
        Me.ListaP.TabIndex = 315
        Me.ToolTip1.SetToolTip(Me.ListaP, "Campos de control de Personas")
        '
        'chkDirecciones
        '
        Me.chkDirecciones.BackColor = System.Drawing.Color.Goldenrod
        Me.chkDirecciones.Location = New System.Drawing.Point(182, 243)
        Me.chkDirecciones.Name = "chkDirecciones"
        Me.chkDirecciones.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.chkDirecciones.Size = New System.Drawing.Size(115, 21)
        Me.chkDirecciones.TabIndex = 314
        Me.chkDirecciones.Text = "Direcciones"
        Me.ToolTip1.SetToolTip(Me.chkDirecciones, "Añadir a BD de Clientes")
        Me.chkDirecciones.UseVisualStyleBackColor = False
        '
        'chkPersonas
        '
        Me.chkPersonas.BackColor = System.Drawing.Color.Khaki
        Me.chkPersonas.Location = New System.Drawing.Point(182, 222)
        Me.chkPersonas.Name = "chkPersonas"
        Me.chkPersonas.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.chkPersonas.Size = New System.Drawing.Size(115, 21)
        Me.chkPersonas.TabIndex = 313
        Me.chkPersonas.Text = "Personas"
        Me.ToolTip1.SetToolTip(Me.chkPersonas, "Añadir a BD de Clientes")
        Me.chkPersonas.UseVisualStyleBackColor = False
        '
        'chkActualizar
        '
        Me.chkActualizar.Location = New System.Drawing.Point(6, 266)
        Me.chkActualizar.Name = "chkActualizar"
        Me.chkActualizar.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.chkActualizar.Size = New System.Drawing.Size(468, 45)
        Me.chkActualizar.TabIndex = 312
        Me.chkActualizar.Text = "Actualizar la BBDD con los datos del fichero. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ATENCIÓN:  Puede sobres" &
    "cribir información y perderla "
        Me.ToolTip1.SetToolTip(Me.chkActualizar, "Actualizar BBDD con datos del fichero de origen")
        Me.chkActualizar.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Blue
        Me.Label2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(6, 132)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(172, 24)
        Me.Label2.TabIndex = 311
        Me.Label2.Text = "Expedientes"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnE4
        '
        Me.btnE4.Image = CType(resources.GetObject("btnE4.Image"), System.Drawing.Image)
        Me.btnE4.Location = New System.Drawing.Point(147, 237)
        Me.btnE4.Name = "btnE4"
        Me.btnE4.Size = New System.Drawing.Size(32, 26)
        Me.btnE4.TabIndex = 310
        Me.ToolTip1.SetToolTip(Me.btnE4, "Ver la correspondencia de los campos para este expediente")
        Me.btnE4.UseVisualStyleBackColor = True
        '
        'btnE3
        '
        Me.btnE3.Image = CType(resources.GetObject("btnE3.Image"), System.Drawing.Image)
        Me.btnE3.Location = New System.Drawing.Point(147, 211)
        Me.btnE3.Name = "btnE3"
        Me.btnE3.Size = New System.Drawing.Size(32, 26)
        Me.btnE3.TabIndex = 309
        Me.ToolTip1.SetToolTip(Me.btnE3, "Ver la correspondencia de los campos para este expediente")
        Me.btnE3.UseVisualStyleBackColor = True
        '
        'btnE2
        '
        Me.btnE2.Image = CType(resources.GetObject("btnE2.Image"), System.Drawing.Image)
        Me.btnE2.Location = New System.Drawing.Point(147, 185)
        Me.btnE2.Name = "btnE2"
        Me.btnE2.Size = New System.Drawing.Size(32, 24)
        Me.btnE2.TabIndex = 308
        Me.ToolTip1.SetToolTip(Me.btnE2, "Ver la correspondencia de los campos para este expediente")
        Me.btnE2.UseVisualStyleBackColor = True
        '
        'btnE1
        '
        Me.btnE1.Image = CType(resources.GetObject("btnE1.Image"), System.Drawing.Image)
        Me.btnE1.Location = New System.Drawing.Point(147, 159)
        Me.btnE1.Margin = New System.Windows.Forms.Padding(0)
        Me.btnE1.Name = "btnE1"
        Me.btnE1.Size = New System.Drawing.Size(32, 24)
        Me.btnE1.TabIndex = 307
        Me.ToolTip1.SetToolTip(Me.btnE1, "Ver la correspondencia de los campos para este expediente")
        Me.btnE1.UseVisualStyleBackColor = True
        '
        'btnCC
        '
        Me.btnCC.Image = CType(resources.GetObject("btnCC.Image"), System.Drawing.Image)
        Me.btnCC.Location = New System.Drawing.Point(270, 131)
        Me.btnCC.Name = "btnCC"
        Me.btnCC.Size = New System.Drawing.Size(30, 25)
        Me.btnCC.TabIndex = 306
        Me.ToolTip1.SetToolTip(Me.btnCC, "Ver las correspondencias de los campos para Clientes, Potenciales y Contactos")
        Me.btnCC.UseVisualStyleBackColor = True
        '
        'ListaC
        '
        Me.ListaC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListaC.FormattingEnabled = True
        Me.ListaC.ItemHeight = 16
        Me.ListaC.Location = New System.Drawing.Point(303, 162)
        Me.ListaC.Name = "ListaC"
        Me.ListaC.Size = New System.Drawing.Size(172, 52)
        Me.ListaC.TabIndex = 305
        Me.ToolTip1.SetToolTip(Me.ListaC, "Campos de control de Contactos")
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Blue
        Me.Label4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(302, 132)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(172, 24)
        Me.Label4.TabIndex = 304
        Me.Label4.Text = "Campos de Control"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Blue
        Me.Label3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(179, 132)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(121, 24)
        Me.Label3.TabIndex = 303
        Me.Label3.Text = "Añadir a:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkE4
        '
        Me.chkE4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chkE4.Location = New System.Drawing.Point(6, 237)
        Me.chkE4.Name = "chkE4"
        Me.chkE4.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.chkE4.Size = New System.Drawing.Size(140, 24)
        Me.chkE4.TabIndex = 302
        Me.chkE4.Text = "Expediente 4"
        Me.chkE4.UseVisualStyleBackColor = False
        '
        'chkE3
        '
        Me.chkE3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.chkE3.Location = New System.Drawing.Point(6, 211)
        Me.chkE3.Name = "chkE3"
        Me.chkE3.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.chkE3.Size = New System.Drawing.Size(140, 24)
        Me.chkE3.TabIndex = 301
        Me.chkE3.Text = "Expediente 3"
        Me.chkE3.UseVisualStyleBackColor = False
        '
        'chkE2
        '
        Me.chkE2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.chkE2.Location = New System.Drawing.Point(6, 185)
        Me.chkE2.Name = "chkE2"
        Me.chkE2.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.chkE2.Size = New System.Drawing.Size(140, 24)
        Me.chkE2.TabIndex = 300
        Me.chkE2.Text = "Expediente 2"
        Me.chkE2.UseVisualStyleBackColor = False
        '
        'chkE1
        '
        Me.chkE1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chkE1.Location = New System.Drawing.Point(6, 159)
        Me.chkE1.Margin = New System.Windows.Forms.Padding(0)
        Me.chkE1.Name = "chkE1"
        Me.chkE1.Padding = New System.Windows.Forms.Padding(2)
        Me.chkE1.Size = New System.Drawing.Size(140, 24)
        Me.chkE1.TabIndex = 299
        Me.chkE1.Text = "Expediente 1"
        Me.chkE1.UseVisualStyleBackColor = False
        '
        'chkContactos
        '
        Me.chkContactos.Location = New System.Drawing.Point(182, 201)
        Me.chkContactos.Name = "chkContactos"
        Me.chkContactos.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.chkContactos.Size = New System.Drawing.Size(115, 21)
        Me.chkContactos.TabIndex = 297
        Me.chkContactos.Text = "Contactos"
        Me.ToolTip1.SetToolTip(Me.chkContactos, "Añadir a BD de Contactos")
        Me.chkContactos.UseVisualStyleBackColor = True
        '
        'cboOperador
        '
        Me.cboOperador.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboOperador.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOperador.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOperador.FormattingEnabled = True
        Me.cboOperador.Location = New System.Drawing.Point(163, 93)
        Me.cboOperador.Margin = New System.Windows.Forms.Padding(2, 0, 2, 2)
        Me.cboOperador.Name = "cboOperador"
        Me.cboOperador.Size = New System.Drawing.Size(316, 32)
        Me.cboOperador.TabIndex = 296
        '
        'btnOperador
        '
        Me.btnOperador.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOperador.Image = Global.NorviNor.CRM.My.Resources.Resources.headphone_mic1
        Me.btnOperador.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOperador.Location = New System.Drawing.Point(4, 92)
        Me.btnOperador.Name = "btnOperador"
        Me.btnOperador.Size = New System.Drawing.Size(159, 34)
        Me.btnOperador.TabIndex = 295
        Me.btnOperador.Text = "Operador(a)"
        Me.btnOperador.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOperador.UseVisualStyleBackColor = True
        '
        'chkPotencial
        '
        Me.chkPotencial.Location = New System.Drawing.Point(182, 180)
        Me.chkPotencial.Name = "chkPotencial"
        Me.chkPotencial.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.chkPotencial.Size = New System.Drawing.Size(115, 21)
        Me.chkPotencial.TabIndex = 290
        Me.chkPotencial.Text = "Potenciales"
        Me.ToolTip1.SetToolTip(Me.chkPotencial, "Añadir a BD Potenciales")
        Me.chkPotencial.UseVisualStyleBackColor = True
        '
        'btnLista
        '
        Me.btnLista.Image = Global.NorviNor.CRM.My.Resources.Resources.text_list_numbers1
        Me.btnLista.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLista.Location = New System.Drawing.Point(4, 58)
        Me.btnLista.Name = "btnLista"
        Me.btnLista.Size = New System.Drawing.Size(159, 33)
        Me.btnLista.TabIndex = 289
        Me.btnLista.Text = "Lista Trabajo"
        Me.btnLista.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLista.UseVisualStyleBackColor = True
        '
        'cboLista
        '
        Me.cboLista.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboLista.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLista.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLista.FormattingEnabled = True
        Me.cboLista.Location = New System.Drawing.Point(163, 59)
        Me.cboLista.Name = "cboLista"
        Me.cboLista.Size = New System.Drawing.Size(316, 32)
        Me.cboLista.TabIndex = 288
        '
        'btnCampana
        '
        Me.btnCampana.Image = Global.NorviNor.CRM.My.Resources.Resources.events1
        Me.btnCampana.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCampana.Location = New System.Drawing.Point(4, 24)
        Me.btnCampana.Name = "btnCampana"
        Me.btnCampana.Size = New System.Drawing.Size(159, 34)
        Me.btnCampana.TabIndex = 287
        Me.btnCampana.Text = "Campaña"
        Me.btnCampana.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCampana.UseVisualStyleBackColor = True
        '
        'cboCampana
        '
        Me.cboCampana.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboCampana.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCampana.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCampana.FormattingEnabled = True
        Me.cboCampana.Location = New System.Drawing.Point(163, 25)
        Me.cboCampana.Name = "cboCampana"
        Me.cboCampana.Size = New System.Drawing.Size(316, 32)
        Me.cboCampana.TabIndex = 4
        '
        'chkClte
        '
        Me.chkClte.Location = New System.Drawing.Point(182, 159)
        Me.chkClte.Name = "chkClte"
        Me.chkClte.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.chkClte.Size = New System.Drawing.Size(115, 21)
        Me.chkClte.TabIndex = 2
        Me.chkClte.Text = "Clientes"
        Me.ToolTip1.SetToolTip(Me.chkClte, "Añadir a BD de Clientes")
        Me.chkClte.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Anouncement.ico")
        Me.ImageList1.Images.SetKeyName(1, "Rename.png")
        Me.ImageList1.Images.SetKeyName(2, "Buddy-Blue.ico")
        Me.ImageList1.Images.SetKeyName(3, "Symbol-Restricted1.ico")
        Me.ImageList1.Images.SetKeyName(4, "Symbol-Add.ico")
        '
        'btnManual
        '
        Me.btnManual.Image = CType(resources.GetObject("btnManual.Image"), System.Drawing.Image)
        Me.btnManual.Location = New System.Drawing.Point(936, 208)
        Me.btnManual.Name = "btnManual"
        Me.btnManual.Size = New System.Drawing.Size(42, 38)
        Me.btnManual.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.btnManual, "Ver manual de ayuda")
        Me.btnManual.UseVisualStyleBackColor = True
        Me.btnManual.Visible = False
        '
        'btnVideo
        '
        Me.btnVideo.Image = CType(resources.GetObject("btnVideo.Image"), System.Drawing.Image)
        Me.btnVideo.Location = New System.Drawing.Point(937, 164)
        Me.btnVideo.Name = "btnVideo"
        Me.btnVideo.Size = New System.Drawing.Size(41, 38)
        Me.btnVideo.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.btnVideo, "Ver vídeo de ayuda")
        Me.btnVideo.UseVisualStyleBackColor = True
        Me.btnVideo.Visible = False
        '
        'btnImportar
        '
        Me.btnImportar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImportar.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnImportar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnImportar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImportar.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImportar.ForeColor = System.Drawing.Color.Black
        Me.btnImportar.Image = Global.NorviNor.CRM.My.Resources.Resources.db_sql_server
        Me.btnImportar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnImportar.Location = New System.Drawing.Point(916, 64)
        Me.btnImportar.Name = "btnImportar"
        Me.btnImportar.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.btnImportar.Size = New System.Drawing.Size(79, 94)
        Me.btnImportar.TabIndex = 12
        Me.btnImportar.Text = "Importar Ahora"
        Me.btnImportar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnImportar, "Importa los datos")
        Me.btnImportar.UseVisualStyleBackColor = True
        Me.btnImportar.Visible = False
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "New Database.ico")
        '
        'btnSalir
        '
        Me.btnSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSalir.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnSalir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalir.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalir.Image = CType(resources.GetObject("btnSalir.Image"), System.Drawing.Image)
        Me.btnSalir.Location = New System.Drawing.Point(916, 10)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(79, 50)
        Me.btnSalir.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.btnSalir, "Salir de la importación")
        Me.btnSalir.UseVisualStyleBackColor = True
        '
        'btnMantImportaciones
        '
        Me.btnMantImportaciones.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMantImportaciones.Image = CType(resources.GetObject("btnMantImportaciones.Image"), System.Drawing.Image)
        Me.btnMantImportaciones.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnMantImportaciones.Location = New System.Drawing.Point(3, 95)
        Me.btnMantImportaciones.Name = "btnMantImportaciones"
        Me.btnMantImportaciones.Size = New System.Drawing.Size(124, 29)
        Me.btnMantImportaciones.TabIndex = 258
        Me.btnMantImportaciones.Text = "Plantilla"
        Me.ToolTip1.SetToolTip(Me.btnMantImportaciones, "Acceder a las plantillas de importación - actualización")
        Me.btnMantImportaciones.UseVisualStyleBackColor = True
        '
        'GridC
        '
        Me.GridC.AllowUserToAddRows = False
        Me.GridC.AllowUserToDeleteRows = False
        Me.GridC.AllowUserToOrderColumns = True
        Me.GridC.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.GridC.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.GridC.BackgroundColor = System.Drawing.Color.White
        Me.GridC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GridC.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridC.Location = New System.Drawing.Point(3, 128)
        Me.GridC.Name = "GridC"
        Me.GridC.ReadOnly = True
        Me.GridC.RowHeadersVisible = False
        Me.GridC.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridC.Size = New System.Drawing.Size(418, 181)
        Me.GridC.TabIndex = 13
        '
        'lblEstado
        '
        Me.lblEstado.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEstado.BackColor = System.Drawing.Color.Black
        Me.lblEstado.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstado.ForeColor = System.Drawing.Color.White
        Me.lblEstado.Image = Global.NorviNor.CRM.My.Resources.Resources.HourGlass1
        Me.lblEstado.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblEstado.Location = New System.Drawing.Point(13, 9)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(956, 46)
        Me.lblEstado.TabIndex = 259
        Me.lblEstado.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelAvance
        '
        Me.PanelAvance.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelAvance.BackColor = System.Drawing.Color.Black
        Me.PanelAvance.Controls.Add(Me.Progreso)
        Me.PanelAvance.Controls.Add(Me.lblEstado)
        Me.PanelAvance.ForeColor = System.Drawing.Color.White
        Me.PanelAvance.Location = New System.Drawing.Point(9, 439)
        Me.PanelAvance.Name = "PanelAvance"
        Me.PanelAvance.Size = New System.Drawing.Size(978, 111)
        Me.PanelAvance.TabIndex = 260
        Me.PanelAvance.Visible = False
        '
        'Progreso
        '
        Me.Progreso.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Progreso.Location = New System.Drawing.Point(13, 68)
        Me.Progreso.Name = "Progreso"
        Me.Progreso.Size = New System.Drawing.Size(956, 27)
        Me.Progreso.TabIndex = 260
        '
        'cboPlantilla
        '
        Me.cboPlantilla.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPlantilla.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPlantilla.FormattingEnabled = True
        Me.cboPlantilla.Location = New System.Drawing.Point(133, 95)
        Me.cboPlantilla.Name = "cboPlantilla"
        Me.cboPlantilla.Size = New System.Drawing.Size(288, 29)
        Me.cboPlantilla.TabIndex = 261
        '
        'frmImportar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(999, 730)
        Me.Controls.Add(Me.txtFichero)
        Me.Controls.Add(Me.btnBuscarF)
        Me.Controls.Add(Me.cboPlantilla)
        Me.Controls.Add(Me.PanelAvance)
        Me.Controls.Add(Me.btnManual)
        Me.Controls.Add(Me.btnMantImportaciones)
        Me.Controls.Add(Me.btnVideo)
        Me.Controls.Add(Me.GridC)
        Me.Controls.Add(Me.btnVP)
        Me.Controls.Add(Me.btnImportar)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnSalir)
        Me.Controls.Add(Me.Grid)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmImportar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Importar "
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.GridC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelAvance.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

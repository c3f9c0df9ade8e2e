<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRobinsonOficial
    Inherits System.Windows.Forms.Form

    'Form esreemplaza a Dispose para limpiar la lista de componentes.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRobinsonOficial))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnAplicarFiltro = New System.Windows.Forms.Button()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.btnGuardar = New System.Windows.Forms.Button()
        Me.btnPositivos = New System.Windows.Forms.Button()
        Me.btnAyuda = New System.Windows.Forms.Button()
        Me.cboPagesLT = New System.Windows.Forms.ComboBox()
        Me.cboRowsPageLT = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnLRPrepararFichero = New System.Windows.Forms.Button()
        Me.btnLRVerFichero = New System.Windows.Forms.Button()
        Me.btnLRIniciarComprobacion = New System.Windows.Forms.Button()
        Me.btnLRActualizar = New System.Windows.Forms.Button()
        Me.btnVerGenerado = New System.Windows.Forms.Button()
        Me.btnBorrarFichero = New System.Windows.Forms.Button()
        Me.stStatus = New System.Windows.Forms.StatusStrip()
        Me.Progreso = New System.Windows.Forms.ToolStripProgressBar()
        Me.lblEstado = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PanelBaseH = New System.Windows.Forms.SplitContainer()
        Me.PanelSuperior = New System.Windows.Forms.Panel()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.cboTipo = New System.Windows.Forms.ComboBox()
        Me.grpOrigen = New System.Windows.Forms.GroupBox()
        Me.txtFicheroO = New System.Windows.Forms.TextBox()
        Me.grpDestino = New System.Windows.Forms.GroupBox()
        Me.txtRutaDestino = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtSecret = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtAPI = New System.Windows.Forms.TextBox()
        Me.PanelInferior = New System.Windows.Forms.Panel()
        Me.lblHayDatos = New System.Windows.Forms.Label()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.chkForzar = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.chkSoloRobinson = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.stStatus.SuspendLayout()
        CType(Me.PanelBaseH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelBaseH.Panel1.SuspendLayout()
        Me.PanelBaseH.Panel2.SuspendLayout()
        Me.PanelBaseH.SuspendLayout()
        Me.PanelSuperior.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.grpOrigen.SuspendLayout()
        Me.grpDestino.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.PanelInferior.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnAplicarFiltro
        '
        Me.btnAplicarFiltro.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAplicarFiltro.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnAplicarFiltro.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnAplicarFiltro.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAplicarFiltro.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAplicarFiltro.Image = Global.NorviNor.CRM.My.Resources.Resources.database_refresh
        Me.btnAplicarFiltro.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAplicarFiltro.Location = New System.Drawing.Point(784, 91)
        Me.btnAplicarFiltro.Name = "btnAplicarFiltro"
        Me.btnAplicarFiltro.Size = New System.Drawing.Size(144, 62)
        Me.btnAplicarFiltro.TabIndex = 376
        Me.btnAplicarFiltro.Text = "Vista previa"
        Me.btnAplicarFiltro.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnAplicarFiltro, "Aplicar filtro")
        Me.btnAplicarFiltro.UseVisualStyleBackColor = True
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
        Me.btnSalir.Location = New System.Drawing.Point(878, 2)
        Me.btnSalir.Margin = New System.Windows.Forms.Padding(0)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(52, 61)
        Me.btnSalir.TabIndex = 377
        Me.ToolTip1.SetToolTip(Me.btnSalir, "Salir del proceso")
        Me.btnSalir.UseCompatibleTextRendering = True
        Me.btnSalir.UseVisualStyleBackColor = False
        '
        'btnGuardar
        '
        Me.btnGuardar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGuardar.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnGuardar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnGuardar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGuardar.Image = Global.NorviNor.CRM.My.Resources.Resources.database_save
        Me.btnGuardar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnGuardar.Location = New System.Drawing.Point(784, 2)
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.Size = New System.Drawing.Size(91, 61)
        Me.btnGuardar.TabIndex = 378
        Me.btnGuardar.Text = "Guardar"
        Me.btnGuardar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnGuardar, "Guardar configuración")
        Me.btnGuardar.UseVisualStyleBackColor = True
        '
        'btnPositivos
        '
        Me.btnPositivos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPositivos.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnPositivos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnPositivos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPositivos.Image = Global.NorviNor.CRM.My.Resources.Resources.lr
        Me.btnPositivos.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPositivos.Location = New System.Drawing.Point(784, 501)
        Me.btnPositivos.Name = "btnPositivos"
        Me.btnPositivos.Size = New System.Drawing.Size(85, 58)
        Me.btnPositivos.TabIndex = 379
        Me.btnPositivos.Text = "Positivos"
        Me.btnPositivos.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnPositivos, "Listado de Positivos")
        Me.btnPositivos.UseVisualStyleBackColor = True
        '
        'btnAyuda
        '
        Me.btnAyuda.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAyuda.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnAyuda.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnAyuda.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAyuda.Image = CType(resources.GetObject("btnAyuda.Image"), System.Drawing.Image)
        Me.btnAyuda.Location = New System.Drawing.Point(709, 360)
        Me.btnAyuda.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnAyuda.Name = "btnAyuda"
        Me.btnAyuda.Size = New System.Drawing.Size(54, 51)
        Me.btnAyuda.TabIndex = 381
        Me.ToolTip1.SetToolTip(Me.btnAyuda, "Información importante sobre el proceso de importación")
        Me.btnAyuda.UseVisualStyleBackColor = True
        Me.btnAyuda.Visible = False
        '
        'cboPagesLT
        '
        Me.cboPagesLT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboPagesLT.FormattingEnabled = True
        Me.cboPagesLT.Location = New System.Drawing.Point(868, 184)
        Me.cboPagesLT.Name = "cboPagesLT"
        Me.cboPagesLT.Size = New System.Drawing.Size(60, 25)
        Me.cboPagesLT.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.cboPagesLT, "Selector de páginas ")
        '
        'cboRowsPageLT
        '
        Me.cboRowsPageLT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboRowsPageLT.FormattingEnabled = True
        Me.cboRowsPageLT.Location = New System.Drawing.Point(868, 157)
        Me.cboRowsPageLT.Name = "cboRowsPageLT"
        Me.cboRowsPageLT.Size = New System.Drawing.Size(60, 25)
        Me.cboRowsPageLT.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cboRowsPageLT, "Nº de registros que se muestran por página")
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(787, 160)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 17)
        Me.Label1.TabIndex = 382
        Me.Label1.Text = "Filas x Pág"
        Me.ToolTip1.SetToolTip(Me.Label1, "Nº de filas a mostrar en cada página")
        '
        'btnLRPrepararFichero
        '
        Me.btnLRPrepararFichero.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLRPrepararFichero.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnLRPrepararFichero.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnLRPrepararFichero.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLRPrepararFichero.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLRPrepararFichero.Image = CType(resources.GetObject("btnLRPrepararFichero.Image"), System.Drawing.Image)
        Me.btnLRPrepararFichero.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnLRPrepararFichero.Location = New System.Drawing.Point(784, 273)
        Me.btnLRPrepararFichero.Name = "btnLRPrepararFichero"
        Me.btnLRPrepararFichero.Size = New System.Drawing.Size(144, 58)
        Me.btnLRPrepararFichero.TabIndex = 385
        Me.btnLRPrepararFichero.Text = "1) Preparar fichero csv"
        Me.btnLRPrepararFichero.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnLRPrepararFichero, "Inicia la preparación del fichero para la lista de trabajo actual")
        Me.btnLRPrepararFichero.UseVisualStyleBackColor = True
        '
        'btnLRVerFichero
        '
        Me.btnLRVerFichero.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLRVerFichero.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnLRVerFichero.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnLRVerFichero.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLRVerFichero.Image = CType(resources.GetObject("btnLRVerFichero.Image"), System.Drawing.Image)
        Me.btnLRVerFichero.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnLRVerFichero.Location = New System.Drawing.Point(784, 330)
        Me.btnLRVerFichero.Name = "btnLRVerFichero"
        Me.btnLRVerFichero.Size = New System.Drawing.Size(144, 58)
        Me.btnLRVerFichero.TabIndex = 386
        Me.btnLRVerFichero.Text = "Ver fichero csv"
        Me.btnLRVerFichero.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnLRVerFichero, "Vista previa del fichero a consultar")
        Me.btnLRVerFichero.UseVisualStyleBackColor = True
        '
        'btnLRIniciarComprobacion
        '
        Me.btnLRIniciarComprobacion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLRIniciarComprobacion.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnLRIniciarComprobacion.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnLRIniciarComprobacion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLRIniciarComprobacion.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLRIniciarComprobacion.Image = CType(resources.GetObject("btnLRIniciarComprobacion.Image"), System.Drawing.Image)
        Me.btnLRIniciarComprobacion.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnLRIniciarComprobacion.Location = New System.Drawing.Point(784, 387)
        Me.btnLRIniciarComprobacion.Name = "btnLRIniciarComprobacion"
        Me.btnLRIniciarComprobacion.Size = New System.Drawing.Size(144, 58)
        Me.btnLRIniciarComprobacion.TabIndex = 387
        Me.btnLRIniciarComprobacion.Text = "2) Iniciar comprobación"
        Me.btnLRIniciarComprobacion.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnLRIniciarComprobacion, "Inicia el proceso de comprobación de la Lista consultando a la LR oficial")
        Me.btnLRIniciarComprobacion.UseVisualStyleBackColor = True
        '
        'btnLRActualizar
        '
        Me.btnLRActualizar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLRActualizar.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnLRActualizar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnLRActualizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLRActualizar.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLRActualizar.Image = CType(resources.GetObject("btnLRActualizar.Image"), System.Drawing.Image)
        Me.btnLRActualizar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnLRActualizar.Location = New System.Drawing.Point(784, 444)
        Me.btnLRActualizar.Name = "btnLRActualizar"
        Me.btnLRActualizar.Size = New System.Drawing.Size(144, 58)
        Me.btnLRActualizar.TabIndex = 388
        Me.btnLRActualizar.Text = "3) Actualizar resultados"
        Me.btnLRActualizar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnLRActualizar, "Actualiza los resultados de la comprobación ")
        Me.btnLRActualizar.UseVisualStyleBackColor = True
        '
        'btnVerGenerado
        '
        Me.btnVerGenerado.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVerGenerado.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnVerGenerado.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnVerGenerado.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVerGenerado.Location = New System.Drawing.Point(252, 0)
        Me.btnVerGenerado.Margin = New System.Windows.Forms.Padding(4, 1, 4, 5)
        Me.btnVerGenerado.Name = "btnVerGenerado"
        Me.btnVerGenerado.Size = New System.Drawing.Size(35, 23)
        Me.btnVerGenerado.TabIndex = 382
        Me.btnVerGenerado.Text = "..."
        Me.btnVerGenerado.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.btnVerGenerado, "Ver fichero generado")
        Me.btnVerGenerado.UseVisualStyleBackColor = True
        '
        'btnBorrarFichero
        '
        Me.btnBorrarFichero.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBorrarFichero.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnBorrarFichero.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnBorrarFichero.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBorrarFichero.Location = New System.Drawing.Point(178, 0)
        Me.btnBorrarFichero.Margin = New System.Windows.Forms.Padding(4, 1, 4, 5)
        Me.btnBorrarFichero.Name = "btnBorrarFichero"
        Me.btnBorrarFichero.Size = New System.Drawing.Size(35, 23)
        Me.btnBorrarFichero.TabIndex = 383
        Me.btnBorrarFichero.Text = "..."
        Me.btnBorrarFichero.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.btnBorrarFichero, "Borra el fichero preparado")
        Me.btnBorrarFichero.UseVisualStyleBackColor = True
        '
        'stStatus
        '
        Me.stStatus.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Progreso, Me.lblEstado})
        Me.stStatus.Location = New System.Drawing.Point(0, 562)
        Me.stStatus.Name = "stStatus"
        Me.stStatus.Size = New System.Drawing.Size(933, 26)
        Me.stStatus.TabIndex = 0
        Me.stStatus.Text = "StatusStrip1"
        '
        'Progreso
        '
        Me.Progreso.Name = "Progreso"
        Me.Progreso.Size = New System.Drawing.Size(200, 20)
        '
        'lblEstado
        '
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(716, 21)
        Me.lblEstado.Spring = True
        Me.lblEstado.Text = ".."
        '
        'PanelBaseH
        '
        Me.PanelBaseH.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PanelBaseH.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBaseH.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.PanelBaseH.Location = New System.Drawing.Point(0, 0)
        Me.PanelBaseH.Name = "PanelBaseH"
        Me.PanelBaseH.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'PanelBaseH.Panel1
        '
        Me.PanelBaseH.Panel1.Controls.Add(Me.PanelSuperior)
        '
        'PanelBaseH.Panel2
        '
        Me.PanelBaseH.Panel2.Controls.Add(Me.PanelInferior)
        Me.PanelBaseH.Size = New System.Drawing.Size(781, 566)
        Me.PanelBaseH.SplitterDistance = 147
        Me.PanelBaseH.TabIndex = 1
        '
        'PanelSuperior
        '
        Me.PanelSuperior.Controls.Add(Me.GroupBox5)
        Me.PanelSuperior.Controls.Add(Me.grpOrigen)
        Me.PanelSuperior.Controls.Add(Me.grpDestino)
        Me.PanelSuperior.Controls.Add(Me.GroupBox2)
        Me.PanelSuperior.Controls.Add(Me.PictureBox1)
        Me.PanelSuperior.Controls.Add(Me.GroupBox1)
        Me.PanelSuperior.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelSuperior.Location = New System.Drawing.Point(0, 0)
        Me.PanelSuperior.Name = "PanelSuperior"
        Me.PanelSuperior.Size = New System.Drawing.Size(777, 143)
        Me.PanelSuperior.TabIndex = 0
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.cboTipo)
        Me.GroupBox5.Location = New System.Drawing.Point(12, 77)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(226, 60)
        Me.GroupBox5.TabIndex = 5
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Tipo consulta"
        '
        'cboTipo
        '
        Me.cboTipo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipo.FormattingEnabled = True
        Me.cboTipo.Items.AddRange(New Object() {"Teléfono", "Email", "DNI_NIF_NIE", "SMS"})
        Me.cboTipo.Location = New System.Drawing.Point(6, 24)
        Me.cboTipo.Name = "cboTipo"
        Me.cboTipo.Size = New System.Drawing.Size(214, 25)
        Me.cboTipo.TabIndex = 0
        '
        'grpOrigen
        '
        Me.grpOrigen.Controls.Add(Me.btnBorrarFichero)
        Me.grpOrigen.Controls.Add(Me.txtFicheroO)
        Me.grpOrigen.Location = New System.Drawing.Point(244, 77)
        Me.grpOrigen.Name = "grpOrigen"
        Me.grpOrigen.Size = New System.Drawing.Size(220, 60)
        Me.grpOrigen.TabIndex = 3
        Me.grpOrigen.TabStop = False
        Me.grpOrigen.Text = "Fichero de origen"
        '
        'txtFicheroO
        '
        Me.txtFicheroO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFicheroO.Location = New System.Drawing.Point(6, 24)
        Me.txtFicheroO.Name = "txtFicheroO"
        Me.txtFicheroO.Size = New System.Drawing.Size(208, 25)
        Me.txtFicheroO.TabIndex = 0
        '
        'grpDestino
        '
        Me.grpDestino.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpDestino.Controls.Add(Me.btnVerGenerado)
        Me.grpDestino.Controls.Add(Me.txtRutaDestino)
        Me.grpDestino.Location = New System.Drawing.Point(470, 77)
        Me.grpDestino.Name = "grpDestino"
        Me.grpDestino.Size = New System.Drawing.Size(293, 60)
        Me.grpDestino.TabIndex = 4
        Me.grpDestino.TabStop = False
        Me.grpDestino.Text = "Ruta destino"
        '
        'txtRutaDestino
        '
        Me.txtRutaDestino.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRutaDestino.BackColor = System.Drawing.Color.White
        Me.txtRutaDestino.Location = New System.Drawing.Point(6, 24)
        Me.txtRutaDestino.Name = "txtRutaDestino"
        Me.txtRutaDestino.Size = New System.Drawing.Size(281, 25)
        Me.txtRutaDestino.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.txtSecret)
        Me.GroupBox2.Location = New System.Drawing.Point(470, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(293, 60)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Secret"
        '
        'txtSecret
        '
        Me.txtSecret.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSecret.Location = New System.Drawing.Point(6, 24)
        Me.txtSecret.Name = "txtSecret"
        Me.txtSecret.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSecret.Size = New System.Drawing.Size(281, 25)
        Me.txtSecret.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(226, 60)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.txtAPI)
        Me.GroupBox1.Location = New System.Drawing.Point(244, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(220, 60)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "API Key"
        '
        'txtAPI
        '
        Me.txtAPI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAPI.Location = New System.Drawing.Point(6, 24)
        Me.txtAPI.Name = "txtAPI"
        Me.txtAPI.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtAPI.Size = New System.Drawing.Size(208, 25)
        Me.txtAPI.TabIndex = 0
        '
        'PanelInferior
        '
        Me.PanelInferior.Controls.Add(Me.lblHayDatos)
        Me.PanelInferior.Controls.Add(Me.Grid)
        Me.PanelInferior.Controls.Add(Me.btnAyuda)
        Me.PanelInferior.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelInferior.Location = New System.Drawing.Point(0, 0)
        Me.PanelInferior.Name = "PanelInferior"
        Me.PanelInferior.Size = New System.Drawing.Size(777, 411)
        Me.PanelInferior.TabIndex = 0
        '
        'lblHayDatos
        '
        Me.lblHayDatos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHayDatos.BackColor = System.Drawing.Color.Maroon
        Me.lblHayDatos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHayDatos.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHayDatos.ForeColor = System.Drawing.Color.White
        Me.lblHayDatos.Location = New System.Drawing.Point(3, 183)
        Me.lblHayDatos.Name = "lblHayDatos"
        Me.lblHayDatos.Size = New System.Drawing.Size(771, 46)
        Me.lblHayDatos.TabIndex = 299
        Me.lblHayDatos.Text = "Combinación Campaña, Lista:  [SIN DATOS]"
        Me.lblHayDatos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblHayDatos.Visible = False
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.AllowUserToOrderColumns = True
        Me.Grid.AllowUserToResizeRows = False
        Me.Grid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.Grid.BackgroundColor = System.Drawing.SystemColors.HighlightText
        Me.Grid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Grid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.Grid.ColumnHeadersHeight = 30
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid.DefaultCellStyle = DataGridViewCellStyle8
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EnableHeadersVisualStyles = False
        Me.Grid.GridColor = System.Drawing.Color.Black
        Me.Grid.Location = New System.Drawing.Point(0, 0)
        Me.Grid.Name = "Grid"
        Me.Grid.ReadOnly = True
        Me.Grid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.Grid.RowHeadersWidth = 100
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        Me.Grid.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid.Size = New System.Drawing.Size(777, 411)
        Me.Grid.TabIndex = 4
        '
        'chkForzar
        '
        Me.chkForzar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkForzar.Location = New System.Drawing.Point(790, 215)
        Me.chkForzar.Name = "chkForzar"
        Me.chkForzar.Size = New System.Drawing.Size(140, 52)
        Me.chkForzar.TabIndex = 6
        Me.chkForzar.Text = "Incluir positivos existentes en LR "
        Me.ToolTip1.SetToolTip(Me.chkForzar, "Incluir positivos existentes en LR propia")
        Me.chkForzar.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(787, 187)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 17)
        Me.Label2.TabIndex = 383
        Me.Label2.Text = "Páginas"
        '
        'Timer1
        '
        '
        'chkSoloRobinson
        '
        Me.chkSoloRobinson.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkSoloRobinson.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSoloRobinson.Location = New System.Drawing.Point(790, 66)
        Me.chkSoloRobinson.Name = "chkSoloRobinson"
        Me.chkSoloRobinson.Size = New System.Drawing.Size(108, 23)
        Me.chkSoloRobinson.TabIndex = 389
        Me.chkSoloRobinson.Text = "Sólo Robinson"
        Me.ToolTip1.SetToolTip(Me.chkSoloRobinson, "Mostrar sólo robinson")
        Me.chkSoloRobinson.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Image = Global.NorviNor.CRM.My.Resources.Resources.clipboard_sign
        Me.Button1.Location = New System.Drawing.Point(868, 501)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(60, 58)
        Me.Button1.TabIndex = 390
        Me.ToolTip1.SetToolTip(Me.Button1, "Copiar contenido a portapapeles")
        Me.Button1.UseVisualStyleBackColor = False
        '
        'frmRobinsonOficial
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(933, 588)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.chkSoloRobinson)
        Me.Controls.Add(Me.btnLRActualizar)
        Me.Controls.Add(Me.btnLRIniciarComprobacion)
        Me.Controls.Add(Me.btnLRVerFichero)
        Me.Controls.Add(Me.chkForzar)
        Me.Controls.Add(Me.btnLRPrepararFichero)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboPagesLT)
        Me.Controls.Add(Me.cboRowsPageLT)
        Me.Controls.Add(Me.btnPositivos)
        Me.Controls.Add(Me.btnGuardar)
        Me.Controls.Add(Me.btnAplicarFiltro)
        Me.Controls.Add(Me.btnSalir)
        Me.Controls.Add(Me.PanelBaseH)
        Me.Controls.Add(Me.stStatus)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmRobinsonOficial"
        Me.Text = "Consulta a Lista Robinson Oficial de España"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.stStatus.ResumeLayout(False)
        Me.stStatus.PerformLayout()
        Me.PanelBaseH.Panel1.ResumeLayout(False)
        Me.PanelBaseH.Panel2.ResumeLayout(False)
        CType(Me.PanelBaseH, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelBaseH.ResumeLayout(False)
        Me.PanelSuperior.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.grpOrigen.ResumeLayout(False)
        Me.grpOrigen.PerformLayout()
        Me.grpDestino.ResumeLayout(False)
        Me.grpDestino.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.PanelInferior.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents stStatus As StatusStrip
    Friend WithEvents PanelBaseH As SplitContainer
    Friend WithEvents PanelSuperior As Panel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents chkForzar As CheckBox
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents cboTipo As ComboBox
    Friend WithEvents grpDestino As GroupBox
    Friend WithEvents txtRutaDestino As TextBox
    Friend WithEvents grpOrigen As GroupBox
    Friend WithEvents txtFicheroO As TextBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents txtSecret As TextBox
    Friend WithEvents txtAPI As TextBox
    Friend WithEvents btnAplicarFiltro As Button
    Friend WithEvents btnSalir As Button
    Friend WithEvents btnGuardar As Button
    Friend WithEvents PanelInferior As Panel
    Friend WithEvents Grid As DataGridView
    Friend WithEvents btnPositivos As Button
    Friend WithEvents btnAyuda As Button
    Friend WithEvents cboPagesLT As ComboBox
    Friend WithEvents cboRowsPageLT As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents lblHayDatos As Label
    Friend WithEvents btnLRPrepararFichero As Button
    Friend WithEvents btnLRVerFichero As Button
    Friend WithEvents btnLRIniciarComprobacion As Button
    Friend WithEvents btnLRActualizar As Button
    Friend WithEvents btnVerGenerado As Button
    Friend WithEvents Progreso As ToolStripProgressBar
    Friend WithEvents lblEstado As ToolStripStatusLabel
    Friend WithEvents btnBorrarFichero As Button
    Friend WithEvents Timer1 As Timer
    Friend WithEvents chkSoloRobinson As CheckBox
    Friend WithEvents Button1 As Button
End Class

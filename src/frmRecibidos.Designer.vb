<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRecibidos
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
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRecibidos))
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.txtCuerpo = New System.Windows.Forms.RichTextBox()
        Me.opcTodos = New System.Windows.Forms.RadioButton()
        Me.opcNoLeidos = New System.Windows.Forms.RadioButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnActualizar = New System.Windows.Forms.Button()
        Me.btnExtraeWeb = New System.Windows.Forms.Button()
        Me.btnBorrar = New System.Windows.Forms.Button()
        Me.btnGrabar = New System.Windows.Forms.Button()
        Me.btnAnularS = New System.Windows.Forms.Button()
        Me.btnSelec = New System.Windows.Forms.Button()
        Me.btnEmail = New System.Windows.Forms.Button()
        Me.btnNueva = New System.Windows.Forms.Button()
        Me.btnFicha = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnVer = New System.Windows.Forms.Button()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.Progreso = New System.Windows.Forms.ProgressBar()
        Me.lblProgreso = New System.Windows.Forms.Label()
        Me.Carpeta = New System.Windows.Forms.ComboBox()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.AllowUserToResizeColumns = False
        Me.Grid.AllowUserToResizeRows = False
        Me.Grid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.Grid.BackgroundColor = System.Drawing.Color.White
        Me.Grid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.ControlDarkDark
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.ButtonShadow
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid.DefaultCellStyle = DataGridViewCellStyle6
        Me.Grid.EnableHeadersVisualStyles = False
        Me.Grid.Location = New System.Drawing.Point(66, 63)
        Me.Grid.Name = "Grid"
        Me.Grid.RowHeadersVisible = False
        Me.Grid.RowTemplate.Height = 30
        Me.Grid.RowTemplate.ReadOnly = True
        Me.Grid.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grid.Size = New System.Drawing.Size(618, 219)
        Me.Grid.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(7, -2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(294, 50)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Emails Recibidos"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(12, 57)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Grid)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtCuerpo)
        Me.SplitContainer1.Size = New System.Drawing.Size(912, 661)
        Me.SplitContainer1.SplitterDistance = 354
        Me.SplitContainer1.TabIndex = 9
        '
        'txtCuerpo
        '
        Me.txtCuerpo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCuerpo.Location = New System.Drawing.Point(59, 3)
        Me.txtCuerpo.Name = "txtCuerpo"
        Me.txtCuerpo.Size = New System.Drawing.Size(471, 278)
        Me.txtCuerpo.TabIndex = 0
        Me.txtCuerpo.Text = ""
        '
        'opcTodos
        '
        Me.opcTodos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.opcTodos.Appearance = System.Windows.Forms.Appearance.Button
        Me.opcTodos.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.opcTodos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.opcTodos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.opcTodos.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opcTodos.ForeColor = System.Drawing.Color.White
        Me.opcTodos.Location = New System.Drawing.Point(930, 61)
        Me.opcTodos.Name = "opcTodos"
        Me.opcTodos.Size = New System.Drawing.Size(75, 25)
        Me.opcTodos.TabIndex = 10
        Me.opcTodos.Text = "Todos"
        Me.opcTodos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.opcTodos.UseVisualStyleBackColor = True
        '
        'opcNoLeidos
        '
        Me.opcNoLeidos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.opcNoLeidos.Appearance = System.Windows.Forms.Appearance.Button
        Me.opcNoLeidos.Checked = True
        Me.opcNoLeidos.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.opcNoLeidos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.opcNoLeidos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.opcNoLeidos.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opcNoLeidos.ForeColor = System.Drawing.Color.White
        Me.opcNoLeidos.Location = New System.Drawing.Point(930, 92)
        Me.opcNoLeidos.Name = "opcNoLeidos"
        Me.opcNoLeidos.Size = New System.Drawing.Size(75, 45)
        Me.opcNoLeidos.TabIndex = 11
        Me.opcNoLeidos.TabStop = True
        Me.opcNoLeidos.Text = "No Leídos"
        Me.opcNoLeidos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.opcNoLeidos.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Lime
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(545, 3)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(41, 50)
        Me.Button2.TabIndex = 399
        Me.ToolTip1.SetToolTip(Me.Button2, "Seleccionar todos")
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(930, 143)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 51)
        Me.Button1.TabIndex = 397
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.ToolTip1.SetToolTip(Me.Button1, "Configuración")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnActualizar
        '
        Me.btnActualizar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnActualizar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.btnActualizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnActualizar.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnActualizar.ForeColor = System.Drawing.Color.White
        Me.btnActualizar.Location = New System.Drawing.Point(930, 200)
        Me.btnActualizar.Name = "btnActualizar"
        Me.btnActualizar.Size = New System.Drawing.Size(75, 51)
        Me.btnActualizar.TabIndex = 8
        Me.btnActualizar.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.ToolTip1.SetToolTip(Me.btnActualizar, "Configuración")
        Me.btnActualizar.UseVisualStyleBackColor = True
        '
        'btnExtraeWeb
        '
        Me.btnExtraeWeb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExtraeWeb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExtraeWeb.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnExtraeWeb.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Lime
        Me.btnExtraeWeb.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnExtraeWeb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExtraeWeb.Location = New System.Drawing.Point(633, 3)
        Me.btnExtraeWeb.Margin = New System.Windows.Forms.Padding(4)
        Me.btnExtraeWeb.Name = "btnExtraeWeb"
        Me.btnExtraeWeb.Size = New System.Drawing.Size(41, 50)
        Me.btnExtraeWeb.TabIndex = 400
        Me.ToolTip1.SetToolTip(Me.btnExtraeWeb, "Seleccionar todos")
        Me.btnExtraeWeb.UseVisualStyleBackColor = True
        '
        'btnBorrar
        '
        Me.btnBorrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBorrar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBorrar.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnBorrar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Lime
        Me.btnBorrar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnBorrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBorrar.Location = New System.Drawing.Point(737, 4)
        Me.btnBorrar.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBorrar.Name = "btnBorrar"
        Me.btnBorrar.Size = New System.Drawing.Size(41, 50)
        Me.btnBorrar.TabIndex = 396
        Me.ToolTip1.SetToolTip(Me.btnBorrar, "Seleccionar todos")
        Me.btnBorrar.UseVisualStyleBackColor = True
        '
        'btnGrabar
        '
        Me.btnGrabar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGrabar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGrabar.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnGrabar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Lime
        Me.btnGrabar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnGrabar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGrabar.Image = Global.NorviNor.CRM.My.Resources.Resources.tick
        Me.btnGrabar.Location = New System.Drawing.Point(786, 3)
        Me.btnGrabar.Margin = New System.Windows.Forms.Padding(4)
        Me.btnGrabar.Name = "btnGrabar"
        Me.btnGrabar.Size = New System.Drawing.Size(41, 50)
        Me.btnGrabar.TabIndex = 395
        Me.ToolTip1.SetToolTip(Me.btnGrabar, "Seleccionar todos")
        Me.btnGrabar.UseVisualStyleBackColor = True
        '
        'btnAnularS
        '
        Me.btnAnularS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnularS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAnularS.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnAnularS.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Lime
        Me.btnAnularS.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnAnularS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnularS.Image = Global.NorviNor.CRM.My.Resources.Resources.filter_delete
        Me.btnAnularS.Location = New System.Drawing.Point(457, 3)
        Me.btnAnularS.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAnularS.Name = "btnAnularS"
        Me.btnAnularS.Size = New System.Drawing.Size(41, 50)
        Me.btnAnularS.TabIndex = 394
        Me.ToolTip1.SetToolTip(Me.btnAnularS, "Anular selección")
        Me.btnAnularS.UseVisualStyleBackColor = True
        '
        'btnSelec
        '
        Me.btnSelec.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelec.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSelec.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnSelec.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Lime
        Me.btnSelec.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSelec.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelec.Image = Global.NorviNor.CRM.My.Resources.Resources.filter_add
        Me.btnSelec.Location = New System.Drawing.Point(413, 3)
        Me.btnSelec.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSelec.Name = "btnSelec"
        Me.btnSelec.Size = New System.Drawing.Size(41, 50)
        Me.btnSelec.TabIndex = 393
        Me.ToolTip1.SetToolTip(Me.btnSelec, "Seleccionar todos")
        Me.btnSelec.UseVisualStyleBackColor = True
        '
        'btnEmail
        '
        Me.btnEmail.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEmail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEmail.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnEmail.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Lime
        Me.btnEmail.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnEmail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEmail.Image = CType(resources.GetObject("btnEmail.Image"), System.Drawing.Image)
        Me.btnEmail.Location = New System.Drawing.Point(688, 4)
        Me.btnEmail.Margin = New System.Windows.Forms.Padding(4)
        Me.btnEmail.Name = "btnEmail"
        Me.btnEmail.Size = New System.Drawing.Size(41, 50)
        Me.btnEmail.TabIndex = 390
        Me.ToolTip1.SetToolTip(Me.btnEmail, "Enviar Email")
        Me.btnEmail.UseVisualStyleBackColor = True
        Me.btnEmail.Visible = False
        '
        'btnNueva
        '
        Me.btnNueva.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNueva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNueva.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnNueva.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Lime
        Me.btnNueva.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnNueva.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNueva.Image = Global.NorviNor.CRM.My.Resources.Resources.small_business
        Me.btnNueva.Location = New System.Drawing.Point(589, 3)
        Me.btnNueva.Margin = New System.Windows.Forms.Padding(4)
        Me.btnNueva.Name = "btnNueva"
        Me.btnNueva.Size = New System.Drawing.Size(41, 50)
        Me.btnNueva.TabIndex = 391
        Me.ToolTip1.SetToolTip(Me.btnNueva, "Nueva Acción")
        Me.btnNueva.UseVisualStyleBackColor = True
        Me.btnNueva.Visible = False
        '
        'btnFicha
        '
        Me.btnFicha.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFicha.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFicha.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnFicha.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Lime
        Me.btnFicha.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnFicha.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFicha.ImageIndex = 15
        Me.btnFicha.ImageList = Me.ImageList1
        Me.btnFicha.Location = New System.Drawing.Point(501, 3)
        Me.btnFicha.Margin = New System.Windows.Forms.Padding(4)
        Me.btnFicha.Name = "btnFicha"
        Me.btnFicha.Size = New System.Drawing.Size(41, 50)
        Me.btnFicha.TabIndex = 392
        Me.ToolTip1.SetToolTip(Me.btnFicha, "Acceso a ficha de contacto")
        Me.btnFicha.UseVisualStyleBackColor = True
        Me.btnFicha.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Buddy-Blue.ico")
        Me.ImageList1.Images.SetKeyName(1, "Blank-Alt.ico")
        Me.ImageList1.Images.SetKeyName(2, "Actions-document-print-icon.png")
        Me.ImageList1.Images.SetKeyName(3, "Edit.ico")
        Me.ImageList1.Images.SetKeyName(4, "Help.ico")
        Me.ImageList1.Images.SetKeyName(5, "Log-Out-icon.png")
        Me.ImageList1.Images.SetKeyName(6, "Refresh.ico")
        Me.ImageList1.Images.SetKeyName(7, "Save.ico")
        Me.ImageList1.Images.SetKeyName(8, "You-Tube-icon.png")
        Me.ImageList1.Images.SetKeyName(9, "Calender.ico")
        Me.ImageList1.Images.SetKeyName(10, "euro-icon.png")
        Me.ImageList1.Images.SetKeyName(11, "LogOff.ico")
        Me.ImageList1.Images.SetKeyName(12, "Symbol-Add.ico")
        Me.ImageList1.Images.SetKeyName(13, "Symbol-Restricted.ico")
        Me.ImageList1.Images.SetKeyName(14, "Partnership-icon 64.png")
        Me.ImageList1.Images.SetKeyName(15, "Clientes.ico")
        Me.ImageList1.Images.SetKeyName(16, "Erase02.ico")
        Me.ImageList1.Images.SetKeyName(17, "Email.ico")
        '
        'btnVer
        '
        Me.btnVer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVer.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.btnVer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVer.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVer.ForeColor = System.Drawing.Color.White
        Me.btnVer.Location = New System.Drawing.Point(368, 3)
        Me.btnVer.Name = "btnVer"
        Me.btnVer.Size = New System.Drawing.Size(41, 50)
        Me.btnVer.TabIndex = 6
        Me.btnVer.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.ToolTip1.SetToolTip(Me.btnVer, "Ver Emails")
        Me.btnVer.UseVisualStyleBackColor = True
        '
        'btnSalir
        '
        Me.btnSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSalir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.btnSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalir.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalir.ForeColor = System.Drawing.Color.White
        Me.btnSalir.Image = Global.NorviNor.CRM.My.Resources.Resources.Log_Out_icon
        Me.btnSalir.Location = New System.Drawing.Point(930, 4)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(75, 51)
        Me.btnSalir.TabIndex = 5
        Me.btnSalir.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.ToolTip1.SetToolTip(Me.btnSalir, "Salir")
        Me.btnSalir.UseVisualStyleBackColor = True
        '
        'Progreso
        '
        Me.Progreso.Location = New System.Drawing.Point(283, 5)
        Me.Progreso.Name = "Progreso"
        Me.Progreso.Size = New System.Drawing.Size(68, 21)
        Me.Progreso.TabIndex = 12
        Me.Progreso.Visible = False
        '
        'lblProgreso
        '
        Me.lblProgreso.BackColor = System.Drawing.Color.Transparent
        Me.lblProgreso.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblProgreso.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgreso.ForeColor = System.Drawing.Color.White
        Me.lblProgreso.Location = New System.Drawing.Point(176, 3)
        Me.lblProgreso.Name = "lblProgreso"
        Me.lblProgreso.Size = New System.Drawing.Size(101, 25)
        Me.lblProgreso.TabIndex = 13
        Me.lblProgreso.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Carpeta
        '
        Me.Carpeta.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Carpeta.FormattingEnabled = True
        Me.Carpeta.Location = New System.Drawing.Point(12, 30)
        Me.Carpeta.Name = "Carpeta"
        Me.Carpeta.Size = New System.Drawing.Size(265, 25)
        Me.Carpeta.TabIndex = 398
        '
        'frmRecibidos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SlateGray
        Me.ClientSize = New System.Drawing.Size(1008, 730)
        Me.Controls.Add(Me.btnExtraeWeb)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Carpeta)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnBorrar)
        Me.Controls.Add(Me.btnGrabar)
        Me.Controls.Add(Me.btnAnularS)
        Me.Controls.Add(Me.btnSelec)
        Me.Controls.Add(Me.btnEmail)
        Me.Controls.Add(Me.btnNueva)
        Me.Controls.Add(Me.btnFicha)
        Me.Controls.Add(Me.lblProgreso)
        Me.Controls.Add(Me.Progreso)
        Me.Controls.Add(Me.opcNoLeidos)
        Me.Controls.Add(Me.opcTodos)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.btnActualizar)
        Me.Controls.Add(Me.btnVer)
        Me.Controls.Add(Me.btnSalir)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmRecibidos"
        Me.Text = "Emails Recibidos"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnSalir As System.Windows.Forms.Button
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnVer As System.Windows.Forms.Button
    Friend WithEvents btnActualizar As System.Windows.Forms.Button
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents txtCuerpo As System.Windows.Forms.RichTextBox
    Friend WithEvents opcTodos As System.Windows.Forms.RadioButton
    Friend WithEvents opcNoLeidos As System.Windows.Forms.RadioButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Progreso As System.Windows.Forms.ProgressBar
    Friend WithEvents lblProgreso As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents btnAnularS As System.Windows.Forms.Button
    Friend WithEvents btnSelec As System.Windows.Forms.Button
    Friend WithEvents btnEmail As System.Windows.Forms.Button
    Friend WithEvents btnNueva As System.Windows.Forms.Button
    Friend WithEvents btnFicha As System.Windows.Forms.Button
    Friend WithEvents btnGrabar As System.Windows.Forms.Button
    Friend WithEvents btnBorrar As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Carpeta As System.Windows.Forms.ComboBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents btnExtraeWeb As System.Windows.Forms.Button
End Class

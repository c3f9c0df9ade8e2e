<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRobinson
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRobinson))
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.btnGrabar = New System.Windows.Forms.Button()
        Me.btnNuevo = New System.Windows.Forms.Button()
        Me.btnBorrar = New System.Windows.Forms.Button()
        Me.btnListaT = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtTelefono5 = New System.Windows.Forms.TextBox()
        Me.txtTelefono4 = New System.Windows.Forms.TextBox()
        Me.txtTelefono3 = New System.Windows.Forms.TextBox()
        Me.txtTelefono2 = New System.Windows.Forms.TextBox()
        Me.txtTelefono1 = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnImport = New System.Windows.Forms.Button()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtMotivo = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.cboContactoTipo = New System.Windows.Forms.ComboBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtContactoId = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSalir
        '
        Me.btnSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSalir.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnSalir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalir.Image = CType(resources.GetObject("btnSalir.Image"), System.Drawing.Image)
        Me.btnSalir.Location = New System.Drawing.Point(1000, 23)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(61, 54)
        Me.btnSalir.TabIndex = 4
        Me.btnSalir.UseVisualStyleBackColor = True
        '
        'btnGrabar
        '
        Me.btnGrabar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGrabar.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnGrabar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnGrabar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGrabar.Image = Global.NorviNor.CRM.My.Resources.Resources.database_add
        Me.btnGrabar.Location = New System.Drawing.Point(1000, 330)
        Me.btnGrabar.Name = "btnGrabar"
        Me.btnGrabar.Size = New System.Drawing.Size(61, 54)
        Me.btnGrabar.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.btnGrabar, "Añadir a lista Robinson")
        Me.btnGrabar.UseVisualStyleBackColor = True
        Me.btnGrabar.Visible = True
        '
        'btnNuevo
        '
        Me.btnNuevo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNuevo.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnNuevo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnNuevo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNuevo.Image = Global.NorviNor.CRM.My.Resources.Resources.page_white
        Me.btnNuevo.Location = New System.Drawing.Point(1000, 389)
        Me.btnNuevo.Name = "btnNuevo"
        Me.btnNuevo.Size = New System.Drawing.Size(61, 54)
        Me.btnNuevo.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.btnNuevo, "Limpiar campo")
        Me.btnNuevo.UseVisualStyleBackColor = True
        Me.btnNuevo.Visible = True
        '
        'btnBorrar
        '
        Me.btnBorrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBorrar.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnBorrar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnBorrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBorrar.Image = Global.NorviNor.CRM.My.Resources.Resources.database_delete
        Me.btnBorrar.Location = New System.Drawing.Point(1000, 143)
        Me.btnBorrar.Name = "btnBorrar"
        Me.btnBorrar.Size = New System.Drawing.Size(61, 54)
        Me.btnBorrar.TabIndex = 346
        Me.ToolTip1.SetToolTip(Me.btnBorrar, "Borrar de Lista Robinson")
        Me.btnBorrar.UseVisualStyleBackColor = True
        '
        'btnListaT
        '
        Me.btnListaT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnListaT.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnListaT.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnListaT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnListaT.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnListaT.Image = Global.NorviNor.CRM.My.Resources.Resources.database_refresh
        Me.btnListaT.Location = New System.Drawing.Point(1000, 83)
        Me.btnListaT.Name = "btnListaT"
        Me.btnListaT.Size = New System.Drawing.Size(61, 54)
        Me.btnListaT.TabIndex = 2
        Me.btnListaT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnListaT, "Buscar en Lista Robinson")
        Me.btnListaT.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtTelefono5)
        Me.GroupBox1.Controls.Add(Me.txtTelefono4)
        Me.GroupBox1.Controls.Add(Me.txtTelefono3)
        Me.GroupBox1.Controls.Add(Me.txtTelefono2)
        Me.GroupBox1.Controls.Add(Me.txtTelefono1)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(982, 65)
        Me.GroupBox1.TabIndex = 348
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Teléfonos lista Robinson"
        '
        'txtTelefono5
        '
        Me.txtTelefono5.Location = New System.Drawing.Point(798, 25)
        Me.txtTelefono5.MaxLength = 20
        Me.txtTelefono5.Name = "txtTelefono5"
        Me.txtTelefono5.Size = New System.Drawing.Size(175, 27)
        Me.txtTelefono5.TabIndex = 4
        '
        'txtTelefono4
        '
        Me.txtTelefono4.Location = New System.Drawing.Point(600, 25)
        Me.txtTelefono4.MaxLength = 20
        Me.txtTelefono4.Name = "txtTelefono4"
        Me.txtTelefono4.Size = New System.Drawing.Size(175, 27)
        Me.txtTelefono4.TabIndex = 3
        '
        'txtTelefono3
        '
        Me.txtTelefono3.Location = New System.Drawing.Point(402, 25)
        Me.txtTelefono3.MaxLength = 20
        Me.txtTelefono3.Name = "txtTelefono3"
        Me.txtTelefono3.Size = New System.Drawing.Size(175, 27)
        Me.txtTelefono3.TabIndex = 2
        '
        'txtTelefono2
        '
        Me.txtTelefono2.Location = New System.Drawing.Point(204, 25)
        Me.txtTelefono2.MaxLength = 20
        Me.txtTelefono2.Name = "txtTelefono2"
        Me.txtTelefono2.Size = New System.Drawing.Size(175, 27)
        Me.txtTelefono2.TabIndex = 1
        '
        'txtTelefono1
        '
        Me.txtTelefono1.Location = New System.Drawing.Point(6, 25)
        Me.txtTelefono1.MaxLength = 20
        Me.txtTelefono1.Name = "txtTelefono1"
        Me.txtTelefono1.Size = New System.Drawing.Size(175, 27)
        Me.txtTelefono1.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtEmail)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 83)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(379, 65)
        Me.GroupBox2.TabIndex = 349
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Email"
        '
        'txtEmail
        '
        Me.txtEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEmail.Location = New System.Drawing.Point(6, 26)
        Me.txtEmail.MaxLength = 150
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(367, 27)
        Me.txtEmail.TabIndex = 0
        '
        'ToolTip1
        '
        '
        'btnImport
        '
        Me.btnImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImport.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnImport.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnImport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImport.Image = Global.NorviNor.CRM.My.Resources.Resources.file_extension_xls
        Me.btnImport.Location = New System.Drawing.Point(1000, 203)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(61, 54)
        Me.btnImport.TabIndex = 355
        Me.ToolTip1.SetToolTip(Me.btnImport, "Importar desde excel")
        Me.btnImport.UseVisualStyleBackColor = True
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
        Me.Grid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grid.ColumnHeadersHeight = 40
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Grid.Location = New System.Drawing.Point(12, 161)
        Me.Grid.Name = "Grid"
        Me.Grid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        Me.Grid.RowHeadersWidth = 40
        Me.Grid.RowTemplate.Height = 30
        Me.Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid.Size = New System.Drawing.Size(982, 283)
        Me.Grid.TabIndex = 350
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtMotivo)
        Me.GroupBox3.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(58, 263)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(324, 65)
        Me.GroupBox3.TabIndex = 351
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Motivo"
        Me.GroupBox3.Visible = True
        '
        'txtMotivo
        '
        Me.txtMotivo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMotivo.Location = New System.Drawing.Point(6, 26)
        Me.txtMotivo.MaxLength = 50
        Me.txtMotivo.Name = "txtMotivo"
        Me.txtMotivo.Size = New System.Drawing.Size(312, 27)
        Me.txtMotivo.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.cboContactoTipo)
        Me.GroupBox4.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(405, 263)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(141, 65)
        Me.GroupBox4.TabIndex = 352
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Tipo Contacto"
        Me.GroupBox4.Visible = False
        '
        'cboContactoTipo
        '
        Me.cboContactoTipo.FormattingEnabled = True
        Me.cboContactoTipo.Items.AddRange(New Object() {"Cliente", "Potencial", "Contacto"})
        Me.cboContactoTipo.Location = New System.Drawing.Point(7, 26)
        Me.cboContactoTipo.Name = "cboContactoTipo"
        Me.cboContactoTipo.Size = New System.Drawing.Size(128, 28)
        Me.cboContactoTipo.TabIndex = 0
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.txtContactoId)
        Me.GroupBox5.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(552, 263)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(103, 65)
        Me.GroupBox5.TabIndex = 353
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "ID Contacto"
        Me.GroupBox5.Visible = False
        '
        'txtContactoId
        '
        Me.txtContactoId.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtContactoId.Location = New System.Drawing.Point(6, 26)
        Me.txtContactoId.MaxLength = 7
        Me.txtContactoId.Name = "txtContactoId"
        Me.txtContactoId.Size = New System.Drawing.Size(91, 27)
        Me.txtContactoId.TabIndex = 0
        '
        'frmRobinson
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1067, 462)
        Me.Controls.Add(Me.btnImport)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnListaT)
        Me.Controls.Add(Me.btnBorrar)
        Me.Controls.Add(Me.btnNuevo)
        Me.Controls.Add(Me.btnGrabar)
        Me.Controls.Add(Me.btnSalir)
        Me.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmRobinson"
        Me.Text = "Gestión de Robinson"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnSalir As Button
    Friend WithEvents btnGrabar As Button
    Friend WithEvents btnNuevo As Button
    Friend WithEvents btnBorrar As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents btnListaT As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents txtTelefono1 As TextBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents txtEmail As TextBox
    Friend WithEvents Grid As DataGridView
    Friend WithEvents txtTelefono4 As TextBox
    Friend WithEvents txtTelefono3 As TextBox
    Friend WithEvents txtTelefono2 As TextBox
    Friend WithEvents txtTelefono5 As TextBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents txtMotivo As TextBox
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents cboContactoTipo As ComboBox
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents txtContactoId As TextBox
    Friend WithEvents btnImport As Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportTeleventa
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportTeleventa))
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkSobreescribir = New System.Windows.Forms.CheckBox()
        Me.btnAyuda = New System.Windows.Forms.Button()
        Me.btnVerFichero = New System.Windows.Forms.Button()
        Me.btnImportar = New System.Windows.Forms.Button()
        Me.opcBorrarInsertar = New System.Windows.Forms.RadioButton()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.ayuda = New System.Windows.Forms.StatusStrip()
        Me.lblAyuda = New System.Windows.Forms.ToolStripStatusLabel()
        Me.pgrPie = New System.Windows.Forms.ToolStripProgressBar()
        Me.panelInfo = New System.Windows.Forms.Panel()
        Me.wb = New System.Windows.Forms.WebBrowser()
        Me.cboCampana = New System.Windows.Forms.ComboBox()
        Me.grpCampana = New System.Windows.Forms.GroupBox()
        Me.grpActualizacion = New System.Windows.Forms.GroupBox()
        Me.opcInsertar = New System.Windows.Forms.RadioButton()
        Me.opcReemplazar = New System.Windows.Forms.RadioButton()
        Me.cboFicheros = New System.Windows.Forms.ComboBox()
        Me.grpFichero = New System.Windows.Forms.GroupBox()
        Me.gbEscalado = New System.Windows.Forms.GroupBox()
        Me.cboEscalado = New System.Windows.Forms.ComboBox()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ayuda.SuspendLayout()
        Me.panelInfo.SuspendLayout()
        Me.grpCampana.SuspendLayout()
        Me.grpActualizacion.SuspendLayout()
        Me.grpFichero.SuspendLayout()
        Me.gbEscalado.SuspendLayout()
        Me.SuspendLayout()
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.AllowUserToResizeRows = False
        Me.Grid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Grid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.Grid.BackgroundColor = System.Drawing.Color.White
        Me.Grid.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.PowderBlue
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.EnableHeadersVisualStyles = False
        Me.Grid.Location = New System.Drawing.Point(6, 189)
        Me.Grid.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Grid.Name = "Grid"
        Me.Grid.ReadOnly = True
        Me.Grid.RowHeadersVisible = False
        Me.Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid.Size = New System.Drawing.Size(803, 311)
        Me.Grid.TabIndex = 0
        '
        'chkSobreescribir
        '
        Me.chkSobreescribir.Font = New System.Drawing.Font("Segoe UI Light", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSobreescribir.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSobreescribir.Location = New System.Drawing.Point(303, 24)
        Me.chkSobreescribir.Name = "chkSobreescribir"
        Me.chkSobreescribir.Size = New System.Drawing.Size(131, 26)
        Me.chkSobreescribir.TabIndex = 291
        Me.chkSobreescribir.Text = "REEMPLAZAR Datos en la Campaña"
        Me.ToolTip1.SetToolTip(Me.chkSobreescribir, "Si existe el artículo se sobreescribe con los nuevos valores de la importación")
        Me.chkSobreescribir.UseVisualStyleBackColor = True
        '
        'btnAyuda
        '
        Me.btnAyuda.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAyuda.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnAyuda.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnAyuda.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAyuda.Image = CType(resources.GetObject("btnAyuda.Image"), System.Drawing.Image)
        Me.btnAyuda.Location = New System.Drawing.Point(815, 164)
        Me.btnAyuda.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnAyuda.Name = "btnAyuda"
        Me.btnAyuda.Size = New System.Drawing.Size(54, 51)
        Me.btnAyuda.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.btnAyuda, "Información importante sobre el proceso de importación")
        Me.btnAyuda.UseVisualStyleBackColor = True
        '
        'btnVerFichero
        '
        Me.btnVerFichero.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVerFichero.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnVerFichero.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnVerFichero.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVerFichero.Image = CType(resources.GetObject("btnVerFichero.Image"), System.Drawing.Image)
        Me.btnVerFichero.Location = New System.Drawing.Point(815, 56)
        Me.btnVerFichero.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnVerFichero.Name = "btnVerFichero"
        Me.btnVerFichero.Size = New System.Drawing.Size(54, 51)
        Me.btnVerFichero.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.btnVerFichero, "Ver el contenido del fichero a importar")
        Me.btnVerFichero.UseVisualStyleBackColor = True
        '
        'btnImportar
        '
        Me.btnImportar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImportar.Enabled = False
        Me.btnImportar.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnImportar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnImportar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImportar.Image = CType(resources.GetObject("btnImportar.Image"), System.Drawing.Image)
        Me.btnImportar.Location = New System.Drawing.Point(815, 110)
        Me.btnImportar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnImportar.Name = "btnImportar"
        Me.btnImportar.Size = New System.Drawing.Size(54, 51)
        Me.btnImportar.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.btnImportar, "Importar el fichero ")
        Me.btnImportar.UseVisualStyleBackColor = True
        '
        'opcBorrarInsertar
        '
        Me.opcBorrarInsertar.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.opcBorrarInsertar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opcBorrarInsertar.ForeColor = System.Drawing.Color.Blue
        Me.opcBorrarInsertar.Location = New System.Drawing.Point(6, 84)
        Me.opcBorrarInsertar.Name = "opcBorrarInsertar"
        Me.opcBorrarInsertar.Padding = New System.Windows.Forms.Padding(2)
        Me.opcBorrarInsertar.Size = New System.Drawing.Size(441, 30)
        Me.opcBorrarInsertar.TabIndex = 0
        Me.opcBorrarInsertar.TabStop = True
        Me.opcBorrarInsertar.Text = "BORRAR los datos existentes y dejar SÓLO los importados"
        Me.ToolTip1.SetToolTip(Me.opcBorrarInsertar, "BORRA Todos los artículos y sólo deja los que se importen. OJO: Puede perder hist" & _
                "óricos")
        Me.opcBorrarInsertar.UseVisualStyleBackColor = False
        '
        'btnSalir
        '
        Me.btnSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSalir.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSalir.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnSalir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalir.Image = CType(resources.GetObject("btnSalir.Image"), System.Drawing.Image)
        Me.btnSalir.Location = New System.Drawing.Point(815, 2)
        Me.btnSalir.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(54, 51)
        Me.btnSalir.TabIndex = 294
        Me.ToolTip1.SetToolTip(Me.btnSalir, "Salir")
        Me.btnSalir.UseVisualStyleBackColor = True
        '
        'ayuda
        '
        Me.ayuda.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblAyuda, Me.pgrPie})
        Me.ayuda.Location = New System.Drawing.Point(0, 505)
        Me.ayuda.Name = "ayuda"
        Me.ayuda.Padding = New System.Windows.Forms.Padding(2, 0, 21, 0)
        Me.ayuda.Size = New System.Drawing.Size(874, 22)
        Me.ayuda.TabIndex = 11
        Me.ayuda.Text = "StatusStrip1"
        '
        'lblAyuda
        '
        Me.lblAyuda.Name = "lblAyuda"
        Me.lblAyuda.Size = New System.Drawing.Size(718, 17)
        Me.lblAyuda.Spring = True
        '
        'pgrPie
        '
        Me.pgrPie.Name = "pgrPie"
        Me.pgrPie.Size = New System.Drawing.Size(100, 16)
        '
        'panelInfo
        '
        Me.panelInfo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panelInfo.Controls.Add(Me.wb)
        Me.panelInfo.Location = New System.Drawing.Point(6, 206)
        Me.panelInfo.Name = "panelInfo"
        Me.panelInfo.Size = New System.Drawing.Size(785, 294)
        Me.panelInfo.TabIndex = 13
        Me.panelInfo.Visible = False
        '
        'wb
        '
        Me.wb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wb.Location = New System.Drawing.Point(0, 0)
        Me.wb.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wb.Name = "wb"
        Me.wb.ScriptErrorsSuppressed = True
        Me.wb.Size = New System.Drawing.Size(785, 294)
        Me.wb.TabIndex = 0
        '
        'cboCampana
        '
        Me.cboCampana.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboCampana.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCampana.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCampana.FormattingEnabled = True
        Me.cboCampana.Location = New System.Drawing.Point(6, 24)
        Me.cboCampana.Name = "cboCampana"
        Me.cboCampana.Size = New System.Drawing.Size(291, 28)
        Me.cboCampana.TabIndex = 290
        '
        'grpCampana
        '
        Me.grpCampana.Controls.Add(Me.chkSobreescribir)
        Me.grpCampana.Controls.Add(Me.cboCampana)
        Me.grpCampana.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCampana.Location = New System.Drawing.Point(353, 2)
        Me.grpCampana.Name = "grpCampana"
        Me.grpCampana.Size = New System.Drawing.Size(455, 57)
        Me.grpCampana.TabIndex = 292
        Me.grpCampana.TabStop = False
        Me.grpCampana.Text = "Campaña"
        Me.grpCampana.Visible = False
        '
        'grpActualizacion
        '
        Me.grpActualizacion.Controls.Add(Me.opcInsertar)
        Me.grpActualizacion.Controls.Add(Me.opcReemplazar)
        Me.grpActualizacion.Controls.Add(Me.opcBorrarInsertar)
        Me.grpActualizacion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpActualizacion.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpActualizacion.ForeColor = System.Drawing.Color.Blue
        Me.grpActualizacion.Location = New System.Drawing.Point(353, 62)
        Me.grpActualizacion.Name = "grpActualizacion"
        Me.grpActualizacion.Size = New System.Drawing.Size(456, 119)
        Me.grpActualizacion.TabIndex = 293
        Me.grpActualizacion.TabStop = False
        Me.grpActualizacion.Text = "OPCIONES DE ACTUALIZACIÓN"
        '
        'opcInsertar
        '
        Me.opcInsertar.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.opcInsertar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opcInsertar.ForeColor = System.Drawing.Color.Blue
        Me.opcInsertar.Location = New System.Drawing.Point(6, 53)
        Me.opcInsertar.Name = "opcInsertar"
        Me.opcInsertar.Padding = New System.Windows.Forms.Padding(2)
        Me.opcInsertar.Size = New System.Drawing.Size(441, 30)
        Me.opcInsertar.TabIndex = 2
        Me.opcInsertar.TabStop = True
        Me.opcInsertar.Text = "AÑADIR sólo los datos nuevos importados"
        Me.opcInsertar.UseVisualStyleBackColor = False
        '
        'opcReemplazar
        '
        Me.opcReemplazar.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.opcReemplazar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opcReemplazar.ForeColor = System.Drawing.Color.Blue
        Me.opcReemplazar.Location = New System.Drawing.Point(6, 22)
        Me.opcReemplazar.Name = "opcReemplazar"
        Me.opcReemplazar.Padding = New System.Windows.Forms.Padding(2)
        Me.opcReemplazar.Size = New System.Drawing.Size(441, 30)
        Me.opcReemplazar.TabIndex = 1
        Me.opcReemplazar.TabStop = True
        Me.opcReemplazar.Text = "REEMPLAZAR los datos existentes por los importados"
        Me.opcReemplazar.UseVisualStyleBackColor = False
        '
        'cboFicheros
        '
        Me.cboFicheros.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboFicheros.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFicheros.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFicheros.FormattingEnabled = True
        Me.cboFicheros.Items.AddRange(New Object() {"Artículos", "Tarifas ", "Promociones", "Inhábiles", "Escalados", "Ofertas"})
        Me.cboFicheros.Location = New System.Drawing.Point(6, 24)
        Me.cboFicheros.Name = "cboFicheros"
        Me.cboFicheros.Size = New System.Drawing.Size(329, 28)
        Me.cboFicheros.TabIndex = 293
        '
        'grpFichero
        '
        Me.grpFichero.Controls.Add(Me.cboFicheros)
        Me.grpFichero.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFichero.Location = New System.Drawing.Point(6, 2)
        Me.grpFichero.Name = "grpFichero"
        Me.grpFichero.Size = New System.Drawing.Size(341, 57)
        Me.grpFichero.TabIndex = 295
        Me.grpFichero.TabStop = False
        Me.grpFichero.Tag = "Fichero a importar"
        Me.grpFichero.Text = "Fichero a importar"
        '
        'gbEscalado
        '
        Me.gbEscalado.Controls.Add(Me.cboEscalado)
        Me.gbEscalado.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbEscalado.Location = New System.Drawing.Point(6, 62)
        Me.gbEscalado.Name = "gbEscalado"
        Me.gbEscalado.Size = New System.Drawing.Size(341, 57)
        Me.gbEscalado.TabIndex = 296
        Me.gbEscalado.TabStop = False
        Me.gbEscalado.Text = "Escalado"
        '
        'cboEscalado
        '
        Me.cboEscalado.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboEscalado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEscalado.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboEscalado.FormattingEnabled = True
        Me.cboEscalado.Location = New System.Drawing.Point(6, 24)
        Me.cboEscalado.Name = "cboEscalado"
        Me.cboEscalado.Size = New System.Drawing.Size(329, 28)
        Me.cboEscalado.TabIndex = 293
        '
        'frmImportTeleventa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnSalir
        Me.ClientSize = New System.Drawing.Size(874, 527)
        Me.Controls.Add(Me.gbEscalado)
        Me.Controls.Add(Me.grpFichero)
        Me.Controls.Add(Me.btnSalir)
        Me.Controls.Add(Me.grpActualizacion)
        Me.Controls.Add(Me.grpCampana)
        Me.Controls.Add(Me.panelInfo)
        Me.Controls.Add(Me.btnAyuda)
        Me.Controls.Add(Me.ayuda)
        Me.Controls.Add(Me.btnVerFichero)
        Me.Controls.Add(Me.btnImportar)
        Me.Controls.Add(Me.Grid)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmImportTeleventa"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Importador para Televenta ( Artículos - Servicios, Tarifas, Promociones, Ofertas," & _
            " Escalados, Clientes)"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ayuda.ResumeLayout(False)
        Me.ayuda.PerformLayout()
        Me.panelInfo.ResumeLayout(False)
        Me.grpCampana.ResumeLayout(False)
        Me.grpActualizacion.ResumeLayout(False)
        Me.grpFichero.ResumeLayout(False)
        Me.gbEscalado.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents btnImportar As System.Windows.Forms.Button
    Friend WithEvents btnVerFichero As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ayuda As System.Windows.Forms.StatusStrip
    Friend WithEvents lblAyuda As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents pgrPie As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents btnAyuda As System.Windows.Forms.Button
    Friend WithEvents panelInfo As System.Windows.Forms.Panel
    Friend WithEvents wb As System.Windows.Forms.WebBrowser
    Friend WithEvents cboCampana As System.Windows.Forms.ComboBox
    Friend WithEvents grpCampana As System.Windows.Forms.GroupBox
    Friend WithEvents chkSobreescribir As System.Windows.Forms.CheckBox
    Friend WithEvents grpActualizacion As System.Windows.Forms.GroupBox
    Friend WithEvents opcInsertar As System.Windows.Forms.RadioButton
    Friend WithEvents opcReemplazar As System.Windows.Forms.RadioButton
    Friend WithEvents opcBorrarInsertar As System.Windows.Forms.RadioButton
    Friend WithEvents cboFicheros As System.Windows.Forms.ComboBox
    Friend WithEvents btnSalir As System.Windows.Forms.Button
    Friend WithEvents grpFichero As System.Windows.Forms.GroupBox
    Friend WithEvents gbEscalado As System.Windows.Forms.GroupBox
    Friend WithEvents cboEscalado As System.Windows.Forms.ComboBox
End Class

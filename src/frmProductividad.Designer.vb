<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProductividad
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProductividad))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cboOperador = New System.Windows.Forms.ComboBox()
        Me.btnOperador = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnCampana = New System.Windows.Forms.Button()
        Me.btnListaT = New System.Windows.Forms.Button()
        Me.cboCampana = New System.Windows.Forms.ComboBox()
        Me.cboLista = New System.Windows.Forms.ComboBox()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.Fecha = New System.Windows.Forms.MonthCalendar()
        Me.cboNivel = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnInicio = New System.Windows.Forms.Button()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.btnImprimir = New System.Windows.Forms.Button()
        Me.btnVideo = New System.Windows.Forms.Button()
        Me.btnManual = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkTodo = New System.Windows.Forms.CheckBox()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cboOperador
        '
        Me.cboOperador.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOperador.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOperador.FormattingEnabled = True
        Me.cboOperador.Location = New System.Drawing.Point(157, 65)
        Me.cboOperador.Margin = New System.Windows.Forms.Padding(2, 0, 2, 2)
        Me.cboOperador.Name = "cboOperador"
        Me.cboOperador.Size = New System.Drawing.Size(323, 26)
        Me.cboOperador.TabIndex = 300
        '
        'btnOperador
        '
        Me.btnOperador.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOperador.Image = Global.NorviNor.CRM.My.Resources.Resources.headphone_mic1
        Me.btnOperador.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOperador.Location = New System.Drawing.Point(4, 64)
        Me.btnOperador.Name = "btnOperador"
        Me.btnOperador.Size = New System.Drawing.Size(150, 28)
        Me.btnOperador.TabIndex = 299
        Me.btnOperador.Text = "Operador(a)"
        Me.btnOperador.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOperador.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Anouncement.ico")
        Me.ImageList1.Images.SetKeyName(1, "Rename.ico")
        Me.ImageList1.Images.SetKeyName(2, "Buddy-Blue.ico")
        Me.ImageList1.Images.SetKeyName(3, "Log-Out-icon.png")
        Me.ImageList1.Images.SetKeyName(4, "Find.ico")
        Me.ImageList1.Images.SetKeyName(5, "Actions-document-print-icon.png")
        Me.ImageList1.Images.SetKeyName(6, "Help.ico")
        Me.ImageList1.Images.SetKeyName(7, "You-Tube-icon.png")
        Me.ImageList1.Images.SetKeyName(8, "Symbol-Add.ico")
        Me.ImageList1.Images.SetKeyName(9, "Symbol-Restricted.ico")
        Me.ImageList1.Images.SetKeyName(10, "Actions-document-preview-icon.png")
        Me.ImageList1.Images.SetKeyName(11, "Refresh.ico")
        '
        'btnCampana
        '
        Me.btnCampana.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnCampana.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCampana.Image = Global.NorviNor.CRM.My.Resources.Resources.events1
        Me.btnCampana.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCampana.Location = New System.Drawing.Point(4, 8)
        Me.btnCampana.Name = "btnCampana"
        Me.btnCampana.Size = New System.Drawing.Size(150, 28)
        Me.btnCampana.TabIndex = 298
        Me.btnCampana.Text = "Campaña"
        Me.btnCampana.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCampana.UseVisualStyleBackColor = True
        '
        'btnListaT
        '
        Me.btnListaT.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnListaT.Image = Global.NorviNor.CRM.My.Resources.Resources.text_list_numbers1
        Me.btnListaT.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnListaT.Location = New System.Drawing.Point(4, 36)
        Me.btnListaT.Name = "btnListaT"
        Me.btnListaT.Size = New System.Drawing.Size(150, 28)
        Me.btnListaT.TabIndex = 297
        Me.btnListaT.Text = "Lista Trabajo"
        Me.btnListaT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnListaT.UseVisualStyleBackColor = True
        '
        'cboCampana
        '
        Me.cboCampana.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCampana.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCampana.FormattingEnabled = True
        Me.cboCampana.Location = New System.Drawing.Point(157, 9)
        Me.cboCampana.Margin = New System.Windows.Forms.Padding(2, 0, 2, 2)
        Me.cboCampana.Name = "cboCampana"
        Me.cboCampana.Size = New System.Drawing.Size(323, 26)
        Me.cboCampana.TabIndex = 296
        '
        'cboLista
        '
        Me.cboLista.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLista.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLista.FormattingEnabled = True
        Me.cboLista.Location = New System.Drawing.Point(157, 37)
        Me.cboLista.Margin = New System.Windows.Forms.Padding(2, 0, 2, 2)
        Me.cboLista.Name = "cboLista"
        Me.cboLista.Size = New System.Drawing.Size(323, 26)
        Me.cboLista.TabIndex = 295
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Blue
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
        Me.Grid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.Grid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grid.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Grid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SunkenVertical
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Blue
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid.DefaultCellStyle = DataGridViewCellStyle3
        Me.Grid.GridColor = System.Drawing.SystemColors.Control
        Me.Grid.Location = New System.Drawing.Point(4, 175)
        Me.Grid.Name = "Grid"
        Me.Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid.Size = New System.Drawing.Size(1003, 543)
        Me.Grid.TabIndex = 302
        '
        'Fecha
        '
        Me.Fecha.Location = New System.Drawing.Point(488, 3)
        Me.Fecha.MaxSelectionCount = 730
        Me.Fecha.Name = "Fecha"
        Me.Fecha.TabIndex = 304
        '
        'cboNivel
        '
        Me.cboNivel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNivel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNivel.FormattingEnabled = True
        Me.cboNivel.Items.AddRange(New Object() {"Fecha", "Fecha, Campaña", "Fecha, Campaña, Lista", "Fecha, Operador", "Campaña", "Campaña, Lista", "Campaña, Fecha", "Lista", "Lista, Campaña", "Lista, Fecha", "Operador", "Operador, Fecha", "Operador, Campaña", "Operador, Campaña, Lista", "Operador, Lista"})
        Me.cboNivel.Location = New System.Drawing.Point(723, 105)
        Me.cboNivel.Name = "cboNivel"
        Me.cboNivel.Size = New System.Drawing.Size(284, 28)
        Me.cboNivel.TabIndex = 305
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Green
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(723, 69)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(284, 33)
        Me.Label1.TabIndex = 306
        Me.Label1.Text = "Agrupar Totales por:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnInicio
        '
        Me.btnInicio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInicio.ImageIndex = 11
        Me.btnInicio.ImageList = Me.ImageList1
        Me.btnInicio.Location = New System.Drawing.Point(897, 3)
        Me.btnInicio.Name = "btnInicio"
        Me.btnInicio.Size = New System.Drawing.Size(50, 44)
        Me.btnInicio.TabIndex = 310
        Me.btnInicio.UseVisualStyleBackColor = True
        '
        'btnSalir
        '
        Me.btnSalir.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalir.ImageIndex = 3
        Me.btnSalir.ImageList = Me.ImageList1
        Me.btnSalir.Location = New System.Drawing.Point(955, 3)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(50, 44)
        Me.btnSalir.TabIndex = 311
        Me.btnSalir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSalir.UseVisualStyleBackColor = True
        '
        'btnImprimir
        '
        Me.btnImprimir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnImprimir.ImageIndex = 10
        Me.btnImprimir.ImageList = Me.ImageList1
        Me.btnImprimir.Location = New System.Drawing.Point(723, 3)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(50, 44)
        Me.btnImprimir.TabIndex = 312
        Me.btnImprimir.UseVisualStyleBackColor = True
        '
        'btnVideo
        '
        Me.btnVideo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnVideo.Image = Global.NorviNor.CRM.My.Resources.Resources.youtube32
        Me.btnVideo.Location = New System.Drawing.Point(839, 3)
        Me.btnVideo.Name = "btnVideo"
        Me.btnVideo.Size = New System.Drawing.Size(50, 44)
        Me.btnVideo.TabIndex = 314
        Me.btnVideo.UseVisualStyleBackColor = True
        '
        'btnManual
        '
        Me.btnManual.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnManual.Image = Global.NorviNor.CRM.My.Resources.Resources.health
        Me.btnManual.Location = New System.Drawing.Point(781, 3)
        Me.btnManual.Name = "btnManual"
        Me.btnManual.Size = New System.Drawing.Size(50, 44)
        Me.btnManual.TabIndex = 313
        Me.btnManual.UseVisualStyleBackColor = True
        '
        'chkTodo
        '
        Me.chkTodo.AutoSize = True
        Me.chkTodo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTodo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTodo.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTodo.Location = New System.Drawing.Point(332, 130)
        Me.chkTodo.Name = "chkTodo"
        Me.chkTodo.Size = New System.Drawing.Size(148, 24)
        Me.chkTodo.TabIndex = 315
        Me.chkTodo.Text = "Todas las fechas"
        Me.chkTodo.UseVisualStyleBackColor = True
        '
        'frmProductividad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1008, 730)
        Me.Controls.Add(Me.chkTodo)
        Me.Controls.Add(Me.btnVideo)
        Me.Controls.Add(Me.btnManual)
        Me.Controls.Add(Me.btnInicio)
        Me.Controls.Add(Me.btnSalir)
        Me.Controls.Add(Me.btnImprimir)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboNivel)
        Me.Controls.Add(Me.Fecha)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.cboOperador)
        Me.Controls.Add(Me.btnOperador)
        Me.Controls.Add(Me.btnCampana)
        Me.Controls.Add(Me.btnListaT)
        Me.Controls.Add(Me.cboCampana)
        Me.Controls.Add(Me.cboLista)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmProductividad"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Productividad"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cboOperador As System.Windows.Forms.ComboBox
    Friend WithEvents btnOperador As System.Windows.Forms.Button
    Friend WithEvents btnCampana As System.Windows.Forms.Button
    Friend WithEvents btnListaT As System.Windows.Forms.Button
    Friend WithEvents cboCampana As System.Windows.Forms.ComboBox
    Friend WithEvents cboLista As System.Windows.Forms.ComboBox
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents Fecha As System.Windows.Forms.MonthCalendar
    Friend WithEvents cboNivel As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnInicio As System.Windows.Forms.Button
    Friend WithEvents btnSalir As System.Windows.Forms.Button
    Friend WithEvents btnImprimir As System.Windows.Forms.Button
    Friend WithEvents btnVideo As System.Windows.Forms.Button
    Friend WithEvents btnManual As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents chkTodo As System.Windows.Forms.CheckBox
End Class

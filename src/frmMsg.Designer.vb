<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmMsg
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMsg))
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.btnVer = New System.Windows.Forms.Button()
        Me.chkTodosM = New System.Windows.Forms.CheckBox()
        Me.txtChat = New System.Windows.Forms.RichTextBox()
        Me.cboColaborador = New System.Windows.Forms.ComboBox()
        Me.Fecha = New System.Windows.Forms.DateTimePicker()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnResponder = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.grpRevisar = New System.Windows.Forms.GroupBox()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.GroupBox1.SuspendLayout()
        Me.grpRevisar.SuspendLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSalir
        '
        Me.btnSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSalir.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnSalir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalir.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalir.Image = Global.NorviNor.CRM.My.Resources.Resources.salir
        Me.btnSalir.Location = New System.Drawing.Point(377, 4)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(44, 48)
        Me.btnSalir.TabIndex = 408
        Me.btnSalir.UseVisualStyleBackColor = True
        '
        'btnVer
        '
        Me.btnVer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVer.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnVer.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnVer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVer.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVer.Image = Global.NorviNor.CRM.My.Resources.Resources.comment_box
        Me.btnVer.Location = New System.Drawing.Point(287, 4)
        Me.btnVer.Name = "btnVer"
        Me.btnVer.Size = New System.Drawing.Size(44, 48)
        Me.btnVer.TabIndex = 409
        Me.btnVer.UseVisualStyleBackColor = True
        '
        'chkTodosM
        '
        Me.chkTodosM.AutoSize = True
        Me.chkTodosM.Location = New System.Drawing.Point(113, 0)
        Me.chkTodosM.Name = "chkTodosM"
        Me.chkTodosM.Size = New System.Drawing.Size(74, 25)
        Me.chkTodosM.TabIndex = 411
        Me.chkTodosM.Text = "Todos"
        Me.chkTodosM.UseVisualStyleBackColor = True
        '
        'txtChat
        '
        Me.txtChat.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChat.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChat.Location = New System.Drawing.Point(5, 134)
        Me.txtChat.Name = "txtChat"
        Me.txtChat.Size = New System.Drawing.Size(416, 349)
        Me.txtChat.TabIndex = 415
        Me.txtChat.Text = ""
        '
        'cboColaborador
        '
        Me.cboColaborador.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboColaborador.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboColaborador.FormattingEnabled = True
        Me.cboColaborador.Location = New System.Drawing.Point(6, 28)
        Me.cboColaborador.Name = "cboColaborador"
        Me.cboColaborador.Size = New System.Drawing.Size(404, 29)
        Me.cboColaborador.TabIndex = 3
        '
        'Fecha
        '
        Me.Fecha.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Fecha.Location = New System.Drawing.Point(9, 10)
        Me.Fecha.Name = "Fecha"
        Me.Fecha.Size = New System.Drawing.Size(127, 35)
        Me.Fecha.TabIndex = 2
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "comment_box.png")
        Me.ImageList1.Images.SetKeyName(1, "comment_add.png")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboColaborador)
        Me.GroupBox1.Controls.Add(Me.chkTodosM)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(5, 63)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(416, 67)
        Me.GroupBox1.TabIndex = 416
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Remitente   | "
        '
        'btnResponder
        '
        Me.btnResponder.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnResponder.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnResponder.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnResponder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnResponder.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnResponder.Image = Global.NorviNor.CRM.My.Resources.Resources.comment_add
        Me.btnResponder.Location = New System.Drawing.Point(332, 4)
        Me.btnResponder.Name = "btnResponder"
        Me.btnResponder.Size = New System.Drawing.Size(44, 48)
        Me.btnResponder.TabIndex = 417
        Me.btnResponder.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        '
        'grpRevisar
        '
        Me.grpRevisar.Controls.Add(Me.TrackBar1)
        Me.grpRevisar.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpRevisar.Location = New System.Drawing.Point(143, -3)
        Me.grpRevisar.Name = "grpRevisar"
        Me.grpRevisar.Size = New System.Drawing.Size(138, 55)
        Me.grpRevisar.TabIndex = 418
        Me.grpRevisar.TabStop = False
        Me.grpRevisar.Text = "Revisar | "
        '
        'TrackBar1
        '
        Me.TrackBar1.AutoSize = False
        Me.TrackBar1.Location = New System.Drawing.Point(6, 28)
        Me.TrackBar1.Maximum = 20
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(126, 21)
        Me.TrackBar1.TabIndex = 0
        '
        'frmMsg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(427, 487)
        Me.Controls.Add(Me.grpRevisar)
        Me.Controls.Add(Me.btnResponder)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtChat)
        Me.Controls.Add(Me.btnSalir)
        Me.Controls.Add(Me.btnVer)
        Me.Controls.Add(Me.Fecha)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmMsg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mensajes"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpRevisar.ResumeLayout(False)
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Fecha As DateTimePicker
    Friend WithEvents cboColaborador As ComboBox
    Friend WithEvents btnSalir As Button
    Friend WithEvents txtChat As RichTextBox
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents chkTodosM As CheckBox
    Friend WithEvents btnVer As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents btnResponder As Button
    Friend WithEvents Timer1 As Timer
    Friend WithEvents grpRevisar As GroupBox
    Friend WithEvents TrackBar1 As TrackBar
End Class

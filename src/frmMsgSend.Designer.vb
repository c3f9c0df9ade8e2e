<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMsgSend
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMsgSend))
        Me.chkTodos = New System.Windows.Forms.CheckBox()
        Me.txtMsg = New System.Windows.Forms.RichTextBox()
        Me.btnEnviar = New System.Windows.Forms.Button()
        Me.cboDestinatario = New System.Windows.Forms.ComboBox()
        Me.btnVerde = New System.Windows.Forms.Button()
        Me.btnAmarilla = New System.Windows.Forms.Button()
        Me.btnRoja = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'chkTodos
        '
        Me.chkTodos.AutoSize = True
        Me.chkTodos.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTodos.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTodos.Location = New System.Drawing.Point(6, 12)
        Me.chkTodos.Name = "chkTodos"
        Me.chkTodos.Size = New System.Drawing.Size(277, 25)
        Me.chkTodos.TabIndex = 413
        Me.chkTodos.Text = "Para: (check para enviar a todos)"
        Me.chkTodos.UseVisualStyleBackColor = True
        '
        'txtMsg
        '
        Me.txtMsg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMsg.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMsg.Location = New System.Drawing.Point(3, 117)
        Me.txtMsg.Name = "txtMsg"
        Me.txtMsg.Size = New System.Drawing.Size(476, 332)
        Me.txtMsg.TabIndex = 414
        Me.txtMsg.Text = ""
        '
        'btnEnviar
        '
        Me.btnEnviar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnviar.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnEnviar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnEnviar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnviar.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEnviar.Image = Global.NorviNor.CRM.My.Resources.Resources.next_comment
        Me.btnEnviar.Location = New System.Drawing.Point(433, 42)
        Me.btnEnviar.Name = "btnEnviar"
        Me.btnEnviar.Size = New System.Drawing.Size(44, 68)
        Me.btnEnviar.TabIndex = 412
        Me.btnEnviar.UseVisualStyleBackColor = True
        '
        'cboDestinatario
        '
        Me.cboDestinatario.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboDestinatario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDestinatario.FormattingEnabled = True
        Me.cboDestinatario.Location = New System.Drawing.Point(3, 42)
        Me.cboDestinatario.Name = "cboDestinatario"
        Me.cboDestinatario.Size = New System.Drawing.Size(422, 29)
        Me.cboDestinatario.TabIndex = 411
        '
        'btnVerde
        '
        Me.btnVerde.BackColor = System.Drawing.Color.LightGreen
        Me.btnVerde.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnVerde.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnVerde.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVerde.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVerde.Location = New System.Drawing.Point(3, 77)
        Me.btnVerde.Name = "btnVerde"
        Me.btnVerde.Size = New System.Drawing.Size(126, 34)
        Me.btnVerde.TabIndex = 415
        Me.btnVerde.Text = "Categoría Verde"
        Me.btnVerde.UseVisualStyleBackColor = False
        '
        'btnAmarilla
        '
        Me.btnAmarilla.BackColor = System.Drawing.Color.Gold
        Me.btnAmarilla.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnAmarilla.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnAmarilla.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAmarilla.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAmarilla.Location = New System.Drawing.Point(128, 77)
        Me.btnAmarilla.Name = "btnAmarilla"
        Me.btnAmarilla.Size = New System.Drawing.Size(131, 34)
        Me.btnAmarilla.TabIndex = 416
        Me.btnAmarilla.Text = "Categoría Amarilla"
        Me.btnAmarilla.UseVisualStyleBackColor = False
        '
        'btnRoja
        '
        Me.btnRoja.BackColor = System.Drawing.Color.OrangeRed
        Me.btnRoja.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnRoja.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnRoja.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRoja.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRoja.Location = New System.Drawing.Point(258, 77)
        Me.btnRoja.Name = "btnRoja"
        Me.btnRoja.Size = New System.Drawing.Size(108, 34)
        Me.btnRoja.TabIndex = 417
        Me.btnRoja.Text = "Categoría Roja"
        Me.btnRoja.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(365, 77)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(60, 34)
        Me.Button1.TabIndex = 418
        Me.Button1.Text = "s/c"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'frmMsgSend
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(483, 461)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnRoja)
        Me.Controls.Add(Me.btnAmarilla)
        Me.Controls.Add(Me.btnVerde)
        Me.Controls.Add(Me.chkTodos)
        Me.Controls.Add(Me.txtMsg)
        Me.Controls.Add(Me.btnEnviar)
        Me.Controls.Add(Me.cboDestinatario)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmMsgSend"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Enviar Mensajes"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkTodos As System.Windows.Forms.CheckBox
    Friend WithEvents txtMsg As System.Windows.Forms.RichTextBox
    Friend WithEvents btnEnviar As System.Windows.Forms.Button
    Friend WithEvents cboDestinatario As System.Windows.Forms.ComboBox
    Friend WithEvents btnVerde As System.Windows.Forms.Button
    Friend WithEvents btnAmarilla As System.Windows.Forms.Button
    Friend WithEvents btnRoja As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class

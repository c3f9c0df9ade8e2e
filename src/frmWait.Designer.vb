<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWait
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWait))
        Me.lblTexto = New System.Windows.Forms.Label()
        Me.Progreso = New System.Windows.Forms.ProgressBar()
        Me.btnDetener = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblTexto
        '
        Me.lblTexto.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTexto.ForeColor = System.Drawing.Color.White
        Me.lblTexto.Image = CType(resources.GetObject("lblTexto.Image"), System.Drawing.Image)
        Me.lblTexto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTexto.Location = New System.Drawing.Point(13, 22)
        Me.lblTexto.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTexto.Name = "lblTexto"
        Me.lblTexto.Size = New System.Drawing.Size(643, 59)
        Me.lblTexto.TabIndex = 0
        Me.lblTexto.Text = "Obteniendo datos desde BBDD, por favor espere ..."
        Me.lblTexto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Progreso
        '
        Me.Progreso.Location = New System.Drawing.Point(12, 84)
        Me.Progreso.Name = "Progreso"
        Me.Progreso.Size = New System.Drawing.Size(645, 30)
        Me.Progreso.TabIndex = 1
        Me.Progreso.Visible = False
        '
        'btnDetener
        '
        Me.btnDetener.BackColor = System.Drawing.Color.MediumTurquoise
        Me.btnDetener.FlatAppearance.BorderSize = 0
        Me.btnDetener.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDetener.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDetener.Location = New System.Drawing.Point(588, 4)
        Me.btnDetener.Name = "btnDetener"
        Me.btnDetener.Size = New System.Drawing.Size(68, 27)
        Me.btnDetener.TabIndex = 2
        Me.btnDetener.Text = "Detener"
        Me.btnDetener.UseVisualStyleBackColor = False
        Me.btnDetener.Visible = False
        '
        'frmWait
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(669, 126)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnDetener)
        Me.Controls.Add(Me.Progreso)
        Me.Controls.Add(Me.lblTexto)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmWait"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblTexto As System.Windows.Forms.Label
    Friend WithEvents Progreso As System.Windows.Forms.ProgressBar
    Friend WithEvents btnDetener As System.Windows.Forms.Button
End Class

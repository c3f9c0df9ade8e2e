<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSoporte
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.lblTexto = New System.Windows.Forms.Label()
        Me.btnAceptar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.lblTexto.Location = New System.Drawing.Point(15, 15)
        Me.lblTexto.Size = New System.Drawing.Size(370, 70)
        Me.lblTexto.Text = "Se ha enviado la descripción del error a Soporte." & vbCrLf & vbCrLf & "En breve nos pondremos en contacto con Ud."
        Me.btnAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnAceptar.Location = New System.Drawing.Point(290, 95)
        Me.btnAceptar.Size = New System.Drawing.Size(95, 28)
        Me.btnAceptar.Text = "Aceptar"
        Me.AcceptButton = Me.btnAceptar
        Me.ClientSize = New System.Drawing.Size(400, 135)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTexto, Me.btnAceptar})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSoporte"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Soporte"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents lblTexto As System.Windows.Forms.Label
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
End Class

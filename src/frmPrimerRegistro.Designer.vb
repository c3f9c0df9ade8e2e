<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrimerRegistro
    Inherits frmCambiarBD

    Private Sub InitializeComponent()
        Me.grpRegistro = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.grpRegistro.SuspendLayout()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(12, 28)
        Me.Label1.Size = New System.Drawing.Size(190, 20)
        Me.Label1.Text = "Nombre"
        Me.txtNombre.Location = New System.Drawing.Point(205, 25)
        Me.txtNombre.Size = New System.Drawing.Size(180, 20)
        Me.Label2.Location = New System.Drawing.Point(12, 58)
        Me.Label2.Size = New System.Drawing.Size(190, 20)
        Me.Label2.Text = "Email"
        Me.txtEmail.Location = New System.Drawing.Point(205, 55)
        Me.txtEmail.Size = New System.Drawing.Size(180, 20)
        Me.grpRegistro.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.txtNombre, Me.Label2, Me.txtEmail})
        Me.grpRegistro.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpRegistro.Size = New System.Drawing.Size(400, 90)
        Me.grpRegistro.Text = "Registro"
        Me.ClientSize = New System.Drawing.Size(400, 344)
        Me.Controls.Add(Me.grpRegistro)
        Me.Name = "frmPrimerRegistro"
        Me.Text = "Primer registro"
        Me.grpRegistro.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents grpRegistro As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
End Class

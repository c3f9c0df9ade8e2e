<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogin
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.lblEmpresa = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtUsuario = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPwd = New System.Windows.Forms.TextBox()
        Me.chkRecordar = New System.Windows.Forms.CheckBox()
        Me.btnCambiarBD = New System.Windows.Forms.Button()
        Me.btnAceptar = New System.Windows.Forms.Button()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        Me.lblEmpresa.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblEmpresa.Location = New System.Drawing.Point(20, 15)
        Me.lblEmpresa.Size = New System.Drawing.Size(320, 25)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 60)
        Me.Label1.Text = "Usuario"
        Me.txtUsuario.Location = New System.Drawing.Point(120, 57)
        Me.txtUsuario.Size = New System.Drawing.Size(200, 20)
        Me.txtUsuario.TabIndex = 0
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 95)
        Me.Label2.Text = "Contraseña"
        Me.txtPwd.Location = New System.Drawing.Point(120, 92)
        Me.txtPwd.PasswordChar = "*"c
        Me.txtPwd.Size = New System.Drawing.Size(200, 20)
        Me.txtPwd.TabIndex = 1
        Me.chkRecordar.AutoSize = True
        Me.chkRecordar.Location = New System.Drawing.Point(120, 125)
        Me.chkRecordar.TabIndex = 2
        Me.chkRecordar.Text = "Recordar"
        Me.btnCambiarBD.Location = New System.Drawing.Point(20, 165)
        Me.btnCambiarBD.Size = New System.Drawing.Size(90, 28)
        Me.btnCambiarBD.TabIndex = 5
        Me.btnCambiarBD.Text = "Cambiar BD"
        Me.btnAceptar.Location = New System.Drawing.Point(120, 165)
        Me.btnAceptar.Size = New System.Drawing.Size(95, 28)
        Me.btnAceptar.TabIndex = 3
        Me.btnAceptar.Text = "Entrar"
        Me.btnSalir.Location = New System.Drawing.Point(225, 165)
        Me.btnSalir.Size = New System.Drawing.Size(95, 28)
        Me.btnSalir.TabIndex = 4
        Me.btnSalir.Text = "Salir"
        Me.lblVersion.AutoSize = True
        Me.lblVersion.Location = New System.Drawing.Point(20, 205)
        Me.AcceptButton = Me.btnAceptar
        Me.CancelButton = Me.btnSalir
        Me.ClientSize = New System.Drawing.Size(350, 230)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblEmpresa, Me.Label1, Me.txtUsuario, Me.Label2, Me.txtPwd, Me.chkRecordar, Me.btnCambiarBD, Me.btnAceptar, Me.btnSalir, Me.lblVersion})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmLogin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Acceso"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblEmpresa As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtUsuario As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPwd As System.Windows.Forms.TextBox
    Friend WithEvents chkRecordar As System.Windows.Forms.CheckBox
    Friend WithEvents btnCambiarBD As System.Windows.Forms.Button
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    Friend WithEvents btnSalir As System.Windows.Forms.Button
    Friend WithEvents lblVersion As System.Windows.Forms.Label
End Class

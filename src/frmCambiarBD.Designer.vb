<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCambiarBD
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.grpConexion = New System.Windows.Forms.GroupBox()
        Me.cboEntorno = New System.Windows.Forms.ComboBox()
        Me.txtServidor = New System.Windows.Forms.TextBox()
        Me.txtPuerto = New System.Windows.Forms.TextBox()
        Me.txtBD = New System.Windows.Forms.TextBox()
        Me.txtUsuario = New System.Windows.Forms.TextBox()
        Me.txtPwd = New System.Windows.Forms.TextBox()
        Me.btnGrabar = New System.Windows.Forms.Button()
        Me.btnBorrar = New System.Windows.Forms.Button()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.pnlBotones = New System.Windows.Forms.Panel()
        Me.grpConexion.SuspendLayout()
        Me.SuspendLayout()
        Me.cboEntorno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEntorno.Items.AddRange(New Object() {"1", "2", "3"})
        Me.txtPwd.PasswordChar = "*"c
        Dim fila As Integer = 0
        For Each p In {New Object() {"Motor (1-2 SQL Server, 3 Azure)", Me.cboEntorno}, New Object() {"Servidor", Me.txtServidor}, New Object() {"Puerto", Me.txtPuerto},
                       New Object() {"Base de datos", Me.txtBD}, New Object() {"Usuario", Me.txtUsuario}, New Object() {"Contraseña", Me.txtPwd}}
            Dim l As New System.Windows.Forms.Label With {.Text = p(0), .Location = New System.Drawing.Point(12, 28 + fila * 30), .Size = New System.Drawing.Size(190, 20)}
            Dim c As System.Windows.Forms.Control = p(1)
            c.Location = New System.Drawing.Point(205, 25 + fila * 30)
            c.Size = New System.Drawing.Size(180, 20)
            c.TabIndex = fila
            Me.grpConexion.Controls.AddRange({l, c})
            fila += 1
        Next
        Me.grpConexion.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpConexion.Size = New System.Drawing.Size(400, 210)
        Me.grpConexion.Text = "Conexión a la base de datos"
        Me.btnGrabar.Location = New System.Drawing.Point(190, 8)
        Me.btnGrabar.Size = New System.Drawing.Size(95, 28)
        Me.btnGrabar.Text = "Grabar"
        Me.btnBorrar.Location = New System.Drawing.Point(12, 8)
        Me.btnBorrar.Size = New System.Drawing.Size(95, 28)
        Me.btnBorrar.Text = "Borrar"
        Me.btnCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancelar.Location = New System.Drawing.Point(293, 8)
        Me.btnCancelar.Size = New System.Drawing.Size(95, 28)
        Me.btnCancelar.Text = "Cancelar"
        Me.pnlBotones.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnGrabar, Me.btnBorrar, Me.btnCancelar})
        Me.pnlBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBotones.Size = New System.Drawing.Size(400, 44)
        Me.AcceptButton = Me.btnGrabar
        Me.CancelButton = Me.btnCancelar
        Me.ClientSize = New System.Drawing.Size(400, 254)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.grpConexion, Me.pnlBotones})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCambiarBD"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Base de datos"
        Me.grpConexion.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents grpConexion As System.Windows.Forms.GroupBox
    Friend WithEvents cboEntorno As System.Windows.Forms.ComboBox
    Friend WithEvents txtServidor As System.Windows.Forms.TextBox
    Friend WithEvents txtPuerto As System.Windows.Forms.TextBox
    Friend WithEvents txtBD As System.Windows.Forms.TextBox
    Friend WithEvents txtUsuario As System.Windows.Forms.TextBox
    Friend WithEvents txtPwd As System.Windows.Forms.TextBox
    Friend WithEvents btnGrabar As System.Windows.Forms.Button
    Friend WithEvents btnBorrar As System.Windows.Forms.Button
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents pnlBotones As System.Windows.Forms.Panel
End Class

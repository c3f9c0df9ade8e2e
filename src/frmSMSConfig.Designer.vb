<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmSMSConfig
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Campos = New TableLayoutPanel With {.Dock = DockStyle.Top, .Height = 230, .ColumnCount = 2, .RowCount = 8}
        Me.Proveedor = New ComboBox : Me.Servidor = New TextBox : Me.Enviar = New TextBox : Me.EnviarVerbo = New TextBox
        Me.Usuario = New TextBox : Me.PWD = New TextBox With {.UseSystemPasswordChar = True}
        Me.Licencia = New TextBox With {.UseSystemPasswordChar = True} : Me.Remitente = New TextBox
        Me.btnGrabar = New Button With {.Text = "Grabar", .Dock = DockStyle.Bottom}
        Me.Proveedor.Items.AddRange({"ESENDEX", "MENSATEK"})
        Me.Campos.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 110))
        Me.Campos.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
        Dim i As Integer = 0
        For Each c As Control In {Proveedor, Servidor, Enviar, EnviarVerbo, Usuario, PWD, Licencia, Remitente}
            Me.Campos.Controls.Add(New Label With {.Text = {"Proveedor", "Servidor", "Enviar", "EnviarVerbo", "Usuario", "Contraseña", "Licencia", "Remitente"}(i), .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleRight}, 0, i)
            c.Dock = DockStyle.Fill
            Me.Campos.RowStyles.Add(New RowStyle(SizeType.Absolute, 28))
            Me.Campos.Controls.Add(c, 1, i)
            i += 1
        Next
        Me.ClientSize = New Size(480, 270)
        Me.Controls.Add(Me.Campos)
        Me.Controls.Add(Me.btnGrabar)
        Me.Name = "frmSMSConfig"
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = "Configuración SMS"
    End Sub
    Friend WithEvents Campos As TableLayoutPanel
    Friend WithEvents Proveedor As ComboBox
    Friend WithEvents Servidor As TextBox
    Friend WithEvents Enviar As TextBox
    Friend WithEvents EnviarVerbo As TextBox
    Friend WithEvents Usuario As TextBox
    Friend WithEvents PWD As TextBox
    Friend WithEvents Licencia As TextBox
    Friend WithEvents Remitente As TextBox
    Friend WithEvents btnGrabar As Button
End Class

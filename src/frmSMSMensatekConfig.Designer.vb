<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmSMSMensatekConfig
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Campos = New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 70}
        Me.Telefono = New TextBox With {.Width = 130}
        Me.Texto = New TextBox With {.Width = 330}
        Me.btnEnviar = New Button With {.Text = "Enviar"}
        Me.btnVer = New Button With {.Text = "Enviados"}
        Me.Respuesta = New TextBox With {.Width = 560, .ReadOnly = True}
        Me.Grid = New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}
        Me.Campos.Controls.AddRange({New Label With {.Text = "Teléfono", .Width = 60}, Me.Telefono, New Label With {.Text = "Texto", .Width = 40}, Me.Texto, Me.btnEnviar, Me.btnVer, Me.Respuesta})
        Me.ClientSize = New Size(640, 400)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.Campos)
        Me.Name = "frmSMSMensatekConfig"
        Me.Text = "SMS Mensatek - Configuración"
    End Sub
    Friend WithEvents Campos As FlowLayoutPanel
    Friend WithEvents Telefono As TextBox
    Friend WithEvents Texto As TextBox
    Friend WithEvents btnEnviar As Button
    Friend WithEvents btnVer As Button
    Friend WithEvents Respuesta As TextBox
    Friend WithEvents Grid As DataGridView
End Class

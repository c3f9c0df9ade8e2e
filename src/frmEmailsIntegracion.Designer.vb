<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmEmailsIntegracion
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Grid = New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}
        Me.Campos = New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 40}
        Me.Minutos = New NumericUpDown With {.Width = 60, .Value = 5}
        Me.Proceso = New TextBox With {.Width = 160}
        Me.Inicio = New CheckBox With {.Text = "Al inicio"}
        Me.Minimizar = New CheckBox With {.Text = "Minimizado"}
        Me.DiasArchivo = New NumericUpDown With {.Width = 60, .Maximum = 3650, .Value = 30}
        Me.btnGrabar = New Button With {.Text = "Grabar"}
        Me.btnBorrar = New Button With {.Text = "Borrar cuenta"}
        Me.Campos.Controls.AddRange({New Label With {.Text = "Minutos", .Width = 55}, Me.Minutos, New Label With {.Text = "Proceso", .Width = 55}, Me.Proceso,
                                     Me.Inicio, Me.Minimizar, New Label With {.Text = "Días archivo", .Width = 75}, Me.DiasArchivo, Me.btnGrabar, Me.btnBorrar})
        Me.ClientSize = New Size(900, 420)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.Campos)
        Me.Name = "frmEmailsIntegracion"
        Me.Text = "Servicio Integración Emails"
    End Sub
    Friend WithEvents Grid As DataGridView
    Friend WithEvents Campos As FlowLayoutPanel
    Friend WithEvents Minutos As NumericUpDown
    Friend WithEvents Proceso As TextBox
    Friend WithEvents Inicio As CheckBox
    Friend WithEvents Minimizar As CheckBox
    Friend WithEvents DiasArchivo As NumericUpDown
    Friend WithEvents btnGrabar As Button
    Friend WithEvents btnBorrar As Button
End Class

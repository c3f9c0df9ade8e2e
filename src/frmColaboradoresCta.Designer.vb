<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmColaboradoresCta
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents cboColaborador As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents lblSaldo As Label
    Friend WithEvents btnSalir As Button
    Friend WithEvents Grid As DataGridView

    Private Sub InitializeComponent()
        Panel1 = New Panel With {.Dock = DockStyle.Top, .Height = 44}
        Label1 = New Label With {.Text = "Colaborador", .Location = New Point(10, 13), .AutoSize = True}
        cboColaborador = New ComboBox With {.Location = New Point(100, 10), .Width = 300, .DropDownStyle = ComboBoxStyle.DropDownList}
        Label2 = New Label With {.Text = "Saldo", .Location = New Point(420, 13), .AutoSize = True}
        lblSaldo = New Label With {.Location = New Point(470, 10), .Size = New Size(120, 23), .BorderStyle = BorderStyle.FixedSingle, .TextAlign = ContentAlignment.MiddleRight}
        btnSalir = New Button With {.Text = "Salir", .Location = New Point(610, 9), .Size = New Size(80, 26)}
        Grid = New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
        Panel1.Controls.AddRange(New Control() {Label1, cboColaborador, Label2, lblSaldo, btnSalir})
        Controls.Add(Grid)
        Controls.Add(Panel1)
        ClientSize = New Size(800, 450)
        Name = "frmColaboradoresCta"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Cuenta de Colaboradores"
    End Sub
End Class

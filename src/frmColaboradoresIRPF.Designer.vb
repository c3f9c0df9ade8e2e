<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmColaboradoresIRPF
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents cboAno As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents cboColaborador As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents lblBase As Label
    Friend WithEvents lblIRPF As Label
    Friend WithEvents btnImprimir As Button
    Friend WithEvents btnSalir As Button
    Friend WithEvents Grid As DataGridView

    Private Sub InitializeComponent()
        Panel1 = New Panel With {.Dock = DockStyle.Top, .Height = 80}
        Label1 = New Label With {.Text = "Año", .Location = New Point(10, 13), .AutoSize = True}
        cboAno = New ComboBox With {.Location = New Point(100, 10), .Width = 80, .DropDownStyle = ComboBoxStyle.DropDownList}
        Label2 = New Label With {.Text = "Colaborador", .Location = New Point(200, 13), .AutoSize = True}
        cboColaborador = New ComboBox With {.Location = New Point(290, 10), .Width = 300, .DropDownStyle = ComboBoxStyle.DropDownList}
        Label3 = New Label With {.Text = "Base / IRPF", .Location = New Point(10, 48), .AutoSize = True}
        lblBase = New Label With {.Location = New Point(100, 45), .Size = New Size(120, 23), .BorderStyle = BorderStyle.FixedSingle, .TextAlign = ContentAlignment.MiddleRight}
        lblIRPF = New Label With {.Location = New Point(230, 45), .Size = New Size(120, 23), .BorderStyle = BorderStyle.FixedSingle, .TextAlign = ContentAlignment.MiddleRight}
        btnImprimir = New Button With {.Text = "Imprimir", .Location = New Point(610, 9), .Size = New Size(80, 26)}
        btnSalir = New Button With {.Text = "Salir", .Location = New Point(700, 9), .Size = New Size(80, 26)}
        Grid = New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
        Panel1.Controls.AddRange(New Control() {Label1, cboAno, Label2, cboColaborador, Label3, lblBase, lblIRPF, btnImprimir, btnSalir})
        Controls.Add(Grid)
        Controls.Add(Panel1)
        ClientSize = New Size(800, 450)
        Name = "frmColaboradoresIRPF"
        StartPosition = FormStartPosition.CenterScreen
        Text = "IRPF de Colaboradores"
    End Sub
End Class

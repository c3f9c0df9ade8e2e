' Collaborator account (ColaboradoresCta): its movements with the running balance.
Public Class frmColaboradoresCta
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmColaboradoresCta_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cboColaborador.DisplayMember = "Nombre"
        cboColaborador.ValueMember = "Codigo"
        cboColaborador.DataSource = ObtenerDatos("SELECT Codigo, Nombre FROM Colaboradores ORDER BY Nombre")
        ' Binding the list can leave the first collaborator selected, so the index is set to -1
        ' afterwards. This leaves nothing chosen until the user picks, and the handler below
        ' ignores -1.
        cboColaborador.SelectedIndex = -1
    End Sub

    Private Sub cboColaborador_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboColaborador.SelectedIndexChanged
        If cboColaborador.SelectedIndex < 0 Then Exit Sub
        Dim dt As DataTable = DAOColaboradores.GetCuenta(cboColaborador.SelectedValue)
        Grid.DataSource = dt
        ' The balance shown is the Saldo of the last row returned. With no movements it shows 0.
        lblSaldo.Text = Fmt2D(If(dt.Rows.Count > 0, dt.Rows(dt.Rows.Count - 1)("Saldo"), 0))
        ' The table from GetCuenta must have these three columns, or Grid.Columns(c) returns
        ' Nothing and setting its style fails.
        For Each c In {"Debe", "Haber", "Saldo"}
            Grid.Columns(c).DefaultCellStyle.Format = "n2"
            Grid.Columns(c).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Close()
    End Sub
End Class

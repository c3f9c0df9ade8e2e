' IRPF withheld from collaborators in their liquidations (ColaboradoresLqCab), per quarter of a year.
Public Class frmColaboradoresIRPF
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmColaboradoresIRPF_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The year list holds six years: the current one and the five before it.
        For a As Integer = Year(Now) - 5 To Year(Now)
            cboAno.Items.Add(a)
        Next
        Dim dt As DataTable = ObtenerDatos("SELECT Codigo, Nombre FROM Colaboradores ORDER BY Nombre")
        dt.Rows.InsertAt(dt.NewRow(), 0)
        dt.Rows(0)("Codigo") = "" : dt.Rows(0)("Nombre") = "(Todos)"
        cboColaborador.DisplayMember = "Nombre"
        cboColaborador.ValueMember = "Codigo"
        cboColaborador.DataSource = dt
        ' The collaborator list is bound first, so this selection fires Cargar with both combos
        ' set and loads the current year when the window opens.
        cboAno.SelectedItem = Year(Now)
    End Sub

    Private Sub Cargar(sender As Object, e As EventArgs) Handles cboAno.SelectedIndexChanged, cboColaborador.SelectedIndexChanged
        If cboAno.SelectedIndex < 0 OrElse cboColaborador.SelectedIndex < 0 Then Exit Sub
        Dim dt As DataTable = DAOColaboradores.GetIRPF(cboAno.SelectedItem, cboColaborador.SelectedValue)
        Grid.DataSource = dt
        ' Both totals are summed here from the loaded rows, with NoNulosN turning null Base or
        ' IRPF values into zero.
        lblBase.Text = Fmt2D(dt.AsEnumerable().Sum(Function(r) NoNulosN(r("Base"))))
        lblIRPF.Text = Fmt2D(dt.AsEnumerable().Sum(Function(r) NoNulosN(r("IRPF"))))
    End Sub

    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        If Grid.RowCount = 0 Then Exit Sub
        Dim Imp As New Impresion.Imprimir
        Imp.ImprimirGrid(vvvAplicacion, "IRPF " & cboAno.Text, cboColaborador.Text, Grid.DataSource, Grid)
        Imp = Nothing
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Close()
    End Sub
End Class

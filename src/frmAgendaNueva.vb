''' <summary>The operator's agenda: actions of the chosen days (modAccesoDatos.ObtenerCitas); a double click opens the action.</summary>
Public Class frmAgendaNueva
    Inherits System.Windows.Forms.Form

    Friend WithEvents Calendario As MonthCalendar
    Friend WithEvents Grid As DataGridView
    Friend WithEvents cboColaborador As ComboBox

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Calendario = New MonthCalendar With {.Dock = DockStyle.Left, .MaxSelectionCount = 31}
        Grid = New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .RowHeadersVisible = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect}
        cboColaborador = New ComboBox With {.Dock = DockStyle.Top, .DropDownStyle = ComboBoxStyle.DropDownList}
        Controls.Add(Grid) : Controls.Add(Calendario) : Controls.Add(cboColaborador)
        Name = "frmAgendaNueva" : Text = "Agenda" : ClientSize = New Size(1000, 520) : StartPosition = FormStartPosition.CenterScreen
    End Sub

    Private Sub frmAgendaNueva_Load(sender As Object, e As EventArgs) Handles Me.Load
        cboColaborador.DisplayMember = "Nombre" : cboColaborador.ValueMember = "Codigo"
        cboColaborador.DataSource = ObtenerDatos("select '*' as Codigo, '(Todos)' as Nombre union all select Codigo, Nombre from Colaboradores")
        cboColaborador.SelectedValue = vvvUsu
        ' Setting SelectedValue in code does not raise SelectionChangeCommitted, so the first load
        ' is started here.
        Leer()
    End Sub

    Private Sub Leer()
        ' The calendar range is sent as short date strings, which follow the current culture's
        ' regional settings.
        Grid.DataSource = ObtenerCitas(NoNulos(cboColaborador.SelectedValue), Calendario.SelectionStart.ToShortDateString, Calendario.SelectionEnd.ToShortDateString, "*", "*")
        ' The columns come from the returned data, so each one is hidden only if it is present.
        If Grid.Columns.Contains("ID") Then Grid.Columns("ID").Visible = False
        If Grid.Columns.Contains("Color") Then Grid.Columns("Color").Visible = False
    End Sub

    Private Sub Calendario_DateChanged(sender As Object, e As DateRangeEventArgs) Handles Calendario.DateChanged
        Leer()
    End Sub

    Private Sub cboColaborador_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cboColaborador.SelectionChangeCommitted
        Leer()
    End Sub

    Private Sub Grid_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellDoubleClick
        If Grid.CurrentRow Is Nothing Then Exit Sub
        ' The hidden ID column still holds the value read here, and the grid reloads afterwards to
        ' show any change.
        Acciones.clsAccion.EditarAgendada(NoNulosN(Grid.CurrentRow.Cells("ID").Value), vvvAplicacion)
        Leer()
    End Sub
End Class

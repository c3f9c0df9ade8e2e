''' <summary>The rows of a campaign's work list (ListaTrabajo); a double click opens the call screen for the row.</summary>
Public Class frmListaTrabajo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The caller sets CampanaSel and ListaSel before the form loads to preselect a campaign and
    ''' list.
    ''' </summary>
    Public CampanaSel As String = ""
    Public ListaSel As String = ""
    Public Origen As String = ""
    Friend WithEvents cboCampana, cboLista As ComboBox
    Friend WithEvents Grid As DataGridView
    Friend WithEvents lblRegistros As Label

    Public Sub New()
        cboCampana = New ComboBox With {.Location = New Point(6, 6), .Width = 260, .DropDownStyle = ComboBoxStyle.DropDownList}
        cboLista = New ComboBox With {.Location = New Point(272, 6), .Width = 260, .DropDownStyle = ComboBoxStyle.DropDownList}
        lblRegistros = New Label With {.Location = New Point(540, 9), .AutoSize = True}
        Dim p As New Panel With {.Dock = DockStyle.Top, .Height = 34}
        p.Controls.AddRange({cboCampana, cboLista, lblRegistros})
        Grid = New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .RowHeadersVisible = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect}
        ' Docking is laid out from the last control added, so the panel takes the top strip first
        ' and the grid fills the rest.
        Controls.Add(Grid) : Controls.Add(p)
        Name = "frmListaTrabajo" : Text = "Lista de trabajo" : ClientSize = New Size(1000, 560) : StartPosition = FormStartPosition.CenterScreen
    End Sub

    Private Sub frmListaTrabajo_Load(sender As Object, e As EventArgs) Handles Me.Load
        Base.CargarCampanas(cboCampana)
        ' Tag is cleared before SelectedValue is set, so the change reaches
        ' cboCampana_SelectedIndexChanged and fills cboLista before ListaSel is chosen.
        cboCampana.Tag = "" : cboCampana.SelectedValue = CampanaSel
        If ListaSel <> "" Then cboLista.SelectedValue = ListaSel
        Leer()
    End Sub

    Private Sub cboCampana_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCampana.SelectedIndexChanged
        ' SelectedIndex is below 0 while no campaign is selected.
        If cboCampana.Tag = "." Or cboCampana.SelectedIndex < 0 Then Exit Sub
        Base.CargarListasCampana(NoNulos(cboCampana.SelectedValue), cboLista)
        ' Clearing Tag after the lists are loaded lets later list selections run Leer.
        cboLista.Tag = ""
    End Sub

    Private Sub cboLista_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLista.SelectedIndexChanged
        If cboLista.Tag <> "." Then Leer()
    End Sub

    Private Sub Leer()
        ' If either combo has no selection, the grid is emptied instead of queried.
        If cboCampana.SelectedIndex < 0 Or cboLista.SelectedIndex < 0 Then Grid.DataSource = Nothing : Exit Sub
        Grid.DataSource = BC.BCListaTrabajo.Lista_GetByCampanaPager(cboCampana.SelectedValue, "*", cboLista.SelectedValue, 0, "1000")
        lblRegistros.Text = Grid.RowCount & " registros"
    End Sub

    Private Sub Grid_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellDoubleClick
        ' The row must carry ContactoID. ID is optional and 0 is passed when that column is
        ' missing.
        If Grid.CurrentRow Is Nothing OrElse Not Grid.Columns.Contains("ContactoID") Then Exit Sub
        Dim r As DataGridViewRow = Grid.CurrentRow
        Call New Acciones.clsAccion().NuevaAccion(NoNulosN(r.Cells("ContactoID").Value), NoNulos(r.Cells("ContactoTipo").Value), If(Grid.Columns.Contains("ID"), NoNulosN(r.Cells("ID").Value), 0), 0, True, vvvAplicacion)
        ' Reloads so that the grid reflects the action just recorded.
        Leer()
    End Sub
End Class

Partial Public Class frmLista
    Inherits System.Windows.Forms.Form

    ''' <summary>Reloads the list from the given page (the first by default) and leaves out the rows whose state box is unticked.</summary>
    Private Sub Mostrar(Optional vPagina As Long = 0)
        ' vPantalla keeps the page so that btnLlamar_Click can reload the same page after a call.
        vPantalla = vPagina : cboPagina.Tag = ""
        CargarGrid()
        Dim dt As DataTable = TryCast(Grid.DataSource, DataTable)
        If dt Is Nothing Then Exit Sub
        ' Each box's name without its first three letters is the column it filters, so chkSR
        ' filters [SR]. If chkNO and chkR are unticked, the filter is "ISNULL([NO], false) = false
        ' AND ISNULL([R], false) = false", which hides the rows flagged NO or R. A null flag
        ' counts as false and stays visible. With every box ticked, no condition is built and no
        ' row is hidden.
        dt.DefaultView.RowFilter = String.Join(" AND ", {chkC, chkSR, chkNO, chkR, chkV, chkL, chkA}.Where(Function(c) Not c.Checked).Select(Function(c) "ISNULL([" & c.Name.Substring(3) & "], false) = false"))
        ' The direct call also re-enables or disables btnLlamar from the filtered row count.
        Grids_DataBindingComplete(Grid, Nothing) ' Mono raises no DataBindingComplete when the filter rebuilds the rows: colour and number them again
        ' Filtering may have removed the row that CargarGrid positioned on, so the first callable
        ' row is looked up again among the visible rows.
        If Grid.Rows.Count > 0 Then Posicionar()
    End Sub

    ''' <summary>Puts the cursor on the first row that can still be called.</summary>
    Private Sub Posicionar()
        ' EstaCerradaP compares calls against vIntentos as EstadoLista last read it. If every row
        ' is closed, the current cell is left where it was.
        For i As Long = 0 To Grid.Rows.Count - 1
            If Not EstaCerradaP(i) Then
                ' Moving the current cell raises Grid_SelectionChanged, which loads the note and
                ' the history of the new row.
                Grid.CurrentCell = Grid.Rows(i).Cells("Nombre")
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Clears the sale figures so that no amounts from the previously selected action stay on
    ''' screen.
    ''' </summary>
    Private Sub OcultarPanelImporte()
        PanelImporte.Visible = False
        numBase.Text = "" : numIVA.Text = "" : numImporte.Text = "" : lblArticulo.Text = ""
    End Sub

    ''' <summary>Shows in txtNota the note that btnGrabaNota will write: the list row's, the selected action's or the contact's.</summary>
    Private Sub PoneNota()
        If Grid.CurrentRow Is Nothing Then Exit Sub
        ' opcLista shows the list row's note, opcAccion the selected history action's note, and
        ' any other choice the contact's own note.
        If opcLista.Checked Then
            txtNota.Text = NoNulos(Grid.CurrentRow.DataBoundItem("Nota"))
        ElseIf opcAccion.Checked Then
            txtNota.Text = If(GridO.CurrentRow Is Nothing, "", NoNulos(GridO.CurrentRow.DataBoundItem("Nota")))
        Else
            ' The contact's table is resolved from ContactoTipo. If no table comes back, txtNota
            ' keeps its previous text.
            Dim tabla As String = NoNulos(BC.BCContactos.ReturnTableByContactType(NoNulos(Grid.CurrentRow.DataBoundItem("ContactoTipo"))))
            If tabla <> "" Then txtNota.Text = LeeCampo("ID=" & fsqEntero(NoNulosN(Grid.CurrentRow.DataBoundItem("ContactoID"))), tabla, "Nota")
        End If
    End Sub

    Private Sub GridO_SelectionChanged(sender As Object, e As EventArgs) Handles GridO.SelectionChanged
        OcultarPanelImporte()
        ' LeerHistorico sets GridO.Tag to "." while it rebinds, so selection changes during that
        ' rebinding are ignored.
        If GridO.Tag = "." OrElse GridO.CurrentRow Is Nothing Then Exit Sub
        If opcAccion.Checked Then PoneNota()
        ' The inner join with Ventas means an action without a sale returns no row, and the panel
        ' stays hidden.
        Dim dt As DataTable = DAO.DAOComandos.SqlTabla("select v.Base, v.IvaI, v.Importe, a.Articulo from Acciones as a inner join Ventas as v on v.IdAccion=a.ID where a.ID=@id", DAO.DAOComandos.Prm("@id", NoNulosN(GridO.CurrentRow.DataBoundItem("ID"))))
        If dt.Rows.Count = 0 Then Exit Sub
        numBase.Text = NoNulos(dt.Rows(0)("Base")) : numIVA.Text = NoNulos(dt.Rows(0)("IvaI")) : numImporte.Text = NoNulos(dt.Rows(0)("Importe"))
        lblArticulo.Text = NoNulos(dt.Rows(0)("Articulo"))
        PanelImporte.Visible = True
    End Sub

    Private Sub btnLlamar_Click(sender As Object, e As EventArgs) Handles btnLlamar.Click
        If Grid.CurrentRow Is Nothing Then Exit Sub
        ' vComprobarAcciones is false only while NuevaAccion runs and is set back straight after
        ' it.
        vComprobarAcciones = False
        Dim a As New Acciones.clsAccion
        ' vIDLista is the ID that Grid_SelectionChanged read from the current row.
        a.NuevaAccion(NoNulosN(Grid.CurrentRow.DataBoundItem("ContactoID")), NoNulos(Grid.CurrentRow.DataBoundItem("ContactoTipo")), vIDLista, 0, True, vvvAplicacion)
        vComprobarAcciones = True
        ' Reloading the same page refreshes the flags, colours and counters after the call has
        ' been recorded.
        Mostrar(vPantalla)
    End Sub

    Private Sub btnAgenda_Click(sender As Object, e As EventArgs) Handles btnAgenda.Click
        Agenda.cslAgenda.Abrir(vvvUsu, vvvAplicacion)
        MuestraNVencidas()
    End Sub

    Private Sub btnVerVenta_Click(sender As Object, e As EventArgs) Handles btnVerVenta.Click
        If GridO.CurrentRow Is Nothing Then Exit Sub
        Acciones.clsAccion.EditarSoloLectura(NoNulosN(GridO.CurrentRow.DataBoundItem("ID")), vvvAplicacion)
    End Sub

    Private Sub btnMover_Click(sender As Object, e As EventArgs) Handles btnAnterior.Click, btnSiguiente.Click, btnUltimo.Click
        If Grid.Rows.Count = 0 Then Exit Sub
        ' btnUltimo does not go to the last row. It goes to the first row that can still be
        ' called.
        If sender Is btnUltimo Then Posicionar() : Exit Sub
        ' With no current row the start is 0, so Siguiente lands on row 1. A current row of 4 with
        ' Anterior gives 3.
        Dim i As Integer = If(Grid.CurrentRow Is Nothing, 0, Grid.CurrentRow.Index) + If(sender Is btnSiguiente, 1, -1)
        ' Indexes outside the grid, such as -1 from the first row, leave the selection unchanged.
        If i >= 0 And i < Grid.Rows.Count Then Grid.CurrentCell = Grid.Rows(i).Cells("Nombre")
    End Sub

    Private Sub btnMas_Click(sender As Object, e As EventArgs) Handles btnMas.Click, btnMenos.Click
        Dim t As Single = Grid.Font.Size + If(sender Is btnMas, 1, -1)
        ' Sizes below 6 are refused, so pressing btnMenos at size 6 does nothing. There is no
        ' upper limit.
        If t >= 6 Then Grid.Font = New Font(Grid.Font.FontFamily, t)
    End Sub

    Private Sub Filtros_Changed(sender As Object, e As EventArgs) Handles chkA.CheckedChanged, chkC.CheckedChanged, chkL.CheckedChanged, chkNO.CheckedChanged, chkR.CheckedChanged, chkSR.CheckedChanged, chkV.CheckedChanged, cboTodos.SelectedIndexChanged
        ' A Tag of "." on chkC or on the form suppresses the reload while the boxes are being set
        ' in code. Otherwise the list reloads from the first page.
        If chkC.Tag = "." Or Me.Tag = "." Then Exit Sub
        Mostrar()
    End Sub

    Private Sub cboTipoFiltro_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTipoFiltro.SelectedIndexChanged
        ' Changing the filter type only matters when there is filter text to apply.
        If txtFiltro.Text <> "" And chkC.Tag <> "." Then Mostrar()
    End Sub

    Private Sub opcNota_CheckedChanged(sender As Object, e As EventArgs) Handles opcAccion.CheckedChanged, opcLista.CheckedChanged
        PoneNota()
    End Sub

    Private Sub txtFiltro_GotFocus(sender As Object, e As EventArgs) Handles txtFiltro.GotFocus
        txtFiltro.BackColor = vvvColorF
    End Sub

    Private Sub txtFiltro_LostFocus(sender As Object, e As EventArgs) Handles txtFiltro.LostFocus
        txtFiltro.BackColor = vvvColorE
    End Sub

    Private Sub txtFiltro_KeyDown(sender As Object, e As KeyEventArgs) Handles txtFiltro.KeyDown
        ' SuppressKeyPress stops the Enter key from also reaching the text box.
        If e.KeyCode = Keys.Enter Then Mostrar() : e.SuppressKeyPress = True
    End Sub

    Private Sub txtFiltro_TextChanged(sender As Object, e As EventArgs) Handles txtFiltro.TextChanged
        ' Emptying the filter text reloads the list without waiting for Enter.
        If txtFiltro.Text = "" And chkC.Tag <> "." And Me.Tag <> "." Then Mostrar()
    End Sub
End Class

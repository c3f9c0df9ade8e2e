''' <summary>Action history of one client/potential/contact (Base.TablaHistorico), opened beside other windows.</summary>
Public Class frmHistorico
    Inherits Form
    ''' <summary>
    ''' ContactoID and ContactoTipo must be set before the form is shown, because Mostrar reads them
    ''' from the Shown handler.
    ''' </summary>
    Public Property ContactoID As Long
    Public Property ContactoTipo As String
    Friend WithEvents Grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect}
    Friend WithEvents Nota As New RichTextBox With {.Dock = DockStyle.Bottom, .Height = 120, .ReadOnly = True}
    Friend WithEvents Barra As New ToolStrip
    Friend WithEvents btnSalir As New ToolStripButton("Salir")
    Friend WithEvents btnFicha As New ToolStripButton("Ficha")
    Friend WithEvents MenuC As New ContextMenuStrip

    Public Sub New()
        Barra.Items.AddRange(New ToolStripItem() {btnSalir, btnFicha})
        ' The items get names so MenuC_ItemClicked can tell them apart by Name instead of by
        ' caption.
        MenuC.Items.Add("Editar").Name = "MenuCEditar" : MenuC.Items.Add("Borrar").Name = "MenuCBorrar" : Grid.ContextMenuStrip = MenuC
        ' Grid is added first so it docks last. Barra and Nota take the top and bottom edges, and
        ' the grid fills what is left.
        Controls.AddRange(New Control() {Grid, Nota, Barra})
        ' KeyPreview lets the form's KeyDown see Escape even while the grid or the note box has
        ' focus.
        Size = New Size(1000, 600) : StartPosition = FormStartPosition.CenterScreen : KeyPreview = True
    End Sub

    ''' <summary>
    ''' Loading on Shown instead of in New means the properties set after construction are already
    ''' in place.
    ''' </summary>
    Private Sub frmHistorico_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Mostrar()
    End Sub

    Private Sub Mostrar()
        Text = "Histórico de " & TablaContactos(ContactoTipo) & " (" & ContactoID & ")"
        Grid.DataSource = Base.TablaHistorico(vvvAplicacion, ContactoID, ContactoTipo)
        ' Contains guards each name, so a table without some of these columns is shown without
        ' error.
        For Each c In New String() {"ID", "IDMail", "ColorEt", "ColorPr", "Cuestionario"}
            If Grid.Columns.Contains(c) Then Grid.Columns(c).Visible = False
        Next
    End Sub

    Private Sub Grid_SelectionChanged(sender As Object, e As EventArgs) Handles Grid.SelectionChanged
        ' The bottom box shows the full note of the current row. Nothing changes when the table
        ' has no Nota column.
        If Grid.CurrentRow IsNot Nothing AndAlso Grid.Columns.Contains("Nota") Then Nota.Text = NoNulos(Grid.CurrentRow.Cells("Nota").Value)
    End Sub

    ' Edit or delete the chosen action, as the card's history menu does.
    Private Sub MenuC_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles MenuC.ItemClicked
        If Grid.CurrentRow Is Nothing Then Exit Sub
        Dim id = NoNulosN(Grid.CurrentRow.Cells("ID").Value)
        If e.ClickedItem.Name = "MenuCEditar" Then
            NorviNor.CRM.Acciones.clsAccion.Editar(id, False)
        ElseIf MsgBox("Se va a Borrar la Acción seleccionada" & vbCrLf & "No se puede recuperar" & vbCrLf & "¿ Seguro ?", vbYesNo + vbDefaultButton2, "ATENCIÓN") = vbYes Then
            NorviNor.CRM.Acciones.clsAccion.BorrarAccion(id)
        End If
        ' The history is reloaded after either choice so the grid shows the edit or the deletion.
        ' It also reloads when the deletion is declined.
        Mostrar()
    End Sub

    Private Sub btnFicha_Click(sender As Object, e As EventArgs) Handles btnFicha.Click
        ' The contact card opens non-modally, so this history window stays usable beside it.
        Call New Contactos.Contactos().AbrirNoModal(ContactoID, ContactoTipo, vvvAplicacion, "")
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Close()
    End Sub

    Private Sub frmHistorico_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub
End Class

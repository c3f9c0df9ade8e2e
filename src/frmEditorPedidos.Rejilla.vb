' Handles the order editor's user events: search-box colouring and Enter-to-search, opening the
' customer contact, sending email, flagging unsaved changes and recalculating grid lines. When a
' quantity, cost, discount or bonus cell finishes editing, the line is recalculated, then saved,
' then totals are refreshed, in that order. A flag hooks a KeyDown handler onto the grid's editing
' control, turning keypad decimal presses into commas in cost and discount columns.
Imports System.Data.OleDb
Imports NorviNor
Imports NorviNor.CRM.BC

Partial Public Class frmEditorPedidos
    Inherits System.Windows.Forms.Form

    Private Sub txtBuscarPed_GotFocus(sender As Object, e As System.EventArgs) Handles txtBuscarPed.GotFocus
        sender.backcolor = vvvColorF
        sender.SELECTALL()
    End Sub
    Private Sub txtBuscarPed_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtBuscarPed.KeyDown
        Select Case e.KeyCode
            ' Key code 13 is Enter, so pressing it in the search box runs the search button.
            Case 13
                btnBuscarPed.PerformClick()

        End Select
    End Sub
    Private Sub txtBuscarPed_LostFocus(sender As Object, e As System.EventArgs) Handles txtBuscarPed.LostFocus
        sender.backcolor = vvvColorE
    End Sub


    Private Sub btnCliente_Click(sender As System.Object, e As System.EventArgs) Handles btnCliente.Click
        Dim xContacto As New CRM.Contactos.Contactos
        Dim vTipoContacto As New CRM.DTO.IDTipoContacto
        ' The returned contact type is not used; the customer is reread afterwards so changes made
        ' in the contact window appear on the form.
        vTipoContacto = xContacto.AbrirContacto(vIDCLiente, "C", vvvAplicacion)
        LeerCliente()
    End Sub
    Private Sub btnEmail_Click(sender As System.Object, e As System.EventArgs) Handles btnEmail.Click
        ' Nothing is sent when no email address is stored.
        If vEmail = "" Then Exit Sub
        EnviamosEmailVenta()
    End Sub

    Private Sub txtBuscarPed_TextChanged(sender As Object, e As EventArgs) Handles txtBuscarPed.TextChanged

    End Sub

    ''' <summary>
    ''' Any keystroke in the reference or note box marks the order as changed.
    ''' </summary>
    Private Sub txtRefVenta_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtRefVenta.KeyPress, txtNotaPedido.KeyPress
        vCambios = True
    End Sub


    Private Sub txtRefVenta_TextChanged(sender As Object, e As System.EventArgs) Handles txtRefVenta.TextChanged
    End Sub

    Private Sub grid_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grid.CellContentClick

    End Sub

    Private Sub grid_EditingControlShowing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles grid.EditingControlShowing
        If IsNothing(e) Then Exit Sub
        ' The flag attaches the handler only on the first editing control shown, so later edits do
        ' not add duplicate handlers.
        If Not _YaGenerado Then
            AddHandler e.Control.KeyDown, AddressOf cell_KeyDown
            _YaGenerado = True
        End If
    End Sub
    Private Sub cell_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim oC As System.Windows.Forms.DataGridViewCell = grid.CurrentCell
        Select Case grid.Columns(oC.ColumnIndex).Name.ToUpper
            Case "COSTE", "DESCUENTO", "%DTO"
                ' The keypad decimal key is swallowed and a comma sent instead, so typing 1, 2,
                ' decimal, 5 enters 12,5.
                If e.KeyCode = System.Windows.Forms.Keys.Decimal Then
                    e.SuppressKeyPress = True
                    e.Handled = True
                    SendKeys.Send(",")
                End If
        End Select
    End Sub

    Private Sub grid_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles grid.CellEndEdit
        Try
            ' A "." tag on the grid or a calculation in progress skips all recalculation.
            If grid.Tag = "." Then Exit Sub
            If _Calculando Then Exit Sub
            If IsNothing(grid) Then Exit Sub
            If IsNothing(e) Then Exit Sub
            Dim ty As String = grid.Columns(e.ColumnIndex).Name
            Select Case ty
                Case "Cantidad", "Coste", "Descuento", "CBonif", "%DTO"
                    ' The label's tag records whether the bonus quantity column was edited, and it
                    ' is cleared for any other column.
                    If ty = "CBonif" Then lblCBonif.Tag = "." Else lblCBonif.Tag = ""
                    vCambios = True
                    CalcularLinea()
                    grabaLinea(vLinea)
                    calcularTotales()
            End Select
        Catch ex As Exception
            ' Resetting the flag keeps one failure from making later edits skip recalculation.
            _Calculando = False
            GrabarLog("Editor Pedidos [1]", "Grid_CellEndEdit", ex.Message)
            Avisos.Exclamacion(ex.Message, "Grid_CellEndEdit")

        End Try

    End Sub

    Private Sub gridP_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridP.CellContentClick

    End Sub

    Private Sub btnExcell_Click(sender As Object, e As EventArgs) Handles btnExcell.Click
        ImprimirVenta("E")
    End Sub

    Private Sub btnSelTodo_Click(sender As Object, e As EventArgs) Handles btnSelTodo.Click
        gridP.SelectAll()
    End Sub

    Private Sub btnAnulSel_Click(sender As Object, e As EventArgs) Handles btnAnulSel.Click
        gridP.ClearSelection()
    End Sub
End Class

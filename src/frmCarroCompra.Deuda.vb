' ControlDeuda first resets the DEUDA button to hidden and grey, then returns early unless the
' configured service address is non-empty. It then asks the client business layer to fill GVDeuda
' for this form's Nemonico. Only when that grid comes back with a data source and at least one row
' does it switch the form into alert mode: a red visible button, the alert text, the debt grid in
' place of GV1, and the warning panel brought to the front.
Partial Public Class frmCarroCompra
    Inherits System.Windows.Forms.Form


    Private Sub ControlDeuda()

        btnCheckPagos.Visible = False
        btnCheckPagos.BackColor = Color.Gainsboro
        btnCheckPagos.Text = "DEUDA"

        If NoNulos(vvvURIWSEF) = "" Then Exit Sub

        NorviNor.CRM.BC.BCClientes.ControlDeuda("GridDeuda", Me.Nemonico, GVDeuda)

        If IsNothing(GVDeuda) Then Exit Sub
        If IsNothing(GVDeuda.DataSource) Then Exit Sub
        If GVDeuda.Rows.Count <= 0 Then Exit Sub


        btnCheckPagos.BackColor = Color.Red
        lblMoroso.Text = vvvAlertaDeuda
        GV1.Visible = False
        GVDeuda.Visible = True
        PanelMoroso.Visible = True
        PanelMoroso.BringToFront()
        btnCheckPagos.Visible = True

    End Sub

    Private Sub grid_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grid.CellContentClick

    End Sub

    Private Sub GV_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles GV.CellContentClick

    End Sub
End Class

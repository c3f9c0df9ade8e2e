Partial Public Class frmAccionesDetalle
    ''' <summary>On the sales tab, a double click on the order lines opens the shopping cart (cart type 2) for this call's contact; its lines are reread when it closes.</summary>
    Private Sub GridI_DoubleClick(sender As Object, e As EventArgs) Handles GridI.DoubleClick
        If vvvTipoCarroCompra <> "2" Then Exit Sub
        Dim f As New frmCarroCompra With {.IDLista = vIDLista, .ContactoID = vIDContacto, .ContactoTipo = vTipoContacto, .Nemonico = txtNemonico.Text, .NombreCliente = txtNombre.Text, .CIFCliente = txtCif.Text,
            .TipoRE = vClteREQ, ._campana = vCampana, ._lista = vLista, ._operador = vvvUsu, .Accion = "C", .OrigenAcceso = "A", .Portes = BC.Utils.ValidarNumeroenString(txtPortes.Text)}
        f.ShowDialog()
        LeerReserva()
    End Sub
End Class

' Puts one contact on a campaign's work list for a collaborator (Contactos_CRUD 'NL', as the menu's bulk add does).
Partial Public Class frmContactosAddtoListWork
    Private Sub frmContactosAddtoListWork_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim c = NorviNor.CRM.DAO.DAOContactos.GetByIDandType(ContactoID, ContactoTipo)
        ' If the contact is not found, the labels keep their designer text.
        If c Is Nothing Then Exit Sub
        lblNombre.Text = c.Nombre : lblDireccion.Text = c.Direccion : lblPoblacion.Text = c.CP & " " & c.Poblacion : lblProvincia.Text = c.Provincia
    End Sub

    Private Sub cboCampana_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCampana.SelectedIndexChanged
        ' Changing the campaign reloads its lists and its collaborators from the campaign value,
        ' which is empty when none is chosen.
        NorviNor.CRM.BC.Base.CargarListas(cboLista, NoNulos(cboCampana.SelectedValue))
        NorviNor.CRM.BC.Base.CargarColaboradoresCampana(NoNulos(cboCampana.SelectedValue), cboOperador, True)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Campaign and list are required. The operator may stay empty and is then passed as an
        ' empty string.
        If NoNulos(cboCampana.SelectedValue) = "" Or NoNulos(cboLista.SelectedValue) = "" Then Exit Sub
        Dim r = NorviNor.CRM.BC.BCContactos.InsertInListWork("NL", ContactoTipo, ContactoID, cboCampana.SelectedValue, cboLista.SelectedValue, NoNulos(cboOperador.SelectedValue))
        ' A result starting with "KO" is shown and the form stays open for another choice; any
        ' other result closes it.
        If r.StartsWith("KO") Then MsgBox(r, MsgBoxStyle.Exclamation, Text) Else Close()
    End Sub
End Class

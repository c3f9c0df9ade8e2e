''' <summary>
''' Records phone numbers and an email, with a reason and contact type, through BCRobinson, lists
''' the entries matching the first phone and email, and deletes the selected entry. The shared Id
''' field links the parts: grid selection sets it, clearing resets it to 0, and delete acts only
''' while it is positive, then reloads the grid.
''' </summary>
Public Class frmRobinson
    Dim Id As Long
    Private Sub btnGrabar_Click(sender As Object, e As EventArgs) Handles btnGrabar.Click
        ' A save needs the first phone or the email; the other fields may stay empty.
        If txtTelefono1.Text.Length > 0 Or txtEmail.Text.Length > 0 Then
            NuevoRobinson()
        End If
    End Sub

    Private Sub NuevoRobinson()
        Dim vrobinson As New Robinson
        Dim vclient As New NorviNor.CRM.DTO.DTOCliente
        vrobinson.TELEFONO1 = txtTelefono1.Text
        vrobinson.TELEFONO2 = txtTelefono2.Text
        vrobinson.TELEFONO3 = txtTelefono3.Text
        vrobinson.TELEFONO4 = txtTelefono4.Text
        vrobinson.TELEFONO5 = txtTelefono5.Text
        vrobinson.Email = txtEmail.Text
        vrobinson.Motivo = txtMotivo.Text
        vrobinson.ContactoTipo = NorviNor.CRM.BC.BCContactos.ReturnContactType(cboContactoTipo.Text)
        vrobinson.ContactoID = CLng(NoNulosN(txtContactoId.Text))
        NorviNor.CRM.BC.BCRobinson.InsertIfNotExists(vrobinson)
    End Sub

    Private Sub MostrarRobinson()
        ' Only the first phone and the email are passed as search criteria.
        Grid.DataSource = NorviNor.CRM.BC.BCRobinson.FindToTable(txtTelefono1.Text, txtEmail.Text)
        ' The columns are hidden only when rows came back, so an empty result skips the lookups by
        ' column name.
        If Grid.Rows.Count > 0 Then
            Grid.Columns("ROBINSON_ID").Visible = False
            Grid.Columns("CONTACTOTIPO").Visible = False
            Grid.Columns("CONTACTOID").Visible = False
        End If
    End Sub

    Private Sub Limpiar()
        txtTelefono1.Clear()
        txtTelefono2.Clear()
        txtTelefono3.Clear()
        txtTelefono4.Clear()
        txtTelefono5.Clear()
        txtEmail.Clear()
        txtMotivo.Clear()
        cboContactoTipo.SelectedIndex = -1
        ' Resetting Id to 0 keeps delete inactive until a row is selected again.
        Id = 0
    End Sub


    Private Sub btnListaT_Click(sender As Object, e As EventArgs) Handles btnListaT.Click
        MostrarRobinson()
    End Sub

    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        Limpiar()
        txtTelefono1.Focus()
    End Sub

    Private Sub txtTelefono_GotFocus(sender As Object, e As EventArgs) Handles txtTelefono1.GotFocus, txtTelefono2.GotFocus, txtTelefono3.GotFocus, txtTelefono4.GotFocus, txtTelefono5.GotFocus, txtEmail.GotFocus
        ' The sender is typed Object, so BackColor and SelectAll are late-bound calls.
        sender.BackColor = vvvColorF
        sender.SelectAll()
    End Sub

    Private Sub txtTelefono_LostFocus(sender As Object, e As EventArgs) Handles txtTelefono1.LostFocus, txtTelefono2.LostFocus, txtTelefono3.LostFocus, txtTelefono4.LostFocus, txtTelefono5.LostFocus, txtEmail.LostFocus
        sender.BackColor = vvvColorE
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    Private Sub Grid_SelectionChanged(sender As Object, e As EventArgs) Handles Grid.SelectionChanged
        ' CurrentRow can be Nothing, for example while the grid is rebound or empty.
        If IsNothing(Grid.CurrentRow) Then Exit Sub
        Id = NoNulosN(Grid.CurrentRow.Cells("ROBINSON_ID").Value)
    End Sub

    Private Sub btnBorrar_Click(sender As Object, e As EventArgs) Handles btnBorrar.Click
        If Id > 0 Then
            NorviNor.CRM.DAO.DAORobinson.DeleteByID(Id)
            ' Reloads with the current phone and email, so the deleted entry leaves the view.
            MostrarRobinson()
        End If
    End Sub
End Class

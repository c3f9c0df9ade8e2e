' frmFicha1's members that no piece holds; the data they show comes from modFichaDatos, as in frmFicha2.
Partial Public Class frmFicha1
    Inherits System.Windows.Forms.Form

    Private Sub PreparaTabla()
        ' TablaContactos turns the contact type into the table name. CargarPuntero and the delete
        ' use vTabla, and the form caption shows it.
        vTabla = TablaContactos(vContactoTipo)
        vTipoC = vContactoTipo
        Text = vTabla
    End Sub

    Private Sub LimpiarFP()
        ' Clears all six IBAN parts and the account labels, ready for a new account.
        For Each t In New TextBox() {txtIBAN1, txtIBAN2, txtIBAN3, txtIBAN4, txtIBAN5, txtIBAN6} : t.Text = "" : Next
        lblIDCta.Text = "" : lblEntidadC.Text = ""
    End Sub

    ' The ID card (both sides) and the photo of the holder are kept under MiRutaFotos by CIF; the Notas tab shows the photo.
    Private Sub ComprobarDNITomador()
        ' Front ("A") and reverse ("R") image paths come from the CIF: a CIF of 12345678Z gives
        ' the file DNI\12345678ZA plus vvvExtFotos under MiRutaFotos. chkENIF1 is enabled only
        ' when the front file exists.
        btnDNIR.Tag = MiRutaFotos & "DNI\" & txt_CIF.Text & "A" & vvvExtFotos
        chkENIF1.Tag = MiRutaFotos & "DNI\" & txt_CIF.Text & "R" & vvvExtFotos
        chkENIF1.Enabled = compruebaFichero(btnDNIR.Tag)
    End Sub
    Private Sub ComprobarFotosTomador()
        btnFotoTomador.Tag = MiRutaFotos & "Tomador\" & txt_CIF.Text & vvvExtFotos
        ' Without a photo file the picture is cleared, so the previous contact's image is not left
        ' showing.
        If compruebaFichero(btnFotoTomador.Tag) Then FotoTomador.Load(btnFotoTomador.Tag) Else FotoTomador.Image = Nothing
    End Sub

    ' The recordings of the number in lblT: the .wav files under Configuracion.bdRutaGrabaciones whose name holds it (as frmGrabaciones lists them).
    Private Sub PresentaGrabaciones()
        ' The list is cleared first, so it is empty when there is no number or the folder is
        ' missing.
        ListaT.Items.Clear()
        Dim ruta = NoNulos(LeeCampo("ID=1", "Configuracion", "bdRutaGrabaciones"))
        If lblT.Text = "" OrElse Not compruebaDirectorio(ruta) Then Exit Sub
        ' Searches every subfolder. The number 600111222 gives the pattern "*600111222*.wav".
        For Each f In IO.Directory.GetFiles(ruta, "*" & lblT.Text & "*.wav", IO.SearchOption.AllDirectories) : ListaT.Items.Add(f) : Next
    End Sub
    Private Sub lblT_TextChanged(sender As Object, e As EventArgs) Handles lblT.TextChanged
        ' Any change of the number refreshes the list, whether it comes from the buttons below or
        ' from code.
        PresentaGrabaciones()
    End Sub
    Private Sub btnT1_Click(sender As Object, e As EventArgs) Handles btnT1.Click, btnT2.Click, btnM.Click
        ' btnT1 picks the first phone, btnT2 the second, and any other sender the mobile.
        lblT.Text = If(sender Is btnT1, txt_Telefono.Text, If(sender Is btnT2, txt_Telefono1.Text, txtMovil.Text))
    End Sub

    Private Sub btnFotoTomador_CheckedChanged(sender As Object, e As EventArgs) Handles btnFotoTomador.CheckedChanged, chkENIF1.CheckedChanged
        ' Paths are recomputed on each toggle. The holder photo loads first, and the ID image
        ' below replaces it when chkENIF1 is checked.
        ComprobarDNITomador() : ComprobarFotosTomador()
        If chkENIF1.Checked AndAlso compruebaFichero(btnDNIR.Tag) Then FotoTomador.Load(btnDNIR.Tag)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Stamps the signup field with the current date and time to the minute.
        Alta.Text = Format(Now, "dd/MM/yyyy HH:mm")
    End Sub
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click, Button5.Click
        Dim s = New NorviNor.CRM.Mantenimientos.clsMantenimientos().Mantenimiento(If(sender Is Button4, "CNAE", "SPS"), vvvAplicacion)
        ' Button4 maintains CNAE and Button5 SPS. Each list is reloaded before the returned code
        ' is selected.
        If sender Is Button4 Then CargarCNAE() : cboCNAE.SelectedValue = s Else CargarSPS() : cboSIC.SelectedValue = s
    End Sub
    Private Sub btnEditar_Click(sender As Object, e As EventArgs) Handles btnEditar.Click
        If GridCue.CurrentRow Is Nothing Then Exit Sub
        Call New NorviNor.CRM.Cuestionarios.clsCuestionarios().AbrirCuestionario(txtLocalizadorC.Tag, GridCue.CurrentRow.DataBoundItem("Código"), ContactoID, ContactoTipo, 0, vvvAplicacion, "", False, False, txt_CIF.Text)
        ' Pressing btnVerC after editing refreshes the questionnaire list.
        btnVerC.PerformClick()
    End Sub

    Private Sub btnVerVenta_Click(sender As Object, e As EventArgs) Handles btnVerVenta.Click
        If GridV.CurrentRow IsNot Nothing Then NorviNor.CRM.Acciones.clsAccion.EditarSoloLectura(NoNulosN(GridV.CurrentRow.DataBoundItem("IdAccion")), vvvAplicacion)
    End Sub

    ' Grid widths kept per user; recurring charges: totals, Dormido puts a charge to sleep or wakes it, a new one is an article at its price.
    Private Sub Grids_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles Grid.DataBindingComplete, GridH.DataBindingComplete, GridR.DataBindingComplete
        NorviNor.CRM.BC.Base.SetWidthColumnsGrid(Name, sender)
        If sender IsNot GridR Then Exit Sub
        Dim rec = 0.0, ext = 0.0
        For Each r As DataGridViewRow In GridR.Rows
            ' Sums Importe split by the Recurrente flag: charges of 30 (recurring) and 12 (extra)
            ' give 30, 12 and a total of 42.
            If NoNulosBool(r.Cells("Recurrente").Value) Then rec += NoNulosN(r.Cells("Importe").Value) Else ext += NoNulosN(r.Cells("Importe").Value)
        Next
        lblRecuRente.Text = Format(rec, "C2") : lblExtras.Text = Format(ext, "C2") : lblTotalR.Text = Format(rec + ext, "C2")
    End Sub
    Private Sub Grids_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles GridH.ColumnWidthChanged, GridR.ColumnWidthChanged
        ' Widths are saved per form name unless the grid's Tag is ".".
        If NoNulos(sender.Tag) <> "." Then NorviNor.CRM.BC.Base.SaveWidthColumnsGrid(Name, sender)
    End Sub
    Private Sub GridR_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridR.CellContentClick
        ' Only clicks on the Dormido column of a data row count. Header clicks give RowIndex -1.
        If e.RowIndex < 0 OrElse GridR.Columns(e.ColumnIndex).Name <> "Dormido" Then Exit Sub
        Dim id = NoNulosN(GridR.Rows(e.RowIndex).Cells("ID").Value)
        ' The cell's current value picks the action: a sleeping charge is woken, otherwise it is
        ' put to sleep with empty text. LeerCargos then re-reads the grid.
        If NoNulosBool(GridR.Rows(e.RowIndex).Cells("Dormido").Value) Then NorviNor.CRM.DAO.DAOClientesCargos.Wake(id) Else NorviNor.CRM.DAO.DAOClientesCargos.Sleep(id, "")
        LeerCargos()
    End Sub
    Private Sub btnNuevoCargo_Click(sender As Object, e As EventArgs) Handles btnNuevoCargo.Click
        If vContactoID = 0 Then Exit Sub
        Dim art = New NorviNor.CRM.Mantenimientos.clsMantenimientos().ArticulosModal(vvvAplicacion)
        ' An empty result means nothing was chosen and nothing is inserted. The grid is reloaded
        ' either way.
        If art <> "" Then NorviNor.CRM.DAO.DAOClientesCargos.InsertArticulo(vContactoID, art)
        LeerCargos()
    End Sub

    ' Contacts linked to this one (Vinculos, either side).
    Private Sub CargarContactos()
        ' The second half swaps the columns, so that Id is always this contact and ID2 the other,
        ' whichever side stored the link.
        Grid.DataSource = TablaP("SELECT v.Id, v.IDVinculado AS ID2, v.IDTipoV AS Tipo, v.Relacion FROM Vinculos v WHERE v.Id=@p0 AND v.IDTipo=@p1 " &
            "UNION SELECT v.IDVinculado, v.Id, v.IDTipo, v.Relacion FROM Vinculos v WHERE v.IDVinculado=@p0 AND v.IDTipoV=@p1", vContactoID, vContactoTipo)
    End Sub

    Private Sub LeerCargos()
        GridR.DataSource = NorviNor.CRM.DAO.DAOClientesCargos.FindByClienteID(vContactoID)
    End Sub

    Private Sub MuestraGD()
        GridGD.DataSource = EnlacesGD(vContactoID, vContactoTipo)
        If GridGD.Columns.Contains("ID") Then GridGD.Columns("ID").Visible = False
        ' With no document links the editor is cleared for a new one.
        If GridGD.Rows.Count = 0 Then LimpiarGD()
    End Sub

    Private Sub LimpiarGD()
        ' An empty Tag marks the editor as a new link, and the path box is enabled for it.
        btnGDGrabar.Tag = ""
        cboTipoGD.SelectedIndex = -1
        txtContenido.Text = "" : txtVersion.Text = "" : txtDirectorio.Text = "" : txtRuta.Text = ""
        txtRuta.Enabled = True
    End Sub

    Private Sub CargarCuestionarios()
        GridCue.DataSource = CuestionariosC(vContactoID, vContactoTipo, "", txtLocalizadorC.Text)
        If GridCue.Columns.Contains("ID") Then GridCue.Columns("ID").Visible = False
    End Sub

    Private Sub CargarOpcion(grid As DataGridView, cuestionario As String, localizador As TextBox)
        ' The grid shows the answers to the given questionnaire, filtered by the text of its own
        ' locator box. The ID column stays hidden.
        grid.DataSource = CuestionariosC(vContactoID, vContactoTipo, cuestionario, localizador.Text)
        If grid.Columns.Contains("ID") Then grid.Columns("ID").Visible = False
    End Sub
    Private Sub CargarOp1()
        CargarOpcion(GridOP1, vvvCue1, txtLocalizador1)
    End Sub
    Private Sub CargarOp2()
        CargarOpcion(GridOp2, vvvCue2, txtLocalizador2)
    End Sub
    Private Sub CargarOp3()
        CargarOpcion(GridOp3, vvvCue3, txtLocalizador3)
    End Sub
    Private Sub CargarOp4()
        CargarOpcion(GridOp4, vvvCue4, txtLocalizador4)
    End Sub
End Class

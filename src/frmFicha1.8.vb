' frmFicha1's members that no piece holds; the data they show comes from modFichaDatos, as in frmFicha2.
Partial Public Class frmFicha1
    Inherits System.Windows.Forms.Form

    Private Sub PreparaTabla()
        vTabla = TablaContactos(vContactoTipo)
        vTipoC = vContactoTipo
        Text = vTabla
    End Sub

    Private Sub LimpiarFP()
        For Each t In New TextBox() {txtIBAN1, txtIBAN2, txtIBAN3, txtIBAN4, txtIBAN5, txtIBAN6} : t.Text = "" : Next
        lblIDCta.Text = "" : lblEntidadC.Text = ""
    End Sub

    ' The ID card (both sides) and the photo of the holder are kept under MiRutaFotos by CIF; the Notas tab shows the photo.
    Private Sub ComprobarDNITomador()
        btnDNIR.Tag = MiRutaFotos & "DNI\" & txt_CIF.Text & "A" & vvvExtFotos
        chkENIF1.Tag = MiRutaFotos & "DNI\" & txt_CIF.Text & "R" & vvvExtFotos
        chkENIF1.Enabled = compruebaFichero(btnDNIR.Tag)
    End Sub
    Private Sub ComprobarFotosTomador()
        btnFotoTomador.Tag = MiRutaFotos & "Tomador\" & txt_CIF.Text & vvvExtFotos
        If compruebaFichero(btnFotoTomador.Tag) Then FotoTomador.Load(btnFotoTomador.Tag) Else FotoTomador.Image = Nothing
    End Sub

    Private Sub PresentaGrabaciones()
        ListaT.Items.Clear()
    End Sub

    ' Contacts linked to this one (Vinculos, either side).
    Private Sub CargarContactos()
        Grid.DataSource = TablaP("SELECT v.Id, v.IDVinculado AS ID2, v.IDTipoV AS Tipo, v.Relacion FROM Vinculos v WHERE v.Id=@p0 AND v.IDTipo=@p1 " &
            "UNION SELECT v.IDVinculado, v.Id, v.IDTipo, v.Relacion FROM Vinculos v WHERE v.IDVinculado=@p0 AND v.IDTipoV=@p1", vContactoID, vContactoTipo)
    End Sub

    Private Sub LeerCargos()
        GridR.DataSource = NorviNor.CRM.DAO.DAOClientesCargos.FindByClienteID(vContactoID)
    End Sub

    Private Sub MuestraGD()
        GridGD.DataSource = EnlacesGD(vContactoID, vContactoTipo)
        If GridGD.Columns.Contains("ID") Then GridGD.Columns("ID").Visible = False
        If GridGD.Rows.Count = 0 Then LimpiarGD()
    End Sub

    Private Sub LimpiarGD()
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

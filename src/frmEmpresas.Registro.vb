Imports NorviNor.CRM.Mantenimientos

' Companies (Empresas): browse, create, edit, save, delete, with their department contacts (EmpContactos) and campaigns.
Partial Public Class frmEmpresas
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Zero-based index into rcPuntero, the company IDs ordered by Codigo and then ID. Callers may
    ''' push it one past either end, because MostrarPosicion clamps it before any row is read.
    ''' </summary>
    Private Puntero As Integer
    ''' <summary>
    ''' ID of the company on screen. 0 means no record: GrabarRegistro, btnBorrar and
    ''' btnGrabarContacto then do nothing, and MostrarPosicion sets it on an empty list.
    ''' </summary>
    Private vID As Long

    Private Sub frmEmpresas_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' While SWCargando is True, GrabarRegistro and txtCPostal_TextChanged ignore the events
        ' that binding the lists fires. The lists are bound before the first record is read, so
        ' its stored codes can be selected.
        SWCargando = True
        NorviNor.CRM.BC.Base.CargarTiposVia(CboTipoVia)
        NorviNor.CRM.BC.Base.CargarFP(cboFP)
        Lista(cboDpto, "SELECT Codigo, Descripcion FROM Dptos ORDER BY Orden")
        Lista(cboCargo, "SELECT Codigo, Descripcion FROM Cargos ORDER BY Orden")
        SWCargando = False
        CargarPuntero()
        ' When a company ID has been passed in lblIDIntercambio, the pointer starts on that
        ' company. The i >= 0 check keeps Puntero unchanged when the ID is not in the list.
        If lblIDIntercambio.Text <> "" Then
            Dim i = rcPuntero.Rows.IndexOf(rcPuntero.Select("ID=" & NoNulosN(lblIDIntercambio.Text)).FirstOrDefault())
            If i >= 0 Then Puntero = i
        End If
        MostrarPosicion()
    End Sub

    ''' <summary>
    ''' SelectedIndex -1 leaves nothing selected until LeerRegistro or a contact row sets
    ''' SelectedValue. Binding ValueMember before DataSource makes SelectedValue the Codigo column.
    ''' </summary>
    Private Shared Sub Lista(c As ComboBox, sql As String)
        c.DisplayMember = "Descripcion" : c.ValueMember = "Codigo" : c.DataSource = ObtenerDatos(sql) : c.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Puntero is not reset here. A caller that reloads after an insert or delete relies on
    ''' MostrarPosicion to bring it back into range.
    ''' </summary>
    Private Sub CargarPuntero()
        rcPuntero = ObtenerDatos("SELECT ID FROM Empresas ORDER BY Codigo, ID")
        lblNumCltes.Text = rcPuntero.Rows.Count
    End Sub

    Private Sub MostrarPosicion()
        ' With no companies nothing is read, so the controls keep whatever they last showed. vID 0
        ' blocks saving.
        If rcPuntero.Rows.Count = 0 Then vID = 0 : Exit Sub
        ' Example with 5 rows: Siguiente on the last row gives Puntero 5, and Min(5, 4) returns 4.
        ' Anterior on the first row gives -1, and Max(0, -1) returns 0. The one-based label then
        ' shows 5 or 1.
        Puntero = Math.Max(0, Math.Min(Puntero, rcPuntero.Rows.Count - 1))
        lblRegistro.Text = Puntero + 1
        vID = NoNulosN(rcPuntero.Rows(Puntero)("ID"))
        LeerRegistro()
    End Sub

    Private Sub LeerRegistro()
        ' If the row has been deleted elsewhere, the method exits and the screen keeps the
        ' previous company's values.
        Dim dt = TablaP("SELECT * FROM Empresas WHERE ID=@p0", vID)
        If dt.Rows.Count = 0 Then Exit Sub
        Dim r = dt.Rows(0)
        ' Reads a column through NoNulos, so a null value fills the control the same way an empty
        ' text does.
        Dim S = Function(c As String) NoNulos(r(c))
        ' Blocks GrabarRegistro and the postal-code lookup while the fields are filled, so loading
        ' neither saves nor overwrites Poblacion and Provincia.
        SWCargando = True
        lblID.Text = vID
        txtCodigo.Text = S("Codigo") : txtNCial.Text = S("Nombre") : txtRS.Text = S("RazonSocial") : txtCIF.Text = S("CIF")
        CboTipoVia.SelectedValue = S("TipoVia") : txtDireccion.Text = S("DireccionL1") : txtDireccion1.Text = S("DireccionL2") : txtCPostal.Text = S("CPostal")
        txtPoblacion.Text = S("Poblacion") : txtProvincia.Text = S("Provincia") : txtTel1E.Text = S("Telefono1") : txtTel2E.Text = S("Telefono2")
        txtMovil.Text = S("Movil") : txtFaxE.Text = S("Fax") : txtEmailE.Text = S("Email") : txtWebE.Text = S("Web") : txtFacebook.Text = S("Facebook")
        txttwitter.Text = S("Twitter") : txtSkype.Text = S("Skype") : txtGoogle.Text = S("Google") : cboFP.SelectedValue = S("FP")
        txtIBAN.Text = S("IBAN") : txtCCCE.Text = S("CCCE") : txtCCCO.Text = S("CCCO") : txtCCCD.Text = S("CCCD") : txtCCCC.Text = S("CCCC")
        txtNota.Text = S("Nota") : chkLOPD.Checked = NoNulosBool(r("LOPD"))
        SWCargando = False
        ' Contacts (Cia) and campaigns (Empresa) are looked up by the company Codigo, not its ID,
        ' so they need txtCodigo to be filled first. GridCamp's row count is what btnBorrar checks
        ' before deleting.
        ComprobarCuenta()
        CargarContactos()
        GridCamp.DataSource = TablaP("SELECT Codigo, Descripcion, Desde, Hasta, Cerrada FROM Campanas WHERE Empresa=@p0 ORDER BY Desde DESC", txtCodigo.Text)
    End Sub

    Private Sub GrabarRegistro()
        ' Called before every move and on exit, so edits are saved without pressing Grabar. It
        ' does nothing with no record or while a record is loading.
        If vID = 0 Or SWCargando Then Exit Sub
        ' Parameters go in the order @p0 to @p28, with vID last for the WHERE clause. A new column
        ' must be added to the SQL and the argument list at the same position.
        EjecutaP("UPDATE Empresas SET Codigo=@p0, Nombre=@p1, RazonSocial=@p2, CIF=@p3, TipoVia=@p4, DireccionL1=@p5, DireccionL2=@p6, CPostal=@p7, Poblacion=@p8, Provincia=@p9, " &
            "Telefono1=@p10, Telefono2=@p11, Movil=@p12, Fax=@p13, Email=@p14, Web=@p15, Facebook=@p16, Twitter=@p17, Skype=@p18, Google=@p19, FP=@p20, IBAN=@p21, CCCE=@p22, " &
            "CCCO=@p23, CCCD=@p24, CCCC=@p25, Nota=@p26, LOPD=@p27 WHERE ID=@p28",
            txtCodigo.Text, txtNCial.Text, txtRS.Text, txtCIF.Text, NoNulos(CboTipoVia.SelectedValue), txtDireccion.Text, txtDireccion1.Text, txtCPostal.Text, txtPoblacion.Text,
            txtProvincia.Text, txtTel1E.Text, txtTel2E.Text, txtMovil.Text, txtFaxE.Text, txtEmailE.Text, txtWebE.Text, txtFacebook.Text, txttwitter.Text, txtSkype.Text,
            txtGoogle.Text, NoNulos(cboFP.SelectedValue), txtIBAN.Text, txtCCCE.Text, txtCCCO.Text, txtCCCD.Text, txtCCCC.Text, txtNota.Text, chkLOPD.Checked, vID)
    End Sub

    ' IBAN country and check digits, then bank, branch, control digits and account: SI/NO tell whether the whole account is right.
    Private Sub ComprobarCuenta()
        ' The five parts are joined into one string, and the single result drives both the IBAN
        ' and the account label pairs.
        Dim ok = CompruebaIBAN(txtIBAN.Text & txtCCCE.Text & txtCCCO.Text & txtCCCD.Text & txtCCCC.Text)
        lblIBANsi.Visible = ok : lblIBANno.Visible = Not ok : lblCtaSI.Visible = ok : lblCtaNO.Visible = Not ok
        ' Shows the bank name for the bank code in txtCCCE, or empty when Entidades has no match.
        Dim t = TablaP("select Nombre from Entidades where Codigo=@p0", txtCCCE.Text)
        lblEntidad.Text = If(t.Rows.Count > 0, NoNulos(t.Rows(0)(0)), "")
    End Sub

#Region "Botonera"
    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        ' The batch inserts a row with only Alta and LOPD set, and SCOPE_IDENTITY returns the new
        ' ID as the value EjecutaP gives back.
        vID = CLng(EjecutaP("INSERT INTO Empresas (Alta, LOPD) VALUES (GETDATE(), 0); SELECT SCOPE_IDENTITY()"))
        ' The new company's Codigo is its ID padded to four digits: ID 7 gives "0007", and ID
        ' 12345 stays "12345".
        EjecutaP("UPDATE Empresas SET Codigo=@p0 WHERE ID=@p1", Format(vID, "0000"), vID)
        CargarPuntero()
        ' The list is sorted by Codigo, so the new row is found by its ID rather than assumed to
        ' be last.
        Puntero = rcPuntero.Rows.IndexOf(rcPuntero.Select("ID=" & vID)(0))
        MostrarPosicion()
        txtNCial.Focus()
    End Sub

    Private Sub btnGrabar_Click(sender As Object, e As EventArgs) Handles btnGrabar.Click
        GrabarRegistro()
        ' Re-reading after saving shows what was stored and refreshes the account check, the
        ' contacts and the campaigns.
        LeerRegistro()
    End Sub

    Private Sub btnBorrar_Click(sender As Object, e As EventArgs) Handles btnBorrar.Click
        If vID = 0 Then Exit Sub
        ' A company with campaigns in GridCamp cannot be deleted.
        If GridCamp.Rows.Count > 0 Then MsgBox("Tiene campañas", MsgBoxStyle.Information, "NO SE PUEDE BORRAR") : Exit Sub
        If MsgBox("¿ Seguro que quiere Borrar esta Empresa ? (" & txtCodigo.Text & ")", vbYesNo + vbCritical, "Borrar Empresa") = MsgBoxResult.No Then Exit Sub
        ' Its contacts (matched by Codigo through Cia) are deleted in the same batch, before the
        ' company row.
        EjecutaP("DELETE FROM EmpContactos WHERE Cia=@p0; DELETE FROM Empresas WHERE ID=@p1", txtCodigo.Text, vID)
        CargarPuntero()
        ' Puntero keeps its index, so the next company is shown. Deleting the last row leaves
        ' Puntero one past the end, and MostrarPosicion clamps it.
        MostrarPosicion()
    End Sub

    Private Sub btnNavegar_Click(sender As Object, e As EventArgs) Handles btnPrimero.Click, btnAnterior.Click, btnSiguiente.Click, btnUltimo.Click
        ' Saves the current company before moving. First goes to 0, Last to Count - 1, and Next or
        ' Previous moves by one.
        GrabarRegistro()
        Puntero = If(sender Is btnPrimero, 0, If(sender Is btnUltimo, rcPuntero.Rows.Count - 1, Puntero + If(sender Is btnSiguiente, 1, -1)))
        MostrarPosicion()
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        GrabarRegistro()
        Close()
    End Sub

    Private Sub btnAyuda_Click(sender As Object, e As EventArgs) Handles btnAyuda.Click, btnVideo.Click
        lblAyuda.Text = "Empresa " & txtCodigo.Text & " - " & txtNCial.Text
    End Sub

    Private Sub btnCPostal_Click(sender As Object, e As EventArgs) Handles btnCPostal.Click
        ' manCPostales returns the chosen postal code, and its postal code, town and province
        ' replace the three fields.
        Dim cp = New clsMantenimientos().manCPostales(txtCPostal.Text, vvvAplicacion)
        txtCPostal.Text = cp.CPostal : txtPoblacion.Text = cp.Poblacion : txtProvincia.Text = cp.Provincia
    End Sub

    Private Sub txtCPostal_TextChanged(sender As Object, e As EventArgs) Handles txtCPostal.TextChanged
        ' Reacts only while the user types in the field: not while loading, and only when the box
        ' has the focus colour set by campo_GotFocus.
        If SWCargando Or txtCPostal.BackColor <> vvvColorF Then Exit Sub
        ' The province is looked up from the first two characters ("28001" gives "28"), the town
        ' from the whole code. An empty result leaves the field unchanged.
        Dim p = LocalizaProvincia(Mid(txtCPostal.Text, 1, 2)), l = LocalizaPoblacion(txtCPostal.Text)
        If p <> "" Then txtProvincia.Text = p
        If l <> "" Then txtPoblacion.Text = l
    End Sub

    Private Sub btnFP_Click(sender As Object, e As EventArgs) Handles btnFP.Click
        ' The maintenance call returns the chosen code. The list is reloaded so that a code added
        ' there can be selected.
        Dim s = New clsMantenimientos().Mantenimiento("TiposFP", vvvAplicacion)
        NorviNor.CRM.BC.Base.CargarFP(cboFP)
        If s <> "" Then cboFP.SelectedValue = s
    End Sub

    Private Sub Tab_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Tab.SelectedIndexChanged
        If Tab.SelectedTab Is Contacto Then CargarContactos()
    End Sub
#End Region

#Region "Contactos por departamento"
    Private Sub CargarContactos()
        GridC.AutoGenerateColumns = False
        ' AutoGenerateColumns False keeps the designer's columns. NDpto and NCargo come from left
        ' joins, so a contact with no department or post is still listed.
        GridC.DataSource = TablaP("SELECT c.ID, c.Dpto, d.Descripcion AS NDpto, c.Nombre, c.Cargo, g.Descripcion AS NCargo, c.Telefono, c.Movil, c.Fax, c.EMail, c.Nota " &
            "FROM EmpContactos c LEFT JOIN Dptos d ON d.Codigo=c.Dpto LEFT JOIN Cargos g ON g.Codigo=c.Cargo WHERE c.Cia=@p0 ORDER BY c.Orden, c.Nombre", txtCodigo.Text)
        ' With no contacts the editor is cleared, so the next save inserts a new contact.
        If GridC.Rows.Count = 0 Then btnNuevoContacto.PerformClick()
    End Sub

    Private Sub GridC_SelectionChanged(sender As Object, e As EventArgs) Handles GridC.SelectionChanged
        If GridC.CurrentRow Is Nothing Then Exit Sub
        Dim r As DataRowView = GridC.CurrentRow.DataBoundItem
        ' The button's Tag holds the selected contact's ID, read by btnGrabarContacto and
        ' btnBorrarGarantia. 0 means a new contact.
        btnGrabarContacto.Tag = r("ID")
        cboDpto.SelectedValue = NoNulos(r("Dpto")) : txtContacto.Text = NoNulos(r("Nombre")) : cboCargo.SelectedValue = NoNulos(r("Cargo"))
        txtTelefono.Text = NoNulos(r("Telefono")) : txtTelefono1.Text = NoNulos(r("Movil")) : txtFax.Text = NoNulos(r("Fax")) : txtEmail.Text = NoNulos(r("EMail")) : txtNotaC.Text = NoNulos(r("Nota"))
    End Sub

    Private Sub btnNuevoContacto_Click(sender As Object, e As EventArgs) Handles btnNuevoContacto.Click
        ' Tag 0 makes the next save an INSERT.
        btnGrabarContacto.Tag = 0
        cboDpto.SelectedIndex = -1 : cboCargo.SelectedIndex = -1
        For Each t In New TextBox() {txtContacto, txtTelefono, txtTelefono1, txtFax, txtEmail, txtNotaC} : t.Text = "" : Next
    End Sub

    Private Sub btnGrabarContacto_Click(sender As Object, e As EventArgs) Handles btnGrabarContacto.Click
        ' A contact needs a current company and a name.
        If vID = 0 Or txtContacto.Text = "" Then Exit Sub
        ' One array serves both statements: the INSERT uses @p0 to @p8, and the UPDATE also uses
        ' @p9, the contact ID.
        Dim v As Object() = {txtCodigo.Text, NoNulos(cboDpto.SelectedValue), txtContacto.Text, NoNulos(cboCargo.SelectedValue), txtTelefono.Text, txtTelefono1.Text, txtFax.Text, txtEmail.Text, txtNotaC.Text, NoNulosN(btnGrabarContacto.Tag)}
        If NoNulosN(btnGrabarContacto.Tag) = 0 Then
            EjecutaP("INSERT INTO EmpContactos (Cia, Dpto, Nombre, Cargo, Telefono, Movil, Fax, EMail, Nota) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8)", v)
        Else
            EjecutaP("UPDATE EmpContactos SET Cia=@p0, Dpto=@p1, Nombre=@p2, Cargo=@p3, Telefono=@p4, Movil=@p5, Fax=@p6, EMail=@p7, Nota=@p8 WHERE ID=@p9", v)
        End If
        CargarContactos()
    End Sub

    Private Sub btnBorrarGarantia_Click(sender As Object, e As EventArgs) Handles btnBorrarGarantia.Click
        ' Only a contact already stored (Tag not 0) can be deleted.
        If NoNulosN(btnGrabarContacto.Tag) = 0 Then Exit Sub
        If MsgBox("Va a Borrar el Contacto Seleccionado" & vbCrLf & "¿ Seguro ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "ATENCIÓN") = MsgBoxResult.No Then Exit Sub
        EjecutaP("DELETE FROM EmpContactos WHERE ID=@p0", NoNulosN(btnGrabarContacto.Tag))
        CargarContactos()
    End Sub

    Private Sub btnVerContactos_Click(sender As Object, e As EventArgs) Handles btnVerContactos.Click
        CargarContactos()
    End Sub

    ' The button captions say what each maintains: btnCargo "Dpto.", btnDpto "Cargo".
    Private Sub btnCargo_Click(sender As Object, e As EventArgs) Handles btnCargo.Click
        Dim s = New clsMantenimientos().Mantenimiento("Dptos", vvvAplicacion)
        ' The list is reloaded after the maintenance call so that a new department can be
        ' selected. The returned code is selected only when it is not empty.
        Lista(cboDpto, "SELECT Codigo, Descripcion FROM Dptos ORDER BY Orden")
        If s <> "" Then cboDpto.SelectedValue = s
    End Sub
    Private Sub btnDpto_Click(sender As Object, e As EventArgs) Handles btnDpto.Click
        Dim s = New clsMantenimientos().Mantenimiento("Cargos", vvvAplicacion)
        Lista(cboCargo, "SELECT Codigo, Descripcion FROM Cargos ORDER BY Orden")
        If s <> "" Then cboCargo.SelectedValue = s
    End Sub

    Private Sub btnEmail_Click(sender As Object, e As EventArgs) Handles btnEmail.Click
        ' Sends a mail to the contact's address with its name, leaving the other arguments empty.
        If txtEmail.Text <> "" Then NorviNor.CRM.MailSMS.EMAIL.EnviarEmail(vvvAplicacion, "", "", "", "", 0, "", txtContacto.Text, txtEmail.Text)
    End Sub
#End Region

    Private Sub btnVerCampana_Click(sender As Object, e As EventArgs) Handles btnVerCampana.Click
        ' Passes the campaign's Descripcion cell, not its Codigo.
        If GridCamp.CurrentRow IsNot Nothing Then NorviNor.CRM.Empresas.clsEmpresas.AbreCampanas(NoNulos(GridCamp.CurrentRow.Cells("Descripcion").Value), vvvAplicacion)
    End Sub

    Private Sub campo_GotFocus(sender As Object, e As EventArgs) Handles txtCCCC.GotFocus, txtCCCD.GotFocus, txtCCCE.GotFocus, txtCCCO.GotFocus, txtCIF.GotFocus, txtCPostal.GotFocus,
        txtCodigo.GotFocus, txtContacto.GotFocus, txtDireccion.GotFocus, txtDireccion1.GotFocus, txtEmail.GotFocus, txtFax.GotFocus, txtFaxE.GotFocus, txtIBAN.GotFocus, txtNCial.GotFocus,
        txtNotaC.GotFocus, txtPoblacion.GotFocus, txtProvincia.GotFocus, txtRS.GotFocus, txtTel1E.GotFocus, txtTel2E.GotFocus, txtTelefono.GotFocus, txtTelefono1.GotFocus, txtWebE.GotFocus,
        cboCargo.GotFocus, cboDpto.GotFocus, cboFP.GotFocus
        ' Late-bound. vvvColorF is also the colour txtCPostal_TextChanged checks to tell that the
        ' user is typing.
        sender.backcolor = vvvColorF
    End Sub
    Private Sub campo_LostFocus(sender As Object, e As EventArgs) Handles txtCCCC.LostFocus, txtCCCD.LostFocus, txtCCCE.LostFocus, txtCCCO.LostFocus, txtCIF.LostFocus, txtCPostal.LostFocus,
        txtCodigo.LostFocus, txtContacto.LostFocus, txtDireccion.LostFocus, txtDireccion1.LostFocus, txtEmail.LostFocus, txtFax.LostFocus, txtFaxE.LostFocus, txtIBAN.LostFocus, txtNCial.LostFocus,
        txtNotaC.LostFocus, txtPoblacion.LostFocus, txtProvincia.LostFocus, txtRS.LostFocus, txtTel1E.LostFocus, txtTel2E.LostFocus, txtTelefono.LostFocus, txtTelefono1.LostFocus, txtWebE.LostFocus,
        cboCargo.LostFocus, cboDpto.LostFocus, cboFP.LostFocus
        sender.backcolor = vvvColorE
        ' Leaving any part of the account re-runs the check, so the labels follow each edit.
        If sender Is txtIBAN Or sender Is txtCCCE Or sender Is txtCCCO Or sender Is txtCCCD Or sender Is txtCCCC Then ComprobarCuenta()
    End Sub
    Private Sub campo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCCCC.KeyDown, txtCCCD.KeyDown, txtCCCE.KeyDown, txtCCCO.KeyDown, txtCIF.KeyDown, txtCPostal.KeyDown,
        txtCodigo.KeyDown, txtContacto.KeyDown, txtDireccion.KeyDown, txtDireccion1.KeyDown, txtEmail.KeyDown, txtFax.KeyDown, txtFaxE.KeyDown, txtIBAN.KeyDown, txtNCial.KeyDown,
        txtPoblacion.KeyDown, txtProvincia.KeyDown, txtRS.KeyDown, txtTel1E.KeyDown, txtTel2E.KeyDown, txtTelefono.KeyDown, txtTelefono1.KeyDown, txtWebE.KeyDown
        ' Enter moves forward and Up moves back in tab order. The last argument wraps around the
        ' form's ends.
        If e.KeyCode = Keys.Enter Then SelectNextControl(sender, True, True, True, True)
        If e.KeyCode = Keys.Up Then SelectNextControl(sender, False, True, True, True)
    End Sub
End Class

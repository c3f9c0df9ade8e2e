Imports NorviNor.CRM.Mantenimientos

' frmFicha1's lost handlers: tabs, fields, accounts, linked contacts, documents, lookups and contact from the card.
Partial Public Class frmFicha1
    Inherits System.Windows.Forms.Form

    Private Sub Pestanas_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Pestanas.SelectedIndexChanged
        MostrarPestanas()
    End Sub

    Private Sub campo_GotFocus(sender As Object, e As EventArgs) Handles Capital.GotFocus, DatosAno.GotFocus, Desde.GotFocus, Ebitda.GotFocus, Empleados.GotFocus, Facturacion.GotFocus,
        FechaC.GotFocus, FechaM.GotFocus, FechaMandato.GotFocus, Hasta.GotFocus, Nacimiento.GotFocus, Patrimonio.GotFocus, Resultado.GotFocus, ValorA.GotFocus,
        txtDeudor.GotFocus, txtFirmaMandato.GotFocus, txtValidez.GotFocus, cboRelacionR.GotFocus
        ' sender arrives as Object, so BackColor is set through late binding; every control in the
        ' Handles list must expose a BackColor property.
        sender.backcolor = vvvColorF
    End Sub
    Private Sub campo_KeyDown(sender As Object, e As KeyEventArgs) Handles Capital.KeyDown, DatosAno.KeyDown, Desde.KeyDown, Ebitda.KeyDown, Empleados.KeyDown, Facturacion.KeyDown,
        FechaC.KeyDown, FechaM.KeyDown, FechaMandato.KeyDown, Hasta.KeyDown, Nacimiento.KeyDown, Patrimonio.KeyDown, Resultado.KeyDown, ValorA.KeyDown,
        txtDeudor.KeyDown, txtFirmaMandato.KeyDown, txtValidez.KeyDown
        ' Enter moves forward and Up moves back through the tab order. The arguments ask for
        ' tab-stop controls only, include nested containers and wrap around at the ends.
        If e.KeyCode = Keys.Enter Then SelectNextControl(sender, True, True, True, True)
        If e.KeyCode = Keys.Up Then SelectNextControl(sender, False, True, True, True)
    End Sub
    Private Sub campo_LostFocus(sender As Object, e As EventArgs) Handles Capital.LostFocus, DatosAno.LostFocus, Desde.LostFocus, Ebitda.LostFocus, Empleados.LostFocus, Facturacion.LostFocus,
        FechaC.LostFocus, FechaM.LostFocus, FechaMandato.LostFocus, Hasta.LostFocus, Nacimiento.LostFocus, Patrimonio.LostFocus, Resultado.LostFocus, ValorA.LostFocus,
        txtDeudor.LostFocus, txtFirmaMandato.LostFocus, txtValidez.LostFocus, cboRelacionR.LostFocus, txtAlias.LostFocus, txtExtC.LostFocus, txtMailC.LostFocus, txtMovilC.LostFocus,
        txtTel1C.LostFocus, txtTel2C.LostFocus
        ' Restores the vvvColorE colour. The save runs only while the form is visible and
        ' vvvAAutomatica is on, so focus changes while the form is hidden never trigger
        ' GrabarRegistro.
        sender.backcolor = vvvColorE
        If Me.Visible And vvvAAutomatica Then GrabarRegistro()
    End Sub

    Private Sub cbo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboActividad.SelectedIndexChanged, cboFP.SelectedIndexChanged, cboPais.SelectedIndexChanged,
        cboRelacion.SelectedIndexChanged, cboTipo1.SelectedIndexChanged
        ' Unlike campo_LostFocus, this does not check Me.Visible, so any selection change in these
        ' lists saves whenever vvvAAutomatica is True.
        If vvvAAutomatica = True Then GrabarRegistro()
    End Sub

    Private Sub chkEmails_CheckedChanged(sender As Object, e As EventArgs) Handles chkEmails.CheckedChanged, chkSMS.CheckedChanged
        ' One handler serves both check boxes and recomputes both states from both boxes, so
        ' toggling either keeps the email button and the SMS button in step.
        btnEnviarEmail.Enabled = chkEmails.Checked
        btnSMS.Visible = chkSMS.Checked
    End Sub

    Private Sub txt_CPostal_TextChanged(sender As Object, e As EventArgs) Handles txt_CPostal.TextChanged
        ' The province and town lookups run only while the postal code box has the vvvColorF back
        ' colour; with any other colour, text changes leave both fields untouched.
        If txt_CPostal.BackColor <> vvvColorF Then Exit Sub
        ' The province is looked up from the first two characters only; for example, "28001"
        ' passes "28", while the town lookup gets the whole code.
        Dim p = LocalizaProvincia(Mid(txt_CPostal.Text, 1, 2)), l = LocalizaPoblacion(txt_CPostal.Text)
        ' Each field is overwritten only when its lookup returns something, so an unknown code
        ' keeps whatever was typed before.
        If p <> "" Then txt_Provincia.Text = p
        If l <> "" Then txt_Poblacion.Text = l
    End Sub

#Region "Cuentas"
    Private Sub txtIBAN_TextChanged(sender As Object, e As EventArgs) Handles txtIBAN1.TextChanged, txtIBAN2.TextChanged, txtIBAN3.TextChanged, txtIBAN4.TextChanged, txtIBAN5.TextChanged, txtIBAN6.TextChanged
        ' The six boxes are joined in order into one string before checking. The visibility of
        ' lblCtaSI then serves as the validity flag that btnGrabarC_Click tests before saving.
        Dim ok = CompruebaIBAN(txtIBAN1.Text & txtIBAN2.Text & txtIBAN3.Text & txtIBAN4.Text & txtIBAN5.Text & txtIBAN6.Text)
        lblCtaSI.Visible = ok : lblCtaNO.Visible = Not ok
        ' Only an edit of the second box refreshes the entity name. A code with no row in
        ' Entidades blanks the label.
        If sender Is txtIBAN2 Then
            Dim t = TablaP("select Nombre from Entidades where Codigo=@p0", txtIBAN2.Text)
            lblEntidadC.Text = If(t.Rows.Count > 0, NoNulos(t.Rows(0)("Nombre")), "")
        End If
    End Sub

    Private Sub GridC_SelectionChanged(sender As Object, e As EventArgs) Handles GridC.SelectionChanged
        If GridC.CurrentRow Is Nothing Then Exit Sub
        ' Box i receives column "IBAN" & (i + 1), so txtIBAN1 pairs with IBAN1 and so on. Each
        ' assignment raises txtIBAN_TextChanged, which refreshes the validity labels.
        Dim cajas = {txtIBAN1, txtIBAN2, txtIBAN3, txtIBAN4, txtIBAN5, txtIBAN6}
        For i = 0 To 5 : cajas(i).Text = NoNulos(GridC.CurrentRow.Cells("IBAN" & (i + 1)).Value) : Next
        ' lblIDCta carries the selected row ID. A value of 0 or empty makes btnGrabarC_Click
        ' insert instead of update, and makes btnBorrarC_Click do nothing.
        lblIDCta.Text = NoNulos(GridC.CurrentRow.Cells("ID").Value)
        chkPC.Checked = NoNulosBool(GridC.CurrentRow.Cells("Activa").Value)
    End Sub

    Private Sub btnBuevaC_Click(sender As Object, e As EventArgs) Handles btnBuevaC.Click
        LimpiarFP()
    End Sub

    Private Sub btnGrabarC_Click(sender As Object, e As EventArgs) Handles btnGrabarC.Click
        ' A contact ID of 0 or less means no saved contact exists to own the account.
        If vContactoID <= 0 Then Exit Sub
        If Not lblCtaSI.Visible Then MsgBox("La cuenta (IBAN) no es correcta", MsgBoxStyle.Exclamation, "ATENCIÓN") : Exit Sub
        ' The parameter order is fixed: @p0 to @p5 are the IBAN parts, @p6 is Activa, @p7 is the
        ' contact and @p8 is the row ID. The INSERT uses only the first eight.
        Dim v As Object() = {txtIBAN1.Text, txtIBAN2.Text, txtIBAN3.Text, txtIBAN4.Text, txtIBAN5.Text, txtIBAN6.Text, chkPC.Checked, vContactoID, NoNulosN(lblIDCta.Text)}
        If NoNulosN(lblIDCta.Text) = 0 Then
            EjecutaP("INSERT INTO ClientesCtas (IBAN1, IBAN2, IBAN3, IBAN4, IBAN5, IBAN6, Activa, Cliente) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7)", v)
        Else
            EjecutaP("UPDATE ClientesCtas SET IBAN1=@p0, IBAN2=@p1, IBAN3=@p2, IBAN4=@p3, IBAN5=@p4, IBAN6=@p5, Activa=@p6 WHERE Cliente=@p7 AND ID=@p8", v)
        End If
        ' The grid is reloaded from the database so it shows the row just written.
        CargarCuentas()
    End Sub

    Private Sub btnBorrarC_Click(sender As Object, e As EventArgs) Handles btnBorrarC.Click
        If NoNulosN(lblIDCta.Text) = 0 Then Exit Sub
        If MsgBox("Va a Borrar la Cuenta Seleccionada" & vbCrLf & "¿ Seguro ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "ATENCIÓN") = MsgBoxResult.No Then Exit Sub
        ' Filtering on both Cliente and ID limits the delete to an account that belongs to the
        ' contact now loaded.
        EjecutaP("DELETE FROM ClientesCtas WHERE Cliente=@p0 AND ID=@p1", vContactoID, NoNulosN(lblIDCta.Text))
        CargarCuentas()
    End Sub

    Private Sub btnActualizarC_Click(sender As Object, e As EventArgs) Handles btnActualizarC.Click
        CargarCuentas()
    End Sub
#End Region

#Region "Contactos vinculados"
    Private Sub Grid_SelectionChanged(sender As Object, e As EventArgs) Handles Grid.SelectionChanged
        If Grid.CurrentRow Is Nothing Then Exit Sub
        ' Tag must be set before Text, because setting Text raises lblIDClteR_TextChanged, which
        ' reads Tag to choose the table.
        lblIDClteR.Tag = NoNulos(Grid.CurrentRow.Cells("Tipo").Value)
        lblIDClteR.Text = NoNulos(Grid.CurrentRow.Cells("ID2").Value)
        cboRelacionR.SelectedValue = NoNulos(Grid.CurrentRow.Cells("Relacion").Value)
    End Sub

    Private Sub lblIDClteR_TextChanged(sender As Object, e As EventArgs) Handles lblIDClteR.TextChanged
        ' The name is blanked first, so an empty ID, a missing type or a lookup with no row all
        ' leave it empty.
        txtNombreR.Text = ""
        If NoNulosN(lblIDClteR.Text) = 0 Or NoNulos(lblIDClteR.Tag) = "" Then Exit Sub
        ' The table name comes from TablaContactos for the stored type, and the ID is passed as a
        ' parameter.
        Dim t = TablaP("SELECT Nombre FROM " & TablaContactos(lblIDClteR.Tag) & " WHERE ID=@p0", NoNulosN(lblIDClteR.Text))
        If t.Rows.Count > 0 Then txtNombreR.Text = NoNulos(t.Rows(0)(0))
    End Sub

    Private Sub btnBuscarR_Click(sender As Object, e As EventArgs) Handles btnBuscarR.Click
        Dim r = NorviNor.CRM.Contactos.Contactos.BuscarContacto("Todo", False, vvvAplicacion)
        ' An ID of 0 means nothing was picked, so the current linked contact stays as it was.
        If r.ID = 0 Then Exit Sub
        ' The type is stored before the ID for the same reason as in Grid_SelectionChanged.
        lblIDClteR.Tag = r.Tipo : lblIDClteR.Text = r.ID
    End Sub

    Private Sub btnVincular_Click(sender As Object, e As EventArgs) Handles btnVincular.Click
        If vContactoID = 0 Or NoNulosN(lblIDClteR.Text) = 0 Then Exit Sub
        ' Desvincular, also used by btnDesvincular_Click, runs first. The new row then pairs this
        ' card's ID and type with the picked contact's ID, the type from the label's Tag and the
        ' chosen relation code.
        Desvincular()
        EjecutaP("INSERT INTO Vinculos (Id, IDTipo, IDVinculado, IDTipoV, Relacion) VALUES (@p0, @p1, @p2, @p3, @p4)",
            vContactoID, vContactoTipo, NoNulosN(lblIDClteR.Text), NoNulos(lblIDClteR.Tag), NoNulos(cboRelacionR.SelectedValue))
        CargarContactos()
    End Sub

    Private Sub btnVincular_KeyDown(sender As Object, e As KeyEventArgs) Handles btnVincular.KeyDown
        ' The relation list is not in campo_KeyDown, so Up on this button is the only key path
        ' back to it.
        If e.KeyCode = Keys.Up Then cboRelacionR.Focus()
    End Sub

    Private Sub btnDesvincular_Click(sender As Object, e As EventArgs) Handles btnDesvincular.Click
        If NoNulosN(lblIDClteR.Text) = 0 Then Exit Sub
        If MsgBox("Va a desvincular el contacto " & txtNombreR.Text & vbCrLf & "¿ Seguro ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "ATENCIÓN") = MsgBoxResult.No Then Exit Sub
        Desvincular()
        CargarContactos()
    End Sub

    Private Sub btnActualizaR_Click(sender As Object, e As EventArgs) Handles btnActualizaR.Click
        CargarContactos()
    End Sub

    Private Sub btnEditarVinculado_Click(sender As Object, e As EventArgs) Handles btnEditarVinculado.Click
        If NoNulosN(lblIDClteR.Text) = 0 Then Exit Sub
        Call New NorviNor.CRM.Contactos.Contactos().AbrirNoModal(NoNulosN(lblIDClteR.Text), NoNulos(lblIDClteR.Tag), vvvAplicacion, "")
    End Sub
#End Region

#Region "Botonera"
    Private Sub btnTipo_Click(sender As Object, e As EventArgs) Handles btnClientes.Click, btnPotenciales.Click, btnContactos.Click
        ' Any sender other than the Clientes and Potenciales buttons falls through to the contact
        ' type.
        vContactoTipo = If(sender Is btnClientes, vvvTipoCliente, If(sender Is btnPotenciales, vvvTipoPotencial, vvvTipoContacto))
        ' The table is prepared for the new type before the pointer is reset to 0 and the first
        ' record is loaded.
        PreparaTabla()
        Puntero = 0
        CargarPuntero()
    End Sub

    Private Sub btnConvertirClte_Click(sender As Object, e As EventArgs) Handles btnConvertirClte.Click
        ' A non-empty Tag holds the ID of an existing client record; that client's card opens
        ' instead of converting again.
        If NoNulos(btnConvertirClte.Tag) <> "" Then Call New NorviNor.CRM.Contactos.Contactos().AbrirNoModal(CLng(btnConvertirClte.Tag), vvvTipoCliente, vvvAplicacion, "") : Exit Sub
        If MsgBox("¿ Convertir este " & vTabla & " en Cliente ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Convertir a Cliente") = MsgBoxResult.No Then Exit Sub
        ' The record is saved first, so pending edits are stored before ConvertirCliente copies
        ' it.
        GrabarRegistro()
        Dim nuevo = NorviNor.CRM.DAO.DAOContactos.ConvertirCliente(vContactoID, vContactoTipo, txtNemonico.Text, txt_CIF.Text)
        ' Only a positive result switches this form to the new client ID and type and reloads it.
        ' Zero or less leaves the current record showing.
        If nuevo > 0 Then vContactoTipo = vvvTipoCliente : vContactoID = nuevo : PreparaTabla() : LeerRegistro()
    End Sub

    Private Sub btnAccion_Click(sender As Object, e As EventArgs) Handles btnAccion.Click
        If vContactoID = 0 Then Exit Sub
        Call New NorviNor.CRM.Acciones.clsAccion().NuevaAccion(vContactoID, vContactoTipo, 0, 0, True, Application.ProductName, True)
        MostrarHistorico()
    End Sub

    Private Sub GridH_SelectionChanged(sender As Object, e As EventArgs) Handles GridH.SelectionChanged
        ' The Nota column exists only in some bindings of this grid, so its presence is checked
        ' before reading it.
        If GridH.CurrentRow Is Nothing OrElse Not GridH.Columns.Contains("Nota") Then Exit Sub
        NotaHistorico.Text = NoNulos(GridH.CurrentRow.Cells("Nota").Value)
        ' vCuestionarioH is one of the two values that MenuC_Opened needs to enable
        ' MenuCExpediente.
        vCuestionarioH = NoNulos(GridH.CurrentRow.Cells("Cuestionario").Value)
    End Sub

    Private Sub btnVerMail_Click(sender As Object, e As EventArgs) Handles btnVerMail.Click
        If GridH.CurrentRow Is Nothing OrElse Not GridH.Columns.Contains("IDMail") Then Exit Sub
        frmVistaEmail.Ver(NoNulosN(GridH.CurrentRow.Cells("IDMail").Value))
    End Sub

    Private Sub GridCue_SelectionChanged(sender As Object, e As EventArgs) Handles GridCue.SelectionChanged
        If GridCue.CurrentRow Is Nothing Then Exit Sub
        ' The localizer and the file path are parked in control Tags for later use, and the answer
        ' grid is refilled for the selected header's ID.
        txtLocalizadorC.Tag = NoNulos(GridCue.CurrentRow.DataBoundItem("Localizador"))
        btnPDFC.Tag = NoNulos(GridCue.CurrentRow.DataBoundItem("Archivo"))
        GridCueR.DataSource = TablaRespuestasXCabecera(vContactoID, vContactoTipo, NoNulosN(GridCue.CurrentRow.DataBoundItem("ID")))
    End Sub

    Private Sub btnTratamiento_Click(sender As Object, e As EventArgs) Handles btnTratamiento.Click
        Dim s = New clsMantenimientos().Mantenimiento("Tratamientos", vvvAplicacion)
        ' The list is reloaded before the returned code is selected, so an entry just created in
        ' the dialog can be found. An empty return keeps the current selection.
        CargarTratamientos()
        If s <> "" Then cboTipo1.SelectedValue = s
    End Sub

    Private Sub btnPais_Click(sender As Object, e As EventArgs) Handles btnPais.Click
        Dim s = New clsMantenimientos().Mantenimiento("Paises", vvvAplicacion)
        CargarPaises()
        If s <> "" Then cboPais.SelectedValue = s
    End Sub

    Private Sub btnCPostal_Click(sender As Object, e As EventArgs) Handles btnCPostal.Click
        Dim cp = New clsMantenimientos().manCPostales(txt_CPostal.Text, vvvAplicacion)
        txt_CPostal.Text = cp.CPostal : txt_Poblacion.Text = cp.Poblacion : txt_Provincia.Text = cp.Provincia
    End Sub
#End Region

#Region "Documentos"
    Private Sub btnGDNuevo_Click(sender As Object, e As EventArgs) Handles btnGDNuevo.Click
        LimpiarGD()
    End Sub

    Private Sub btnGDGrabar_Click(sender As Object, e As EventArgs) Handles btnGDGrabar.Click
        If NoNulos(cboTipoGD.SelectedValue) = "" Then Exit Sub
        ' An empty Tag means no stored document is selected, so a new link is inserted with the
        ' server's GETDATE() as its date. Otherwise Tag holds the row ID to update.
        If btnGDGrabar.Tag = "" Then
            EjecutaP("INSERT INTO GDEnlaces (ContactoID, ContactoTipo, Fecha, Tipo, CIF, Contenido, Version, Archivo) VALUES (@p0, @p1, GETDATE(), @p2, @p3, @p4, @p5, @p6)",
                vContactoID, vContactoTipo, cboTipoGD.SelectedValue, txt_CIF.Text, txtContenido.Text, txtVersion.Text, txtDirectorio.Text)
        Else
            EjecutaP("UPDATE GDEnlaces SET Tipo=@p0, Contenido=@p1, Version=@p2, Archivo=@p3 WHERE ID=@p4", cboTipoGD.SelectedValue, txtContenido.Text, txtVersion.Text, txtDirectorio.Text, CLng(btnGDGrabar.Tag))
        End If
        MuestraGD()
    End Sub

    Private Sub btnGDBorrar_Click(sender As Object, e As EventArgs) Handles btnGDBorrar.Click
        ' The same Tag check as the save button: with no stored document selected there is nothing
        ' to delete.
        If btnGDGrabar.Tag = "" Then Exit Sub
        If MsgBox("Va a Borrar el documento seleccionado" & vbCrLf & "¿ Seguro ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, vTabla) = MsgBoxResult.No Then Exit Sub
        EjecutaP("DELETE FROM GDEnlaces WHERE ID=@p0", CLng(btnGDGrabar.Tag))
        MuestraGD()
    End Sub

    Private Sub btnGDActualizar_Click(sender As Object, e As EventArgs) Handles btnGDActualizar.Click
        MuestraGD()
    End Sub

    Private Sub btnEnlaceGD_Click(sender As Object, e As EventArgs) Handles btnEnlaceGD.Click
        Using d As New OpenFileDialog
            If d.ShowDialog() = DialogResult.OK Then txtDirectorio.Text = d.FileName
        End Using
    End Sub

    Private Sub btnPdfGD_Click(sender As Object, e As EventArgs) Handles btnPdfGD.Click
        ' The path is opened with Process.Start only when compruebaFichero accepts it.
        If compruebaFichero(txtDirectorio.Text) Then Process.Start(txtDirectorio.Text)
    End Sub
#End Region

#Region "Comunicación y mantenimientos"
    Private Sub btnTel_Click(sender As Object, e As EventArgs) Handles btnTel1.Click, btnTel2.Click, btnMovil.Click, btnTelC1.Click, btnTelC2.Click, btnMovilC.Click
        ' The map pairs each call button with its phone box and is rebuilt on every click. A
        ' sender outside the map would throw KeyNotFoundException.
        Dim campo As New Dictionary(Of Object, TextBox) From {{btnTel1, txt_Telefono}, {btnTel2, txt_Telefono1}, {btnMovil, txtMovil}, {btnTelC1, txtTel1C}, {btnTelC2, txtTel2C}, {btnMovilC, txtMovilC}}
        ' An empty number places no call.
        If campo(sender).Text = "" Then Exit Sub
        Dim Mp As New NorviNor.CRM.Dialer.clsDialer With {.Centratita = vvvCentralitaActiva, .Conexion = strConexion, .NTelefono = campo(sender).Text}
        Mp.Llamar(campo(sender).Text, vvvUsu, vvvAplicacion, vvvCentralitaActiva)
    End Sub

    Private Sub btnEnviarEmail_Click(sender As Object, e As EventArgs) Handles btnEnviarEmail.Click, btnMailC.Click
        ' The card's own button uses the card's address; the main email button uses the record's
        ' address. An empty address sends nothing.
        Dim correo = If(sender Is btnMailC, txtMailC.Text, txt_Email.Text)
        If correo <> "" Then NorviNor.CRM.MailSMS.EMAIL.EnviarEmail(vvvAplicacion, vvvUsuCampana, vvvUsuLista, "", "", vContactoID, vContactoTipo, txt_Nombre.Text, correo)
    End Sub

    Private Sub btnSMS_Click(sender As Object, e As EventArgs) Handles btnSMS.Click
        If txtMovil.Text <> "" Then NorviNor.CRM.MailSMS.SMS.EnviarSMS(vvvAplicacion, txt_Nombre.Text, vContactoID, vContactoTipo, txtMovil.Text, "", False, True)
    End Sub

    Private Sub btnWeb_Click(sender As Object, e As EventArgs) Handles btnWeb.Click, btnFacebook.Click, btnTwitter.Click
        Dim url = If(sender Is btnFacebook, txtFacebook.Text, If(sender Is btnTwitter, txttwitter.Text, txtWeb.Text))
        If url = "" Then Exit Sub
        If Not url.ToLower().StartsWith("http") Then url = "http://" & url
        Call New clsCallaRiaWeb().Mostrar(url, True, False, Me.Name)
    End Sub

    ' The maintenance window of the list's table returns the chosen code, which the reloaded list then selects.
    Private Sub btnMantener_Click(sender As Object, e As EventArgs) Handles btnActividad.Click, btnRelacion.Click, btnTipoClte.Click, btnZona.Click, btnFP.Click, btnColaborador.Click
        ' Each tuple holds the maintained table name, the list to update and the loader that
        ' refills that list.
        Dim t As New Dictionary(Of Object, Tuple(Of String, ComboBox, Action)) From {
            {btnActividad, Tuple.Create("Actividades", cboActividad, CType(AddressOf CargarActividades, Action))}, {btnRelacion, Tuple.Create("Origenes", cboRelacion, CType(AddressOf CargarOrigenes, Action))},
            {btnTipoClte, Tuple.Create("TiposCltes", cboTclte, CType(AddressOf CargarTCltes, Action))}, {btnZona, Tuple.Create("Zonas", cboZona, CType(AddressOf CargarZonas, Action))},
            {btnFP, Tuple.Create("TiposFP", cboFP, CType(AddressOf CargarFP, Action))}, {btnColaborador, Tuple.Create("Colaboradores", cboColaboradores, CType(AddressOf CargarColaboradores, Action))}}
        Dim s = New clsMantenimientos().Mantenimiento(t(sender).Item1, vvvAplicacion)
        t(sender).Item3.Invoke()
        If s <> "" Then t(sender).Item2.SelectedValue = s
    End Sub

    Private Sub btnEntidad_Click(sender As Object, e As EventArgs) Handles btnEntidad.Click
        Dim s = New clsMantenimientos().Mantenimiento("Entidades", vvvAplicacion)
        ' Putting the chosen code into the second IBAN box raises txtIBAN_TextChanged, which looks
        ' up and shows the entity name.
        If s <> "" Then txtIBAN2.Text = s
    End Sub

    Private Sub btnDNIR_Click(sender As Object, e As EventArgs) Handles btnDNIR.Click
        Dim tipos = {"N", "C", "E", "P"}, textos = {"NIF", "CIF", "NIE", "PAS"}
        ' Cycles N, C, E, P and back. An empty or unknown Tag gives IndexOf -1, which becomes
        ' index 0 ("N"). From "P", index 3 + 1 = 4 Mod 4 = 0.
        Dim i = (Array.IndexOf(tipos, NoNulos(lblTipoID.Tag)) + 1) Mod 4
        lblTipoID.Tag = tipos(i) : lblTipoID.Text = textos(i)
    End Sub

    Private Sub btnFirmaMandato_Click(sender As Object, e As EventArgs) Handles btnFirmaMandato.Click
        If CMDLG.ShowDialog() = DialogResult.OK Then txtFirmaMandato.Text = CMDLG.FileName
    End Sub

    Private Sub btnAbrirMandato_Click(sender As Object, e As EventArgs) Handles btnAbrirMandato.Click
        If compruebaFichero(txtFirmaMandato.Text) Then Process.Start(txtFirmaMandato.Text)
    End Sub

    Private Sub GridR_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles GridR1.DataBindingComplete, GridR2.DataBindingComplete, GridR3.DataBindingComplete, GridR4.DataBindingComplete
        For Each c In New String() {"ID", "Tipo"}
            ' After every bind, ID and Tipo are hidden in each of the four grids, but only where
            ' the bound data has those columns.
            If sender.Columns.Contains(c) Then sender.Columns(c).Visible = False
        Next
    End Sub

    Private Sub MenuC_Opened(sender As Object, e As EventArgs) Handles MenuC.Opened
        ' The menu item is enabled only when both the localizer and the questionnaire values are
        ' non-empty.
        MenuCExpediente.Enabled = vLocalizadorH <> "" And vCuestionarioH <> ""
    End Sub

    Private Sub btnAyuda_Click(sender As Object, e As EventArgs) Handles btnAyuda.Click, btnYouTube.Click
        ' The title joins vTabla and the record ID. For example, a vTabla of "Clientes" with ID
        ' 125 gives "Ficha de Clientes (125)".
        Ayuda.Text = "Ficha de " & vTabla & " (" & vContactoID & ")"
    End Sub
#End Region
End Class

Imports NorviNor.CRM.DAO

' Training-contract data of a contact: its card data (DTOCliente), its ContactosSS row, its workers (Personas) and sales.
Partial Public Class frmContactos3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads three sources in turn: the contact card into c, its ContactosSS row into s, then the
    ''' workers and sales grids. c and s stay in fields so that btnGrabarD_Click can write them
    ''' back.
    ''' </summary>
    Private Sub frmContactos3_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Post items are loaded before any SelectedValue assignment, so the stored post codes set
        ' later can find their items.
        NorviNor.CRM.BC.Base.CargarCargos(cboCargo, cboCargoRL)
        c = DAOContactos.GetByIDandType(ContactoID, ContactoTipo)
        ' With no contact found, an empty DTO leaves the fields blank instead of failing on
        ' Nothing.
        If c Is Nothing Then c = New NorviNor.CRM.DTO.DTOCliente
        txtCIF.Text = c.CIF : txtNombre.Text = c.Nombre : txtAlias.Text = c.AliasC : txtDomicilio.Text = c.Direccion : txtCP.Text = c.CP
        txtPoblacion.Text = c.Poblacion : txtProvincia.Text = c.Provincia : txtTelefono1.Text = c.Telefono1 : txtTelefono2.Text = c.Telefono2
        txtMovil.Text = c.Movil : txtEmail.Text = c.Email : txtContacto.Text = c.Contacto : cboCargo.SelectedValue = NoNulos(c.ContactoCargo)
        txtSaldo.Text = NoNulos(c.Saldo) : txtEmpleados.Text = NoNulos(c.Empleados) : txtCnae.Text = c.CNAE : txtCampoLibre.Text = c.CampoLibre
        FConstitucion.Text = fmtFecha(c.Nacimiento)
        ' If() takes the stored row or, when there is none, a new one that already carries the
        ' contact's type and ID, so saving can insert it.
        s = If(DAOContactosSS.GetByTipoAndID(ContactoTipo, ContactoID), New ContactosSS With {.ContactoTipo = ContactoTipo, .ContactoId = ContactoID})
        txtCtaCotSS.Text = s.CtaCotizacionSS : txtRL.Text = s.RepLegal : txtNifRL.Text = s.NifRL : txtTelRL.Text = s.RLTel : txtEmailRL.Text = s.RLEmail
        cboCargoRL.SelectedValue = NoNulos(s.RLCargo) : txtIBAN.Text = s.IBAN : txtContactoBanco.Text = s.BancoContacto : txtTelBanco.Text = s.BancoTel
        txtEmailBanco.Text = s.BancoEmail : txtAsesoria.Text = s.Gestoria : txtContactoAsesoria.Text = s.GestoriaContacto : txtTelAsesoria.Text = s.GestoriaTel
        txtEmailAsesoria.Text = s.GestoriaEmail : chkRLT.Checked = NoNulosBool(s.RLT) : txtNombreRLT.Text = s.RLTNombre : txtTelRLT.Text = s.RLTTel
        txtRLT.Text = s.RLTEmail : txtNotasT.Text = s.Notas
        Text = "Datos para Contratos de Formación - " & c.Nombre
        CargarTrabajadores()
        ' The sales grid shows the sales for this contact ID and type and is filled only on load.
        GridV.DataSource = DAOContactos.VentasXCliente(ContactoID, ContactoTipo)
    End Sub

    Private Sub CargarTrabajadores()
        DAOPersonas.GetPersonasByContactoTipoAndContactoID(Grid, ContactoTipo, ContactoID)
    End Sub

    Private Sub btnGrabarD_Click(sender As Object, e As EventArgs) Handles btnGrabarD.Click
        ' The key is set again so that the row, whether read or created at load, points at this
        ' contact.
        s.ContactoTipo = ContactoTipo : s.ContactoId = ContactoID
        s.CtaCotizacionSS = txtCtaCotSS.Text : s.RepLegal = txtRL.Text : s.NifRL = txtNifRL.Text : s.RLTel = txtTelRL.Text : s.RLEmail = txtEmailRL.Text
        s.RLCargo = NoNulos(cboCargoRL.SelectedValue) : s.IBAN = txtIBAN.Text : s.BancoContacto = txtContactoBanco.Text : s.BancoTel = txtTelBanco.Text
        s.BancoEmail = txtEmailBanco.Text : s.Gestoria = txtAsesoria.Text : s.GestoriaContacto = txtContactoAsesoria.Text : s.GestoriaTel = txtTelAsesoria.Text
        s.GestoriaEmail = txtEmailAsesoria.Text : s.RLT = chkRLT.Checked : s.RLTNombre = txtNombreRLT.Text : s.RLTTel = txtTelRLT.Text
        s.RLTEmail = txtRLT.Text : s.Notas = txtNotasT.Text
        ' A positive ContactoSSId marks a stored row, which is updated; otherwise the row is
        ' inserted unless one already exists.
        If s.ContactoSSId > 0 Then DAOContactosSS.Update(s) Else DAOContactosSS.InsertIfNotExist(s)
        ' Parameters bind by position from @p0 to @p17, with the ID last, and the table comes from
        ' TablaContactos for the contact type. A non-numeric employee count or a non-date
        ' constitution date is written as Nothing; for example, "12" saves 12 and "doce" saves
        ' nothing. Saldo is shown at load but is not part of this update.
        EjecutaP("UPDATE " & TablaContactos(ContactoTipo) & " SET CIF=@p0, Nombre=@p1, Alias=@p2, Direccion=@p3, CP=@p4, Poblacion=@p5, Provincia=@p6, Telefono1=@p7, Telefono2=@p8, " &
            "Movil=@p9, Email=@p10, Contacto=@p11, ContactoCargo=@p12, Empleados=@p13, CNAE=@p14, CampoLibre=@p15, Nacimiento=@p16 WHERE ID=@p17",
            txtCIF.Text, txtNombre.Text, txtAlias.Text, txtDomicilio.Text, txtCP.Text, txtPoblacion.Text, txtProvincia.Text, txtTelefono1.Text, txtTelefono2.Text,
            txtMovil.Text, txtEmail.Text, txtContacto.Text, NoNulos(cboCargo.SelectedValue), If(IsNumeric(txtEmpleados.Text), CObj(CInt(txtEmpleados.Text)), Nothing),
            txtCnae.Text, txtCampoLibre.Text, If(IsDate(FConstitucion.Text), CObj(CDate(FConstitucion.Text)), Nothing), ContactoID)
    End Sub

    ' A worker is a person of the contact whose post is a worker's (Cargos starting "T"); frmPersonas edits it.
    Private Sub AbrirTrabajador(id As Long)
        ' PersonaId 0 opens frmPersonas for a new person, and the contact type and ID tie that
        ' person to this contact. Using disposes the dialog once it closes.
        Using f As New frmPersonas With {.PersonaId = id, .ContactoTipo = ContactoTipo, .ContactoId = ContactoID}
            f.ShowDialog()
        End Using
        ' The workers grid is reloaded whatever the dialog's outcome, so added or edited persons
        ' show up.
        CargarTrabajadores()
    End Sub

    Private Sub btnNuevoTrabajador_Click(sender As Object, e As EventArgs) Handles btnNuevoTrabajador.Click
        AbrirTrabajador(0)
    End Sub

    Private Sub btnEditar_Click(sender As Object, e As EventArgs) Handles btnEditar.Click, Grid.DoubleClick
        ' The edit button and a double click share this handler. The ID cell of the current row
        ' picks the person.
        If Grid.CurrentRow IsNot Nothing Then AbrirTrabajador(NoNulosN(Grid.CurrentRow.Cells("ID").Value))
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Close()
    End Sub

    Private Sub frmContactos3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then Close()
    End Sub

    Private Sub campo_GotFocus(sender As Object, e As EventArgs) Handles txtAlias.GotFocus, txtCIF.GotFocus, txtCP.GotFocus, txtCampoLibre.GotFocus, txtCnae.GotFocus, txtContacto.GotFocus,
        txtCtaCotSS.GotFocus, txtDomicilio.GotFocus, txtEmail.GotFocus, txtEmailBanco.GotFocus, txtEmpleados.GotFocus, txtMovil.GotFocus, txtNifRL.GotFocus, txtNombre.GotFocus,
        txtPoblacion.GotFocus, txtProvincia.GotFocus, txtRL.GotFocus, txtSaldo.GotFocus, txtTelBanco.GotFocus, txtTelefono1.GotFocus, txtTelefono2.GotFocus
        ' sender is late-bound, so any handled text box gets the focus colour. SelectAll lets
        ' typing replace the whole value.
        sender.backcolor = vvvColorF
        sender.selectall()
    End Sub
    Private Sub campo_LostFocus(sender As Object, e As EventArgs) Handles txtAlias.LostFocus, txtCIF.LostFocus, txtCP.LostFocus, txtCampoLibre.LostFocus, txtCnae.LostFocus, txtContacto.LostFocus,
        txtCtaCotSS.LostFocus, txtDomicilio.LostFocus, txtEmail.LostFocus, txtEmailBanco.LostFocus, txtEmpleados.LostFocus, txtMovil.LostFocus, txtNifRL.LostFocus, txtNombre.LostFocus,
        txtPoblacion.LostFocus, txtProvincia.LostFocus, txtRL.LostFocus, txtSaldo.LostFocus, txtTelBanco.LostFocus, txtTelefono1.LostFocus, txtTelefono2.LostFocus
        ' Restores the normal colour when the field is left.
        sender.backcolor = vvvColorE
    End Sub
    Private Sub campo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtAlias.KeyDown, txtCIF.KeyDown, txtCP.KeyDown, txtCampoLibre.KeyDown, txtCnae.KeyDown, txtContacto.KeyDown,
        txtCtaCotSS.KeyDown, txtDomicilio.KeyDown, txtEmail.KeyDown, txtEmailBanco.KeyDown, txtEmpleados.KeyDown, txtMovil.KeyDown, txtNifRL.KeyDown, txtNombre.KeyDown,
        txtPoblacion.KeyDown, txtProvincia.KeyDown, txtRL.KeyDown, txtSaldo.KeyDown, txtTelBanco.KeyDown, txtTelefono1.KeyDown, txtTelefono2.KeyDown, cboCargo.KeyDown, cboCargoRL.KeyDown
        ' SelectNextControl moves through tab stops, including nested controls, and wraps round:
        ' Enter goes forward and Up goes back. The two post combos take part in this navigation
        ' but not in the colour handlers.
        If e.KeyCode = Keys.Enter Then SelectNextControl(sender, True, True, True, True)
        If e.KeyCode = Keys.Up Then SelectNextControl(sender, False, True, True, True)
    End Sub
End Class

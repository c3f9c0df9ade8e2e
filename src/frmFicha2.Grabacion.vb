' Saves the contact card shown on the form back to the database, and loads the contact's bank
' accounts into a grid. GrabarRegistro builds one UPDATE statement for the table named in vTabla
' from the form's controls, keyed by ContactoID. It then saves the ContactosSS record and reloads
' addresses when that tab is showing. It also adds the contact to the selected campaign's work
' list if absent, and stores a Robinson entry when that box is checked. ValorSql quotes values for
' the statement, and CargarCuentas fills GridC with the contact's accounts and entity names.
Imports Google.Apis.Calendar.v3.Data
Imports NorviNor.Utils.Extensions
Imports NorviNor.Utils
Imports NorviNor.CRM.DAO
Imports NorviNor.CRM.BC
Imports NorviNor.CRM.DTO

Partial Public Class frmFicha2
    Inherits System.Windows.Forms.Form


    Private Sub GrabarRegistro()
        ' Nothing is written while SWCargando is set.
        If SWCargando Then Exit Sub
        ' Val gives 0 for text that is not numeric, so an empty, non-numeric, zero or negative
        ' ContactoID ends the save here.
        If Val(ContactoID) <= 0 Then Exit Sub
        ' When nc.Abierto is true, this call only runs CerrarCaracteristicas and returns without
        ' writing the record.
        If nc.Abierto Then CerrarCaracteristicas() : Exit Sub
        Dim Sql As String

        ' Every assignment ends with a comma or vCo except the last one (Emails), so the WHERE
        ' clause can follow it directly.
        Sql = "UPDATE " & vTabla & " SET "
        ' CIF, CP, the two phones and Fax are quoted inline, with apostrophes doubled as ValorSql
        ' does, rather than going through preTexto.
        Sql &= "CIF='" & txt_CIF.Text.Replace("'", "''") & "',"
        Sql &= "Nombre=" & preTexto(txt_Nombre.Text) & ","
        Sql &= "Tratamiento=" & preTexto(txtTratamiento.Text) & ","
        Sql &= "NombrePropio=" & preTexto(txtNombrePropio.Text) & ","
        Sql &= "Codigo=" & preTexto(txtNemonico.Text) & ","
        Sql &= "Descripcion=" & preTexto(txtAbreviado.Text) & ","
        ' Address columns are written only when btnNuevaDireccion.Tag is empty; otherwise the
        ' stored address is left as it is.
        If btnNuevaDireccion.Tag = "" Then
            Sql &= "TipoVia=" & ValorSql(CboTipoVia.SelectedValue) & ","
            Sql &= "Direccion=" & preTexto(txt_Direccion.Text) & ","
            Sql &= "DireccionL1=" & preTexto(txt_Direccion1.Text) & ","
            Sql &= "Poblacion=" & preTexto(txt_Poblacion.Text) & ","
            Sql &= "CP='" & txt_CPostal.Text.Replace("'", "''") & "',"
            Sql &= "Provincia=" & preTexto(txt_Provincia.Text) & ","
            Sql &= "Pais=" & ValorSql(cboPais.SelectedValue) & ","
        End If
        Sql &= "ContactoDia =" & preTexto(DiasLlamadas()) & ","
        Sql &= "EnvioDia  =" & preTexto(DiasEnvios()) & ","
        Sql &= "ContactoOrden  =" & preTexto(OrdenLlamadas()) & ","
        Sql &= "Email=" & preTexto(txt_Email.Text) & ","
        Sql &= "Desde=" & preTexto(Desde.Text) & ","
        Sql &= "Hasta=" & preTexto(Hasta.Text) & ","
        Sql &= "Desde2=" & preTexto(Desde2.Text) & ","
        Sql &= "Hasta2=" & preTexto(Hasta2.Text) & ","
        Sql &= "Latitud=" & preTexto(txtLat.Text) & ","
        Sql &= "Longitud=" & preTexto(txtLong.Text) & ","
        Sql &= "Web=" & preTexto(txtWeb.Text) & vCo
        Sql &= "Facebook=" & preTexto(txtFacebook.Text) & vCo
        Sql &= "Twitter=" & preTexto(txttwitter.Text) & vCo
        Sql &= "Skype=" & preTexto(txtSkype.Text) & vCo
        Sql &= "Talk=" & preTexto(txtTalk.Text) & vCo
        Sql &= "CampoLibre=" & preTexto(txtCampoLibre.Text) & vCo
        Sql &= "Tarjeta=" & preTexto(txtTarjeta.Text) & vCo
        Sql &= "Validez=" & preTexto(txtValidez.Text) & vCo
        Sql &= "TipoID=" & ValorSql(lblTipoID.Tag) & ","
        ' When blocked, the date and reason are added only if valid or selected, so earlier values
        ' stay in place otherwise. When not blocked, the date becomes null, the reason and user
        ' become empty strings, and the flag becomes 0.
        If chkBloqueado.Checked Then
            If IsDate(FechaBloqueo.Text) Then
                Sql &= "BloqueoF=" & FecSql(FechaBloqueo.Text) & ","
            End If
            If Not IsNothing(cboMotivoBloq.SelectedValue) Then
                Sql &= "BloqueoM=" & ValorSql(cboMotivoBloq.SelectedValue) & ","
            End If
            Sql &= "BloqueoU=" & ValorSql(lblBloqueo.Tag) & ","
            Sql &= "Bloqueo=1,"
        Else
            Sql &= "BloqueoF=null,"
            Sql &= "BloqueoM='',"
            Sql &= "BloqueoU='',"
            Sql &= "Bloqueo=0,"
        End If


        Sql &= "Ruta=" & preTexto(cboRutas.SelectedValue) & ","
        Sql &= "Alta=" & FecHoraSql(Alta.Text) & ","
        Sql &= "Nacimiento=" & FecSql(Nacimiento.Text) & ","
        Sql &= "FechaC=" & FecSql(FechaC.Text) & ","
        Sql &= "FechaM=" & FecSql(FechaM.Text) & ","
        Sql &= "Saldo=" & numSql(Saldo.Text) & ","
        Sql &= "Edad=" & fsqEntero(Edad.Text) & ","
        Sql &= "Edada=" & fsqEntero(EdadA.Text) & ","
        ' Diap is written only for the Clientes table.
        If vTabla = "Clientes" Then
            Sql &= "Diap=" & fsqEntero(DiaP.Text) & ","
        End If
        Sql &= "Sexo=" & ValorSql(lblSexo.Tag) & ","
        Sql &= "ECivil=" & ValorSql(cboEC.SelectedValue) & ","
        Sql &= "Telefono1='" & txt_Telefono.Text.Replace("'", "''") & "',"
        Sql &= "Telefono2='" & txt_Telefono1.Text.Replace("'", "''") & "',"
        Sql &= "Movil=" & preTexto(txtMovil.Text) & vCo
        Sql &= "Fax='" & txtFax.Text.Replace("'", "''") & "',"
        ' An empty or unparseable vacation date is stored as null instead of passing the text to
        ' FecSql.
        If IsDate(FecVacDesde.Text) Then
            Sql &= "FecVacDesde=" & FecSql(FecVacDesde.Text) & ","
        Else
            Sql &= "FecVacDesde=null,"
        End If
        If IsDate(FecVacHasta.Text) Then
            Sql &= "FecVacHasta=" & FecSql(FecVacHasta.Text) & ","
        Else
            Sql &= "FecVacHasta=null,"
        End If
        Sql &= "Nota=" & preTexto(Nota.Text) & ","
        Sql &= "Oficina=" & preTexto(cboOficinas.SelectedValue) & ","
        Sql &= "UltimaC=" & preTexto(cboCampanaU.SelectedValue) & ","
        Sql &= "UltimaL=" & preTexto(cboListaU.SelectedValue) & ","
        Sql &= "UltimoO=" & preTexto(cboOperadorU.SelectedValue) & ","

        Sql &= "Adeudo=" & preTexto(cboMandato.SelectedValue) & ","
        Sql &= "FecMandato=" & FecSql(FechaMandato.Text) & ","
        Sql &= "Deudor=" & preTexto(txtDeudor.Text) & ","
        Sql &= "FMandato=" & preTexto(txtFirmaMandato.Text) & ","

        Sql &= "DatosAno=" & fsqEntero(DatosAno.Text) & ","
        Sql &= "Empleados=" & fsqEntero(Empleados.Text) & ","
        Sql &= "pdto1=" & numSql(numDTOPP.Text) & ","
        Sql &= "pdto2=" & numSql(numDTOESP.Text) & ","
        Sql &= "Portes=" & numSql(numPortes.Text) & ","
        Sql &= "TipoRE=" & ValorSql(NoNulos(txtRE.Text)) & ","
        Sql &= "Facturacion=" & numSql(Facturacion.Text) & ","
        Sql &= "Capital=" & numSql(Capital.Text) & ","
        Sql &= "Ebitda=" & numSql(Ebitda.Text) & ","
        Sql &= "Resultado=" & numSql(Resultado.Text) & ","
        Sql &= "PatrimonioNeto=" & numSql(Patrimonio.Text) & ","
        Sql &= "VA=" & numSql(ValorA.Text) & ","
        Sql &= "Alias=" & preTexto(txtAlias.Text) & ","
        Sql &= "Contacto=" & preTexto(txtContacto.Text) & ","   'contactos
        Sql &= "ContactoCargo=" & ValorSql(cboCargo.SelectedValue) & "," 'contactos
        Sql &= "CarneC=" & preTexto(cboTipoCC.SelectedValue) & ","
        Sql &= "CarneM=" & preTexto(cboTipoCM.SelectedValue) & ","
        Sql &= "Actividad=" & ValorSql(cboActividad.SelectedValue) & ","
        Sql &= "Origen=" & ValorSql(cboRelacion.SelectedValue) & ","
        Sql &= "Zona=" & ValorSql(cboZona.SelectedValue) & ","
        Sql &= "FP=" & ValorSql(cboFP.SelectedValue) & ","
        Sql &= "TipoClte=" & ValorSql(cboTclte.SelectedValue) & ","
        Sql &= "Tipo=" & ValorSql(cboTipo1.SelectedValue) & ","
        Sql &= "Categoria=" & ValorSql(cboCategoria.SelectedValue) & ","
        Sql &= "Prioridad=" & ValorSql(cboPrioridad.SelectedValue) & ","
        Sql &= "Colaborador=" & ValorSql(cboColaboradores.SelectedValue) & ","
        Sql &= "CNAE=" & ValorSql(cboCNAE.SelectedValue) & ","
        Sql &= "SPS=" & ValorSql(cboSIC.SelectedValue) & ","
        ' A CheckState joined with & gives its numeric value: Unchecked 0, Checked 1,
        ' Indeterminate 2.
        Sql &= "AceptaFax=" & chkFax.CheckState & ", "
        Sql &= "Robinson=" & chkRobinson.CheckState & ", "
        Sql &= "LOPD=" & chkLOPD.CheckState & ", "
        Sql &= "SMS=" & chkSMS.CheckState & ", "
        Sql &= "Correspondencia=" & chkCorreo.CheckState & ", "
        Sql &= "Emails=" & chkEmails.CheckState & " "

        ' The update is limited to the row whose ID equals ContactoID.
        Sql &= " WHERE ID=" & ContactoID.ToString

        ' A result of 0 from EjecutaBD is treated as a failed update and reported with errUpdate.
        ' The steps below still run either way.
        If EjecutaBD(Sql, False) = 0 Then
            errUpdate("A5U")
        End If

        GrabarContactosSS()

        ' Addresses are reloaded only if the tab currently selected is titled "Direcciones".
        If Pestanas.SelectedTab.Text = "Direcciones" Then CargarDirecciones()

        'RELLENO LISTA TRABAJO DENTRO DE REGISTRO_CAMPLIB
        Dim vCampana, vLista As String
        ' A missing selection becomes an empty string, so the work-list step below is skipped.
        If IsNothing(cboCampanaU.SelectedValue) = False Then
            vCampana = cboCampanaU.SelectedValue
        Else
            vCampana = ""
        End If

        If IsNothing(cboListaU.SelectedValue) = False Then
            vLista = cboListaU.SelectedValue
        Else
            vLista = ""
        End If

        ' Both campaign and list must be chosen. The contact is inserted only when
        ' ExistContactoAtCampanaLista returns 0 or less, so saving again does not add a second
        ' entry.
        If vCampana <> "" And vLista <> "" Then
            'insertar contacto en ListaTrabajo
            If DAOListasTrabajo.ExistContactoAtCampanaLista(
                vCampana, vLista, ContactoTipo, ContactoID) <= 0 Then
                DAOListasTrabajo.InsertNewContactoFromContactoIdAndContactoTipo(
                    ContactoTipo, ContactoID, vCampana, vLista, "*", "", "", "")
            End If
        End If

        ' A checked Robinson box records all three opt-outs. Telefono, Telefono1, Movil and Fax
        ' map to TELEFONO1 to TELEFONO4. Sector, campaign, list and operator come from the vvv
        ' variables, not from the combos on this form.
        If chkRobinson.Checked Then
            Dim ro As Robinson = New Robinson
            With ro
                .NoCorreo = True
                .NoTelefono = True
                .NoSMS = True
                .TELEFONO1 = txt_Telefono.Text
                .TELEFONO2 = txt_Telefono1.Text
                .TELEFONO3 = txtMovil.Text
                .TELEFONO4 = txtFax.Text
                .Email = txt_Email.Text
                .NIF = txt_CIF.Text
                .ContactoTipo = ContactoTipo
                .ContactoID = ContactoID
                .Sectores = vvvCampanaSector
                .Campana = vvvUsuCampana
                .Lista = vvvUsuLista
                .Operador = vvvUsu
                .Alta = Now
                .Fecha = Now

                ' Nacimiento stays unset when the text is not a valid date.
                If IsDate(Nacimiento.Text) Then
                    .Nacimiento = CDate(Nacimiento.Text)
                End If
            End With

            ' InsertIfNotExists is used, so repeated saves with the box checked do not depend on a
            ' prior check here.
            BCRobinson.InsertIfNotExists(ro)
        End If
    End Sub

    ''' <summary>
    ''' Convert.ToString turns Nothing into an empty string, so a missing value becomes ''. For
    ''' example, O'Brien becomes 'O''Brien'.
    ''' </summary>
    Private Shared Function ValorSql(valor As Object) As String
        Return "'" & Convert.ToString(valor).Replace("'", "''") & "'"
    End Function

    ''' <summary>
    ''' An existing record is loaded by type and ID, or a new one is created. ContactoSSId is then
    ''' overwritten with vContactoSSId, so the choice between Update and InsertIfNotExist below
    ''' depends on vContactoSSId, not on whether the lookup found a row.
    ''' </summary>
    Private Sub GrabarContactosSS()
        Dim Ficha As ContactosSS = New ContactosSS
        Ficha = DAOContactosSS.GetByTipoAndID(ContactoTipo, ContactoID)
        If IsNothing(Ficha) Then
            Ficha = New ContactosSS
            Ficha.ContactoSSId = 0
        End If
        Ficha.ContactoSSId = vContactoSSId
        Ficha.ContactoTipo = ContactoTipo
        Ficha.ContactoId = ContactoID
        ' The fields are copied from the text boxes on every save, so empty boxes overwrite stored
        ' values with empty text.
        Ficha.RepLegal = txtRepLegal.Text
        Ficha.NifRL = txtNifRL.Text
        Ficha.CtaCotizacionSS = txtCtaCotizacionSS.Text
        Ficha.Gestoria = txtGestoria.Text
        Ficha.TitularCta = txtCtaTitular.Text
        Ficha.CampoLibre = txtCampoLibrePlus.Text

        If Ficha.ContactoSSId > 0 Then
            DAOContactosSS.Update(Ficha)
        Else
            DAOContactosSS.InsertIfNotExist(Ficha)
        End If
    End Sub

    Private Sub CargarCuentas()
        ' A ContactoID that is zero or negative is reset to 0 before it goes into the query.
        If Not ContactoID > 0 Then ContactoID = 0
        Dim Sql As String
        Sql = "SELECT "
        Sql += " Entidades.Nombre as NEntidad, "
        Sql += " ClientesCtas.IBAN1, "
        Sql += " ClientesCtas.IBAN2, "
        Sql += " ClientesCtas.IBAN3, "
        Sql += " ClientesCtas.IBAN4, "
        Sql += " ClientesCtas.IBAN5, "
        Sql += " ClientesCtas.IBAN6, "
        Sql += " ClientesCtas.ID, "
        Sql += " ClientesCtas.Activa, "
        Sql += " ClientesCtas.Cliente "
        Sql += "  from ClientesCtas "
        ' The left join on IBAN2 = Codigo keeps accounts whose bank code has no matching entity;
        ' their NEntidad is null.
        Sql += "  left join Entidades "
        Sql += " on ClientesCtas.IBAN2=Entidades.Codigo "
        Sql += " where Cliente = " & fsqEntero(ContactoID)
        ' Rows are ordered by account ID, so they appear in the order they were created when IDs
        ' increase.
        Sql += " order by ClientesCtas.ID "
        GridC.DataSource = ObtenerDatos(Sql)
        ' With no accounts, the new-account button is clicked and the grid is hidden. The method
        ' exits before setting column alignment.
        If GridC.RowCount <= 0 Then
            btnBuevaC.PerformClick()
            GridC.Visible = False
            Exit Sub
        End If
        ' Every column is centered except one named "Nombre".
        For n As Integer = 0 To GridC.Columns.Count - 1
            If GridC.Columns(n).Name <> "Nombre" Then
                GridC.Columns(n).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            End If
        Next
        GridC.Visible = True
    End Sub
End Class

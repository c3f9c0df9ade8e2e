Imports System.Data.SqlClient
Imports NorviNor.CRM.Acciones
Imports DamienG.Security.Cryptography
Imports NorviNor.CRM.Cuestionarios
Imports NorviNor.CRM.Mantenimientos
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Scripting

Partial Public Class frmFicha1
    Inherits System.Windows.Forms.Form

#Region "Botonera"
    ''' <summary>
    ''' Loads the row whose ID is vContactoID from the table named in vTabla and fills the form with
    ''' it, or clears the form when no row comes back. Both paths then set the flag-driven buttons
    ''' and refresh the payment frame, the accounts and the selected tab. If vTabla is empty,
    ''' nothing is read or cleared.
    ''' </summary>
    Private Sub LeerRegistro()
        If vTabla = "" Then Exit Sub

        Dim Sql As String

        Sql = "SELECT "
        Sql = Sql & vTabla & ".*"
        Sql = Sql & " FROM " & vTabla

        ' The filter uses only the numeric ID, so at most one row is expected, and only Rows(0) is
        ' read below.
        Sql = Sql & " WHERE ID=" & vContactoID
        Dim TbEjercicio As New DataTable
        TbEjercicio = ObtenerDatos(Sql)

        lblBandera.Image = Nothing
        ' Puntero counts from zero, so the counter shows it plus one: a Puntero of 0 displays as
        ' record 1.
        lblRegistro.Text = fsqEntero(Puntero + 1)

        NotaHistorico.Text = ""

        If TbEjercicio.Rows.Count > 0 Then
            lblID.Text = fsqEntero(NoNulosN(TbEjercicio.Rows(0)("ID")))
            ' vContactoID is reassigned from the row that was read, so later code in the form
            ' works with the ID exactly as stored.
            vContactoID = NoNulosN(TbEjercicio.Rows(0)("ID"))
            ' The body frame is enabled here, but it can be disabled again further down if the
            ' contact already exists as a client.
            FrameCuerpo.Enabled = True

            txt_CIF.Text = NoNulos(TbEjercicio.Rows(0)("CIF").ToString)
            txtTratamiento.Text = NoNulos(TbEjercicio.Rows(0)("Tratamiento"))
            txtNombrePropio.Text = NoNulos(TbEjercicio.Rows(0)("NombrePropio"))
            txt_Nombre.Text = NoNulos(TbEjercicio.Rows(0)("Nombre").ToString)
            txtAbreviado.Text = NoNulos(TbEjercicio.Rows(0)("Descripcion"))
            txtNemonico.Text = NoNulos(TbEjercicio.Rows(0)("Codigo"))
            txt_Direccion.Text = NoNulos(TbEjercicio.Rows(0)("Direccion").ToString)
            ' Unlike most neighbouring fields, these columns are read straight with ToString and
            ' are not passed through NoNulos.
            txt_Direccion1.Text = TbEjercicio.Rows(0)("Direccionl1").ToString
            txt_CPostal.Text = TbEjercicio.Rows(0)("CP").ToString
            txt_Provincia.Text = TbEjercicio.Rows(0)("Provincia").ToString
            txt_Poblacion.Text = TbEjercicio.Rows(0)("Poblacion").ToString
            txt_Telefono.Text = TbEjercicio.Rows(0)("Telefono1").ToString
            txt_Telefono1.Text = TbEjercicio.Rows(0)("Telefono2").ToString
            txtFax.Text = TbEjercicio.Rows(0)("Fax").ToString
            txtMovil.Text = TbEjercicio.Rows(0)("Movil").ToString
            txtAlias.Text = NoNulos(TbEjercicio.Rows(0)("Alias").ToString)
            txtContacto.Text = NoNulos(TbEjercicio.Rows(0)("Contacto").ToString)
            txtTel1C.Text = NoNulos(TbEjercicio.Rows(0)("ContactoTel1").ToString)
            txtTel2C.Text = NoNulos(TbEjercicio.Rows(0)("ContactoTel2").ToString)
            txtExtC.Text = NoNulos(TbEjercicio.Rows(0)("ContactoExt").ToString)
            txtMovilC.Text = NoNulos(TbEjercicio.Rows(0)("ContactoMovil").ToString)
            txtMailC.Text = NoNulos(TbEjercicio.Rows(0)("ContactoEMail").ToString)
            cboCargo.SelectedValue = NoNulos(TbEjercicio.Rows(0)("ContactoCargo").ToString)
            cboPais.SelectedValue = NoNulos(TbEjercicio.Rows(0)("Pais").ToString)
            cboMandato.Text = NoNulos(TbEjercicio.Rows(0)("Adeudo"))
            ' Date columns go through fmtFecha, and amounts go through Fmt2D or fsqEntero. The
            ' text boxes therefore hold formatted strings, not raw column values.
            FechaMandato.Text = fmtFecha(TbEjercicio.Rows(0)("FecMandato"))
            txtDeudor.Text = NoNulos(TbEjercicio.Rows(0)("Deudor"))
            txtFirmaMandato.Text = NoNulos(TbEjercicio.Rows(0)("FMandato"))
            Desde.Text = TbEjercicio.Rows(0)("Desde").ToString
            Hasta.Text = TbEjercicio.Rows(0)("Hasta").ToString
            txt_Email.Text = NoNulos(TbEjercicio.Rows(0)("Email").ToString)
            txtWeb.Text = NoNulos(TbEjercicio.Rows(0)("Web").ToString)
            txtFacebook.Text = NoNulos(TbEjercicio.Rows(0)("Facebook").ToString)
            txttwitter.Text = NoNulos(TbEjercicio.Rows(0)("Twitter").ToString)
            txtSkype.Text = NoNulos(TbEjercicio.Rows(0)("Skype").ToString)
            txtTalk.Text = NoNulos(TbEjercicio.Rows(0)("Talk").ToString)

            txtTarjeta.Text = NoNulos(TbEjercicio.Rows(0)("Tarjeta").ToString)
            txtValidez.Text = NoNulos(TbEjercicio.Rows(0)("Validez").ToString)

            Alta.Text = fmtFecha(TbEjercicio.Rows(0)("Alta"))
            Saldo.Text = fsqEntero(NoNulos(TbEjercicio.Rows(0)("Saldo")))

            Nacimiento.Text = fmtFecha(TbEjercicio.Rows(0)("Nacimiento"))
            FechaC.Text = fmtFecha(TbEjercicio.Rows(0)("FechaC"))
            FechaM.Text = fmtFecha(TbEjercicio.Rows(0)("FechaM"))

            Edad.Text = fsqEntero(TbEjercicio.Rows(0)("Edad").ToString)
            EdadA.Text = fsqEntero(TbEjercicio.Rows(0)("EdadA").ToString)

            Nota.Text = CStr(TbEjercicio.Rows(0)("Nota").ToString)

            DatosAno.Text = fsqEntero(NoNulosN(TbEjercicio.Rows(0)("DatosAno")))
            Empleados.Text = fsqEntero(NoNulosN(TbEjercicio.Rows(0)("Empleados")))

            Facturacion.Text = Fmt2D(NoNulosN(TbEjercicio.Rows(0)("Facturacion")))
            Capital.Text = Fmt2D(NoNulosN(TbEjercicio.Rows(0)("Capital")))
            Ebitda.Text = Fmt2D(NoNulosN(TbEjercicio.Rows(0)("Ebitda")))
            Resultado.Text = Fmt2D(NoNulosN(TbEjercicio.Rows(0)("Resultado")))
            Patrimonio.Text = Fmt2D(NoNulosN(TbEjercicio.Rows(0)("PatrimonioNeto")))
            ValorA.Text = Fmt2D(NoNulosN(TbEjercicio.Rows(0)("VA")))

            ' Lookup combos are positioned by their bound value (the stored code), not by their
            ' display text.
            cboTipoCC.SelectedValue = NoNulos(TbEjercicio.Rows(0)("CarneC").ToString)
            cboTipoCM.SelectedValue = NoNulos(TbEjercicio.Rows(0)("CarneM").ToString)
            cboEC.SelectedValue = NoNulos(TbEjercicio.Rows(0)("ECivil").ToString)

            cboActividad.SelectedValue = NoNulos(TbEjercicio.Rows(0)("Actividad").ToString)
            cboActividad.SelectedItem = cboActividad.SelectedIndex
            cboRelacion.SelectedValue = NoNulos(TbEjercicio.Rows(0)("Origen").ToString)
            cboRelacion.SelectedItem = cboRelacion.SelectedIndex
            cboTipo1.SelectedValue = NoNulos(TbEjercicio.Rows(0)("Tipo").ToString)
            cboTipo1.SelectedItem = cboTipo1.SelectedIndex
            cboTclte.SelectedValue = NoNulos(TbEjercicio.Rows(0)("TipoClte").ToString)
            cboTclte.SelectedItem = cboTclte.SelectedIndex
            cboZona.SelectedValue = NoNulos(TbEjercicio.Rows(0)("Zona").ToString)
            cboZona.SelectedItem = cboZona.SelectedIndex
            cboFP.SelectedValue = NoNulos(TbEjercicio.Rows(0)("FP"))
            cboFP.SelectedItem = cboFP.SelectedIndex

            cboCNAE.SelectedValue = NoNulos(TbEjercicio.Rows(0)("CNAE"))
            cboSIC.SelectedValue = NoNulos(TbEjercicio.Rows(0)("SPS"))
            CboTipoVia.SelectedValue = NoNulos(TbEjercicio.Rows(0)("TipoVia"))

            cboColaboradores.SelectedValue = NoNulos(TbEjercicio.Rows(0)("Colaborador"))

            ' These bit columns are checked for DBNull one by one, and a null counts as unchecked.
            ' AceptaFax below gets the same kind of result through NoNulosBool.
            If Not IsDBNull(TbEjercicio.Rows(0)("Robinson")) Then
                chkRobinson.Checked = TbEjercicio.Rows(0)("Robinson")
            Else
                chkRobinson.Checked = False
            End If

            If Not IsDBNull(TbEjercicio.Rows(0)("LOPD")) Then
                chkLOPD.Checked = TbEjercicio.Rows(0)("LOPD")
            Else
                chkLOPD.Checked = False
            End If

            If Not IsDBNull(TbEjercicio.Rows(0)("SMS")) Then
                chkSMS.Checked = TbEjercicio.Rows(0)("SMS")
            Else
                chkSMS.Checked = False
            End If

            If Not IsDBNull(TbEjercicio.Rows(0)("Correspondencia")) Then
                chkCorreo.Checked = TbEjercicio.Rows(0)("Correspondencia")
            Else
                chkCorreo.Checked = False
            End If

            If Not IsDBNull(TbEjercicio.Rows(0)("Emails")) Then
                chkEmails.Checked = TbEjercicio.Rows(0)("Emails")
            Else
                chkEmails.Checked = False
            End If

            chkFax.Checked = NoNulosBool(TbEjercicio.Rows(0)("AceptaFax"))

            ' SMS button visibility follows the flag just read. It is set again after both
            ' branches, so the cleared form hides it too.
            btnSMS.Visible = chkSMS.Checked

            ' The stored identity type code picks both the label text and its Tag. A code outside
            ' N, C, E and P matches no case, so the label keeps whatever it showed for the
            ' previous record.
            Select Case NoNulos(TbEjercicio.Rows(0)("TipoID"))
                Case "N"
                    lblTipoID.Text = "NIF"
                    lblTipoID.Tag = "N"
                Case "C"
                    lblTipoID.Text = "CIF"
                    lblTipoID.Tag = "C"
                Case "E"
                    lblTipoID.Text = "NIE"
                    lblTipoID.Tag = "E"
                Case "P"
                    lblTipoID.Text = "PAS"
                    lblTipoID.Tag = "P"
            End Select

            ' The convert button is reset before the client lookup, so a value from an earlier
            ' record cannot carry over.
            btnConvertirClte.Tag = ""
            btnConvertirClte.Text = "Convertir a Cliente"

            ' The client lookup runs only for potential and plain contacts. For any other contact
            ' type the convert button is hidden.
            If ContactoTipo = vvvTipoPotencial Or ContactoTipo = vvvTipoContacto Then
                ' This searches for an existing client with the same name or the same CIF. Clients
                ' with an empty name or an empty CIF are excluded so blank values cannot match.
                Sql = "select id from clientes where (nombre<>'' and cif<>'') and ("
                Sql = Sql & " Nombre = " & preTexto(txt_Nombre.Text)
                Sql = Sql & " or CIF = " & preTexto(txt_CIF.Text) & ")"

                ' The variable now points at the lookup result, so the Dispose call after the If
                ' acts on this table rather than the first one.
                TbEjercicio = ObtenerDatos(Sql)

                If TbEjercicio.Rows.Count > 0 Then
                    ' On a match, the client's ID goes into the button's Tag and caption, for
                    ' example "Cliente (42)". The body frame is then locked so the contact cannot
                    ' be edited.
                    btnConvertirClte.Tag = NoNulosN(TbEjercicio.Rows(0)("ID"))
                    btnConvertirClte.Text = "Cliente (" & btnConvertirClte.Tag & ")"

                    FrameCuerpo.Enabled = False
                End If
            Else
                btnConvertirClte.Visible = False
            End If

        Else
            ' This is the no-row path. Every field and flag is blanked and the body is disabled,
            ' so nothing from the previous record stays on screen.
            FrameCuerpo.Enabled = False
            lblTipoID.Text = "CIF/NIF"
            lblTipoID.Tag = ""

            txt_CIF.Text = ""
            txt_Nombre.Text = ""

            txtTratamiento.Clear()
            txtNombrePropio.Clear()

            txtContacto.Text = ""
            txt_Direccion.Text = ""
            txt_Direccion1.Text = ""
            txt_CPostal.Text = ""
            txt_Provincia.Text = ""
            txt_Poblacion.Text = ""
            txt_Email.Text = ""
            txt_Telefono.Text = ""
            txt_Telefono1.Text = ""
            txtMovil.Clear()
            txtWeb.Clear()
            txtFacebook.Clear()
            txttwitter.Clear()
            txtSkype.Clear()
            txtTalk.Clear()

            Desde.Text = ""
            Hasta.Text = ""

            txtAlias.Clear()
            txtContacto.Clear()
            txtTel1C.Clear()
            txtTel2C.Clear()
            txtExtC.Clear()
            txtMovilC.Clear()
            txtMailC.Clear()

            cboCargo.SelectedValue = ""
            cboPais.SelectedValue = ""

            cboEC.SelectedValue = ""
            cboTipoCC.SelectedValue = ""
            cboTipoCM.SelectedValue = ""

            Nota.Text = ""

            Nacimiento.Text = ""
            FechaC.Text = ""
            FechaM.Text = ""

            Edad.Clear()
            EdadA.Clear()

            cboRelacion.SelectedValue = ""
            ' Each lookup combo is reset twice, first by an empty value and then by assigning -1
            ' to SelectedItem.
            cboRelacion.SelectedItem = -1

            cboActividad.SelectedValue = ""
            cboActividad.SelectedItem = -1

            cboTipo1.SelectedValue = ""
            cboTipo1.SelectedItem = -1

            cboTclte.SelectedValue = ""
            cboTclte.SelectedItem = -1

            cboZona.SelectedValue = ""
            cboZona.SelectedItem = -1

            ' The payment-method combo is the only one reset with the number 0 instead of an empty
            ' string.
            cboFP.SelectedValue = 0
            cboFP.SelectedItem = -1

            cboColaboradores.SelectedItem = -1
            cboColaboradores.SelectedValue = ""

            cboCNAE.SelectedValue = ""
            cboSIC.SelectedValue = ""

            DatosAno.Clear()
            Empleados.Clear()

            Facturacion.Clear()
            Capital.Clear()
            Ebitda.Clear()
            Resultado.Clear()
            Patrimonio.Clear()
            ValorA.Clear()

            txtFax.Clear()
            cboMandato.Text = ""
            FechaMandato.Text = ""
            txtDeudor.Clear()
            txtFirmaMandato.Clear()
            txtTarjeta.Clear()
            txtValidez.Clear()
            Alta.Text = ""
            Saldo.Text = ""

            ' Clearing every flag to False means the button logic below shows the LOPD print
            ' button and disables email and SMS for an empty form.
            chkRobinson.Checked = False
            chkLOPD.Checked = False
            chkSMS.Checked = False
            chkCorreo.Checked = False
            chkEmails.Checked = False
            chkFax.Checked = False
        End If

        TbEjercicio.Dispose()

        ' This runs for both branches, so button state always matches the checkboxes as just
        ' loaded or cleared.
        btnEnviarEmail.Enabled = chkEmails.Checked
        btnSMS.Visible = chkSMS.Checked
        ' The LOPD print button is offered only while LOPD consent is unticked.
        If chkLOPD.Checked = False Then
            btnImprimeLOPD.Visible = True
        Else
            btnImprimeLOPD.Visible = False
        End If
        ' MostrarPestanas runs last. It can tick chkLOPD again from CompruebaEnlaceLOPD after the
        ' print-button visibility above has already been decided from the table column.
        LimpiarFP()
        CargarCuentas()
        MostrarPestanas()
    End Sub
#End Region

#Region "Pestañas"
    ''' <summary>
    ''' Loads data only for the tab that is currently selected, so each tab's content is fetched
    ''' when shown rather than all at once. It first refreshes the LOPD checkbox from the link
    ''' check, but only when ContactoID is not zero.
    ''' </summary>
    Private Sub MostrarPestanas()
        If ContactoID <> 0 Then
            chkLOPD.Checked = CompruebaEnlaceLOPD(ContactoID, ContactoTipo)
        End If

        If Pestanas.SelectedTab.Name = "Notas" Then
            If Pestanas.SelectedTab.Name = "Notas" Then
                ' On the notes tab, the DNI and photo checks run before anything else.
                ComprobarDNITomador()
                ComprobarFotosTomador()
            End If
        End If

        If Pestanas.SelectedTab.Name = "Grabaciones" Then
            ' The contact's main phone number is copied into lblT before the recordings are
            ' presented.
            lblT.Text = txt_Telefono.Text
            PresentaGrabaciones()
        ElseIf Pestanas.SelectedTab.Name = "Contactos" Then
            CargarContactos()
            txtContacto.Focus()
        Else
            ' In this branch each tab name is tested separately. Since only one tab can be
            ' selected, at most one loader runs.
            If Pestanas.SelectedTab.Name = "Historico" Then
                MostrarHistorico()
            End If
            If Pestanas.SelectedTab.Name = "Ventas" Then
                MostrarVentas()
            End If
            If Pestanas.SelectedTab.Name = "Recurrente" Then
                LeerCargos()
            End If
            If Pestanas.SelectedTab.Name = "PestanaGD" Then
                MuestraGD()
            End If

            If Pestanas.SelectedTab.Name = "Cuestionarios" Then
                CargarCuestionarios()
            End If

            ' On the operation tabs, the matching loader runs and then the cursor goes to that
            ' tab's locator field.
            If Pestanas.SelectedTab.Name = "PestanaO1" Then
                CargarOp1()
                txtLocalizador1.Focus()
            ElseIf Pestanas.SelectedTab.Name = "PestanaO2" Then
                CargarOp2()
                txtLocalizador2.Focus()
            ElseIf Pestanas.SelectedTab.Name = "PestanaO3" Then
                CargarOp3()
                txtLocalizador3.Focus()
            ElseIf Pestanas.SelectedTab.Name = "PestanaO4" Then
                CargarOp4()
                txtLocalizador4.Focus()
            ElseIf Pestanas.SelectedTab.Name = "PestanaFechas" Then
                Nacimiento.Focus()
            ElseIf Pestanas.SelectedTab.Name = "Direcciones" Then
            End If
        End If
    End Sub
#End Region

#Region "Menus Contextuales"
    ''' <summary>
    ''' Handles the context menu of the history grid, choosing the action from the Name of the
    ''' clicked item.
    ''' </summary>
    Private Sub MenuC_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles MenuC.ItemClicked
        Dim vR As String
        vR = e.ClickedItem.Name
        Dim vRespuesta As MsgBoxResult
        Dim vFicheroAdjunto As String

        Select Case vR
            Case "MenuCEditar"
                ' Edit and delete both need a grid with a current row. Without one, the handler
                ' returns without any effect.
                If IsNothing(GridH) Then Exit Sub
                If IsNothing(GridH.CurrentRow) Then Exit Sub
                Dim IdReg As Long
                ' The action ID comes from the object bound to the current row. The history is
                ' reloaded afterwards so the grid shows the edited action.
                IdReg = NoNulos(GridH.CurrentRow.DataBoundItem("ID"))
                clsAccion.Editar(IdReg, False)
                MostrarHistorico()
            Case "MenuCBorrar"
                If IsNothing(GridH) Then Exit Sub
                If IsNothing(GridH.CurrentRow) Then Exit Sub
                ' The confirmation defaults to No (second button), so pressing Enter does not
                ' delete. Only the ID of the current row is passed to BorrarAccion.
                vRespuesta = MsgBox("Se va(n) a Borrar la(s) Acción(es) seleccionada(s)" & vbCrLf & "No se puede recuperar" & vbCrLf & "¿ Seguro ?", vbYesNo + vbDefaultButton2, "ATENCIÓN")
                If vRespuesta = vbNo Then Exit Sub
                Dim IdReg As Long
                IdReg = NoNulos(GridH.CurrentRow.DataBoundItem("ID"))
                clsAccion.BorrarAccion(IdReg)
                MostrarHistorico()
            Case "MenuCAdjunto"
                vFicheroAdjunto = vAdjuntosH
                If vFicheroAdjunto <> "" Then
                    If UCase(Mid$(vFicheroAdjunto, 1, 4)) = "HTTP" Then
                        Dim NewWeb = New clsCallaRiaWeb
                        NewWeb.Mostrar(vFicheroAdjunto, True, False, Me.Name)
                    Else
                        If compruebaFichero(vFicheroAdjunto) Then
                            Process.Start(vFicheroAdjunto)
                        End If
                    End If
                End If
            Case "MenuCExpediente"
                ' The questionnaire opens only when both the locator and the questionnaire name
                ' from the history row are non-empty.
                If vLocalizadorH <> "" And vCuestionarioH <> "" Then
                    Dim NCuestA = New clsCuestionarios
                    NCuestA.AbrirCuestionario(vLocalizadorH, vCuestionarioH, ContactoID, ContactoTipo, 0, vvvAplicacion, "", False, False, "")
                    NCuestA = Nothing
                End If
        End Select
    End Sub
#End Region

#Region "Eventos de Combos"
    Private Sub cboTclte_SelectedIndexChanged(sender As Object, e As EventArgs)
        If vvvAAutomatica = True Then
            GrabarRegistro()
        End If
    End Sub
    ''' <summary>
    ''' With automatic saving on, each change of zone saves the record at once. A selection set by
    ''' code, as in LeerRegistro, also raises this event.
    ''' </summary>
    Private Sub cboZona_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboZona.SelectedIndexChanged
        If vvvAAutomatica = True Then
            GrabarRegistro()
        End If
    End Sub

    Private Sub cboColaborador_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboColaboradores.SelectedIndexChanged
        If vvvAAutomatica = True Then
            GrabarRegistro()
        End If
    End Sub

    ''' <summary>
    ''' Highlights the focused combo with vvvColorF and shows a hint in Ayuda. cboColaboradores has
    ''' no case here, so its hint stays blank after the previous LostFocus cleared it. The
    ''' late-bound sender.backcolor and sender.name need Option Strict Off.
    ''' </summary>
    Private Sub cbo_GotFocus(sender As Object, e As EventArgs) Handles cboFP.GotFocus, cboZona.GotFocus, cboTclte.GotFocus, cboTipo1.GotFocus, cboActividad.GotFocus, cboRelacion.GotFocus, cboColaboradores.GotFocus
        sender.backcolor = vvvColorF

        Select Case sender.name
            Case cboTipo1.Name
                Ayuda.Text = "Seleccione Tratamiento "
            Case cboTclte.Name
                Ayuda.Text = "Seleccione Tipo de Cliente "
            Case cboZona.Name
                Ayuda.Text = "Seleccione Zona "
            Case cboFP.Name
                Ayuda.Text = "Seleccione Forma de Pago "
            Case cboActividad.Name
                Ayuda.Text = "Seleccione Actividad "
            Case cboRelacion.Name
                Ayuda.Text = "Seleccione Origen "
        End Select
    End Sub
    ''' <summary>
    ''' Restores the normal colour and, with automatic saving on, saves on leaving the combo. A
    ''' changed zone or collaborator can therefore be saved twice, once on the change and once here.
    ''' </summary>
    Private Sub cbo_LostFocus(sender As Object, e As EventArgs) Handles cboFP.LostFocus, cboZona.LostFocus, cboTclte.LostFocus, cboTipo1.LostFocus, cboActividad.LostFocus, cboRelacion.LostFocus, cboColaboradores.LostFocus
        sender.backcolor = vvvColorE
        If vvvAAutomatica = True Then GrabarRegistro()
        Ayuda.Text = ""
    End Sub

    ''' <summary>
    ''' Enter moves forward through a fixed chain: Actividad, Relacion, Tclte, Zona, Colaboradores,
    ''' then the email box; Tipo1 goes to the name box. From the payment combo, Enter goes to the
    ''' card or account field, whichever frame is visible, and stays put if neither is. Up moves
    ''' back along the same chain, and Colaboradores has no Up case.
    ''' </summary>
    Private Sub cbo_KeyDown(sender As Object, e As KeyEventArgs) Handles cboFP.KeyDown, cboZona.KeyDown, cboTclte.KeyDown, cboTipo1.KeyDown, cboActividad.KeyDown, cboRelacion.KeyDown, cboColaboradores.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                Select Case CType(sender, ComboBox).Name
                    Case (cboActividad.Name) : cboRelacion.Focus()
                    Case (cboRelacion.Name) : cboTclte.Focus()
                    Case (cboTipo1.Name) : txt_Nombre.Focus()
                    Case (cboTclte.Name) : cboZona.Focus()
                    Case (cboZona.Name) : cboColaboradores.Focus()
                    Case (cboColaboradores.Name) : txt_Email.Focus()
                    Case (cboFP.Name)
                        If frameTarjeta.Visible = True Then
                            txtTarjeta.Focus()
                        ElseIf frameCta.Visible = True Then
                            txtIBAN1.Focus()
                        End If
                End Select
            Case Keys.Up
                Select Case CType(sender, ComboBox).Name
                    Case (cboTipo1.Name) : txt_CIF.Focus()
                    Case (cboActividad.Name) : txt_Email.Focus()
                    Case (cboRelacion.Name) : cboActividad.Focus()
                    Case (cboTclte.Name) : cboRelacion.Focus()
                    Case (cboZona.Name) : cboTclte.Focus()
                    Case (cboFP.Name) : cboZona.Focus()
                End Select

        End Select
    End Sub
#End Region

#Region "Llamada desde CTI"
    ''' <summary>
    ''' On activation the form is made visible and Inicializado is set to True.
    ''' </summary>
    Private Sub frmCltesFicha_Activated(sender As Object, e As EventArgs)
        Me.Visible = True
        Inicializado = True
    End Sub
#End Region


#Region "Activación - Desactivación"
    Private Sub frmFicha_Deactivate(sender As Object, e As EventArgs)
    End Sub
#End Region
End Class

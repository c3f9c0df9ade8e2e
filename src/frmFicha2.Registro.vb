Imports NorviNor.CRM.DAO
Imports NorviNor.CRM.DTO

' The card's own members that no piece holds: table, record reading, position, tabs, loaders,
' people, addresses, questionnaires, documents, accounts, and the handlers of its controls.
Partial Public Class frmFicha2
    Inherits System.Windows.Forms.Form

#Region "Registro"
    ''' <summary>
    ''' Points the card at the table for the current contact type. vTabla comes from
    ''' TablaContactos(vContactoTipo), vTipoC records which type that was, and the window title
    ''' shows the table name. CargarPuntero, LeerRegistro and the delete prompts all read vTabla, so
    ''' this has to run after vContactoTipo changes and before them, as btnTipo_Click and
    ''' btnConvertirClte_Click do.
    ''' </summary>
    Private Sub PreparaTabla()
        vTabla = TablaContactos(vContactoTipo)
        vTipoC = vContactoTipo
        Text = vTabla
    End Sub

    Private Sub CargarPuntero()
        ' With no table chosen nothing is queried, and rcPuntero and Puntero keep their earlier
        ' values.
        If vTabla = "" Then Return
        ' rcPuntero holds every ID of the table in ascending order. Puntero is a zero-based index
        ' into its rows, so record n on screen is row n-1 here.
        rcPuntero = ObtenerDatos("select ID from " & vTabla & " ORDER by ID")
        ' An empty table sets Puntero to -1, which makes MostrarPosicion return at once and leaves
        ' the fields as they were.
        If rcPuntero.Rows.Count = 0 Then Puntero = -1
        MostrarPosicion()
    End Sub

    ''' <summary>
    ''' Turns Puntero into the record shown. It clamps Puntero to the last row, shows the total and
    ''' the 1-based position, takes that row's ID into vContactoID and reads the record. Example:
    ''' with 10 IDs and Puntero = 12, Puntero becomes 9, lblRegistro shows 10 and the tenth ID in
    ''' order is loaded. A negative Puntero does nothing.
    ''' </summary>
    Private Sub MostrarPosicion()
        If Puntero < 0 Then Exit Sub
        lblNumCltes.Text = rcPuntero.Rows.Count
        ' Clamping lets callers move Puntero past the end without checking the row count
        ' themselves.
        If Puntero >= rcPuntero.Rows.Count Then Puntero = rcPuntero.Rows.Count - 1
        lblRegistro.Text = fsqEntero(Puntero + 1)
        vContactoID = NoNulosN(rcPuntero.Rows(Puntero).Item("ID"))
        LeerRegistro()
    End Sub

    ''' <summary>Shows the row of vTabla with ID vContactoID: the columns GrabarRegistro writes, and its ContactosSS row.</summary>
    Private Sub LeerRegistro()
        If vTabla = "" Then Exit Sub
        ' The whole row is read. Every column named below through S or r(...) must exist in
        ' vTabla, since DataRow throws ArgumentException for an unknown column name; DiaP is read
        ' only when vTabla is Clientes.
        Dim dt = ObtenerDatos("SELECT * FROM " & vTabla & " WHERE ID=" & fsqEntero(vContactoID))
        ' SWCargando stays True while the controls are filled, so handlers that test it, such as
        ' cboCampanaU_SelectedIndexChanged, don't react to the values being loaded. It is cleared
        ' after dt is disposed, in both branches.
        SWCargando = True
        ' Per-record state is reset before the branches. An empty btnNuevaDireccion.Tag means the
        ' address boxes hold the main address, so btnGrabarD saves the card itself. An empty
        ' btnConvertirClte.Tag means no matching client has been found.
        lblBandera.Image = Nothing
        NotaHistorico.Text = ""
        btnNuevaDireccion.Tag = ""
        btnConvertirClte.Tag = ""
        btnConvertirClte.Text = "Convertir a Cliente"
        If dt.Rows.Count > 0 Then
            Dim r = dt.Rows(0)
            ' S reads a column as a string through NoNulos. Numeric, boolean and date columns
            ' below go through NoNulosN, NoNulosBool or fmtFecha instead.
            Dim S = Function(c As String) NoNulos(r(c))
            ' vContactoID is taken back from the row itself.
            vContactoID = NoNulosN(r("ID"))
            lblIDClte.Text = vContactoID : lblID.Text = vContactoID
            PanelCuerpo.Enabled = True
            txt_CIF.Text = S("CIF") : txt_Nombre.Text = S("Nombre") : txtTratamiento.Text = S("Tratamiento") : txtNombrePropio.Text = S("NombrePropio")
            txtNemonico.Text = S("Codigo") : txtAbreviado.Text = S("Descripcion") : txtAlias.Text = S("Alias")
            CboTipoVia.SelectedValue = S("TipoVia") : txt_Direccion.Text = S("Direccion") : txt_Direccion1.Text = S("DireccionL1")
            txt_Poblacion.Text = S("Poblacion") : txt_CPostal.Text = S("CP") : txt_Provincia.Text = S("Provincia") : cboPais.SelectedValue = S("Pais")
            ' Both day strings are decoded by Marcar with the checkboxes Monday first. That is the
            ' same order DiasLlamadas and DiasEnvios use to build them.
            Marcar(S("ContactoDia"), chkTLun, chkTMar, chkTMie, chkTJue, chkTVie, chkTSab, chkTDom)
            Marcar(S("EnvioDia"), chkELun, chkEMar, chkEMie, chkEJue, chkEVie, chkESab, chkEDom)
            ' Padding with six ";" guarantees at least seven pieces, so o(0) to o(6) exist even
            ' for an empty value. For example, "" gives seven empty pieces, and "3;1" gives "3",
            ' "1" and empty ones after them. Pieces past the seventh are ignored.
            Dim o = (S("ContactoOrden") & ";;;;;;").Split(";"c), n = 0
            For Each t In New TextBox() {txtOLun, txtOMar, txtOMie, txtOJue, txtOVie, txtOSab, txtODom} : t.Text = o(n) : n += 1 : Next
            txt_Email.Text = S("Email") : Desde.Text = S("Desde") : Hasta.Text = S("Hasta") : Desde2.Text = S("Desde2") : Hasta2.Text = S("Hasta2")
            txtLat.Text = S("Latitud") : txtLong.Text = S("Longitud") : txtWeb.Text = S("Web") : txtFacebook.Text = S("Facebook")
            txttwitter.Text = S("Twitter") : txtSkype.Text = S("Skype") : txtTalk.Text = S("Talk") : txtCampoLibre.Text = S("CampoLibre")
            txtTarjeta.Text = S("Tarjeta") : txtValidez.Text = S("Validez")
            chkBloqueado.Checked = NoNulosBool(r("Bloqueo"))
            FechaBloqueo.Text = fmtFecha(r("BloqueoF")) : cboMotivoBloq.SelectedValue = S("BloqueoM") : lblBloqueo.Tag = S("BloqueoU")
            cboRutas.SelectedValue = S("Ruta")
            ' Alta keeps hours and minutes while other dates go through fmtFecha. A value IsDate
            ' rejects, null included, leaves the box empty.
            Alta.Text = If(IsDate(r("Alta")), Format(CDate(r("Alta")), "dd/MM/yyyy HH:mm"), "")
            Nacimiento.Text = fmtFecha(r("Nacimiento")) : FechaC.Text = fmtFecha(r("FechaC")) : FechaM.Text = fmtFecha(r("FechaM"))
            Saldo.Text = S("Saldo") : Edad.Text = S("Edad") : EdadA.Text = S("EdadA")
            If vTabla = "Clientes" Then DiaP.Text = S("DiaP")
            lblSexo.Tag = S("Sexo") : lblSexo.Text = S("Sexo") : cboEC.SelectedValue = S("ECivil")
            txt_Telefono.Text = S("Telefono1") : txt_Telefono1.Text = S("Telefono2") : txtMovil.Text = S("Movil") : txtFax.Text = S("Fax")
            FecVacDesde.Text = fmtFecha(r("FecVacDesde")) : FecVacHasta.Text = fmtFecha(r("FecVacHasta"))
            Nota.Text = S("Nota")
            cboOficinas.SelectedValue = S("Oficina") : cboCampanaU.SelectedValue = S("UltimaC")
            ' The campaign's lists are loaded before cboListaU.SelectedValue is set, because a
            ' value can only be selected once it is among the combo's items. With SWCargando on,
            ' cboCampanaU's own handler does not load them.
            NorviNor.CRM.BC.Base.CargarListas(cboListaU, S("UltimaC")) : cboListaU.SelectedValue = S("UltimaL") : cboOperadorU.SelectedValue = S("UltimoO")
            lblUltA.Text = S("UltimaA") : lblUltR.Text = S("UltimoR") : lblUltC.Text = S("UltimaC") : lblUltL.Text = S("UltimaL") : lblUltNota.Text = S("UltimaN")
            cboMandato.SelectedValue = S("Adeudo") : FechaMandato.Text = fmtFecha(r("FecMandato")) : txtDeudor.Text = S("Deudor") : txtFirmaMandato.Text = S("FMandato")
            DatosAno.Text = S("DatosAno") : Empleados.Text = S("Empleados")
            numDTOPP.Text = S("pDto1") : numDTOESP.Text = S("pDto2") : numPortes.Text = S("Portes") : txtRE.Text = S("TipoRE")
            ' Money figures go through NoNulosN and are then shown as Fmt2D formats them, not as
            ' raw column text.
            Facturacion.Text = Fmt2D(NoNulosN(r("Facturacion"))) : Capital.Text = Fmt2D(NoNulosN(r("Capital"))) : Ebitda.Text = Fmt2D(NoNulosN(r("Ebitda")))
            Resultado.Text = Fmt2D(NoNulosN(r("Resultado"))) : Patrimonio.Text = Fmt2D(NoNulosN(r("PatrimonioNeto"))) : ValorA.Text = Fmt2D(NoNulosN(r("VA")))
            txtContacto.Text = S("Contacto") : cboCargo.SelectedValue = S("ContactoCargo")
            cboTipoCC.SelectedValue = S("CarneC") : cboTipoCM.SelectedValue = S("CarneM")
            cboActividad.SelectedValue = S("Actividad") : cboRelacion.SelectedValue = S("Origen") : cboZona.SelectedValue = S("Zona")
            cboFP.SelectedValue = S("FP") : cboTclte.SelectedValue = S("TipoClte") : cboTipo1.SelectedValue = S("Tipo")
            cboCategoria.SelectedValue = S("Categoria") : cboPrioridad.SelectedValue = S("Prioridad") : cboColaboradores.SelectedValue = S("Colaborador")
            cboCNAE.SelectedValue = S("CNAE") : cboSIC.SelectedValue = S("SPS")
            chkFax.Checked = NoNulosBool(r("AceptaFax")) : chkRobinson.Checked = NoNulosBool(r("Robinson")) : chkLOPD.Checked = NoNulosBool(r("LOPD"))
            chkSMS.Checked = NoNulosBool(r("SMS")) : chkCorreo.Checked = NoNulosBool(r("Correspondencia")) : chkEmails.Checked = NoNulosBool(r("Emails"))
            lblTipoID.Tag = S("TipoID")
            ' lblTipoID.Tag keeps the raw one-letter code and the label shows its abbreviation. An
            ' empty or unknown code shows "CIF/NIF", the same text used when no row is found.
            Select Case S("TipoID")
                Case "N" : lblTipoID.Text = "NIF"
                Case "C" : lblTipoID.Text = "CIF"
                Case "E" : lblTipoID.Text = "NIE"
                Case "P" : lblTipoID.Text = "PAS"
                Case Else : lblTipoID.Text = "CIF/NIF"
            End Select
            ' The ContactosSS row is keyed by type and ID. When none exists, a fresh ContactosSS
            ' fills the fields and vContactoSSId takes that object's ContactoSSId.
            Dim ss = DAOContactosSS.GetByTipoAndID(vContactoTipo, vContactoID)
            If ss Is Nothing Then ss = New ContactosSS
            vContactoSSId = ss.ContactoSSId
            txtRepLegal.Text = ss.RepLegal : txtNifRL.Text = ss.NifRL : txtCtaCotizacionSS.Text = ss.CtaCotizacionSS
            txtGestoria.Text = ss.Gestoria : txtCtaTitular.Text = ss.TitularCta : txtCampoLibrePlus.Text = ss.CampoLibre
            ' Only potentials and contacts offer conversion. A client matches when its Nombre or
            ' its CIF equals the card's; clients with an empty name or CIF are never matched, so
            ' blank card fields do not link to blank clients. The first match's ID goes into the
            ' Tag and the caption, e.g. "Cliente (57)", and btnConvertirClte_Click then opens that
            ' client instead of converting.
            If vContactoTipo = vvvTipoPotencial Or vContactoTipo = vvvTipoContacto Then
                Dim c = TablaP("select id from clientes where (nombre<>'' and cif<>'') and (Nombre=@p0 or CIF=@p1)", txt_Nombre.Text, txt_CIF.Text)
                btnConvertirClte.Visible = True
                If c.Rows.Count > 0 Then
                    btnConvertirClte.Tag = NoNulosN(c.Rows(0)("ID"))
                    btnConvertirClte.Text = "Cliente (" & btnConvertirClte.Tag & ")"
                End If
            Else
                btnConvertirClte.Visible = False
            End If
        Else
            ' Without a row the body is disabled and emptied, and vContactoSSId is reset to 0.
            PanelCuerpo.Enabled = False
            lblIDClte.Text = "" : lblTipoID.Text = "CIF/NIF" : lblTipoID.Tag = "" : vContactoSSId = 0
            Limpiar(PanelCuerpo)
        End If
        ' From here on both branches run. The e-mail, SMS and LOPD buttons follow the checkboxes
        ' just loaded. The account boxes are emptied before CargarCuentas refills the list.
        ' MostrarPestanas reloads the selected tab for this contact.
        dt.Dispose()
        SWCargando = False
        btnEnviarEmail.Enabled = chkEmails.Checked
        btnSMS.Visible = chkSMS.Checked
        btnImprimeLOPD.Visible = Not chkLOPD.Checked
        LimpiarFP()
        CargarCuentas()
        MostrarPestanas()
        If nc.Abierto Then nc.DataSource = CaracteristicaControler.GetAllCaracteristicasByContacts("", vContactoTipo, vContactoID)
    End Sub

    ''' <summary>
    ''' Empties every input under c at any depth. TextBoxBase covers TextBox, MaskedTextBox and
    ''' RichTextBox, combos lose their selection and checkboxes are unchecked. Any other control is
    ''' searched for children, so panels and tab pages are walked and labels keep their text.
    ''' </summary>
    Private Sub Limpiar(c As Control)
        For Each h As Control In c.Controls
            If TypeOf h Is TextBoxBase Then
                h.Text = ""
            ElseIf TypeOf h Is ComboBox Then
                CType(h, ComboBox).SelectedIndex = -1
            ElseIf TypeOf h Is CheckBox Then
                CType(h, CheckBox).Checked = False
            Else
                Limpiar(h)
            End If
        Next
    End Sub

    ' Call and send days are kept as seven 1/0 marks, Monday first; the call order as seven values split by ";".
    Private Shared Sub Marcar(dias As String, ParamArray chks() As CheckBox)
        ' Character i+1 marks day i. Mid returns "" past the end of the string, so a short value
        ' leaves the remaining days unchecked; for example, "1010" checks Monday and Wednesday
        ' only. Seven checkboxes must be passed, since chks(6) is read.
        For i = 0 To 6 : chks(i).Checked = Mid(dias, i + 1, 1) = "1" : Next
    End Sub
    ''' <summary>
    ''' Inverse of Marcar: one "1" or "0" per checkbox in argument order. For example, Monday and
    ''' Friday checked give "1000100".
    ''' </summary>
    Private Shared Function Dias(ParamArray chks() As CheckBox) As String
        Return String.Concat(chks.Select(Function(c) If(c.Checked, "1", "0")))
    End Function
    ''' <summary>
    ''' The checkbox order must match the Marcar call for ContactoDia in LeerRegistro, or a saved
    ''' value would come back on different days.
    ''' </summary>
    Private Function DiasLlamadas() As String
        Return Dias(chkTLun, chkTMar, chkTMie, chkTJue, chkTVie, chkTSab, chkTDom)
    End Function
    ''' <summary>
    ''' Same order as the Marcar call for EnvioDia in LeerRegistro.
    ''' </summary>
    Private Function DiasEnvios() As String
        Return Dias(chkELun, chkEMar, chkEMie, chkEJue, chkEVie, chkESab, chkEDom)
    End Function
    ''' <summary>
    ''' Seven pieces joined by six ";", e.g. "3;1;;;;;". LeerRegistro splits this back onto the same
    ''' boxes, and empty boxes keep their place.
    ''' </summary>
    Private Function OrdenLlamadas() As String
        Return String.Join(";", New String() {txtOLun.Text, txtOMar.Text, txtOMie.Text, txtOJue.Text, txtOVie.Text, txtOSab.Text, txtODom.Text})
    End Function

    Private Sub CerrarCaracteristicas()
        nc.DroppedDown = False : nc.Visible = False
        nc.Abierto = False
    End Sub
#End Region

#Region "Pestañas"
    Private Sub MostrarPestanas()
        ' Before any tab is loaded, chkLOPD is replaced by CompruebaEnlaceLOPD's answer for
        ' ContactoID and ContactoTipo when ContactoID is nonzero. The checkbox can therefore
        ' differ from the stored LOPD column.
        If ContactoID <> 0 Then chkLOPD.Checked = CompruebaEnlaceLOPD(ContactoID, ContactoTipo)
        ' Only the selected tab is filled. A tab not listed needs nothing, and the others are
        ' filled when this runs with them selected.
        Select Case Pestanas.SelectedTab.Name
            Case "Notas" : MostrarFotoTomador()
            ' The recordings tab only copies the card's first phone into lblT.
            Case "Grabaciones" : lblT.Text = txt_Telefono.Text
            Case "Historico" : MostrarHistorico()
            Case "Ventas" : MostrarVentas()
            Case "Recurrente" : LeerCargos()
            Case "PestanaGD" : MuestraGD()
            Case "Cuestionarios" : CargarCuestionarios()
            Case "Personas" : CargarLosContactos()
            Case "Direcciones" : CargarDirecciones()
            ' The four option tabs load their grid and then put the cursor in their locator box.
            Case "PestanaO1" : CargarOp1() : txtLocalizador1.Focus()
            Case "PestanaO2" : CargarOp2() : txtLocalizador2.Focus()
            Case "PestanaO3" : CargarOp3() : txtLocalizador3.Focus()
            Case "PestanaO4" : CargarOp4() : txtLocalizador4.Focus()
            Case "PestanaFechas" : Nacimiento.Focus()
        End Select
    End Sub

    Private Sub LeerCargos()
        ' The recurring charges grid lists the charges DAOClientesCargos returns for vContactoID.
        GridR.DataSource = DAOClientesCargos.FindByClienteID(vContactoID)
    End Sub
#End Region

#Region "Listas"
    Private Sub CargarTiposVia()
        NorviNor.CRM.BC.Base.CargarTiposVia(CboTipoVia)
    End Sub
    Private Sub CargarTratamientos()
        NorviNor.CRM.BC.Base.CargarTratamientos(cboTipo1)
    End Sub
    Private Sub CargarColaboradores()
        ' Both collaborator combos are filled with the same empty filters.
        NorviNor.CRM.BC.Base.CargarColaboradores(cboColaboradores, "", "", "")
        NorviNor.CRM.BC.Base.CargarColaboradores(cboOperadorU, "", "", "")
    End Sub
    Private Sub CargarPaises()
        Lista(cboPais, "Select Codigo,Nombre from Paises order by orden", "Nombre")
    End Sub
    Private Sub CargarEC()
        NorviNor.CRM.BC.Base.CargarEC(cboEC)
    End Sub
    Private Sub CargarTiposGD()
        Lista(cboTipoGD, "Select Codigo,Descripcion from TiposGD order by orden", "Descripcion")
    End Sub
    ''' <summary>
    ''' Binds c to the rows of sql, which must return a column named Codigo as the value and the
    ''' named text column. DisplayMember and ValueMember are set before DataSource, so the first
    ''' binding already uses them, and ResetText clears the text shown after binding.
    ''' </summary>
    Private Shared Sub Lista(c As ComboBox, sql As String, texto As String)
        c.DisplayMember = texto : c.ValueMember = "Codigo"
        c.DataSource = ObtenerDatos(sql)
        c.ResetText() : c.Tag = "."
    End Sub
#End Region

#Region "Personas"
    ''' <summary>
    ''' Rebuilds the people tree: a root with Tag 0 and one child per person of this contact,
    ''' ordered by name. Rows with a nonzero DELETED are left out, and null counts as not deleted.
    ''' Node text is the name, second name and, when present, the post in brackets; e.g. Nombre "A",
    ''' NombreP "" and Cargo "B" give "A (B)". Each child's Tag is the person ID.
    ''' </summary>
    Private Sub CargarLosContactos()
        TreeCon.Nodes.Clear()
        Dim raiz = TreeCon.Nodes.Add("Personas") : raiz.Tag = 0
        For Each p As DataRow In TablaP("SELECT ID, Nombre, NombreP, Cargo FROM Personas WHERE ContactoID=@p0 AND ContactoTipo=@p1 AND ISNULL(DELETED,0)=0 ORDER BY Nombre", vContactoID, vContactoTipo).Rows
            raiz.Nodes.Add(Trim(NoNulos(p("Nombre")) & " " & NoNulos(p("NombreP"))) & If(NoNulos(p("Cargo")) = "", "", " (" & NoNulos(p("Cargo")) & ")")).Tag = p("ID")
        Next
        ' The edit panel and its buttons are hidden and btnNuevoCon.Tag is emptied, so no person
        ' stays selected after a reload.
        PanelContacto.Visible = False : btnGrabarCon.Visible = False : btnBorrarCon.Visible = False : btnNuevoCon.Tag = ""
        TreeCon.ExpandAll()
    End Sub

    ''' <summary>
    ''' btnNuevoCon.Tag must hold the person's numeric ID here. "" and "N" are the no-selection and
    ''' new-person marks, and CLng on them throws InvalidCastException. When the ID is not found
    ''' nothing changes, vPersonaID included.
    ''' </summary>
    Private Sub LeerContactoAdicional()
        Dim dt = TablaP("SELECT * FROM Personas WHERE ID=@p0", CLng(btnNuevoCon.Tag))
        If dt.Rows.Count = 0 Then Exit Sub
        Dim r = dt.Rows(0)
        Dim S = Function(c As String) NoNulos(r(c))
        ' vPersonaID tracks the person now shown.
        vPersonaID = r("ID")
        cboCargoC.SelectedValue = S("Cargo") : txtNombreC.Text = S("Nombre") : cboTratamientoC.SelectedValue = S("Tratamiento") : txtNombrePC.Text = S("NombreP")
        txtC1.Text = S("D1") : txtC2.Text = S("D2") : txtC3.Text = S("D3") : txtC4.Text = S("D4") : txtC5.Text = S("D5")
        txtT1C.Text = S("Telefono1") : txtExtension.Text = S("Extension") : txtT2C.Text = S("Telefono2") : txtTMC.Text = S("Movil") : txtFaxC.Text = S("Fax")
        txtNIFC.Text = S("NIF") : FecNacC.Text = fmtFecha(r("Nacimiento")) : txtEmailC.Text = S("Email")
        txtAfiliacion.Text = S("AfiliacionSS") : txtGrupoCotizacion.Text = S("GrupoCotizacion") : txtPerCampoLibre.Text = S("CampoLibre")
        chkRobinsonC.Checked = NoNulosBool(r("Robinson")) : chkEmailC.Checked = NoNulosBool(r("Emails")) : chkSMSC.Checked = NoNulosBool(r("SMSs"))
        chkFaxC.Checked = NoNulosBool(r("Faxes")) : chkLOPDC.Checked = NoNulosBool(r("LOPD"))
    End Sub

    ''' <summary>
    ''' Prepares a blank person. "N" in btnNuevoCon.Tag marks it as not yet stored, so delete stays
    ''' hidden while save is shown.
    ''' </summary>
    Private Sub btnNuevoCon_Click(sender As Object, e As EventArgs) Handles btnNuevoCon.Click
        Limpiar(PanelContacto)
        btnNuevoCon.Tag = "N"
        PanelContacto.Visible = True : chkRobinsonC.Visible = True : btnGrabarCon.Visible = True : btnBorrarCon.Visible = False
        txtNombreC.Focus()
    End Sub

    ''' <summary>
    ''' Discards any person being edited by rebuilding the tree.
    ''' </summary>
    Private Sub btnVerCon_Click(sender As Object, e As EventArgs) Handles btnVerCon.Click
        CargarLosContactos()
        TreeCon.ExpandAll()
    End Sub
#End Region

#Region "Direcciones"
    ''' <summary>
    ''' The root "Dirección principal" with Tag 0 stands for the address in the card's own columns.
    ''' Each extra address of this contact is a child tagged with its ID, in ID order. Node text is
    ''' built from type, name, street and town; e.g. Tipo "T", Nombre "N", D1 "S" and D3 "P" give "T
    ''' N - S P".
    ''' </summary>
    Private Sub CargarDirecciones()
        TreeDir.Nodes.Clear()
        Dim raiz = TreeDir.Nodes.Add("Dirección principal") : raiz.Tag = 0
        For Each d As DataRow In TablaP("SELECT ID, Tipo, Nombre, D1, D3 FROM Direcciones WHERE ContactoID=@p0 AND ContactoTipo=@p1 ORDER BY ID", vContactoID, vContactoTipo).Rows
            raiz.Nodes.Add(Trim(NoNulos(d("Tipo")) & " " & NoNulos(d("Nombre")) & " - " & NoNulos(d("D1")) & " " & NoNulos(d("D3")))).Tag = d("ID")
        Next
        TreeDir.ExpandAll()
    End Sub

    ' An address other than the main one is shown in the card's own address fields; btnNuevaDireccion.Tag holds its ID ("N" new, "" main).
    Private Sub TreeDir_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeDir.AfterSelect
        ' Selecting the root re-reads the whole record through btnVerD. That puts the main address
        ' back in the boxes and empties btnNuevaDireccion.Tag.
        If CLng(e.Node.Tag) = 0 Then btnVerD.PerformClick() : Exit Sub
        Dim dt = TablaP("SELECT * FROM Direcciones WHERE ID=@p0", CLng(e.Node.Tag))
        If dt.Rows.Count = 0 Then Exit Sub
        Dim r = dt.Rows(0)
        Dim S = Function(c As String) NoNulos(r(c))
        ' SWCargando is raised while the address is loaded into the same boxes the card uses for
        ' its main address.
        SWCargando = True
        ' The ID as text marks these boxes as holding an extra address, so btnGrabarD updates this
        ' row and btnBorrarD can delete it.
        btnNuevaDireccion.Tag = r("ID").ToString
        cboTipoD.SelectedValue = S("Tipo") : cboTipoD.Text = S("Tipo") : txtTipoD.Text = S("Nombre") : CboTipoVia.SelectedValue = S("TipoVia")
        ' D1 to D4 and CP reuse the main address boxes: street, second line, town, province and
        ' postcode.
        txt_Direccion.Text = S("D1") : txt_Direccion1.Text = S("D2") : txt_Poblacion.Text = S("D3") : txt_Provincia.Text = S("D4") : txt_CPostal.Text = S("CP")
        txtT1D.Text = S("Telefono1") : txtT2D.Text = S("Telefono2") : txtTMD.Text = S("Movil") : txtFD.Text = S("Fax") : txtEmailD.Text = S("Email")
        chkEND.Checked = NoNulosBool(r("checkEN")) : chkEFD.Checked = NoNulosBool(r("checkEF")) : chkDPN.Checked = NoNulosBool(r("checkCN"))
        chkCPF.Checked = NoNulosBool(r("checkCF")) : chkFac.Checked = NoNulosBool(r("checkFac"))
        SWCargando = False
    End Sub

    Private Sub btnNuevaDireccion_Click(sender As Object, e As EventArgs) Handles btnNuevaDireccion.Click
        Limpiar(Panel1)
        For Each t In New TextBox() {txt_Direccion, txt_Direccion1, txt_Poblacion, txt_Provincia, txt_CPostal} : t.Text = "" : Next
        ' "N" tells btnGrabarD to insert a new extra address rather than save the card.
        btnNuevaDireccion.Tag = "N"
        txt_Direccion.Focus()
    End Sub

    Private Sub btnGrabarD_Click(sender As Object, e As EventArgs) Handles btnGrabarD.Click
        ' An empty Tag means the boxes hold the main address, which belongs to the card row, so
        ' the whole card is saved instead.
        If btnNuevaDireccion.Tag = "" Then GrabarRegistro() : Exit Sub
        ' The entity is built from the boxes before any insert and carries every field; its ID is
        ' set afterwards.
        Dim d As New Direcciones With {.ContactoID = vContactoID, .ContactoTipo = vContactoTipo, .Tipo = cboTipoD.Text, .Nombre = txtTipoD.Text,
            .TipoVia = NoNulos(CboTipoVia.SelectedValue), .D1 = txt_Direccion.Text, .D2 = txt_Direccion1.Text, .D3 = txt_Poblacion.Text, .D4 = txt_Provincia.Text,
            .CP = txt_CPostal.Text, .Telefono1 = txtT1D.Text, .Telefono2 = txtT2D.Text, .Movil = txtTMD.Text, .Fax = txtFD.Text, .Email = txtEmailD.Text,
            .checkEN = chkEND.Checked, .checkEF = chkEFD.Checked, .checkCN = chkDPN.Checked, .checkCF = chkCPF.Checked, .checkFac = chkFac.Checked}
        If btnNuevaDireccion.Tag = "N" Then
            ' For a new address, a bare row with only ContactoID and ContactoTipo is inserted, and
            ' SCOPE_IDENTITY gives its ID, which replaces "N" in the Tag. The full values are then
            ' written by the same Update as for an existing address, and a second click updates
            ' this row instead of inserting another.
            btnNuevaDireccion.Tag = NoNulosN(EjecutaP("INSERT INTO Direcciones (ContactoID, ContactoTipo) VALUES (@p0, @p1); SELECT SCOPE_IDENTITY()", vContactoID, vContactoTipo)).ToString
        End If
        ' CInt needs a numeric Tag here, which it is after the insert above or after
        ' TreeDir_AfterSelect.
        d.ID = CInt(btnNuevaDireccion.Tag)
        DAODirecciones.Update(d)
        CargarDirecciones()
    End Sub

    Private Sub btnBorrarD_Click(sender As Object, e As EventArgs) Handles btnBorrarD.Click
        ' Only a numeric Tag is deleted. The main address ("") and an unsaved one ("N") are
        ' skipped.
        If Not IsNumeric(btnNuevaDireccion.Tag) Then Exit Sub
        If MsgBox("Va a Borrar la Dirección Seleccionada" & vbCrLf & "¿ Seguro ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "ATENCIÓN") = MsgBoxResult.No Then Exit Sub
        EjecutaP("DELETE FROM Direcciones WHERE ID=@p0", CLng(btnNuevaDireccion.Tag))
        ' Re-reading the record shows the main address and empties the Tag. The address tree is
        ' rebuilt by MostrarPestanas when Direcciones is the selected tab.
        btnVerD.PerformClick()
    End Sub

    ''' <summary>
    ''' Re-reads the record from the table, discarding edits not yet saved and returning the address
    ''' boxes to the main address.
    ''' </summary>
    Private Sub btnVerD_Click(sender As Object, e As EventArgs) Handles btnVerD.Click
        LeerRegistro()
    End Sub
#End Region

#Region "Cuestionarios y opciones"
    Private Sub CargarCuestionarios()
        ' The general list passes no questionnaire code, filtering only by this contact and the
        ' locator typed in txtLocalizadorC.
        GridCue.DataSource = CuestionariosC(vContactoID, vContactoTipo, "", txtLocalizadorC.Text)
        ' The ID column is hidden but kept, since selection and delete read it from the bound row.
        If GridCue.Columns.Contains("ID") Then GridCue.Columns("ID").Visible = False
    End Sub

    ''' <summary>
    ''' Shared by the four option tabs. The situations combo is filled only while it has no
    ''' DataSource, with the situations of that questionnaire group. The grid is refreshed on every
    ''' call with that questionnaire's records, filtered by the tab's locator box.
    ''' </summary>
    Private Sub CargarOpcion(grid As DataGridView, cbo As ComboBox, cuestionario As String, localizador As TextBox)
        If cbo.DataSource Is Nothing Then Lista(cbo, "select distinct Codigo, Descripcion from Situaciones where Grupo=" & preTexto(cuestionario), "Descripcion")
        grid.DataSource = CuestionariosC(vContactoID, vContactoTipo, cuestionario, localizador.Text)
        If grid.Columns.Contains("ID") Then grid.Columns("ID").Visible = False
    End Sub
    Private Sub CargarOp1()
        CargarOpcion(GridOP1, cboOp1Stit, vvvCue1, txtLocalizador1)
    End Sub
    Private Sub CargarOp2()
        CargarOpcion(GridOp2, cboOp2Stit, vvvCue2, txtLocalizador2)
    End Sub
    Private Sub CargarOp3()
        CargarOpcion(GridOp3, cboOp3Stit, vvvCue3, txtLocalizador3)
    End Sub
    Private Sub CargarOp4()
        CargarOpcion(GridOp4, cboOp4Stit, vvvCue4, txtLocalizador4)
    End Sub

    Private Sub GridCue_SelectionChanged(sender As Object, e As EventArgs) Handles GridCue.SelectionChanged
        ' With no current row the answers grid is emptied.
        If GridCue.CurrentRow Is Nothing Then GridCueR.DataSource = Nothing : Exit Sub
        ' The locator and file of the selected questionnaire are kept in the Tags of
        ' txtLocalizadorC and btnPDFC. Its answers are loaded by its header ID.
        txtLocalizadorC.Tag = NoNulos(GridCue.CurrentRow.DataBoundItem("Localizador"))
        btnPDFC.Tag = NoNulos(GridCue.CurrentRow.DataBoundItem("Archivo"))
        GridCueR.DataSource = TablaRespuestasXCabecera(vContactoID, vContactoTipo, NoNulosN(GridCue.CurrentRow.DataBoundItem("ID")))
    End Sub

    Private Sub btnBorrarCuest_Click(sender As Object, e As EventArgs) Handles btnBorrarCuest.Click
        If GridCue.CurrentRow Is Nothing Then Exit Sub
        If MsgBox("Va a Borrar el registro seleccionado" & vbCrLf & "¿ Seguro ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, vTabla) = MsgBoxResult.No Then Exit Sub
        Dim id = NoNulosN(GridCue.CurrentRow.DataBoundItem("ID"))
        ' Answers are deleted before their header, in one batch sharing @p0 as the header ID.
        EjecutaP("DELETE FROM CuestionariosR WHERE IDCabecera=@p0; DELETE FROM CuestionariosC WHERE ID=@p0", id)
        CargarCuestionarios()
    End Sub
#End Region

#Region "Gestión documental"
    ''' <summary>
    ''' Binds the contact's document links. With none, the edit fields are cleared so no earlier ID
    ''' remains in btnGDGrabar.Tag.
    ''' </summary>
    Private Sub MuestraGD()
        GridGD.DataSource = EnlacesGD(vContactoID, vContactoTipo)
        If GridGD.Columns.Contains("ID") Then GridGD.Columns("ID").Visible = False
        If GridGD.Rows.Count = 0 Then LimpiarGD()
    End Sub

    Private Sub LimpiarGD()
        ' An empty btnGDGrabar.Tag means the next save inserts a new link, and txtRuta is enabled
        ' again for a new document.
        btnGDGrabar.Tag = ""
        cboTipoGD.SelectedIndex = -1
        txtContenido.Text = "" : txtVersion.Text = "" : txtDirectorio.Text = "" : txtRuta.Text = ""
        txtRuta.Enabled = True
    End Sub

    Private Sub GridGD_SelectionChanged(sender As Object, e As EventArgs) Handles GridGD.SelectionChanged
        If GridGD.CurrentRow Is Nothing Then Exit Sub
        ' The selected link's ID goes into btnGDGrabar.Tag, so saving updates it and deleting
        ' removes it. txtRuta is locked for a stored link.
        btnGDGrabar.Tag = GridGD.CurrentRow.DataBoundItem("ID").ToString()
        ' Setting SelectedValue raises cboTipoGD_SelectedIndexChanged when the index changes,
        ' which recomputes txtRuta.
        cboTipoGD.SelectedValue = NoNulos(GridGD.CurrentRow.DataBoundItem("Tipo"))
        txtContenido.Text = NoNulos(GridGD.CurrentRow.DataBoundItem("Contenido"))
        txtVersion.Text = NoNulos(GridGD.CurrentRow.DataBoundItem("Version"))
        txtDirectorio.Text = NoNulos(GridGD.CurrentRow.DataBoundItem("Archivo"))
        txtRuta.Enabled = False
    End Sub

    Private Sub cboTipoGD_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTipoGD.SelectedIndexChanged
        ' The route is emptied first, so clearing the type leaves no old route. Otherwise it comes
        ' from ObtieneRutaGD for the type and the ID shown in lblIDClte.
        txtRuta.Text = ""
        If NoNulos(cboTipoGD.SelectedValue) <> "" Then txtRuta.Text = ObtieneRutaGD(cboTipoGD.SelectedValue.ToString(), lblIDClte.Text, "")
    End Sub

    Private Sub btnGDNuevo_Click(sender As Object, e As EventArgs) Handles btnGDNuevo.Click
        LimpiarGD()
        cboTipoGD.Focus()
    End Sub

    Private Sub btnGDGrabar_Click(sender As Object, e As EventArgs) Handles btnGDGrabar.Click
        ' Nothing is saved without a type.
        If NoNulos(cboTipoGD.SelectedValue) = "" Then Exit Sub
        If btnGDGrabar.Tag = "" Then
            ' A new link stores the current date and the card's CIF. An update changes only type,
            ' content, version and file, keeping date, CIF and contact.
            EjecutaP("INSERT INTO GDEnlaces (ContactoID, ContactoTipo, Fecha, Tipo, CIF, Contenido, Version, Archivo) VALUES (@p0, @p1, GETDATE(), @p2, @p3, @p4, @p5, @p6)",
                vContactoID, vContactoTipo, cboTipoGD.SelectedValue, txt_CIF.Text, txtContenido.Text, txtVersion.Text, txtDirectorio.Text)
        Else
            EjecutaP("UPDATE GDEnlaces SET Tipo=@p0, Contenido=@p1, Version=@p2, Archivo=@p3 WHERE ID=@p4", cboTipoGD.SelectedValue, txtContenido.Text, txtVersion.Text, txtDirectorio.Text, CLng(btnGDGrabar.Tag))
        End If
        MuestraGD()
    End Sub

    Private Sub btnGDBorrar_Click(sender As Object, e As EventArgs) Handles btnGDBorrar.Click
        ' Only a selected, stored link can be deleted.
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
            ' The chosen path goes into txtDirectorio, which is saved as the link's Archivo.
            If d.ShowDialog() = DialogResult.OK Then txtDirectorio.Text = d.FileName
        End Using
    End Sub

    Private Sub btnPdfGD_Click(sender As Object, e As EventArgs) Handles btnPdfGD.Click
        ' The file is opened by the shell only when compruebaFichero accepts the path.
        If compruebaFichero(txtDirectorio.Text) Then Process.Start(txtDirectorio.Text)
    End Sub
#End Region

#Region "Cuentas y forma de pago"
    Private Sub LimpiarFP()
        ' Clearing lblIDCta prepares a new account, since btnGrabarC1 inserts when
        ' NoNulosN(lblIDCta.Text) is 0. Emptying the boxes also re-runs txtIBAN_TextChanged for
        ' each box.
        lblIDCta.Text = "" : lblEntidadC.Text = ""
        For Each t In New TextBox() {txtIBAN1, txtIBAN2, txtIBAN3, txtIBAN4, txtIBAN5, txtIBAN6} : t.Text = "" : Next
        chkPC.Checked = False
    End Sub

    Private Sub btnBuevaC_Click(sender As Object, e As EventArgs) Handles btnBuevaC.Click
        LimpiarFP()
        txtIBAN1.Focus()
    End Sub

    Private Sub GridC_SelectionChanged(sender As Object, e As EventArgs) Handles GridC.SelectionChanged
        If GridC.CurrentRow Is Nothing Then Exit Sub
        Dim r = GridC.CurrentRow
        ' The grid row's ID goes into lblIDCta, so the next save updates this account.
        lblIDCta.Text = NoNulos(r.Cells("ID").Value)
        txtIBAN1.Text = NoNulos(r.Cells("IBAN1").Value) : txtIBAN2.Text = NoNulos(r.Cells("IBAN2").Value) : txtIBAN3.Text = NoNulos(r.Cells("IBAN3").Value)
        txtIBAN4.Text = NoNulos(r.Cells("IBAN4").Value) : txtIBAN5.Text = NoNulos(r.Cells("IBAN5").Value) : txtIBAN6.Text = NoNulos(r.Cells("IBAN6").Value)
        chkPC.Checked = NoNulosBool(r.Cells("Activa").Value)
    End Sub

    ' The six IBAN boxes are checked together as one account: SI/NO shows whether it is valid; the bank is read from the entity code.
    Private Sub txtIBAN_TextChanged(sender As Object, e As EventArgs) Handles txtIBAN1.TextChanged, txtIBAN2.TextChanged, txtIBAN3.TextChanged, txtIBAN4.TextChanged, txtIBAN5.TextChanged, txtIBAN6.TextChanged
        ' Runs on every change of any of the six boxes. lblCtaSI's visibility is what btnGrabarC1
        ' checks before saving.
        Dim ok = CompruebaIBAN(txtIBAN1.Text & txtIBAN2.Text & txtIBAN3.Text & txtIBAN4.Text & txtIBAN5.Text & txtIBAN6.Text)
        lblCtaSI.Visible = ok : lblCtaNO.Visible = Not ok
        ' The bank name is looked up only when the second box changes, using its exact text as the
        ' entity code. No match empties the name.
        If sender Is txtIBAN2 Then
            Dim t = TablaP("select Nombre from Entidades where Codigo=@p0", txtIBAN2.Text)
            lblEntidadC.Text = If(t.Rows.Count > 0, NoNulos(t.Rows(0)("Nombre")), "")
        End If
    End Sub

    Private Sub btnGrabarC1_Click(sender As Object, e As EventArgs) Handles btnGrabarC1.Click
        ' A contact must be loaded and the IBAN valid before anything is written.
        If vContactoID <= 0 Then Exit Sub
        If Not lblCtaSI.Visible Then
            MsgBox("La cuenta (IBAN) no es correcta", MsgBoxStyle.Exclamation, "ATENCIÓN")
            txtIBAN1.Focus() : Exit Sub
        End If
        ' One array feeds both statements: the insert uses the first eight values, and the update
        ' also uses the account ID in ninth place. Update and delete also filter by Cliente, so
        ' only accounts of this contact are touched.
        Dim v As Object() = {txtIBAN1.Text, txtIBAN2.Text, txtIBAN3.Text, txtIBAN4.Text, txtIBAN5.Text, txtIBAN6.Text, chkPC.Checked, vContactoID, NoNulosN(lblIDCta.Text)}
        If NoNulosN(lblIDCta.Text) = 0 Then
            EjecutaP("INSERT INTO ClientesCtas (IBAN1, IBAN2, IBAN3, IBAN4, IBAN5, IBAN6, Activa, Cliente) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7)", v)
        Else
            EjecutaP("UPDATE ClientesCtas SET IBAN1=@p0, IBAN2=@p1, IBAN3=@p2, IBAN4=@p3, IBAN5=@p4, IBAN6=@p5, Activa=@p6 WHERE Cliente=@p7 AND ID=@p8", v)
        End If
        CargarCuentas()
    End Sub

    Private Sub btnBorrarC1_Click(sender As Object, e As EventArgs) Handles btnBorrarC1.Click
        If NoNulosN(lblIDCta.Text) = 0 Then Exit Sub
        If MsgBox("Va a Borrar la Cuenta Seleccionada" & vbCrLf & "¿ Seguro ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "ATENCIÓN") = MsgBoxResult.No Then Exit Sub
        EjecutaP("DELETE FROM ClientesCtas WHERE Cliente=@p0 AND ID=@p1", vContactoID, NoNulosN(lblIDCta.Text))
        CargarCuentas()
    End Sub

    Private Sub btnActualizarC1_Click(sender As Object, e As EventArgs) Handles btnActualizarC1.Click
        CargarCuentas()
    End Sub
#End Region

#Region "Botonera"
    Private Sub btnConvertirClte_Click(sender As Object, e As EventArgs) Handles btnConvertirClte.Click
        ' When LeerRegistro found a client with the same name or CIF, that client's card is opened
        ' instead of converting.
        If NoNulos(btnConvertirClte.Tag) <> "" Then
            AbrirFicha(CLng(btnConvertirClte.Tag), vvvTipoCliente, True)
            Exit Sub
        End If
        If MsgBox("¿ Convertir este " & vTabla & " en Cliente ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Convertir a Cliente") = MsgBoxResult.No Then Exit Sub
        ' The card is saved before converting, so DAOContactos.ConvertirCliente works on the
        ' values on screen.
        GrabarRegistro()
        Dim nuevo = DAOContactos.ConvertirCliente(vContactoID, vContactoTipo, txtNemonico.Text, txt_CIF.Text)
        ' A result above 0 is the new client's ID: the card switches to the client table and shows
        ' it. Otherwise the card stays as it was.
        If nuevo > 0 Then
            vContactoTipo = vvvTipoCliente : vContactoID = nuevo
            PreparaTabla()
            LeerRegistro()
        End If
    End Sub

    Private Sub btnTipo_Click(sender As Object, e As EventArgs) Handles btnClientes.Click, btnPotenciales.Click, btnContactos.Click
        ' The clicked button selects the type: btnClientes, btnPotenciales, or otherwise contacts.
        vContactoTipo = If(sender Is btnClientes, vvvTipoCliente, If(sender Is btnPotenciales, vvvTipoPotencial, vvvTipoContacto))
        vContactoID = 0
        PreparaTabla()
        ' Puntero 0 with a freshly loaded rcPuntero shows the first ID of the new table, and
        ' nothing is read when the table is empty. btnPrimero's click is raised afterwards.
        Puntero = 0
        CargarPuntero()
        btnPrimero.PerformClick()
    End Sub

    Private Sub btnAccion_Click(sender As Object, e As EventArgs) Handles btnAccion.Click
        ' No action is created without a loaded contact. After creating one, the history is shown
        ' again.
        If vContactoID = 0 Then Exit Sub
        Dim oAccion As New NorviNor.CRM.Acciones.clsAccion
        oAccion.NuevaAccion(vContactoID, vContactoTipo, 0, 0, True, Application.ProductName, True)
        MostrarHistorico()
    End Sub

    Private Sub GridH_SelectionChanged(sender As Object, e As EventArgs) Handles GridH.SelectionChanged
        ' The history grid's columns depend on what is bound. Nota is required, Adjuntos and
        ' Localizador default to "" when absent, and Cuestionario is read without a check, so it
        ' must exist. The three values are kept for MenuC.
        If GridH.CurrentRow Is Nothing OrElse Not GridH.Columns.Contains("Nota") Then Exit Sub
        NotaHistorico.Text = NoNulos(GridH.CurrentRow.Cells("Nota").Value)
        vAdjuntosH = If(GridH.Columns.Contains("Adjuntos"), NoNulos(GridH.CurrentRow.Cells("Adjuntos").Value), "")
        vCuestionarioH = NoNulos(GridH.CurrentRow.Cells("Cuestionario").Value)
        vLocalizadorH = If(GridH.Columns.Contains("Localizador"), NoNulos(GridH.CurrentRow.Cells("Localizador").Value), "")
    End Sub

    Private Sub btnVerMail_Click(sender As Object, e As EventArgs) Handles btnVerMail.Click
        If GridH.CurrentRow Is Nothing OrElse Not GridH.Columns.Contains("IDMail") Then Exit Sub
        frmVistaEmail.Ver(NoNulosN(GridH.CurrentRow.Cells("IDMail").Value))
    End Sub

    Private Sub MenuC_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles MenuC.ItemClicked
        If GridH.CurrentRow Is Nothing Then Exit Sub
        ' The current row's bound ID is the action each menu item works on.
        Dim IdReg = NoNulosN(GridH.CurrentRow.DataBoundItem("ID"))
        Select Case e.ClickedItem.Name
            Case "MenuCEditar"
                NorviNor.CRM.Acciones.clsAccion.Editar(IdReg, False)
                MostrarHistorico()
            Case "MenuCBorrar"
                ' vbDefaultButton2 makes No the default answer, since the prompt warns that the
                ' action cannot be recovered.
                If MsgBox("Se va(n) a Borrar la(s) Acción(es) seleccionada(s)" & vbCrLf & "No se puede recuperar" & vbCrLf & "¿ Seguro ?", vbYesNo + vbDefaultButton2, "ATENCIÓN") = vbNo Then Exit Sub
                NorviNor.CRM.Acciones.clsAccion.BorrarAccion(IdReg)
                MostrarHistorico()
            Case "MenuCAdjunto"
                ' An attachment opens only when a path is stored and compruebaFichero accepts it.
                If vAdjuntosH <> "" AndAlso compruebaFichero(vAdjuntosH) Then Process.Start(vAdjuntosH)
            Case "MenuCExpediente"
                ' The file needs both a locator and a questionnaire from the selected history row.
                If vLocalizadorH <> "" And vCuestionarioH <> "" Then
                    Call New NorviNor.CRM.Cuestionarios.clsCuestionarios().AbrirCuestionario(vLocalizadorH, vCuestionarioH, ContactoID, ContactoTipo, 0, vvvAplicacion, "", False, False, "")
                End If
        End Select
    End Sub

    Private Sub chkPendientes_CheckedChanged(sender As Object, e As EventArgs) Handles chkPendientes.CheckedChanged
        MostrarHistorico()
    End Sub

    Private Sub chkEmails_CheckedChanged(sender As Object, e As EventArgs) Handles chkEmails.CheckedChanged, chkSMS.CheckedChanged
        ' Same rule as the end of LeerRegistro: e-mail is enabled only with chkEmails, and SMS is
        ' shown only with chkSMS.
        btnEnviarEmail.Enabled = chkEmails.Checked
        btnSMS.Visible = chkSMS.Checked
    End Sub

    Private Sub cboCampanaU_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCampanaU.SelectedIndexChanged
        ' While a record loads, LeerRegistro fills cboListaU itself.
        If Not SWCargando Then NorviNor.CRM.BC.Base.CargarListas(cboListaU, NoNulos(cboCampanaU.SelectedValue))
    End Sub

    Private Sub cbo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboActividad.SelectedIndexChanged, cboCategoria.SelectedIndexChanged, cboColaboradores.SelectedIndexChanged,
        cboEC.SelectedIndexChanged, cboFP.SelectedIndexChanged, cboPais.SelectedIndexChanged, cboPrioridad.SelectedIndexChanged, cboRelacion.SelectedIndexChanged, cboTipo1.SelectedIndexChanged, cboZona.SelectedIndexChanged,
        chkTLun.CheckedChanged, chkTMar.CheckedChanged, chkTMie.CheckedChanged, chkTJue.CheckedChanged, chkTVie.CheckedChanged, chkTSab.CheckedChanged, chkTDom.CheckedChanged,
        chkELun.CheckedChanged, chkEMar.CheckedChanged, chkEMie.CheckedChanged, chkEJue.CheckedChanged, chkEVie.CheckedChanged, chkESab.CheckedChanged, chkEDom.CheckedChanged
        ' With vvvAAutomatica set, each change to these combos and to any call or send day saves
        ' the card at once.
        If vvvAAutomatica = True Then GrabarRegistro()
    End Sub

    Private Sub cbo_GotFocus(sender As Object, e As EventArgs) Handles cboFP.GotFocus, cboZona.GotFocus, cboTclte.GotFocus, cboTipo1.GotFocus, cboActividad.GotFocus, cboRelacion.GotFocus, cboColaboradores.GotFocus
        ' sender is Object, so BackColor is resolved by late binding at run time. vvvColorF marks
        ' the field in use.
        sender.backcolor = vvvColorF
    End Sub
    Private Sub cbo_LostFocus(sender As Object, e As EventArgs) Handles cboFP.LostFocus, cboZona.LostFocus, cboTclte.LostFocus, cboTipo1.LostFocus, cboActividad.LostFocus, cboRelacion.LostFocus, cboColaboradores.LostFocus
        ' Leaving restores vvvColorE, saves when autosave is on and empties the help text.
        sender.backcolor = vvvColorE
        If vvvAAutomatica = True Then GrabarRegistro()
        Ayuda.Text = ""
    End Sub
    Private Sub cbo_KeyDown(sender As Object, e As KeyEventArgs) Handles cboFP.KeyDown, cboZona.KeyDown, cboTclte.KeyDown, cboTipo1.KeyDown, cboActividad.KeyDown, cboRelacion.KeyDown, cboColaboradores.KeyDown
        ' SelectNextControl here moves forward through tab stops, into nested containers, wrapping
        ' after the last one.
        If e.KeyCode = Keys.Enter Then SelectNextControl(sender, True, True, True, True)
    End Sub

    ' Fields without their own handlers: coloured while edited, Enter moves on, leaving saves when autosave is on.
    Private Sub campo_GotFocus(sender As Object, e As EventArgs) Handles Capital.GotFocus, DatosAno.GotFocus, Desde2.GotFocus, Ebitda.GotFocus, Empleados.GotFocus, Facturacion.GotFocus,
        FecVacDesde.GotFocus, FecVacHasta.GotFocus, FechaC.GotFocus, FechaM.GotFocus, FechaMandato.GotFocus, Hasta.GotFocus, Hasta2.GotFocus, Nacimiento.GotFocus, Patrimonio.GotFocus,
        Resultado.GotFocus, ValorA.GotFocus, Saldo.GotFocus, numDTOESP.GotFocus, numDTOPP.GotFocus, numPortes.GotFocus, txtCampoLibrePlus.GotFocus, txtCtaCotizacionSS.GotFocus, txtCtaTitular.GotFocus,
        txtDeudor.GotFocus, txtEmailD.GotFocus, txtFD.GotFocus, txtFirmaMandato.GotFocus, txtGestoria.GotFocus, txtLat.GotFocus, txtLong.GotFocus, txtNifRL.GotFocus, txtRepLegal.GotFocus,
        txtODom.GotFocus, txtOJue.GotFocus, txtOLun.GotFocus, txtOMar.GotFocus, txtOMie.GotFocus, txtOSab.GotFocus, txtOVie.GotFocus, txtT1D.GotFocus, txtT2D.GotFocus, txtTMD.GotFocus, txtTipoD.GotFocus, txtValidez.GotFocus
        ' Selecting all the text on entry lets typing replace the old value.
        sender.backcolor = vvvColorF
        sender.selectall()
    End Sub
    Private Sub campo_KeyDown(sender As Object, e As KeyEventArgs) Handles Capital.KeyDown, DatosAno.KeyDown, Desde2.KeyDown, Ebitda.KeyDown, Empleados.KeyDown, Facturacion.KeyDown,
        FecVacDesde.KeyDown, FecVacHasta.KeyDown, FechaC.KeyDown, FechaM.KeyDown, FechaMandato.KeyDown, Hasta.KeyDown, Hasta2.KeyDown, Nacimiento.KeyDown, Patrimonio.KeyDown,
        Resultado.KeyDown, ValorA.KeyDown, numDTOESP.KeyDown, numDTOPP.KeyDown, numPortes.KeyDown, txtCampoLibrePlus.KeyDown, txtCtaCotizacionSS.KeyDown, txtCtaTitular.KeyDown,
        txtDeudor.KeyDown, txtEmailD.KeyDown, txtFD.KeyDown, txtFirmaMandato.KeyDown, txtGestoria.KeyDown, txtLat.KeyDown, txtLong.KeyDown, txtNifRL.KeyDown, txtRepLegal.KeyDown,
        txtODom.KeyDown, txtOJue.KeyDown, txtOLun.KeyDown, txtOMar.KeyDown, txtOMie.KeyDown, txtOSab.KeyDown, txtOVie.KeyDown, txtT1D.KeyDown, txtT2D.KeyDown, txtTMD.KeyDown, txtTipoD.KeyDown, txtValidez.KeyDown
        If e.KeyCode = Keys.Enter Then SelectNextControl(sender, True, True, True, True)
        ' Up arrow moves to the previous tab stop the same way.
        If e.KeyCode = Keys.Up Then SelectNextControl(sender, False, True, True, True)
    End Sub
    Private Sub campo_LostFocus(sender As Object, e As EventArgs) Handles Capital.LostFocus, DatosAno.LostFocus, Desde2.LostFocus, Ebitda.LostFocus, Empleados.LostFocus, Facturacion.LostFocus,
        FecVacDesde.LostFocus, FecVacHasta.LostFocus, FechaC.LostFocus, FechaM.LostFocus, FechaMandato.LostFocus, Hasta.LostFocus, Hasta2.LostFocus, Nacimiento.LostFocus, Patrimonio.LostFocus,
        Resultado.LostFocus, ValorA.LostFocus, Saldo.LostFocus, numDTOESP.LostFocus, numDTOPP.LostFocus, numPortes.LostFocus, txtCampoLibrePlus.LostFocus, txtCtaCotizacionSS.LostFocus, txtCtaTitular.LostFocus,
        txtDeudor.LostFocus, txtEmailD.LostFocus, txtFD.LostFocus, txtFirmaMandato.LostFocus, txtGestoria.LostFocus, txtLat.LostFocus, txtLong.LostFocus, txtNifRL.LostFocus, txtRepLegal.LostFocus,
        txtODom.LostFocus, txtOJue.LostFocus, txtOLun.LostFocus, txtOMar.LostFocus, txtOMie.LostFocus, txtOSab.LostFocus, txtOVie.LostFocus, txtT1D.LostFocus, txtT2D.LostFocus, txtTMD.LostFocus, txtTipoD.LostFocus, txtValidez.LostFocus, txtAlias.LostFocus
        sender.backcolor = vvvColorE
        ' The save runs only while the form is visible and autosave is on. txtAlias is attached
        ' only here, so it saves on leaving without the focus colour or Enter handling.
        If Me.Visible And vvvAAutomatica Then GrabarRegistro()
    End Sub

#End Region
End Class

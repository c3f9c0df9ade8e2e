Imports NorviNor.CRM.Mantenimientos

' Handlers of the card's buttons that no piece holds: dialling, e-mail, SMS and web from the card,
' the maintenance lookups beside the lists, option 1, the mandate file and the history menu.
Partial Public Class frmFicha2
    Inherits System.Windows.Forms.Form

#Region "Comunicación"
    ''' <summary>
    ''' An empty number returns before any dialer is created. Otherwise the dialer gets the active
    ''' switchboard, the connection string and the number, and Llamar is then passed the number
    ''' again with the user and the application.
    ''' </summary>
    Private Sub Llamar(numero As String)
        If numero = "" Then Exit Sub
        Dim Mp As New NorviNor.CRM.Dialer.clsDialer
        Mp.Centratita = vvvCentralitaActiva
        Mp.Conexion = strConexion
        Mp.NTelefono = numero
        Mp.Llamar(numero, vvvUsu, vvvAplicacion, vvvCentralitaActiva)
    End Sub

    Private Sub btnTel_Click(sender As Object, e As EventArgs) Handles btnTel1.Click, btnTel2.Click, btnMovil.Click, btnC3.Click, btnC4.Click, btnC5.Click, btnC6.Click,
        btnT1D.Click, btnT2D.Click, btnTMD.Click, btnFD.Click
        ' The map is rebuilt on every click, and the sender picks the box whose number is dialled.
        ' Every button in the Handles list has an entry, so the lookup always finds one. A button
        ' added to Handles without an entry here would throw KeyNotFoundException.
        Dim campo As New Dictionary(Of Object, TextBox) From {{btnTel1, txt_Telefono}, {btnTel2, txt_Telefono1}, {btnMovil, txtMovil}, {btnC3, txtT1C}, {btnC4, txtT2C},
            {btnC5, txtTMC}, {btnC6, txtFaxC}, {btnT1D, txtT1D}, {btnT2D, txtT2D}, {btnTMD, txtTMD}, {btnFD, txtFD}}
        Llamar(campo(sender).Text)
    End Sub

    Private Sub btnEnviarEmail_Click(sender As Object, e As EventArgs) Handles btnEnviarEmail.Click, btnEmailP.Click, btnEmailD.Click
        ' btnEmailP uses the person's address and btnEmailD the txtEmailD box. Any other sender
        ' (btnEnviarEmail) uses the card's main address.
        Dim correo = If(sender Is btnEmailP, txtEmailC.Text, If(sender Is btnEmailD, txtEmailD.Text, txt_Email.Text))
        If correo = "" Then Exit Sub
        ' Sends with the user's campaign and list, two empty strings, the contact's ID and type,
        ' its name and the chosen address.
        NorviNor.CRM.MailSMS.EMAIL.EnviarEmail(vvvAplicacion, vvvUsuCampana, vvvUsuLista, "", "", vContactoID, vContactoTipo, txt_Nombre.Text, correo)
    End Sub

    Private Sub btnSMS_Click(sender As Object, e As EventArgs) Handles btnSMS.Click
        ' Only the main mobile box is used. With it empty, nothing is sent.
        If txtMovil.Text = "" Then Exit Sub
        NorviNor.CRM.MailSMS.SMS.EnviarSMS(vvvAplicacion, txt_Nombre.Text, vContactoID, vContactoTipo, txtMovil.Text, "", False, True)
    End Sub

    Private Sub btnWeb_Click(sender As Object, e As EventArgs) Handles btnWeb.Click, btnFacebook.Click, btnTwitter.Click
        Dim url = If(sender Is btnFacebook, txtFacebook.Text, If(sender Is btnTwitter, txttwitter.Text, txtWeb.Text))
        If url = "" Then Exit Sub
        If Not url.ToLower().StartsWith("http") Then url = "http://" & url
        Call New clsCallaRiaWeb().Mostrar(url, True, False, Me.Name)
    End Sub
#End Region

#Region "Mantenimientos"
    ' The maintenance window of the list's table returns the chosen code, which the reloaded list then selects.
    Private Sub Mantener(tabla As String, cbo As ComboBox, recargar As Action)
        Dim s = New clsMantenimientos().Mantenimiento(tabla, vvvAplicacion)
        ' The list is refilled before selecting, so a code created in the maintenance window is
        ' already among its items. An empty answer keeps the current selection.
        recargar()
        Application.DoEvents()
        If s <> "" Then cbo.SelectedValue = s
        cbo.Focus()
    End Sub
    Private Sub btnActividad_Click(sender As Object, e As EventArgs) Handles btnActividad.Click
        ' Each handler pairs a table name with its list and the loader that fills it. The lambdas
        ' wrap shared loaders that take the list as an argument, while the AddressOf ones use the
        ' form's own loaders.
        Mantener("Actividades", cboActividad, Sub() NorviNor.CRM.BC.Base.CargarActividades(cboActividad))
    End Sub
    Private Sub btnRelacion_Click(sender As Object, e As EventArgs) Handles btnRelacion.Click
        Mantener("Origenes", cboRelacion, Sub() NorviNor.CRM.BC.Base.CargarOrigenes(cboRelacion))
    End Sub
    Private Sub btnTipoClte_Click(sender As Object, e As EventArgs) Handles btnTipoClte.Click
        Mantener("TiposCltes", cboTclte, AddressOf CargarTCltes)
    End Sub
    Private Sub btnZona_Click(sender As Object, e As EventArgs) Handles btnZona.Click
        Mantener("Zonas", cboZona, AddressOf CargarZonas)
    End Sub
    Private Sub btnFP_Click(sender As Object, e As EventArgs) Handles btnFP.Click
        Mantener("TiposFP", cboFP, AddressOf CargarFP)
    End Sub
    Private Sub btnCategoria_Click(sender As Object, e As EventArgs) Handles btnCategoria.Click
        Mantener("Categorias", cboCategoria, Sub() NorviNor.CRM.BC.Base.CargarCategorias(cboCategoria))
    End Sub
    Private Sub btnPrioridad_Click(sender As Object, e As EventArgs) Handles btnPrioridad.Click
        Mantener("Prioridades", cboPrioridad, Sub() NorviNor.CRM.BC.Base.CargarPrioridades(cboPrioridad))
    End Sub
    Private Sub btnRuta_Click(sender As Object, e As EventArgs) Handles btnRuta.Click
        Mantener("Rutas", cboRutas, Sub() NorviNor.CRM.BC.Base.CargarRutas(cboRutas))
    End Sub
    Private Sub btnColaborador_Click(sender As Object, e As EventArgs) Handles btnColaborador.Click
        Mantener("Colaboradores", cboColaboradores, AddressOf CargarColaboradores)
    End Sub
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Mantener("CNAE", cboCNAE, AddressOf CargarCNAE)
    End Sub
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Mantener("SPS", cboSIC, AddressOf CargarSPS)
    End Sub
    Private Sub btnEntidad_Click(sender As Object, e As EventArgs) Handles btnEntidad.Click
        ' Here the chosen bank code goes straight into the IBAN2 box rather than a list. An empty
        ' answer leaves the box as it was.
        Dim s = New clsMantenimientos().Mantenimiento("Entidades", vvvAplicacion)
        If s <> "" Then txtIBAN2.Text = s
    End Sub

    ' Steps the identity document type shown beside the CIF: NIF, CIF, NIE, passport.
    Private Sub btnDNIR_Click(sender As Object, e As EventArgs) Handles btnDNIR.Click
        Dim tipos = {"N", "C", "E", "P"}, textos = {"NIF", "CIF", "NIE", "PAS"}
        ' IndexOf gives -1 for an empty or unknown Tag, so the cycle restarts at NIF. Traced: Tag
        ' "E" has index 2, giving 3, so "P"/"PAS". Tag "P" gives (3+1) Mod 4 = 0, back to
        ' "N"/"NIF".
        Dim i = (Array.IndexOf(tipos, NoNulos(lblTipoID.Tag)) + 1) Mod 4
        ' Tag holds the code and Text the label, and both change together.
        lblTipoID.Tag = tipos(i) : lblTipoID.Text = textos(i)
    End Sub
#End Region

#Region "Opción 1, ventas, mandato"
    Private Sub GridOP1_SelectionChanged(sender As Object, e As EventArgs) Handles GridOP1.SelectionChanged
        ' The previous row's situation and answers are cleared first, so a selection with no
        ' current row leaves nothing stale on screen.
        fecOp1Sit.Text = ""
        cboOp1Stit.SelectedValue = ""
        GridR1.Visible = False
        If GridOP1.CurrentRow Is Nothing Then Exit Sub
        txtLocalizador1.Tag = NoNulos(GridOP1.CurrentRow.DataBoundItem("Localizador"))
        ' The row ID, formatted by fsqEntero, is kept in btnOpc1FS.Tag and reused below as the key
        ' of the answers query.
        btnOpc1FS.Tag = fsqEntero(GridOP1.CurrentRow.DataBoundItem("ID").ToString())
        MostrarFotoOP(1)
        fecOp1Sit.Text = fmtFecha(GridOP1.CurrentRow.DataBoundItem("F Situación").ToString())
        cboOp1Stit.SelectedValue = NoNulos(GridOP1.CurrentRow.DataBoundItem("Situacion"))
        Dim vFichero = NoNulos(GridOP1.CurrentRow.DataBoundItem("Archivo"))
        ' Or and OrElse share precedence and go left to right. A value starting with HTTP or FTP,
        ' in any case through UCase, enables the button without a file check. Any other value
        ' needs compruebaFichero to succeed.
        btnPDF1.Enabled = Mid(UCase(vFichero), 1, 4) = "HTTP" Or Mid(UCase(vFichero), 1, 3) = "FTP" OrElse compruebaFichero(vFichero)
        btnPDF1.Tag = vFichero
        GridR1.DataSource = TablaRespuestasXCabecera(vContactoID, vContactoTipo, btnOpc1FS.Tag)
        ' The answers grid shows only when this row has at least one answer.
        GridR1.Visible = GridR1.Rows.Count > 0
    End Sub

    Private Sub btnFotoOp1_Click(sender As Object, e As EventArgs) Handles btnFotoOp1.Click
        MostrarFotoOP(1)
    End Sub

    Private Sub GridR_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles GridR1.DataBindingComplete, GridR2.DataBindingComplete, GridR3.DataBindingComplete, GridR4.DataBindingComplete
        ' One handler serves the four answer grids, and sender is used late bound. Contains keeps
        ' a grid whose result lacks ID or Tipo from throwing.
        For Each c In New String() {"ID", "Tipo"}
            If sender.Columns.Contains(c) Then sender.Columns(c).Visible = False
        Next
    End Sub

    Private Sub GridV_SelectionChanged(sender As Object, e As EventArgs) Handles GridV.SelectionChanged
        btnVerVenta.Enabled = GridV.CurrentRow IsNot Nothing
    End Sub

    Private Sub btnLimpiarHV_Click(sender As Object, e As EventArgs) Handles btnLimpiarHV.Click
        ' All five history filters are emptied before the sales are read again, so the reload is
        ' unfiltered.
        txtfiltroCodHV.Text = "" : txtFiltroHV.Text = "" : cboNRHV.Text = "" : cboSrHV.Text = "" : cboFecHV.Text = ""
        LeerVentas()
    End Sub

    Private Sub btnFirmaMandato_Click(sender As Object, e As EventArgs) Handles btnFirmaMandato.Click
        If CMDLG.ShowDialog() = DialogResult.OK Then txtFirmaMandato.Text = CMDLG.FileName
    End Sub

    Private Sub btnAbrirMandato_Click(sender As Object, e As EventArgs) Handles btnAbrirMandato.Click
        ' The file opens in the program the system associates with it, and only when
        ' compruebaFichero accepts the path.
        If compruebaFichero(txtFirmaMandato.Text) Then Process.Start(txtFirmaMandato.Text)
    End Sub

    Private Sub btnConvertirClte_VisibleChanged(sender As Object, e As EventArgs) Handles btnConvertirClte.VisibleChanged
        barraConvertir.Visible = btnConvertirClte.Visible
    End Sub

    Private Sub Nacimiento_TextChanged(sender As Object, e As EventArgs) Handles Nacimiento.TextChanged
        ' DateDiff by year counts calendar years, so one is taken off while this year's birthday
        ' is still ahead. Traced: born in October and checked in March of a year 34 calendar years
        ' later, DateDiff gives 34, March's day of year is lower, so Edad is 33. Text that is not
        ' a date leaves Edad unchanged.
        If IsDate(Nacimiento.Text) Then Edad.Text = DateDiff(DateInterval.Year, CDate(Nacimiento.Text), Now) + If(Now.DayOfYear < CDate(Nacimiento.Text).DayOfYear, -1, 0)
    End Sub

    Private Sub chkRobinsonC_CheckedChanged(sender As Object, e As EventArgs) Handles chkRobinsonC.CheckedChanged
        ' Unchecking copies the LOPD box's colour, so the Robinson box looks like its neighbour
        ' again.
        chkRobinsonC.BackColor = If(chkRobinsonC.Checked, Color.Red, chkLOPDC.BackColor)
    End Sub

    Private Sub MenuC_Opened(sender As Object, e As EventArgs) Handles MenuC.Opened
        ' Evaluated each time the menu opens. Attachments need vAdjuntosH, and the file item needs
        ' both a locator and a questionnaire.
        MenuCAdjunto.Enabled = vAdjuntosH <> ""
        MenuCExpediente.Enabled = vLocalizadorH <> "" And vCuestionarioH <> ""
    End Sub

    Private Sub btnContactos3_Click(sender As Object, e As EventArgs) Handles btnContactos3.Click
        If vContactoID = 0 Then Exit Sub
        Dim f As New frmContactos3 With {.ContactoID = vContactoID, .ContactoTipo = vContactoTipo}
        f.ShowDialog()
        ' The record is read again after the dialog closes, so changes made there show on the
        ' card.
        LeerRegistro()
    End Sub

    ' "Mover" puts the contact on a campaign's work list.
    Private Sub btnMover_Click(sender As Object, e As EventArgs) Handles btnMover.Click
        If vContactoID = 0 Then Exit Sub
        ' Using disposes the dialog once it closes. The card is not read again afterwards.
        Using f As New frmContactosAddtoListWork With {.ContactoID = vContactoID, .ContactoTipo = vContactoTipo}
            f.ShowDialog()
        End Using
    End Sub

    Private Sub btnAyuda_Click(sender As Object, e As EventArgs) Handles btnAyuda.Click, btnYouTube.Click
        ' Both help buttons only write the caption. For example, table Clientes and ID 42 give
        ' "Ficha de Clientes (42)".
        Ayuda.Text = "Ficha de " & vTabla & " (" & vContactoID & ")"
    End Sub
#End Region
#Region "Grabaciones, cargos, características, ERP, fotos"
    ' The recordings of the number in lblT: the .wav files under Configuracion.bdRutaGrabaciones whose name holds it (as frmGrabaciones lists them).
    Private Sub PresentaGrabaciones()
        ListaT.Items.Clear() : lblGrabacion.Text = ""
        ' The folder comes from the Configuracion row with ID 1. The list, already cleared, stays
        ' empty when no number is set or the folder check fails.
        Dim ruta = NoNulos(LeeCampo("ID=1", "Configuracion", "bdRutaGrabaciones"))
        If lblT.Text = "" OrElse Not compruebaDirectorio(ruta) Then Exit Sub
        ' The search covers every subfolder. With lblT holding 123 the pattern is *123*.wav, which
        ' matches any .wav whose name contains 123.
        For Each f In IO.Directory.GetFiles(ruta, "*" & lblT.Text & "*.wav", IO.SearchOption.AllDirectories) : ListaT.Items.Add(f) : Next
    End Sub
    Private Sub lblT_TextChanged(sender As Object, e As EventArgs) Handles lblT.TextChanged
        PresentaGrabaciones()
    End Sub
    Private Sub btnT1_Click(sender As Object, e As EventArgs) Handles btnT1.Click, btnT2.Click, btnM.Click
        ' btnT1 takes the first phone, btnT2 the second and any other sender (btnM) the mobile. A
        ' label's TextChanged fires only when the text really changes, so clicking the same number
        ' twice does not list again.
        lblT.Text = If(sender Is btnT1, txt_Telefono.Text, If(sender Is btnT2, txt_Telefono1.Text, txtMovil.Text))
    End Sub
    Private Sub ListaT_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListaT.SelectedIndexChanged
        ' Only the file name is shown. The list keeps the full path for playing and copying.
        lblGrabacion.Text = If(ListaT.SelectedIndex < 0, "", IO.Path.GetFileName(ListaT.SelectedItem.ToString))
    End Sub
    ' Oír opens the recording in the system's player; Oír 2 plays it in the program.
    Private Sub btnOir_Click(sender As Object, e As EventArgs) Handles btnOir.Click, btnOir2.Click
        If ListaT.SelectedIndex < 0 Then Exit Sub
        ' Audio.Play with no mode plays in the background, so the card stays usable while the
        ' sound plays.
        If sender Is btnOir Then Process.Start(ListaT.SelectedItem.ToString) Else My.Computer.Audio.Play(ListaT.SelectedItem.ToString)
    End Sub
    Private Sub btnRutaDescarga_Click(sender As Object, e As EventArgs) Handles btnRutaDescarga.Click
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then txtRutaDescarga.Text = FolderBrowserDialog1.SelectedPath
    End Sub
    Private Sub btnDescargar_Click(sender As Object, e As EventArgs) Handles btnDescargar.Click
        If ListaT.SelectedIndex < 0 OrElse Not compruebaDirectorio(txtRutaDescarga.Text) Then Exit Sub
        ' The copy keeps the file name and overwrites any file of that name already in the folder.
        IO.File.Copy(ListaT.SelectedItem.ToString, IO.Path.Combine(txtRutaDescarga.Text, IO.Path.GetFileName(ListaT.SelectedItem.ToString)), True)
    End Sub

    ' The grids keep the column widths the user gives them (Tag "." while the program rebinds them).
    Private Sub Grids_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles GridH.DataBindingComplete, GridHV.DataBindingComplete, GridR.DataBindingComplete
        NorviNor.CRM.BC.Base.SetWidthColumnsGrid(Name, sender)
    End Sub
    Private Sub Grids_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles GridH.ColumnWidthChanged, GridHV.ColumnWidthChanged, GridR.ColumnWidthChanged
        ' Rebinding with Tag "." (as MostrarHistorico and btnCHWS_Click do) resizes columns, and
        ' those changes are not saved as the user's choice.
        If NoNulos(sender.Tag) <> "." Then NorviNor.CRM.BC.Base.SaveWidthColumnsGrid(Name, sender)
    End Sub

    ' Recurring charges: totals of the recurring ones, the extras and both; ticking Dormido puts a charge to sleep or wakes it.
    Private Sub GridCargos_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles GridR.DataBindingComplete
        For Each c In {"ID", "IDCliente", "indiceIVA", "tIVA"}
            If GridR.Columns.Contains(c) Then GridR.Columns(c).Visible = False
        Next
        Dim rec = 0.0, ext = 0.0
        ' Each row's Importe goes to the recurring total when Recurrente is true and to extras
        ' otherwise. Traced: recurring 10 and 2.5 with an extra of 5 give 12.50, 5.00 and 17.50,
        ' shown in currency format.
        For Each r As DataGridViewRow In GridR.Rows
            If NoNulosBool(r.Cells("Recurrente").Value) Then rec += NoNulosN(r.Cells("Importe").Value) Else ext += NoNulosN(r.Cells("Importe").Value)
        Next
        lblRecuRente.Text = Format(rec, "C2") : lblExtras.Text = Format(ext, "C2") : lblTotalR.Text = Format(rec + ext, "C2")
    End Sub
    Private Sub GridR_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridR.CellContentClick
        ' Header clicks (row -1) and clicks outside the Dormido column are ignored.
        If e.RowIndex < 0 OrElse GridR.Columns(e.ColumnIndex).Name <> "Dormido" Then Exit Sub
        Dim id = NoNulosN(GridR.Rows(e.RowIndex).Cells("ID").Value)
        ' A charge whose stored Dormido value is true is woken, and any other is put to sleep. The
        ' list is then reloaded so the box and the totals show the stored state.
        If NoNulosBool(GridR.Rows(e.RowIndex).Cells("Dormido").Value) Then NorviNor.CRM.DAO.DAOClientesCargos.Wake(id) Else NorviNor.CRM.DAO.DAOClientesCargos.Sleep(id, "")
        LeerCargos()
    End Sub
    ' A new charge is an article picked in the articles window, one unit at its sale price, recurring.
    Private Sub btnNuevoCargo_Click(sender As Object, e As EventArgs) Handles btnNuevoCargo.Click
        If vContactoID = 0 Then Exit Sub
        Dim art = New clsMantenimientos().ArticulosModal(vvvAplicacion)
        ' An empty code means no article was picked and nothing is inserted, but the charges are
        ' reloaded either way.
        If art <> "" Then NorviNor.CRM.DAO.DAOClientesCargos.InsertArticulo(vContactoID, art)
        LeerCargos()
    End Sub

    ' The characteristics list: each one shows whether the contact has it; picking one marks or unmarks it
    ' and keeps the contact's summary row (codes and names of those marked).
    Private Sub btnCaracteristicas_Click(sender As Object, e As EventArgs) Handles btnCaracteristicas.Click
        ' A second click on the button closes the open list instead of reopening it.
        If nc.Abierto Then CerrarCaracteristicas() : Exit Sub
        ' The list is added to the form and its handlers attached only on first use, while it has
        ' no parent. Attaching them again would run each handler twice per item or pick.
        If nc.Parent Is Nothing Then
            Controls.Add(nc) : nc.FormattingEnabled = True : nc.DropDownStyle = ComboBoxStyle.DropDownList
            ' Each item is drawn with [X] when its Marcado column is 1 and with empty brackets
            ' otherwise, in front of its description.
            AddHandler nc.Format, Sub(s, a) a.Value = If(NoNulosN(CType(a.ListItem, DataRowView)("Marcado")) = 1, "[X] ", "[  ] ") & a.Value
            AddHandler nc.SelectionChangeCommitted, AddressOf MarcarCaracteristica
        End If
        nc.DisplayMember = "Descripcion" : nc.ValueMember = "Codigo"
        nc.DataSource = CaracteristicaControler.GetAllCaracteristicasByContacts("", vContactoTipo, vContactoID)
        ' The button's bottom-left corner goes from its parent's coordinates to the screen and
        ' then to the form's. The list therefore opens just under the button however deeply the
        ' button is nested.
        nc.Location = PointToClient(btnCaracteristicas.Parent.PointToScreen(New Point(btnCaracteristicas.Left, btnCaracteristicas.Bottom)))
        nc.Width = 260 : nc.Visible = True : nc.BringToFront() : nc.Abierto = True : nc.DroppedDown = True
    End Sub
    Private Sub MarcarCaracteristica(sender As Object, e As EventArgs)
        Dim r = CType(nc.SelectedItem, DataRowView)
        ' The mark before the pick decides the action: a marked item is removed from the contact,
        ' and an unmarked one is added.
        If NoNulosN(r("Marcado")) = 1 Then
            CaracteristicaControler.DeleteCaracteristicasbyContac(vContactoTipo, vContactoID, NoNulos(r("Codigo")))
        Else
            CaracteristicaControler.InsertCaracteristicasByContac(vContactoTipo, vContactoID, NoNulos(r("Codigo")))
        End If
        Dim dt = CaracteristicaControler.GetAllCaracteristicasByContacts("", vContactoTipo, vContactoID)
        ' The summary is rebuilt from all marked rows. For example, codes A and B named X and Y
        ' give "A;B" and "X;Y". With none marked, both are empty.
        Dim m = dt.Select("Marcado=1")
        CaracteristicaControler.UpdateCaracteristicasInContac(vContactoTipo, vContactoID, String.Join(";", m.Select(Function(x) NoNulos(x("Codigo")))), String.Join(";", m.Select(Function(x) NoNulos(x("Descripcion")))))
        nc.DataSource = dt
    End Sub

    ' ERP: its history of the customer's order lines (Histórico ERP) or of what it bought per article (ERP), in the sales-lines grid.
    Private Sub btnCHWS_Click(sender As Object, e As EventArgs) Handles btnCHWS.Click, btnWS.Click
        ' Both queries are keyed by the code in txtNemonico, so with an empty code nothing is
        ' asked.
        If txtNemonico.Text = "" Then Exit Sub
        Dim dt = If(sender Is btnCHWS, BCClientWSManager.GetHistorico(txtNemonico.Text), BCClientWSManager.GetHistoricoAcumulado(txtNemonico.Text))
        AvisoEspera("")
        Pestanas.SelectedTab = Ventas : TabControl1.SelectedTab = TabPage2
        ' Tag "." keeps the automatic resizing from being saved as user widths. A Nothing result
        ' hides the grid and shows the message.
        GridHV.Tag = "." : GridHV.DataSource = dt : GridHV.Visible = dt IsNot Nothing : GridHV.Tag = ""
        If dt Is Nothing Then MsgBox("No hay datos en el histórico")
    End Sub

    Private Sub btnVerVenta_Click(sender As Object, e As EventArgs) Handles btnVerVenta.Click
        ' Opens the action behind the current sale, found by its IdAccion, in read-only mode.
        If GridV.CurrentRow IsNot Nothing Then NorviNor.CRM.Acciones.clsAccion.EditarSoloLectura(NoNulosN(GridV.CurrentRow.DataBoundItem("IdAccion")), vvvAplicacion)
    End Sub

    ' The Notas tab shows the holder's photo or, with NIF, the front of the ID card, kept under MiRutaFotos by CIF (as frmFicha1 keeps them).
    Private Sub MostrarFotoTomador()
        ' Names are joined by plain concatenation, so MiRutaFotos must end in a separator. Traced:
        ' CIF X1 with extension .jpg gives Tomador\X1.jpg, DNI\X1A.jpg for the front and
        ' DNI\X1R.jpg for the back.
        btnFotoTomador.Tag = MiRutaFotos & "Tomador\" & txt_CIF.Text & vvvExtFotos
        btnDNIR.Tag = MiRutaFotos & "DNI\" & txt_CIF.Text & "A" & vvvExtFotos : chkENIF1.Tag = MiRutaFotos & "DNI\" & txt_CIF.Text & "R" & vvvExtFotos
        ' With chkENIF1 checked, the front of the card is shown, otherwise the holder's photo. The
        ' back path is only stored in chkENIF1.Tag.
        Dim f = If(chkENIF1.Checked, btnDNIR.Tag, btnFotoTomador.Tag)
        ' A missing file clears the picture rather than leaving the previous contact's image.
        If compruebaFichero(f) Then FotoTomador.Load(f) Else FotoTomador.Image = Nothing
    End Sub
    Private Sub btnFotoTomador_CheckedChanged(sender As Object, e As EventArgs) Handles btnFotoTomador.CheckedChanged, chkENIF1.CheckedChanged
        MostrarFotoTomador()
    End Sub
#End Region
End Class

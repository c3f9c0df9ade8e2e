Imports NorviNor.CRM.Mantenimientos

' Handlers of the card's buttons that no piece holds: dialling, e-mail, SMS and web from the card,
' the maintenance lookups beside the lists, option 1, the mandate file and the history menu.
Partial Public Class frmFicha2
    Inherits System.Windows.Forms.Form

#Region "Comunicación"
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
        Dim campo As New Dictionary(Of Object, TextBox) From {{btnTel1, txt_Telefono}, {btnTel2, txt_Telefono1}, {btnMovil, txtMovil}, {btnC3, txtT1C}, {btnC4, txtT2C},
            {btnC5, txtTMC}, {btnC6, txtFaxC}, {btnT1D, txtT1D}, {btnT2D, txtT2D}, {btnTMD, txtTMD}, {btnFD, txtFD}}
        Llamar(campo(sender).Text)
    End Sub

    Private Sub btnEnviarEmail_Click(sender As Object, e As EventArgs) Handles btnEnviarEmail.Click, btnEmailP.Click, btnEmailD.Click
        Dim correo = If(sender Is btnEmailP, txtEmailC.Text, If(sender Is btnEmailD, txtEmailD.Text, txt_Email.Text))
        If correo = "" Then Exit Sub
        NorviNor.CRM.MailSMS.EMAIL.EnviarEmail(vvvAplicacion, vvvUsuCampana, vvvUsuLista, "", "", vContactoID, vContactoTipo, txt_Nombre.Text, correo)
    End Sub

    Private Sub btnSMS_Click(sender As Object, e As EventArgs) Handles btnSMS.Click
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
        recargar()
        Application.DoEvents()
        If s <> "" Then cbo.SelectedValue = s
        cbo.Focus()
    End Sub
    Private Sub btnActividad_Click(sender As Object, e As EventArgs) Handles btnActividad.Click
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
        Dim s = New clsMantenimientos().Mantenimiento("Entidades", vvvAplicacion)
        If s <> "" Then txtIBAN2.Text = s
    End Sub

    ' Steps the identity document type shown beside the CIF: NIF, CIF, NIE, passport.
    Private Sub btnDNIR_Click(sender As Object, e As EventArgs) Handles btnDNIR.Click
        Dim tipos = {"N", "C", "E", "P"}, textos = {"NIF", "CIF", "NIE", "PAS"}
        Dim i = (Array.IndexOf(tipos, NoNulos(lblTipoID.Tag)) + 1) Mod 4
        lblTipoID.Tag = tipos(i) : lblTipoID.Text = textos(i)
    End Sub
#End Region

#Region "Opción 1, ventas, mandato"
    Private Sub GridOP1_SelectionChanged(sender As Object, e As EventArgs) Handles GridOP1.SelectionChanged
        fecOp1Sit.Text = ""
        cboOp1Stit.SelectedValue = ""
        GridR1.Visible = False
        If GridOP1.CurrentRow Is Nothing Then Exit Sub
        txtLocalizador1.Tag = NoNulos(GridOP1.CurrentRow.DataBoundItem("Localizador"))
        btnOpc1FS.Tag = fsqEntero(GridOP1.CurrentRow.DataBoundItem("ID").ToString())
        MostrarFotoOP(1)
        fecOp1Sit.Text = fmtFecha(GridOP1.CurrentRow.DataBoundItem("F Situación").ToString())
        cboOp1Stit.SelectedValue = NoNulos(GridOP1.CurrentRow.DataBoundItem("Situacion"))
        Dim vFichero = NoNulos(GridOP1.CurrentRow.DataBoundItem("Archivo"))
        btnPDF1.Enabled = Mid(UCase(vFichero), 1, 4) = "HTTP" Or Mid(UCase(vFichero), 1, 3) = "FTP" OrElse compruebaFichero(vFichero)
        btnPDF1.Tag = vFichero
        GridR1.DataSource = TablaRespuestasXCabecera(vContactoID, vContactoTipo, btnOpc1FS.Tag)
        GridR1.Visible = GridR1.Rows.Count > 0
    End Sub

    Private Sub btnFotoOp1_Click(sender As Object, e As EventArgs) Handles btnFotoOp1.Click
        MostrarFotoOP(1)
    End Sub

    Private Sub GridR_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles GridR1.DataBindingComplete, GridR2.DataBindingComplete, GridR3.DataBindingComplete, GridR4.DataBindingComplete
        For Each c In New String() {"ID", "Tipo"}
            If sender.Columns.Contains(c) Then sender.Columns(c).Visible = False
        Next
    End Sub

    Private Sub GridV_SelectionChanged(sender As Object, e As EventArgs) Handles GridV.SelectionChanged
        btnVerVenta.Enabled = GridV.CurrentRow IsNot Nothing
    End Sub

    Private Sub btnLimpiarHV_Click(sender As Object, e As EventArgs) Handles btnLimpiarHV.Click
        txtfiltroCodHV.Text = "" : txtFiltroHV.Text = "" : cboNRHV.Text = "" : cboSrHV.Text = "" : cboFecHV.Text = ""
        LeerVentas()
    End Sub

    Private Sub btnFirmaMandato_Click(sender As Object, e As EventArgs) Handles btnFirmaMandato.Click
        If CMDLG.ShowDialog() = DialogResult.OK Then txtFirmaMandato.Text = CMDLG.FileName
    End Sub

    Private Sub btnAbrirMandato_Click(sender As Object, e As EventArgs) Handles btnAbrirMandato.Click
        If compruebaFichero(txtFirmaMandato.Text) Then Process.Start(txtFirmaMandato.Text)
    End Sub

    Private Sub btnConvertirClte_VisibleChanged(sender As Object, e As EventArgs) Handles btnConvertirClte.VisibleChanged
        barraConvertir.Visible = btnConvertirClte.Visible
    End Sub

    Private Sub Nacimiento_TextChanged(sender As Object, e As EventArgs) Handles Nacimiento.TextChanged
        If IsDate(Nacimiento.Text) Then Edad.Text = DateDiff(DateInterval.Year, CDate(Nacimiento.Text), Now) + If(Now.DayOfYear < CDate(Nacimiento.Text).DayOfYear, -1, 0)
    End Sub

    Private Sub chkRobinsonC_CheckedChanged(sender As Object, e As EventArgs) Handles chkRobinsonC.CheckedChanged
        chkRobinsonC.BackColor = If(chkRobinsonC.Checked, Color.Red, chkLOPDC.BackColor)
    End Sub

    Private Sub MenuC_Opened(sender As Object, e As EventArgs) Handles MenuC.Opened
        MenuCAdjunto.Enabled = vAdjuntosH <> ""
        MenuCExpediente.Enabled = vLocalizadorH <> "" And vCuestionarioH <> ""
    End Sub

    Private Sub btnContactos3_Click(sender As Object, e As EventArgs) Handles btnContactos3.Click
        If vContactoID = 0 Then Exit Sub
        Dim f As New frmContactos3 With {.ContactoID = vContactoID, .ContactoTipo = vContactoTipo}
        f.ShowDialog()
        LeerRegistro()
    End Sub

    ' "Mover" puts the contact on a campaign's work list.
    Private Sub btnMover_Click(sender As Object, e As EventArgs) Handles btnMover.Click
        If vContactoID = 0 Then Exit Sub
        Using f As New frmContactosAddtoListWork With {.ContactoID = vContactoID, .ContactoTipo = vContactoTipo}
            f.ShowDialog()
        End Using
    End Sub

    Private Sub btnAyuda_Click(sender As Object, e As EventArgs) Handles btnAyuda.Click, btnYouTube.Click
        Ayuda.Text = "Ficha de " & vTabla & " (" & vContactoID & ")"
    End Sub
#End Region
End Class

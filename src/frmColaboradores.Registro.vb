Imports CrystalDecisions.Shared
Imports System.IO
Imports System.Drawing.Imaging
Imports NorviNor.CRM.DAO
Partial Public Class frmColaboradores
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks the code, profile, loading state and ID in turn. A new partner is inserted first to
    ''' get an ID, then every column is written by a single UPDATE, and finally the photo and the
    ''' navigation list are refreshed.
    ''' </summary>
    Private Sub GrabarDatos()
        'Voy a grabar los datos de este contacto si es posible
        Dim Sqls, lpwd As String


        If txtCodigo.Text = "" Then
            MsgBox("Indique un código")
            txtCodigo.Focus()
            Exit Sub
        End If

        'Ahora cojo los datos del pinchado
        If IsNothing(cboPerfil) Or IsNothing(cboPerfil.SelectedValue) Then
            PedirPerfil()
            Exit Sub
        End If

        ' vColaboradorTipo is set by the profile combo's change handler, so a combo that has a
        ' value but raised no change still blocks the save here.
        If vColaboradorTipo = "" Then PedirPerfil() : Exit Sub


        ' While SWCargando is True, the lookup lists are still filling during Shown, and change
        ' events must not write a half-loaded card.
        If SWCargando Then Exit Sub
        If Val(lblID.Text) < 0 Then Exit Sub
        Dim Tc As New Colaboradores
        Tc.ID = vColaboradorID
        Tc.Codigo = txtCodigo.Text
        'creo el registro de si lo tengo que crear
        If vColaboradorID = 0 Then
            vColaboradorID = DAOColaboradores.Insert(Tc)
        End If

        ' ParamSql adds a parameter to cmdUpd and returns "Column=@Column,", so every fragment
        ' ends with its own comma and the statement needs a final fragment without one.
        Dim cmdUpd As New SqlClient.SqlCommand()
        Sqls = "UPDATE Colaboradores SET "
        Sqls = Sqls & ParamSql(cmdUpd, "Zona", cboZonas.SelectedValue)
        Sqls = Sqls & ParamSql(cmdUpd, "CIF", txtCIF.Text)
        Sqls = Sqls & ParamSql(cmdUpd, "PWD", txtPWD.Text)
        Sqls = Sqls & ParamSql(cmdUpd, "PIN", txtPIN.Text)
        Sqls = Sqls & ParamSql(cmdUpd, "Codigo", txtCodigo.Text)
        Sqls = Sqls & ParamSql(cmdUpd, "Nombre", txtNombre.Text)
        Sqls = Sqls & ParamSql(cmdUpd, "DireccionL1", txtDireccion.Text)
        Sqls = Sqls & ParamSql(cmdUpd, "DireccionL2", txtDireccion1.Text)
        Sqls = Sqls & ParamSql(cmdUpd, "Poblacion", txtPoblacion.Text)
        Sqls = Sqls & ParamSql(cmdUpd, "CP", txtCPostal.Text)
        Sqls = Sqls & ParamSql(cmdUpd, "Provincia", txtProvincia.Text)
        Sqls = Sqls & ParamSql(cmdUpd, "Email", txtEmail.Text)
        Sqls = Sqls & ParamSql(cmdUpd, "Telefono1", txtTelefono.Text)
        Sqls = Sqls & ParamSql(cmdUpd, "Telefono2", txtTelefono1.Text)
        Sqls = Sqls & ParamSql(cmdUpd, "Fax", txtFax.Text)
        Sqls = Sqls & ParamSql(cmdUpd, "Extension", txtExtension.Text)
        Sqls = Sqls & ParamSql(cmdUpd, "Nota", txtNota.Text)
        Sqls = Sqls & ParamSql(cmdUpd, "Color", txtNuevoCColor.Text)
        ' The email and flag columns are written into the SQL text directly instead of as
        ' parameters. Each one is followed by vCo.
        Sqls = Sqls & "EmailD=" & preTexto(EmailDireccion.Text) & vCo
        ' The email account and password are stored encrypted with Encriptar. LeerRegistro
        ' reverses this with Desencriptar, so both sides must use the same pair.
        lpwd = NorviNor.CRM.Utils.CriptoUtil.Encriptar(EmailCta.Text)
        Sqls = Sqls & "EmailCta=" & preTexto(lpwd) & vCo
        lpwd = NorviNor.CRM.Utils.CriptoUtil.Encriptar(EmailPwd.Text)
        Sqls = Sqls & "EmailPWD=" & preTexto(lpwd) & vCo
        Sqls = Sqls & "EmailUsu=" & preTexto(EmailUsu.Text) & vCo
        Sqls = Sqls & "EmailServidor=" & preTexto(EmailServidor.Text) & vCo
        Sqls = Sqls & "EmailPuerto=" & preTexto(EmailPuerto.Text) & vCo
        Sqls = Sqls & "EmailCalendario=" & preTexto(EmailCalendario.Text) & vCo
        ' The & operator writes CheckState as its numeric value: 0 unchecked, 1 checked, 2
        ' indeterminate.
        Sqls = Sqls & "EmailSSL=" & EmailSSL.CheckState & vCo
        Sqls = Sqls & "AgendaExterna=" & chkAgendaE.CheckState & vCo
        Sqls = Sqls & "FindAllContacts=" & chkFindAllContacts.CheckState & vCo
        Sqls = Sqls & ParamSql(cmdUpd, "IBAN1", txtIBAN1.Text)
        Sqls = Sqls & ParamSql(cmdUpd, "IBAN2", txtIBAN2.Text)
        Sqls = Sqls & ParamSql(cmdUpd, "IBAN3", txtIBAN3.Text)
        Sqls = Sqls & ParamSql(cmdUpd, "IBAN4", txtIBAN4.Text)
        Sqls = Sqls & ParamSql(cmdUpd, "IBAN5", txtIBAN5.Text)
        Sqls = Sqls & ParamSql(cmdUpd, "IBAN6", txtIBAN6.Text)


        ' Convert.ToString turns a Nothing SelectedValue into an empty string, so a combo with no
        ' selection stores "" rather than NULL.
        Sqls = Sqls & ParamSql(cmdUpd, "Perfil", cboPerfil.SelectedValue)
        Sqls = Sqls & ParamSql(cmdUpd, "FP", cboFP.SelectedValue)
        Sqls = Sqls & ParamSql(cmdUpd, "Inspector", cboInspector.SelectedValue)
        Sqls = Sqls & ParamSql(cmdUpd, "Tratamiento", cboTratamiento.SelectedValue)
        Sqls = Sqls & ParamSql(cmdUpd, "TipoVia", CboTipoVia.SelectedValue)
        Sqls = Sqls & ParamSql(cmdUpd, "ACampana", cboCampanaA.SelectedValue)
        Sqls = Sqls & ParamSql(cmdUpd, "ALista", cboListaA.SelectedValue)
        Sqls = Sqls & ParamSql(cmdUpd, "AccionDefault", cboAccionA.SelectedValue)


        ' numSql formats IRPF, and the comma is added here because this fragment does not come
        ' from ParamSql.
        Sqls = Sqls & "IRPF=" & numSql(numIRPF.Text) & ","

        ' An invalid or empty date leaves its column out of the UPDATE, so the stored value stays.
        ' An empty FechaBaja does not clear Baja.
        If IsDate(FechaAlta.Text) Then Sqls = Sqls & "Alta=" & FecSql(FechaAlta.Text) & ","
        If IsDate(FechaBaja.Text) Then Sqls = Sqls & "Baja=" & FecSql(FechaBaja.Text) & ","
        ' M must stay the last SET fragment, since it carries no trailing comma before the WHERE.
        Sqls = Sqls & "M=" & chkModo.CheckState & ""
        Sqls = Sqls & " WHERE ID=" & fsqEntero(vColaboradorID)

        Dim nFilas As Integer = 0
        ' Using closes the connection. A SqlException counts as zero rows and is reported below,
        ' while any other exception propagates.
        Using cnnUpd As New SqlClient.SqlConnection(strConexion)
            cmdUpd.Connection = cnnUpd
            cmdUpd.CommandText = Sqls
            Try
                cnnUpd.Open()
                nFilas = cmdUpd.ExecuteNonQuery()
            Catch ex As SqlClient.SqlException
                nFilas = 0
            End Try
        End Using
        cmdUpd.Dispose()

        If nFilas = 0 Then
            errUpdate("212U")
        End If

        ' The photo is written after the card so it uses the final ID. CargarPuntero then finds
        ' the saved card's place in the code order.
        InsertarImagen()
        CargarPuntero()
    End Sub

    Private Function ParamSql(ByVal cmd As SqlClient.SqlCommand, ByVal nombre As String, ByVal valor As Object) As String
        cmd.Parameters.AddWithValue("@" & nombre, Convert.ToString(valor))
        Return nombre & "=@" & nombre & ","
    End Function

    ''' <summary>
    ''' "ID" reads by vColaboradorID, and any other value reads by the text in txtCodigo. After the
    ''' read, the campaigns and the selected tab's data are reloaded.
    ''' </summary>
    Private Sub LeerRegistro(ByVal vID As String)

        If vID = "ID" Then
            If vColaboradorID < 0 Then Exit Sub
        Else
            If txtCodigo.Text = "" Then Exit Sub
        End If

        If fmtEntero(Val(lblID.Text)) < "0" Then lblID.Text = "0"

        Dim SQLs, lpwd As String
        SQLs = "select colaboradores.* from Colaboradores where "

        If vID = "ID" Then
            SQLs = SQLs & "ID=" & fsqEntero(vColaboradorID)
        Else
            ' Apostrophes in the code are doubled so the value stays inside the SQL literal.
            SQLs = SQLs & "Codigo='" & txtCodigo.Text.Replace("'", "''") & "'"
        End If

        Dim dt As New DataTable
        dt = ObtenerDatos(SQLs)

        ' Puntero is 0-based, so the label shows the 1-based position, and a Puntero of -1 shows
        ' 0.
        lblRegistro.Text = fsqEntero(Puntero + 1)

        If dt.Rows.Count > 0 Then

            txtCodigo.Text = NoNulos(dt.Rows(0).Item("Codigo"))
            lblID.Text = fsqEntero(dt.Rows(0).Item("ID"))
            ' The same ID is kept in both vColaboradorID and ColaboradorID. LeerImagen and
            ' MuestraGD read vColaboradorID, so it must be set before they run.
            vColaboradorID = NoNulosN(dt.Rows(0).Item("ID"))
            ColaboradorID = NoNulosN(dt.Rows(0).Item("ID"))
            Colaborador = NoNulos(dt.Rows(0).Item("Codigo"))

            txtPWD.Text = dt.Rows(0).Item("PWD").ToString


            cboZonas.SelectedValue = NoNulos(dt.Rows(0).Item("Zona"))
            txtPIN.Text = dt.Rows(0).Item("PIN").ToString
            txtCIF.Text = dt.Rows(0).Item("CIF").ToString
            txtNombre.Text = dt.Rows(0).Item("Nombre").ToString
            txtDireccion.Text = dt.Rows(0).Item("DireccionL1").ToString
            txtDireccion1.Text = dt.Rows(0).Item("Direccionl2").ToString
            txtCPostal.Text = dt.Rows(0).Item("CP").ToString
            txtProvincia.Text = dt.Rows(0).Item("Provincia").ToString
            txtPoblacion.Text = dt.Rows(0).Item("Poblacion").ToString
            txtTelefono.Text = dt.Rows(0).Item("Telefono1").ToString
            txtTelefono1.Text = dt.Rows(0).Item("Telefono2").ToString
            txtFax.Text = dt.Rows(0).Item("Fax").ToString
            txtExtension.Text = dt.Rows(0).Item("Extension").ToString
            txtEmail.Text = dt.Rows(0).Item("Email").ToString
            txtIBAN1.Text = NoNulos(dt.Rows(0).Item("IBAN1"))
            txtIBAN2.Text = NoNulos(dt.Rows(0).Item("IBAN2"))
            txtIBAN3.Text = NoNulos(dt.Rows(0).Item("IBAN3"))
            txtIBAN4.Text = NoNulos(dt.Rows(0).Item("IBAN4"))
            txtIBAN5.Text = NoNulos(dt.Rows(0).Item("IBAN5"))
            txtIBAN6.Text = NoNulos(dt.Rows(0).Item("IBAN6"))
            ' The six leading spaces indent the last-call name and number inside their labels.
            lblUltNombre.Text = Space(6) & NoNulos(dt.Rows(0).Item("Anombre"))
            lblUltTel.Text = Space(6) & NoNulos(dt.Rows(0).Item("Anumero"))

            ' The group title becomes "[Estado]", or just "Estado" when the status is empty. When
            ' Desde is set, " desde (date)" is added, and the elapsed time is shown if that text
            ' parses as a date.
            Dim lEstado As String = NoNulos(dt.Rows(0).Item("Estado").ToString)
            If lEstado.Length > 0 Then
                grpEstado.Text = "[" & lEstado & "]"
            Else
                grpEstado.Text = "Estado"
            End If
            lEstado = fmtFechaHora(dt.Rows(0).Item("Desde"))
            If lEstado <> "" Then
                grpEstado.Text = grpEstado.Text & " desde (" & lEstado & ")"
                If IsDate(lEstado) Then lblFecEstado.Text = Space(10) & saberTiempoTrasncurrido(CDate(lEstado), Now)
            Else
                lblFecEstado.Text = ""
            End If

            txtNota.Text = dt.Rows(0).Item("Nota").ToString
            txtNuevoCColor.Text = dt.Rows(0).Item("Color").ToString
            cboTratamiento.SelectedValue = NoNulos(dt.Rows(0).Item("Tratamiento").ToString)
            cboPerfil.SelectedValue = NoNulos(dt.Rows(0).Item("Perfil").ToString)
            cboFP.SelectedValue = NoNulos(dt.Rows(0).Item("FP").ToString)
            CboTipoVia.SelectedValue = NoNulos(dt.Rows(0).Item("TipoVia"))
            cboInspector.SelectedIndex = -1 : cboInspector.SelectedValue = NoNulos(dt.Rows(0).Item("Inspector")) ' Mono keeps the previous card's supervisor selected for a value not in the list

            ' The campaign is set first because its change handler reloads the list and action
            ' combos. ALista and AccionDefault are set only after that reload, and DoEvents first
            ' processes pending window messages.
            cboCampanaA.SelectedValue = NoNulos(dt.Rows(0).Item("ACampana").ToString)
            Application.DoEvents()
            cboListaA.SelectedValue = NoNulos(dt.Rows(0).Item("ALista").ToString)
            cboAccionA.SelectedValue = NoNulos(dt.Rows(0).Item("AccionDefault").ToString)
            FechaAlta.Text = dt.Rows(0).Item("Alta").ToString
            FechaBaja.Text = dt.Rows(0).Item("Baja").ToString
            numIRPF.Text = Fmt2D(NoNulos(dt.Rows(0).Item("IRPF")))

            ' The photo is read by the ID set above.
            LeerImagen()
            EmailDireccion.Text = NoNulos(dt.Rows(0).Item("EmailD"))



            lpwd = NoNulos(dt.Rows(0).Item("EmailCta"))
            lpwd = NorviNor.CRM.Utils.CriptoUtil.Desencriptar(lpwd)
            EmailCta.Text = lpwd

            lpwd = NoNulos(dt.Rows(0).Item("EmailPWD"))
            lpwd = NorviNor.CRM.Utils.CriptoUtil.Desencriptar(lpwd)
            EmailPwd.Text = lpwd

            EmailUsu.Text = NoNulos(dt.Rows(0).Item("EmailUsu"))
            EmailServidor.Text = NoNulos(dt.Rows(0).Item("EmailServidor"))
            EmailPuerto.Text = NoNulos(dt.Rows(0).Item("EmailPuerto"))
            EmailCalendario.Text = NoNulos(dt.Rows(0).Item("EmailCalendario"))
            chkAgendaE.Checked = NoNulosBool(dt.Rows(0).Item("AgendaExterna"))

            EmailSSL.Checked = NoNulosBool(dt.Rows(0).Item("EmailSSL"))
            chkFindAllContacts.Checked = NoNulosBool(dt.Rows(0).Item("FindAllContacts"))
        Else
            ' A missing row clears the card only when the read was by ID. A read by code leaves
            ' the previous card's values on screen.
            If vID = "ID" Then
                LimpiarControles()
                GridP.DataSource = Nothing
            End If
        End If

        dt.Dispose()
        CargarCampanas()
        If Pestanas.SelectedTab.Name = "Articulos" Then
            CargarArticulos()
        End If

        If Pestanas.SelectedTab.Name = "Ventas" Then
            CargarVentas()
        End If

        If Pestanas.SelectedTab.Name = "Productividad" Then
            CargarProductividad()
        End If

        ' MostrarPestanas also loads the selected tab, covering GD, Comisiones, Cuenta and
        ' Liquidaciones.
        MostrarPestanas()
        txtCIF.Focus()
    End Sub

    ''' <summary>
    ''' Resetting vColaboradorID to 0 makes the next GrabarDatos insert a new record instead of
    ''' updating.
    ''' </summary>
    Private Sub LimpiarControles()
        ColaboradorID = 0
        Colaborador = ""
        FoTo.Image = Nothing

        txtCodigo.Clear()
        vColaboradorID = 0
        txtPWD.Clear()
        txtPIN.Clear()
        lblTipoID.Text = "CIF/NIF"
        lblTipoID.Tag = ""
        txtCIF.Text = ""
        txtNombre.Text = ""
        txtDireccion.Text = ""
        txtDireccion1.Text = ""
        txtCPostal.Text = ""
        txtProvincia.Text = ""
        txtPoblacion.Text = ""
        txtEmail.Text = ""
        txtTelefono.Text = ""
        txtTelefono1.Text = ""

        txtIBAN2.Text = ""
        txtIBAN3.Text = ""
        txtIBAN4.Text = ""
        txtIBAN5.Text = ""
        txtIBAN1.Text = ""

        txtNota.Text = ""

        EmailUsu.Clear()
        EmailDireccion.Clear()
        EmailCta.Clear()
        EmailPwd.Clear()
        EmailServidor.Clear()
        EmailPuerto.Clear()
        EmailCalendario.Clear()

        EmailSSL.Checked = False
        chkAgendaE.Checked = False
        chkFindAllContacts.Checked = False
        cboTratamiento.SelectedValue = ""
        cboTratamiento.SelectedItem = -1
        cboPerfil.SelectedValue = "" : cboPerfil.SelectedIndex = -1 ' Mono leaves item 0 selected for a value not in the list


        numIRPF.Clear()
        FechaAlta.Clear()
        FechaBaja.Clear()
    End Sub

    Private Sub CargarProductividad()
        ' Productivity is looked up by the partner code, not by ID.
        GridP.DataSource = ProductividadColaborador(txtCodigo.Text)
        Me.GridP.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells
    End Sub

    ''' <summary>
    ''' The stored photo is always deleted first. If the picture box is empty, the partner ends up
    ''' with no photo; otherwise the image is re-encoded as JPEG whatever its source format.
    ''' </summary>
    Private Sub InsertarImagen()
        'para insertar la imagen del contacto
        Dim Sqls As String
        Sqls = "delete from fotosc where id=" & fsqEntero(vColaboradorID)
        EjecutaBD(Sqls, False)
        If IsNothing(FoTo.Image) Then Exit Sub


        Dim cnn As New SqlClient.SqlConnection(strConexion)

        Dim cmdSave As New SqlClient.SqlCommand("INSERT INTO FotosC (ID,Foto) VALUES (@IDContacto,@Foto)", cnn)
        Dim ms As New MemoryStream
        FoTo.Image.Save(ms, ImageFormat.Jpeg)
        ' VB arrays take an upper bound, so a 2048-byte stream gives data(2047), which holds 2048
        ' elements.
        Dim data(ms.Length - 1) As Byte
        ' Save leaves the stream at its end, so it is rewound before the bytes are copied out.
        ms.Position = 0
        ms.Read(data, 0, ms.Length)
        Dim parameterIDFoto As New SqlClient.SqlParameter("@IDContacto", SqlDbType.BigInt, 4, ParameterDirection.Input,
                False, 0, 0, Nothing, DataRowVersion.Current, vColaboradorID)
        Dim parameterFotoFisica As New SqlClient.SqlParameter("@Foto", SqlDbType.VarBinary, data.Length, ParameterDirection.Input,
                False, 0, 0, Nothing, DataRowVersion.Current, data)
        cmdSave.Parameters.Add(parameterIDFoto)
        cmdSave.Parameters.Add(parameterFotoFisica)
        cnn.Open()
        cmdSave.ExecuteNonQuery()

        cnn.Close()
    End Sub

    ''' <summary>
    ''' TryCast yields Nothing when there is no row or the column is NULL, and the picture is
    ''' cleared in that case.
    ''' </summary>
    Private Sub LeerImagen()
        Try
            Dim cnn As New SqlClient.SqlConnection(strConexion)


            Dim cmdLoad As New SqlClient.SqlCommand("SELECT foto  FROM FotosC where id=" & fsqEntero(vColaboradorID), cnn)
            cnn.Open()
            Dim data() As Byte = TryCast(cmdLoad.ExecuteScalar, Byte())

            cnn.Close()
            cnn.Dispose()

            If Not IsNothing(data) Then

                ' The stream is not closed, because GDI+ needs the source stream of
                ' Image.FromStream to stay open while the image is in use.
                Dim ms As New MemoryStream(data)

                FoTo.Image = Drawing.Image.FromStream(ms)
            Else

                FoTo.Image = Nothing
            End If
        Catch ex As Exception
            Throw
        Finally

        End Try
    End Sub

    Private Sub digo(ByVal l As String)
        ' Refresh repaints the help label at once instead of waiting for the next paint.
        lblAyuda.Text = l : lblAyuda.Refresh()
    End Sub


    ''' <summary>
    ''' Colours the focused combo and picks the help text by the control's name.
    ''' </summary>
    Private Sub cbo_GotFocus(sender As Object, e As EventArgs) Handles cboTratamiento.GotFocus
        sender.backcolor = vvvColorF

        Select Case sender.name
            Case cboTratamiento.Name : digo("Seleccione Tratamiento ")
            Case cboCampana.Name : digo("Seleccione Cia ")
            Case cboFP.Name : digo("Seleccione Forma de Pago ")
            Case cboCampana.Name : digo("Seleccione la Campaña")
            Case cboInspector.Name : digo("Seleccione Supervisor(a) ")

        End Select
    End Sub

    Private Sub cbo_LostFocus(sender As Object, e As EventArgs) Handles cboCampana.LostFocus
        sender.backcolor = vvvColorE
        ' The help text is cleared in Ayuda, not in lblAyuda, which digo writes.
        Ayuda.Text = ""

    End Sub

    ''' <summary>
    ''' Enter moves forward and Up moves back, with the target chosen by the combo's name. Up on
    ''' cboCampana does nothing.
    ''' </summary>
    Private Sub cbo_KeyDown(sender As Object, e As KeyEventArgs) Handles cboCampana.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                Select Case CType(sender, ComboBox).Name
                    Case cboCampana.Name : btnActualizarC.Select()
                    Case cboTratamiento.Name : txtNombre.Focus()
                    Case CboTipoVia.Name : txtDireccion.Focus()
                    Case cboInspector.Name : txtTelefono.Focus()
                    Case cboFP.Name : txtIBAN2.Focus()
                End Select
            Case Keys.Up
                Select Case CType(sender, ComboBox).Name
                    Case cboCampana.Name
                    Case cboTratamiento.Name : txtCodigo.Focus()
                    Case CboTipoVia.Name : txtCIF.Focus()
                    Case cboInspector.Name : txtCodigo.Focus()
                    Case cboFP.Name : txtEmail.Focus()
                End Select

        End Select
    End Sub


    ''' <summary>
    ''' Function keys act through PerformClick on the matching button, so they follow the same
    ''' enabled state and checks as a mouse click. F5, F6, F8 and F11 are caught and do nothing.
    ''' </summary>
    Private Sub frmColaboradores1_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                btnSalir.PerformClick()
            Case Keys.F4
                btnBuscar.PerformClick()
            Case Keys.F12
                btnNuevo.PerformClick()
            Case Keys.F7
                btnBorrar.PerformClick()
            Case Keys.F9
                btnGrabar.PerformClick()
            Case Keys.F10
                btnImprimir.PerformClick()
            Case Keys.F5
            Case Keys.F6
            Case Keys.F8
            Case Keys.F11
        End Select
    End Sub

    Private Sub frmColaboradores_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The GD types and the A-campaigns load on Load, before Shown fills the other lookup
        ' lists.
        CargarTiposGD()
        BC.Base.CargarCampanas(cboCampanaA)
    End Sub

    ''' <summary>
    ''' Puntero becomes the row index of the current ID within the list sorted by code. With codes A
    ''' (ID 5) and B (ID 9) and an ID of 9, Puntero is 1. If no row matches, Puntero keeps its
    ''' previous value, and an empty table sets it to -1.
    ''' </summary>
    Private Sub CargarPuntero()
        Dim SQls As String
        SQls = "select Codigo,ID from Colaboradores order by Codigo"
        rcPuntero.Clear()
        rcPuntero = ObtenerDatos(SQls)
        If rcPuntero.Rows.Count > 0 Then
            For i As Long = 0 To rcPuntero.Rows.Count - 1
                If NoNulosN(rcPuntero.Rows(i).Item("ID")) = vColaboradorID Then Puntero = i
            Next
        Else
            Puntero = -1
        End If
        MostrarPosicion()
    End Sub

    Private Sub CargarTiposGD()
        With cboTipoGD
            .DisplayMember = "Descripcion"
            .ValueMember = "Codigo"
            .DataSource = ObtenerDatos("Select Codigo,Descripcion from TiposGD order by orden")
            ' ResetText clears the text that binding would otherwise show, so no type appears
            ' chosen.
            .ResetText()
            .Tag = "."
        End With
    End Sub

    ''' <summary>
    ''' Links are listed only where both the partner ID and the current profile type match, so
    ''' changing the profile shows another set of links.
    ''' </summary>
    Private Sub MuestraGD()
        LimpiarGD()
        Dim sqls As String
        sqls = "select GDEnlaces.Tipo,GDEnlaces.Contenido,GDEnlaces.Version,GDEnlaces.archivo,GDEnlaces.ID,"
        sqls = sqls & "TiposGD.descripcion as TipoGD "
        sqls = sqls & " from GDEnlaces left join TIPOSGD On "
        sqls = sqls & "GDEnlaces.Tipo=TIPOSGD.Codigo WHERE "
        sqls = sqls & " ContactoID=" & fsqEntero(vColaboradorID) & " and ContactoTipo=" & preTexto(vColaboradorTipo)
        sqls = sqls & " order by GDEnlaces.ID "

        GridGD.DataSource = ObtenerDatos(sqls)
        If GridGD.Rows.Count > 0 Then
            ' Column 1 is Contenido, following the SELECT order. With three links, the header
            ' reads "Contenido: (3) Documentos enlazados".
            GridGD.Columns(1).HeaderText = "Contenido: (" & Trim(Str(GridGD.Rows.Count)) & ") Documentos enlazados"
        Else
            GridGD.Columns(1).HeaderText = "Contenido: (Sin Documentos enlazados)"
            LimpiarGD()
        End If
    End Sub


End Class

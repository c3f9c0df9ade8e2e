Imports System.Data.SqlClient

' The switchboard (Centralitas), colours, folders, logo and licence buttons of the configuration.
Partial Public Class frmConfiguracion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True only while cboSistemaCentralita_TextChanged copies a stored row into the fields. The
    ''' field and check box handlers test it and return early, so loading a switchboard never writes
    ''' its own values back or inserts a row.
    ''' </summary>
    Private LeyendoCentralita As Boolean

    Private Function Datos(sql As String, ParamArray v() As Object) As DataTable
        Return frmCampanas.Datos(sql, v)
    End Function

#Region "Centralita"
    ''' <summary>Lists the switchboards in Centralitas and shows the active one.</summary>
    Private Sub CargarComboSistema()
        ' When more than one row has Activa set, the last one in Sistema order is shown. Setting
        ' Text raises TextChanged, which loads that system's fields.
        Dim t As DataTable = Datos("select Sistema, Activa from Centralitas order by Sistema")
        cboSistemaCentralita.Items.Clear()
        For Each r As DataRow In t.Rows
            cboSistemaCentralita.Items.Add(NoNulos(r("Sistema")))
            If NoNulosBool(r("Activa")) Then cboSistemaCentralita.Text = NoNulos(r("Sistema"))
        Next
    End Sub

    ''' <summary>
    ''' Controls are matched by Name to their Centralitas column. Any control not listed,
    ''' txtGrabarOFF included, maps to GrabarOFF.
    ''' </summary>
    Private Function CampoCentralita(c As Control) As String
        Select Case c.Name
            Case cboVersionCentralita.Name : Return "Version"
            Case txtIP.Name : Return "IP"
            Case txtUsuario.Name : Return "Usuario"
            Case txtPWD.Name : Return "PWD"
            Case txtPrefijo.Name : Return "Prefijo"
            Case txtLlamada.Name : Return "LLamada"
            Case txtExtensionesON.Name : Return "ExtensionON"
            Case txtExtensionesOFF.Name : Return "ExtensionOFF"
            Case txtExterioresON.Name : Return "LLamadasExternasON"
            Case txtExterioresOFF.Name : Return "LlamadasExternasOFF"
            Case txtGrabarON.Name : Return "GrabarON"
            Case Else : Return "GrabarOFF"
        End Select
    End Function

    Private Sub cboSistemaCentralita_TextChanged(sender As Object, e As EventArgs) Handles cboSistemaCentralita.TextChanged
        Dim t As DataTable = Datos("select * from Centralitas where Sistema=@p0", cboSistemaCentralita.Text)
        ' A system typed in the box that has no row yet gets a new detached row, so every field is
        ' filled from a null column.
        Dim r As DataRow = If(t.Rows.Count > 0, t.Rows(0), t.NewRow)
        LeyendoCentralita = True
        ' The guard is raised before these assignments because each one fires the field's
        ' TextChanged handler, which would otherwise write to the database.
        For Each c As Control In {cboVersionCentralita, txtIP, txtUsuario, txtPWD, txtPrefijo, txtLlamada, txtExtensionesON, txtExtensionesOFF, txtExterioresON, txtExterioresOFF, txtGrabarON, txtGrabarOFF}
            c.Text = NoNulos(r(CampoCentralita(c)))
        Next
        ' chkActivar also changes while the guard is up, so its CheckedChanged handler returns
        ' without writing.
        chkActivar.Checked = NoNulosBool(r("Activa"))
        LeyendoCentralita = False
    End Sub

    ''' <summary>Each switchboard field is written to the row of the system shown, which is added when missing.</summary>
    Private Sub txtIP_TextChanged(sender As Object, e As EventArgs) Handles cboVersionCentralita.TextChanged, txtIP.TextChanged, txtUsuario.TextChanged, txtPWD.TextChanged, txtPrefijo.TextChanged,
            txtLlamada.TextChanged, txtExtensionesON.TextChanged, txtExtensionesOFF.TextChanged, txtExterioresON.TextChanged, txtExterioresOFF.TextChanged, txtGrabarON.TextChanged, txtGrabarOFF.TextChanged
        ' An empty system name would create a row with no Sistema, so nothing is written until one
        ' is shown.
        If LeyendoCentralita Or cboSistemaCentralita.Text = "" Then Exit Sub
        If Datos("select Id from Centralitas where Sistema=@p0", cboSistemaCentralita.Text).Rows.Count = 0 Then
            ' An UPDATE on a missing row changes nothing, so the row is inserted first, inactive.
            ' Typing a new name and then a field creates that system.
            Datos("insert into Centralitas (Sistema, Activa) values (@p0, 0)", cboSistemaCentralita.Text)
        End If
        ' The column name is built from CampoCentralita, so only the names it returns reach the
        ' statement. The value goes as @p1.
        Datos("update Centralitas set [" & CampoCentralita(sender) & "]=@p1 where Sistema=@p0", cboSistemaCentralita.Text, sender.Text)
    End Sub

    ''' <summary>Only one switchboard is active.</summary>
    Private Sub chkActivar_CheckedChanged(sender As Object, e As EventArgs) Handles chkActivar.CheckedChanged
        If LeyendoCentralita Or cboSistemaCentralita.Text = "" Then Exit Sub
        ' Clearing Activa on every row before setting this one leaves at most one active
        ' switchboard. Unchecking clears only the system shown.
        If chkActivar.Checked Then Datos("update Centralitas set Activa=0")
        Datos("update Centralitas set Activa=@p1 where Sistema=@p0", cboSistemaCentralita.Text, chkActivar.Checked)
    End Sub

    Private Sub txtIP_GotFocus(sender As Object, e As EventArgs) Handles txtIP.GotFocus, txtUsuario.GotFocus, txtPWD.GotFocus, txtPrefijo.GotFocus, txtLlamada.GotFocus, txtExtensionesON.GotFocus,
            txtExtensionesOFF.GotFocus, txtExterioresON.GotFocus, txtExterioresOFF.GotFocus, txtGrabarON.GotFocus, txtGrabarOFF.GotFocus, txtClave.GotFocus
        ' sender is typed Object, so BackColor and SelectAll are late-bound. txtClave shares this
        ' handler, but its LostFocus is handled in txtClave_LostFocus.
        sender.BackColor = vvvColorF
        sender.SelectAll()
    End Sub
    Private Sub txtIP_LostFocus(sender As Object, e As EventArgs) Handles txtIP.LostFocus, txtUsuario.LostFocus, txtPWD.LostFocus, txtPrefijo.LostFocus, txtLlamada.LostFocus, txtExtensionesON.LostFocus,
            txtExtensionesOFF.LostFocus, txtExterioresON.LostFocus, txtExterioresOFF.LostFocus, txtGrabarON.LostFocus, txtGrabarOFF.LostFocus
        sender.BackColor = vvvColorE
    End Sub
    Private Sub txtIP_KeyDown(sender As Object, e As KeyEventArgs) Handles txtIP.KeyDown, txtUsuario.KeyDown, txtPWD.KeyDown, txtPrefijo.KeyDown, txtLlamada.KeyDown, txtExtensionesON.KeyDown,
            txtExtensionesOFF.KeyDown, txtExterioresON.KeyDown, txtExterioresOFF.KeyDown, txtGrabarON.KeyDown, txtGrabarOFF.KeyDown
        ' Enter moves to the next tab stop, descending into containers and wrapping after the last
        ' one.
        If e.KeyCode = Keys.Enter Then SelectNextControl(sender, True, True, True, True)
    End Sub
#End Region

#Region "Colores, rutas y logo"
    Private Sub btnCambiarFoco_Click(sender As Object, e As EventArgs) Handles btnCambiarFoco.Click, btnCambiarfondo.Click
        If ColorDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' The colour is stored as its ARGB integer in text. Opaque red, for example, becomes
        ' "-65536", which fsqEntero later saves.
        If sender Is btnCambiarFoco Then txtFocoCampo.Text = ColorDialog1.Color.ToArgb Else txtFondoCampo.Text = ColorDialog1.Color.ToArgb
    End Sub
    Private Sub txtFocoCampo_TextChanged(sender As Object, e As EventArgs) Handles txtFocoCampo.TextChanged, txtFondoCampo.TextChanged
        ' FromArgb(255, …) forces full opacity, so a stored value with a lower alpha still paints
        ' a solid background. Text that is not numeric leaves the colour as it was.
        If IsNumeric(sender.Text) Then sender.BackColor = Color.FromArgb(255, Color.FromArgb(CInt(sender.Text)))
    End Sub
    Private Sub bdRutaDNI_TextChanged(sender As Object, e As EventArgs) Handles bdRutaDNI.TextChanged, bdRutaGD.TextChanged, bdRutaInformes.TextChanged, bdRutaLOPD.TextChanged
        ' A change to any one of the four paths rechecks all four folders.
        chkDni.Checked = compruebaDirectorio(bdRutaDNI.Text)
        chkOtros.Checked = compruebaDirectorio(bdRutaGD.Text)
        chkInformes.Checked = compruebaDirectorio(bdRutaInformes.Text)
        chkLopd.Checked = compruebaDirectorio(bdRutaLOPD.Text)
    End Sub
    ''' <summary>Every data folder under the application folder, by its usual name.</summary>
    Private Sub btnRutasDefecto_Click(sender As Object, e As EventArgs) Handles btnRutasDefecto.Click
        Dim a As String = bdRutaAplicacion.Text
        If a = "" Then Exit Sub
        ' For example, "C:\App" becomes "C:\App\", and the database folder becomes "C:\App\bd\".
        ' An empty application folder changes nothing.
        If Not a.EndsWith("\") Then a &= "\"
        txtRutaBD.Text = a & "bd\" : bdRutaInformes.Text = a & "Informes\" : bdRutaFotos.Text = a & "Fotos\"
        bdRutaDNI.Text = a & "DNI\" : bdRutaLOPD.Text = a & "LOPD\" : bdRutaContratosRH.Text = a & "RRHH\"
        bdRutaCuestionarios.Text = a & "Cuestionarios\" : bdRutaFacturas.Text = a & "Facturas\" : bdRutaGD.Text = a & "GD\" : bdRutaGrabaciones.Text = a & "Grabaciones\"
    End Sub
    Private Sub Button21_Click(sender As Object, e As EventArgs) Handles Button21.Click
        ' Reset so the dialog does not start on the previous logo file.
        OpenD.FileName = ""
        If OpenD.ShowDialog() = DialogResult.OK Then txtRutaLogo.Text = OpenD.FileName
    End Sub
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        ' Clearing the path raises TextChanged, so LeerLogo runs for the empty path.
        txtRutaLogo.Clear()
    End Sub
    Private Sub txtRutaLogo_TextChanged(sender As Object, e As EventArgs) Handles txtRutaLogo.TextChanged
        LeerLogo()
    End Sub
    Private Sub btnBD_Click(sender As Object, e As EventArgs) Handles btnBD.Click
        Base.PrimerAcceso(vvvAplicacion)
    End Sub
#End Region

#Region "Correo, cuestionarios y licencia"
    Private Sub btnGmail_Click(sender As Object, e As EventArgs) Handles btnGmail.Click
        ' Fills the usual Gmail SMTP server, port 587 and SSL. The account fields are left as they
        ' are.
        EmailServidor.Text = "smtp.gmail.com" : EmailPuerto.Text = "587" : EmailSSL.Checked = True
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        LlamaManModal(Me, "Cuestionarios", "")
        For Each c As ComboBox In {cboCue1, cboCue2, cboCue3, cboCue4}
            ' The selection is read before rebinding because a new DataSource resets it. The
            ' questionnaire list may have changed in the modal editor.
            Dim v = c.SelectedValue
            c.DataSource = ObtenerDatos("select Codigo,Descripcion from Cuestionarios order by orden ")
            c.SelectedValue = NoNulos(v)
        Next
    End Sub
    Private Sub btnBorrar_Click(sender As Object, e As EventArgs) Handles btnBorrar.Click
        ' An index of -1 leaves each box with nothing chosen, which GrabarConfiguracion saves as
        ' an empty code.
        For Each c As ComboBox In {cboCue1, cboCue2, cboCue3, cboCue4} : c.SelectedIndex = -1 : Next
        txtOpc1.Clear() : txtOpc2.Clear() : txtOpc3.Clear() : txtOpc4.Clear()
    End Sub
    ''' <summary>An option's questionnaire is chosen once the option has a text.</summary>
    Private Sub txtOpc1_TextChanged(sender As Object, e As EventArgs) Handles txtOpc1.TextChanged, txtOpc3.TextChanged
        ' Only options 1 and 3 enable or disable their box. cboCue2 and cboCue4 are not touched
        ' here.
        If sender Is txtOpc1 Then cboCue1.Enabled = txtOpc1.Text <> "" Else cboCue3.Enabled = txtOpc3.Text <> ""
    End Sub
    Private Sub btnAyuda_Click(sender As Object, e As EventArgs) Handles btnAyuda.Click
        MostrarManual("Configuracion", "-")
    End Sub
    ''' <summary>The configuration opens for changes with the code's own edit key.</summary>
    Private Sub btnClave_Click(sender As Object, e As EventArgs) Handles btnClave.Click
        ' A wrong key shows a message and keeps frameClave visible, so the configuration stays
        ' closed to changes.
        If txtClave.Text <> "<CLAVE_CONFIGURACION>" Then MsgBox("Errónea") : Exit Sub
        frameClave.Visible = False
    End Sub
    ''' <summary>The licence server cannot be reached from here: the licence stays as it is.</summary>
    Private Sub ValidarLicencia_Click(sender As Object, e As EventArgs) Handles ValidarLicencia.Click, btnSolicitarIDC.Click, btnSolicitarIDL.Click
        ' All three licence buttons share this handler. It only shows the message and changes no
        ' field or setting.
        MsgBox("No se puede contactar con el servidor de licencias", MsgBoxStyle.Exclamation, "LICENCIA")
    End Sub
#End Region

End Class

''' <summary>
''' The rest of frmMailMasivo: start-up, combos, recipient grid, progress, loading a saved mailing and the
''' checks made before sending.
''' </summary>
Partial Public Class frmMailMasivo
    Property ContactoID As Long

    ''' <summary>
    ''' Combos are filled before Limpiar runs, so any reset of their selections in Limpiar acts on
    ''' combos that already hold data.
    ''' </summary>
    Private Sub frmMailMasivo_Load(sender As Object, e As EventArgs) Handles Me.Load
        CargarCombos()
        Limpiar()
    End Sub

    Private Sub CargarCombos()
        BC.Base.CargarCampanas(cboCampana)
        ' Only the lists of the campaign selected after loading are shown here;
        ' cboCampana_SelectedIndexChanged reloads them whenever the campaign changes.
        BC.Base.CargarListas(cboLista, NoNulos(cboCampana.SelectedValue))
        Llenar(cboMotivo, "Articulos")
        ' The order of these nine result combos matters: Leer maps them in the same order to the
        ' saved columns R1 to R9.
        For Each c As ComboBox In {cbo1NoEnv, cbo2Dev, cbo3Rob, cbo4Entregado, cbo5Leido, cbo6Res, cbo7No, cbo8Lead, cbo9Venta}
            Llenar(c, "Resultados")
        Next
        If IO.Directory.Exists(MiRutaAplicacion & "PlantillasEmails\") Then
            For Each f As String In IO.Directory.GetFiles(MiRutaAplicacion & "PlantillasEmails\")
                cboPlantilla.Items.Add(IO.Path.GetFileName(f))
            Next
        End If
    End Sub

    ' The chosen template (the folder single mails use) is the text; the text panel shows it.
    Private Sub cboPlantilla_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPlantilla.SelectedIndexChanged
        Dim f As String = MiRutaAplicacion & "PlantillasEmails\" & cboPlantilla.Text
        ' HTML mode follows the file extension regardless of case, so "oferta.HTML" checks HTML
        ' and a ".txt" file unchecks it; a missing file leaves the text untouched.
        If cboPlantilla.Text <> "" AndAlso IO.File.Exists(f) Then Texto.Text = IO.File.ReadAllText(f) : HTML.Checked = f.EndsWith(".html", StringComparison.OrdinalIgnoreCase)
        MostrarTexto()
    End Sub

    Private Sub Llenar(c As ComboBox, tabla As String)
        c.DisplayMember = "Descripcion" : c.ValueMember = "Codigo"
        ' The table name is joined into the SQL text, so it must be a plain table name; both
        ' callers here pass fixed names.
        c.DataSource = ObtenerDatos("select Codigo,Descripcion from " & tabla & " order by Descripcion")
        ' The combo starts with no entry chosen, so nothing is picked until the user or Leer sets
        ' a value.
        c.SelectedIndex = -1
    End Sub

    Private Sub cboCampana_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCampana.SelectedIndexChanged
        BC.Base.CargarListas(cboLista, NoNulos(cboCampana.SelectedValue))
    End Sub

    Private Sub ComponerGridEmail()
        For Each c As String In {"TT", "IDLista", "ID", "ContactoTipo", "Nombre", "Email", "Teléfono", "Móvil", "CR", "Resultado"}
            Grid.Columns.Add(c, c)
        Next
        For Each c As String In {"TT", "IDLista", "ID", "ContactoTipo", "CR"}
            Grid.Columns(c).Visible = False
        Next
    End Sub

    ' Every loaded recipient is selected for sending; the header shows how many. (Mono's SelectAll selects cells, not rows, here.)
    Private Sub PonerEmails()
        For Each r As DataGridViewRow In Grid.Rows
            ' The new-row placeholder stays unselected, so the header counts only real recipients,
            ' for example 10 data rows give 10.
            r.Selected = Not r.IsNewRow
        Next
        lblCabecera.Text = Grid.SelectedRows.Count.ToString
    End Sub

    Private Function QuitarEspacios(ByVal s As String) As String
        Return Replace(NoNulos(s), " ", "")
    End Function

    Private Sub ProgresoI(ByVal n As Long)
        Progreso.Minimum = 0
        ' The maximum is at least 1, so an empty run still gives the bar a valid range.
        Progreso.Maximum = CInt(Math.Max(n, 1))
        Progreso.Value = 0
    End Sub

    ' Shows the step text of the received mails and moves the bar one step.
    Private Sub MostrarProgreso(ByVal texto As String)
        lblAyudaRecibidos.Text = texto
        ' Capping at the maximum lets extra calls arrive without pushing the value out of the
        ' bar's range.
        If Progreso.Value < Progreso.Maximum Then Progreso.Value += 1
        Refresca()
    End Sub

    Private Sub NoDigo()
        Digo("")
    End Sub

    ''' <summary>Loads the mailing saved under txtLocalizador (Emailings), as btnGrabar writes it.</summary>
    Private Sub Leer()
        ' The query uses the locator as typed, before Limpiar runs; the locator is then put back
        ' so the box keeps it even when no mailing is found.
        Dim dt As DataTable = MailSMS.EMAIL.Datos("select * from Emailings where Localizador=@p0", txtLocalizador.Text)
        Dim loc As String = txtLocalizador.Text
        Limpiar()
        txtLocalizador.Text = loc
        If dt.Rows.Count = 0 Then Exit Sub
        Dim r As DataRow = dt.Rows(0)
        ' The tag is set to "S" only when a saved row exists.
        btnGrabar.Tag = "S"
        If IsDate(r("Fecha")) Then Fecha.Value = r("Fecha")
        ' The campaign is set before the list because its change handler reloads cboLista; setting
        ' the list first would be lost in that reload.
        cboCampana.SelectedValue = NoNulos(r("Campana"))
        cboLista.SelectedValue = NoNulos(r("Lista"))
        cboMotivo.SelectedValue = NoNulos(r("Motivo"))
        txtDescripcion.Text = NoNulos(r("Descripcion")) : Asunto.Text = NoNulos(r("Asunto")) : CCO.Text = NoNulos(r("CCO"))
        cboPlantilla.Text = NoNulos(r("Plantilla")) : Adjuntos.Text = NoNulos(r("Adjuntos"))
        PrioridadA.Checked = NoNulos(r("Prioridad")) = "A" : PrioridadB.Checked = NoNulos(r("Prioridad")) = "B"
        ' Any stored priority other than "A" or "B", including an empty one, checks normal
        ' priority.
        PrioridadN.Checked = Not (PrioridadA.Checked Or PrioridadB.Checked)
        HTML.Checked = NoNulosBool(r("HTML")) : chkEntrega.Checked = NoNulosBool(r("Entrega")) : chkCLectura.Checked = NoNulosBool(r("Lectura"))
        chkPlanificador.Checked = NoNulosBool(r("Planificador"))
        EmailUsu.Text = NoNulos(r("Remitente")) : EmailDireccion.Text = NoNulos(r("Email")) : EmailCta.Text = NoNulos(r("Cuenta"))
        EmailPwd.Text = NoNulos(r("PWD")) : EmailPuerto.Text = NoNulos(r("Puerto")) : EmailServidor.Text = NoNulos(r("Servidor"))
        EmailSSL.Checked = NoNulosBool(r("SSL"))
        ServidorIMAP.Text = NoNulos(r("ServidorIMAP")) : PuertoIMAP.Text = NoNulos(r("PuertoImap")) : SSLImap.Checked = NoNulosBool(r("SSLImap"))
        txtEnvios.Text = NoNulos(r("Limite"))
        Dim i As Integer = 1
        For Each c As ComboBox In {cbo1NoEnv, cbo2Dev, cbo3Rob, cbo4Entregado, cbo5Leido, cbo6Res, cbo7No, cbo8Lead, cbo9Venta}
            ' i runs from 1 to 9, pairing each combo with R1 to R9.
            c.SelectedValue = NoNulos(r("R" & i)) : i += 1
        Next
    End Sub

    ''' <summary>What a mailing needs before it is sent: locator, campaign, list, subject, sender and server, and recipients.</summary>
    Private Function ControlPrevio() As Boolean
        Dim falta As String = ""
        ' Each failed check overwrites falta, so the message names only the last missing item in
        ' this order; a missing subject and no recipients give "Destinatarios".
        If Trim(txtLocalizador.Text) = "" Then falta = "Localizador"
        If NoNulos(cboCampana.SelectedValue) = "" Then falta = "Campaña"
        If NoNulos(cboLista.SelectedValue) = "" Then falta = "Lista"
        If Trim(Asunto.Text) = "" Then falta = "Asunto"
        If Not CompruebaEmail(EmailCta.Text) Then falta = "Cuenta Email"
        ' When the port box holds "OutL", the server may stay empty.
        If EmailPuerto.Text <> "OutL" And EmailServidor.Text = "" Then falta = "Servidor"
        If Grid.SelectedRows.Count = 0 Then falta = "Destinatarios"
        If falta = "" Then Return True
        MsgBox("Falta: " & falta, MsgBoxStyle.OkOnly, Text)
        Return False
    End Function
End Class

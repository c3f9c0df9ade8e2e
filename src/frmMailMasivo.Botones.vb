' Event handlers and helpers for a bulk-mail form. The list button builds a query over
' ListaTrabajo joined to Resultados, filtered by campaign, list, result, Robinson flag and a text
' filter. It copies rows whose email passes CompruebaEmail into Grid, stopping at an optional row
' limit, and then shows the count of contacted rows. Other handlers fill the sender-account fields
' from presets or saved values, send a test message, and attach files. The rest switch content
' panels, move focus and highlight fields. The Outlook preset writes "OutL" into EmailPuerto, and
' the test send reads that marker to choose between the Outlook and IMAP/SMTP paths.
Imports System.Data.SqlClient
Imports ActiveUp.Net.Mail.Imap4Client
Imports ActiveUp.Net.Mail
Imports System.Net.Mail

Partial Public Class frmMailMasivo
    Inherits System.Windows.Forms.Form

#Region "Botones"

    Private Sub btnListaT_Click(sender As Object, e As EventArgs) Handles btnListaT.Click
        Dim vSQL As String
        Dim Numero As Long = 0

        If PanelAsunto.Visible Then PanelAsunto.Visible = False

        ' The button stays disabled while the list loads, so a second click cannot start another
        ' load; it is enabled again at the end.
        btnListaT.Enabled = False


        vSQL = "Select ListaTrabajo.id as IDLIsta, ContactoID , ContactoTipo,Nombre, Email,Telefono1 as [Teléfono], Movil as [Móvil], Resultado as CR,Resultados.Descripcion as [Resultado] from ListaTrabajo  left  JOIN Resultados on ListaTrabajo.Resultado=Resultados.Codigo "
        vSQL = vSQL & " WHERE isnull(email,'')<>'' "
        ' With chkEnviados unchecked, only rows with no Resultado yet are listed, so contacts that
        ' already have a result are left out.
        If Not chkEnviados.Checked Then vSQL = vSQL & " and isnull(Resultado,'')=''"
        vSQL = vSQL & " and Campana=" & preTexto(cboCampana.SelectedValue)
        vSQL = vSQL & " and Lista=" & preTexto(cboLista.SelectedValue)
        ' chkListaCompleta skips the Robinson exclusion and the text filter, and later also skips
        ' the email check.
        If Not chkListaCompleta.Checked Then
            vSQL = vSQL & " and Isnull(ListaTrabajo.Robinson,0)<>1 "
            If txtFiltro.Text <> "" Then
                ' Single quotes are doubled because the filter text goes straight into the SQL
                ' literal. It matches as a prefix on name, email or result description, or exactly
                ' on the result code.
                Dim vFiltro As String = txtFiltro.Text.Replace("'", "''")
                vSQL = vSQL & " and (ListaTrabajo.Nombre like '" & vFiltro & "%' or ListaTrabajo.Email like '" & vFiltro & "%' or Resultados.Descripcion like '" & vFiltro & "%' or Resultado='" & vFiltro & "') "
            End If
        End If


        Dim vUti As Long
        Dim Contador As Long = 0
        ' Dots are removed before parsing, so "1.500" gives 1500. Unparsable text leaves vUti at
        ' 0, which means no limit.
        Long.TryParse(txtEnvios.Text.Replace(".", ""), vUti)

        Digo("Buscado datos... por favor espere")

        Dim Datos As DataTable = ObtenerDatos(vSQL)
        ' Checking chkLimite forces vUti to 0, which turns off the row limit.
        If chkLimite.Checked Then vUti = 0
        If Datos.Rows.Count > 0 Then
            lblListaC.Text = Datos.Rows.Count.ToString
            ProgresoI(Datos.Rows.Count)
            ' Keeps the query that produced this grid in vSegmentacion.
            vSegmentacion = vSQL
            If Grid.Columns.Count > 0 Then
                Grid.Columns.Clear()
                Grid.Rows.Clear()
            End If
            ' The cell writes below depend on ComponerGridEmail recreating the columns TT,
            ' IDLista, ID, ContactoTipo, Nombre, Email, Teléfono, Móvil, CR and Resultado.
            ComponerGridEmail()

            ' Numero indexes grid rows and i indexes source rows. With three source rows where the
            ' second fails the email check, the grid gets rows 0 and 1 and no gap.
            Numero = 0
            For i As Long = 0 To Datos.Rows.Count - 1
                Digo("Cargando direcciones (" & (i + 1).ToString & ") de " & Datos.Rows.Count.ToString)
                Dim vTodasEmail As Boolean = chkListaCompleta.Checked
                ' The address is checked in its raw form, before the cleanup below.
                If vTodasEmail Or CompruebaEmail(Datos.Rows(i).Item("Email").ToString) Then
                    Grid.Rows.Add()
                    Grid.Rows(Numero).Cells.Item("TT").Value = "L"
                    Grid.Rows(Numero).Cells.Item("IDLista").Value = Datos.Rows(i).Item("IDLista").ToString
                    Grid.Rows(Numero).Cells.Item("ID").Value = Datos.Rows(i).Item("ContactoID").ToString
                    Grid.Rows(Numero).Cells.Item("ContactoTipo").Value = Datos.Rows(i).Item("ContactoTipo").ToString

                    Grid.Rows(Numero).Cells.Item("Nombre").Value = Datos.Rows(i).Item("Nombre").ToString
                    Dim vMail As String = Datos.Rows(CInt(i)).Item("Email").ToString
                    vMail = vMail.Replace("]", "")
                    vMail = vMail.Replace("[", "")
                    vMail = vMail.Replace(" ", "")
                    vMail = vMail.Replace("E-mail:", "")
                    vMail = vMail.Replace("E-Mail:", "")
                    vMail = vMail.Replace("MAILTO:", "")
                    Grid.Rows(Numero).Cells.Item("Email").Value = vMail
                    Grid.Rows(Numero).Cells.Item("Teléfono").Value = Datos.Rows(i).Item("Teléfono").ToString
                    Grid.Rows(Numero).Cells.Item("Móvil").Value = Datos.Rows(i).Item("Móvil").ToString
                    Grid.Rows(Numero).Cells.Item("CR").Value = Datos.Rows(i).Item("CR").ToString
                    Grid.Rows(Numero).Cells.Item("Resultado").Value = Datos.Rows(i).Item("Resultado").ToString
                    Numero = Numero + 1
                End If
                Progreso.Value = i + 1
                ' Contador counts every source row read, including rejected ones. With vUti = 100
                ' the loop stops after 100 database rows, even if fewer reached the grid.
                Contador = Contador + 1
                If vUti > 0 And Contador >= vUti Then Exit For
            Next
            NoDigo()
        Else
            Grid.Rows.Clear()
            Digo("No hay nada para enviar")
        End If

        ' Counts rows marked Contactado = 1 for the same campaign and list. The label keeps "0"
        ' when the query returns no row or a zero count.
        vSQL = "select count(id) as n from ListaTrabajo "
        vSQL = vSQL & " WHERE isnull(Contactado,0)=1 "
        vSQL = vSQL & " and Campana=" & preTexto(cboCampana.SelectedValue)
        vSQL = vSQL & " and Lista=" & preTexto(cboLista.SelectedValue)
        lblEnviados.Text = "0"
        Datos = ObtenerDatos(vSQL)
        If Datos.Rows.Count > 0 Then
            If Datos.Rows(0).Item("n") > 0 Then lblEnviados.Text = Datos.Rows(0).Item("n").ToString
        End If
        Datos.Dispose()

        PonerEmails()

        Refresca()

        btnListaT.Enabled = True

    End Sub


#End Region


#Region "Movimiento"


    ''' <summary>
    ''' Application.DoEvents processes pending window messages so the progress bar and labels
    ''' repaint, then the form is brought to the front.
    ''' </summary>
    Private Sub Refresca()
        Progreso.Refresh()
        Application.DoEvents()
        BringToFront()
    End Sub

    Private Sub btnSalir_Click_1(sender As Object, e As EventArgs) Handles btnSalir.Click
        ' Errors are ignored so that the form still closes if disconnecting or closing the shared
        ' imap client fails.
        On Error Resume Next

        If imap.IsConnected Then

            imap.Disconnect()
        End If
        imap.Close()
        Me.Close()

    End Sub


    Private Sub btnLocDefecto_Click(sender As Object, e As EventArgs) Handles btnLocDefecto.Click
        ' Builds a default locator as campaign-list. Campaign "C1" with list "L2" gives "C1-L2".
        txtLocalizador.Text = cboCampana.SelectedValue + "-" + cboLista.SelectedValue

    End Sub

    Private Sub txtLocalizador_GotFocus(sender As Object, e As EventArgs) Handles txtDescripcion.GotFocus, txtLocalizador.GotFocus
        ' The sender is late-bound, so this handler serves both text boxes; vvvColorF marks the
        ' focused field and vvvColorE restores it on leave.
        sender.backColor = vvvColorF
    End Sub

    Private Sub txtLocalizador_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDescripcion.KeyDown, txtLocalizador.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                Select Case sender.name
                    Case txtLocalizador.Name
                        ' Enter in the locator runs Leer before moving on to the description; Up
                        ' moves back towards Fecha.
                        Leer()
                        txtDescripcion.Focus()
                    Case txtDescripcion.Name
                        txtLocalizador.Focus()
                End Select

            Case Keys.Up
                Select Case sender.name
                    Case txtLocalizador.Name
                        Fecha.Focus()
                    Case txtDescripcion.Name
                        txtLocalizador.Focus()
                End Select
        End Select


    End Sub

    Private Sub txtLocalizador_LostFocus(sender As Object, e As EventArgs) Handles txtDescripcion.LostFocus, txtLocalizador.LostFocus
        sender.backColor = vvvColorE

    End Sub

    ''' <summary>
    ''' Hides all three panels, then lays the web panel over the area taken from lblX for position
    ''' and width and from lblY for height. MostrarTexto does the same for the text panel.
    ''' </summary>
    Private Sub MostrarWB()

        PanelAsunto.Visible = False
        PanelTexto.Visible = False
        PanelWB.Visible = False
        PanelWB.Top = lblX.Top
        PanelWB.Left = lblX.Left
        PanelWB.Width = lblX.Width
        PanelWB.Height = lblY.Height


        PanelWB.Visible = True

    End Sub

    Private Sub MostrarTexto()

        PanelAsunto.Visible = False
        PanelTexto.Visible = False
        PanelWB.Visible = False
        PanelTexto.Top = lblX.Top
        PanelTexto.Left = lblX.Left
        PanelTexto.Width = lblX.Width
        PanelTexto.Height = lblY.Height


        PanelTexto.Visible = True

    End Sub



    Private Sub btnAdjuntar_Click(sender As Object, e As EventArgs) Handles btnAdjuntar.Click
        Dim vOpen As New OpenFileDialog

        vOpen.InitialDirectory = MiRutaGD
        vOpen.FileName = ""
        vOpen.Multiselect = True
        ' Chosen paths are appended to those already in Adjuntos and separated by vCo, so earlier
        ' attachments are kept.
        If vOpen.ShowDialog(Me) = DialogResult.OK Then
            If vOpen.FileName <> "" Then
                For Each vFichero As String In vOpen.FileNames
                    If Adjuntos.Text <> "" Then Adjuntos.Text = Adjuntos.Text + vCo
                    Adjuntos.Text = Adjuntos.Text + vFichero
                Next
            End If
        End If

    End Sub


    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click

        Limpiar()
        txtLocalizador.Focus()

    End Sub

    Private Sub LimpiarCampos()

        txtFiltro.Clear()

    End Sub

    ''' <summary>
    ''' Outlook preset: the account fields are disabled, and the port text "OutL" is the marker that
    ''' Button13 checks to send through Outlook.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        EmailUsu.Text = "<será el de la cuenta Outlook> "
        EmailUsu.Enabled = False
        EmailDireccion.Text = "<cuenta Outlook>"
        EmailDireccion.Enabled = False
        EmailCta.Text = "su-email@suempresa.com"
        EmailPwd.Text = "<>"
        EmailPwd.Enabled = False
        EmailServidor.Text = "<cuenta Outlook>"
        EmailServidor.Enabled = False
        EmailPuerto.Text = "OutL"
        EmailSSL.Checked = False
        EmailCta.Focus()
    End Sub

    ''' <summary>
    ''' SMTP preset: enables the fields again and fills sample values for a public mail host on port
    ''' 587 with SSL.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        EmailServidor.Enabled = True
        EmailDireccion.Enabled = True
        EmailUsu.Enabled = True
        EmailSSL.Checked = True


        EmailUsu.Text = "<Escriba aquí el nombre que se verá como remitente> "
        EmailDireccion.Text = "su-email@gmail.com"
        EmailCta.Text = "su-email@gmail.com"
        EmailPwd.Text = "<escriba su contraseña>"
        EmailServidor.Text = "smtp.gmail.com"
        EmailPuerto.Text = "587"
        EmailSSL.Checked = True
        EmailUsu.Focus()

    End Sub

    ''' <summary>
    ''' Restores the saved account settings kept in the MiEmail* values.
    ''' </summary>
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        EmailUsu.Text = MiEmailUsu
        EmailDireccion.Text = MiEmailDireccion
        EmailCta.Text = MiEmailCta
        EmailPwd.Text = MiEmailPwd
        EmailServidor.Text = MiEmailServidor
        EmailPuerto.Text = MiEmailPuerto
        EmailSSL.Checked = MiEmailSSL
        EmailUsu.Focus()

    End Sub

    Private Sub GrabarDatos()
        If txtLocalizador.Text = "" Then Exit Sub
    End Sub


    Private Sub EmailUsu_GotFocus(sender As Object, e As EventArgs) Handles EmailPuerto.GotFocus, EmailServidor.GotFocus, EmailPwd.GotFocus, EmailCta.GotFocus, EmailDireccion.GotFocus, EmailUsu.GotFocus
        sender.backcolor = vvvColorF
        sender.selectall()
    End Sub

    ''' <summary>
    ''' Enter moves forward through user, address, account, password, port and server, then wraps
    ''' back to user. Up moves backward, and from the user field jumps to txtLocalizador.
    ''' </summary>
    Private Sub EmailCta_KeyDown(sender As Object, e As KeyEventArgs) Handles EmailPuerto.KeyDown, EmailServidor.KeyDown, EmailPwd.KeyDown, EmailCta.KeyDown, EmailDireccion.KeyDown, EmailUsu.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                Select Case sender.name
                    Case EmailUsu.Name
                        EmailDireccion.Focus()
                    Case EmailDireccion.Name
                        EmailCta.Focus()
                    Case EmailCta.Name
                        EmailPwd.Focus()
                    Case EmailPwd.Name
                        EmailPuerto.Focus()
                    Case EmailPuerto.Name
                        EmailServidor.Focus()
                    Case EmailServidor.Name
                        EmailUsu.Focus()
                    Case ServidorIMAP.Name
                        ServidorIMAP.Focus()
                    Case PuertoIMAP.Name
                        EmailUsu.Focus()
                End Select
            Case Keys.Up
                Select Case sender.name
                    Case EmailUsu.Name
                        txtLocalizador.Focus()
                    Case EmailDireccion.Name
                        EmailUsu.Focus()
                    Case EmailCta.Name
                        EmailDireccion.Focus()
                        EmailDireccion.Focus()
                    Case EmailPwd.Name
                        EmailCta.Focus()
                    Case EmailPuerto.Name
                        EmailPwd.Focus()
                    Case EmailServidor.Name
                        EmailPuerto.Focus()
                    Case ServidorIMAP.Name
                        EmailServidor.Focus()
                    Case PuertoIMAP.Name
                        ServidorIMAP.Focus()
                End Select
        End Select
    End Sub
    Private Sub EmailCta_LostFocus(sender As Object, e As EventArgs) Handles EmailPuerto.LostFocus, EmailServidor.LostFocus, EmailPwd.LostFocus, EmailCta.LostFocus, EmailDireccion.LostFocus, EmailUsu.LostFocus
        sender.backcolor = vvvColorE
    End Sub


    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        Dim vResp As String
        ' The sender address must pass CompruebaEmail before anything is sent.
        If Not CompruebaEmail(EmailDireccion.Text) Then
            MsgBox("No hay datos para enviar, Seleccione servidor")
            Exit Sub
        End If
        ' Texto is briefly replaced with the test text, because the send calls take the control
        ' itself as the body. It is restored after sending.
        Dim TextoOld As String = Texto.Text


        Texto.Text = "Prueba de Envío de email"
        If EmailPuerto.Text = "OutL" Then
            OutlookEnviarEmails.Envia.EnviarEmailOutLook(vvvAplicacion, EmailUsu.Text, EmailDireccion.Text, "", "", EmailCta.Text, EmailUsu.Text, "Prueba de envío", "", Texto, "T", "N", False)
        Else
            vResp = NorviNor.CRM.MailSMS.EMAIL.EnviarEmailImap(vvvAplicacion, EmailUsu.Text, EmailDireccion.Text, "", "", EmailCta.Text, EmailUsu.Text, "Prueba de envío", "", Texto, "T", "N", True, True, EmailCta.Text, EmailPwd.Text, EmailPuerto.Text, EmailServidor.Text, EmailSSL.Checked, 0)
        End If
        Texto.Text = TextoOld
        ' An empty response means the send succeeded; any other text is shown as the error.
        If vResp <> "" Then
            MsgBox(vResp)
        Else
            MsgBox("Envío Correcto, por favor compruebe su correo en la cuenta " + EmailDireccion.Text)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Each of the nine buttons opens maintenance of the Resultados table, and CargarCombos then
    ''' reloads the combos so edited results appear.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button5.Click, Button1.Click, Button2.Click, Button6.Click, Button3.Click, Button4.Click, Button7.Click, Button8.Click, Button9.Click
        Dim vManCR As New NorviNor.CRM.Mantenimientos.clsMantenimientos
        vManCR.Mantenimiento("Resultados", vvvAplicacion)
        CargarCombos()
    End Sub

    Private Sub cbo1NoEnv_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo1NoEnv.SelectedIndexChanged
        ' The selected no-send code is stored on btnNo.Tag, so the value travels with that button.
        btnNo.Tag = cbo1NoEnv.SelectedValue
    End Sub
End Class

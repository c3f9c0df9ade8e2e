' Handles keyboard, focus and click events for a configuration form. Enter moves focus to the next
' field, and focus changes swap background colors between vvvColorF and vvvColorE. Buttons fill in
' fixed default paths. The Entidades region reads and writes the BIC of the entity selected in
' cboEntidades through LeeCampo and EjecutaBD, doubling single quotes in each value. Other
' handlers check a shopping-cart license code against usClave and send a test email, either
' through Outlook or through an IMAP-based sender chosen by MiEmailPuerto.
Partial Public Class frmConfiguracion
    Inherits System.Windows.Forms.Form

    Private Sub txtClave_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtClave.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter hands focus to btnClave instead of leaving the key in the text box.
                btnClave.Select()
        End Select
    End Sub

    Private Sub txtClave_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtClave.LostFocus
        ' Resets to vvvColorE, the color this form gives unfocused fields.
        txtClave.BackColor = vvvColorE
    End Sub
    Private Sub Label33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label33.Click
        txtExtension.Text = ".wav"
    End Sub
    Private Sub Button6_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Fixed defaults that the user can still edit afterwards.
        txtRutaLog.Text = "C:\Program Files (x86)\Phoner\"
        txtFicheroLog.Text = "Anrufe.log"
    End Sub
    Private Sub Button10_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        txtRutaLocalGrabaciones.Text = "C:\Program Files (x86)\Phoner\Aufnahme\"
        txtExtension.Text = ".wav"
    End Sub

    Private Sub GroupBox14_Enter(sender As Object, e As EventArgs) Handles GroupBox14.Enter

    End Sub

    Private Sub CheckBox8_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnviarSMSLC.CheckedChanged

    End Sub


    Private Sub frmConfiguracion_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
#Region "Entidades"
    Private Sub btnGrabaBIC_Click(sender As Object, e As EventArgs) Handles btnGrabaBIC.Click
        Dim cSql As String
        ' Doubling quotes keeps a value containing an apostrophe from ending the SQL literal, so
        ' O'Brien becomes O''Brien. Only the row whose Codigo matches the selected entity is
        ' updated.
        cSql = "UPDATE Entidades set BIC='" & Replace(BIC.Text, "'", "''") & "' " & " where Codigo='" & Replace(CStr(cboEntidades.SelectedValue), "'", "''") & "' "
        Call EjecutaBD(cSql, False)
    End Sub
    Private Sub BIC_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles BIC.GotFocus, IBAN6.GotFocus, Ordenante.GotFocus, IBAN5.GotFocus, IBAN4.GotFocus, IBAN3.GotFocus, IBAN2.GotFocus, IBAN1.GotFocus
        ' Sender is typed Object, so backcolor and selectall are resolved late, at run time. Every
        ' control in the Handles list must expose both members.
        sender.backcolor = vvvColorF
        sender.selectall()
    End Sub
    Private Sub BIC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BIC.KeyDown, IBAN6.KeyDown, Ordenante.KeyDown, IBAN5.KeyDown, IBAN4.KeyDown, IBAN3.KeyDown, IBAN2.KeyDown, IBAN1.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' Controls are matched by Name. Enter cycles BIC, IBAN1 to IBAN6, Ordenante and
                ' then back to BIC.
                Select Case sender.name
                    Case BIC.Name : IBAN1.Focus()
                    Case IBAN1.Name : IBAN2.Focus()
                    Case IBAN2.Name : IBAN3.Focus()
                    Case IBAN3.Name : IBAN4.Focus()
                    Case IBAN4.Name : IBAN5.Focus()
                    Case IBAN5.Name : IBAN6.Focus()
                    Case IBAN6.Name : Ordenante.Focus()
                    Case Ordenante.Name : BIC.Focus()
                End Select
            Case Keys.Up
                ' Up steps back one field; for example, Up on IBAN3 focuses IBAN2. BIC has an
                ' empty case, so focus stays there.
                Select Case sender.name
                    Case BIC.Name
                    Case IBAN1.Name : BIC.Focus()
                    Case IBAN2.Name : IBAN1.Focus()
                    Case IBAN3.Name : IBAN2.Focus()
                    Case IBAN4.Name : IBAN3.Focus()
                    Case IBAN5.Name : IBAN4.Focus()
                    Case IBAN6.Name : IBAN5.Focus()
                    Case Ordenante.Name : IBAN6.Focus()
                End Select
        End Select
    End Sub
    Private Sub BIC_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles BIC.LostFocus, IBAN6.LostFocus, Ordenante.LostFocus, IBAN5.LostFocus, IBAN4.LostFocus, IBAN3.LostFocus, IBAN2.LostFocus, IBAN1.LostFocus
        sender.backcolor = vvvColorE
    End Sub


    Private Sub BIC_TextChanged(sender As Object, e As EventArgs) Handles BIC.TextChanged

    End Sub

    Private Sub btnEntidad_Click(sender As Object, e As EventArgs) Handles btnEntidad.Click
        Dim obj As New NorviNor.CRM.Mantenimientos.clsMantenimientos
        ' Opens maintenance for the Entidades table, then moves focus to IBAN1.
        Dim cSql As String = obj.Mantenimiento("Entidades", vvvAplicacion)
        IBAN1.Focus()
    End Sub

    Private Sub cboEntidades_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboEntidades.SelectedIndexChanged
        ' When no item is selected, SelectedValue is Nothing and the lookup is skipped.
        If Not IsNothing(cboEntidades.SelectedValue) Then
            ' Reads the BIC column of the matching Codigo row, doubling quotes as the update does.
            BIC.Text = modAccesoDatos.LeeCampo("Codigo='" & Replace(CStr(cboEntidades.SelectedValue), "'", "''") & "'", "Entidades", "BIC")
        End If
    End Sub
#End Region

    Private Sub txtCarroCompra_TextChanged(sender As Object, e As EventArgs) Handles txtCarroCompra.TextChanged
        ' The code "1" is accepted without calling ControlCarroCompra.
        If txtCarroCompra.Text = "1" Then
            lblCarroOK.Text = "Licencia Válida carro 1"
            Exit Sub
        End If
        ' Any other code is checked together with usClave.Text, and the label shows the code in
        ' brackets, for example "Licencia Válida carro [7]".
        If Not NorviNor.CRM.DAO.DAOConfiguracion.ControlCarroCompra(usClave.Text, txtCarroCompra.Text) Then
            lblCarroOK.Text = $"Licencia NO Válida carro [{txtCarroCompra.Text}]"
        Else
            lblCarroOK.Text = $"Licencia Válida carro [{txtCarroCompra.Text}]"
        End If
    End Sub

    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles chkSMSCT.CheckedChanged

    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click

        Dim ret As String
        Dim memo2 As Windows.Forms.RichTextBox
        Dim miMemo As String

        ' Stops before building anything when CompruebaEmail rejects the address.
        If CompruebaEmail(EmailDireccion.Text) = False Then
            MsgBox("No hay datos para enviar, Seleccione servidor")
            Exit Sub
        End If

        ' The body is carried in a new RichTextBox because both senders take one. miMemo keeps its
        ' initial text, which is written back after sending.
        memo2 = New Windows.Forms.RichTextBox
        miMemo = memo2.Text
        memo2.Text = ("Prueba de Envío de email")

        ' "OutL" selects Outlook. Any other value uses EnviarEmailImap, whose returned string
        ' reports an error.
        If MiEmailPuerto = "OutL" Then
            OutlookEnviarEmails.Envia.EnviarEmailOutLook(vvvAplicacion, EmailUsu.Text, EmailDireccion.Text, "", "", EmailCta.Text, EmailUsu.Text, "Prueba de envío", "", memo2, "T", "N", False)
        Else
            ret = NorviNor.CRM.MailSMS.EMAIL.EnviarEmailImap(vvvAplicacion, EmailUsu.Text, EmailDireccion.Text, "", "", EmailCta.Text, EmailUsu.Text, "Prueba de envío", "", memo2, "T", "N", True, True, Nothing, Nothing, Nothing, Nothing, True, 0L)
        End If

        memo2.Text = miMemo

        ' On the Outlook path ret stays Nothing, and Nothing <> "" is False in VB, so the success
        ' message is shown.
        If ret <> "" Then
            MsgBox(ret)
            Exit Sub
        End If
        ' The message names MiEmailDireccion, not the address typed on the form.
        MsgBox("Envío Correcto, por favor compruebe su correo en la cuenta " & MiEmailDireccion)

    End Sub

    Private Sub MenuSuperior_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles MenuSuperior.ItemClicked

    End Sub
End Class

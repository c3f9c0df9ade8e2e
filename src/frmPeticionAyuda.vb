''' <summary>
''' Builds a plain-text support note from global company and licence values plus the user's chosen
''' reason and typed detail, and previews it in Nota. The note is rebuilt in full on Load, whenever
''' the reason changes and on every keystroke in the detail box, so the preview always matches the
''' current input. OK mails exactly the preview text as an internal message, reports success or
''' failure, and closes the form in both cases.
''' </summary>
Public Class frmPeticionAyuda
    Private Sub PrepararEnvio()
        Dim vNota As String

        vNota = ""

        ' The note starts with a blank line before the first heading.
        vNota = vNota & vbNewLine

        vNota = vNota & "USUARIO" & vbNewLine
        ' Each label is padded with dots to 19 characters plus a space, so every value starts at
        ' column 21, under the second block of dashes.
        vNota = vNota & "------------------- ------------------------------------" & vbNewLine
        vNota = vNota & "NIF/CIF............ " & MiNIF & vbNewLine
        vNota = vNota & "NOMBRE COMERCIAL... " & MiNombreCial & vbNewLine
        vNota = vNota & "RAZON SOCIAL....... " & MiRazonSocial & vbNewLine
        vNota = vNota & "DIRECCION LINEA 1.. " & MiDireccion1 & vbNewLine
        vNota = vNota & "DIRECCION LINEA 2.. " & MiDireccion2 & vbNewLine
        vNota = vNota & "C.POSTAL .......... " & MiCPostal & vbNewLine
        vNota = vNota & "POBLACION.......... " & MiPoblacion & vbNewLine
        vNota = vNota & "PROVINCIA.......... " & MiProvincia & vbNewLine
        ' Both phones are joined by a space and the fax follows a slash, so an empty value still
        ' leaves its separator in place.
        vNota = vNota & "TELEFONOS/FAX...... " & MiTel1 & " " & MiTel2 & " / " & MiFax & vbNewLine
        vNota = vNota & "EMAIL.............. " & MiEmail & vbNewLine
        vNota = vNota & "WEB................ " & MiWeb & vbNewLine
        vNota = vNota & vbNewLine
        vNota = vNota & vbNewLine

        vNota = vNota & "LICENCIA" & vbNewLine
        vNota = vNota & "------------------- ------------------------------------" & vbNewLine
        vNota = vNota & "Nº SERIE PROGRAMA.. " & MiLicencia & vbNewLine
        vNota = vNota & "ID VALIDACION...... " & MiMD5 & vbNewLine
        vNota = vNota & "EMPRESAS .......... " & MiEmpresas & vbNewLine
        vNota = vNota & "SUPERVISORES....... " & MiSupervisores & vbNewLine
        vNota = vNota & "USUARIOS .......... " & MiUsuarios & vbNewLine
        vNota = vNota & "PRIMERA ACTIVACION. " & MiFechaActivacion & vbNewLine
        vNota = vNota & "VERSION COMPRA..... " & MiVersionCompra & vbNewLine
        ' The version is read from the running application, while the purchase version on the line
        ' above comes from a global.
        vNota = vNota & "VERSION ACTUAL..... " & Application.ProductVersion & vbNewLine
        vNota = vNota & "FECHA COMPRA....... " & MiFechaCompra & vbNewLine
        vNota = vNota & "FECHA CONTRATO..... " & MiFechaContrato & vbNewLine
        vNota = vNota & "TIPO CONTRATO...... " & MiTipoContrato & vbNewLine
        vNota = vNota & "VALIDO HASTA....... " & MiValidezContrato & vbNewLine
        vNota = vNota & vbNewLine
        vNota = vNota & "COMUNICACIÓN" & vbNewLine
        vNota = vNota & "--------------------------------------------------------" & vbNewLine
        vNota = vNota & cboMotivo.Text & vbNewLine
        vNota = vNota & "--------------------------------------------------------" & vbNewLine
        vNota = vNota & txtDetalle.Text & vbNewLine
        vNota = vNota & "--------------------------------------------------------" & vbNewLine
        ' The IP in parentheses runs straight into the date with no space; the date and time use
        ' the current culture's short formats.
        vNota = vNota & "ENVIADO ........... " & "(" & vvvIPPublica & ")" & FormatDateTime(Now(), DateFormat.ShortDate) & " " & FormatDateTime(Now(), DateFormat.ShortTime) & vbNewLine

        vNota = vNota & vbNewLine
        vNota = vNota & vbNewLine
        vNota = vNota & vbNewLine

        ' The whole text is replaced on each call, so any manual edit to Nota is lost on the next
        ' rebuild.
        Nota.Text = vNota

    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub cboMotivo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMotivo.SelectedIndexChanged
        PrepararEnvio()
        txtDetalle.Focus()
    End Sub

    Private Sub frmPeticionAyuda_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        Try
            frmMenuEmpresa.WindowState = FormWindowState.Maximized
        Catch ex As Exception

        End Try
    End Sub

    Private Sub frmPeticionAyuda_Load(sender As Object, e As EventArgs) Handles Me.Load

        PrepararEnvio()
        txtDetalle.Focus()

    End Sub

    Private Sub txtDetalle_TextChanged(sender As Object, e As EventArgs) Handles txtDetalle.TextChanged

        ' Runs on every keystroke, rebuilding the whole string.
        PrepararEnvio()

    End Sub

    Private Sub OK_Click(sender As Object, e As EventArgs) Handles OK.Click
        Try
            ' Sends Nota.Text rather than the separate fields, so the preview is exactly what is
            ' mailed.
            EnviaMailInterno(Nota.Text, " Sugerencias - Incidencias")
            Avisos.Info("Muchas gracias", "Envío correcto")

        Catch ex As Exception
            Avisos.Exclamacion("No ha podido enviarse su comunicado... lo lamentamos", "NO ENVIADO")

        Finally
            ' Runs after success or failure alike, so a failed send also closes the form and
            ' discards the typed text.
            Me.Close()

        End Try
    End Sub

    Private Sub Cancel_Click(sender As Object, e As EventArgs) Handles Cancel.Click
        Me.Close()

    End Sub

    Private Sub frmPeticionAyuda_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Picks the fourth entry and needs at least four items. When the index changes,
        ' SelectedIndexChanged rebuilds the note and moves focus to the detail box.
        cboMotivo.SelectedIndex = 3
    End Sub
End Class

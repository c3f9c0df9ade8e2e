''' <summary>
''' Composes and stores one message from the current user to a chosen recipient or to everyone. The
''' form hides itself on load and only becomes visible in Shown, after docking against the right
''' edge of the primary screen's working area and, if Tag holds a value, preselecting that
''' recipient. The three colour buttons share vCategoria, and each clears the others first, so at
''' most one category letter is set at a time. Sending validates the recipient and text, builds a
''' MENSAJE, and closes the form only when the insert result starts with "OK".
''' </summary>
Public Class frmMsgSend

    Private vCategoria As String = ""
    Public vDestinatario As String = ""


    Private Sub chkTodos_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodos.CheckedChanged

        ' Checking "all" clears the selection and locks the combo, so the send handler uses "*"
        ' instead of a specific value.
        If (chkTodos.Checked) Then
            cboDestinatario.SelectedIndex = -1
            cboDestinatario.Enabled = False
        Else
            cboDestinatario.Enabled = True
        End If

    End Sub

    Private Sub btnEnviar_Click(sender As Object, e As EventArgs) Handles btnEnviar.Click
        Dim cDestino As String = ""
        If (chkTodos.Checked) Then
            ' "*" is stored in PARA as the recipient meaning everyone.
            cDestino = "*"
        Else
            If (Not IsNothing(cboDestinatario.SelectedValue)) Then
                cDestino = cboDestinatario.SelectedValue
            End If
        End If

        ' cDestino stays empty when the all box is unchecked and no combo value is selected.
        If cDestino = "" Then
            MsgBox("Indique Destinatario", MsgBoxStyle.Exclamation, "Falta destinatario")
            Exit Sub
        End If

        If txtMsg.Text.Length = 0 Then
            MsgBox("Indique Texto", MsgBoxStyle.Exclamation, "Falta texto del Mensaje")
            Exit Sub
        End If

        Dim oMensaje As New MENSAJE
        oMensaje.MENSAJES_ID = 0
        oMensaje.DE = vvvUsu
        oMensaje.PARA = cDestino
        oMensaje.FECHA = Now
        oMensaje.TEXTO = txtMsg.Text
        oMensaje.CATEGORIA = vCategoria
        oMensaje.LEIDO = ""

        Dim cResult As String = NorviNor.CRM.DAO.DAOMensajes.Insert(oMensaje)

        ' A result shorter than two characters, or one not starting with "OK", is shown as the
        ' error text, and the form stays open so the user can retry.
        If cResult.Length >= 2 AndAlso cResult.Substring(0, 2) = "OK" Then
            Me.Close()
        Else
            MsgBox(cResult, MsgBoxStyle.Exclamation, "Error DAOMensajes.Insert")
        End If
    End Sub

    Private Sub frmMsgSend_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Hide()
        NorviNor.CRM.BC.Base.CargarColaboradores(cboDestinatario, "", "", "")
        ClearAllButons()
        Me.Text = String.Format("{0} - {1} {2}", Me.Text, vvvUsu, vvvUsuNombre)
    End Sub

    ''' <summary>
    ''' Resets all three colour buttons and the category; it runs on load and before each colour
    ''' choice, so only one button stays highlighted.
    ''' </summary>
    Private Sub ClearAllButons()
        btnVerde.BackColor = Color.Transparent
        btnAmarilla.BackColor = Color.Transparent
        btnRoja.BackColor = Color.Transparent
        vCategoria = ""
    End Sub

    Private Sub btnRoja_Click(sender As Object, e As EventArgs) Handles btnRoja.Click
        ClearAllButons()
        vCategoria = "R"
        btnRoja.BackColor = Color.OrangeRed
    End Sub

    Private Sub btnAmarilla_Click(sender As Object, e As EventArgs) Handles btnAmarilla.Click
        ClearAllButons()
        vCategoria = "A"
        btnAmarilla.BackColor = Color.Gold
    End Sub

    Private Sub btnVerde_Click(sender As Object, e As EventArgs) Handles btnVerde.Click
        ClearAllButons()
        vCategoria = "V"
        btnVerde.BackColor = Color.LightGreen
    End Sub

    Private Sub frmMsgSend_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        Me.Top = Screen.PrimaryScreen.WorkingArea.Y + 5
        ' Example: with a working-area width of 1920 and a form width of 400, Left = 1515, leaving
        ' a 5-pixel margin on the right; the height leaves 5 pixels at the top and bottom.
        Me.Left = Screen.PrimaryScreen.WorkingArea.Width - Me.Width - 5
        Me.Height = Screen.PrimaryScreen.WorkingArea.Height - 10

        ' This runs after the Load handler, so setting SelectedValue from Tag can select an entry
        ' already in the combo.
        If Not String.IsNullOrEmpty(Me.Tag) Then
            vDestinatario = Me.Tag
            chkTodos.Checked = False
            cboDestinatario.SelectedValue = vDestinatario
        End If

        Me.Visible = True

    End Sub

    ''' <summary>
    ''' Clears any category, so the message is sent with an empty CATEGORIA.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ClearAllButons()
        vCategoria = ""
    End Sub

End Class

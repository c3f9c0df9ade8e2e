Imports NorviNor.CRM.BC

Public Class frmMsg
    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Close()
    End Sub

    Private Sub btnVer_Click(sender As Object, e As EventArgs) Handles btnVer.Click
        Mostrar()
    End Sub

    ''' <summary>
    ''' Reloads the chat box with the messages for the date in Fecha and the chosen collaborator. It
    ''' returns early while the form is hidden, so the events raised during Load, while the form is
    ''' hidden, run no query.
    ''' </summary>
    Private Sub Mostrar()
        If Not Visible Then
            Exit Sub
        End If
        If IsNothing(Fecha.Value) Then
            Exit Sub
        End If

        ' "*" is sent when the "all" box is checked or no collaborator is selected.
        Dim u As String = "*"
        If chkTodosM.Checked = False Then
            If Not IsNothing(cboColaborador.SelectedValue) Then
                u = cboColaborador.SelectedValue
            End If
        End If

        ' The date is re-read from Fecha.Text and sent as text in yyyy.MM.dd form, for example
        ' 2024.03.07. Only the Rtf of the returned object is used.
        txtChat.Rtf = DAO.DAOMensajes.GetByDateReturnString(CDate(Fecha.Text).ToString("yyyy.MM.dd"), vvvUsu, u).Rtf
    End Sub

    Private Sub frmMsg_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A Tag of "." marks start-up, so TrackBar1_ValueChanged does not save while the stored
        ' interval is being restored.
        Tag = "."

        Hide()

        BC.Base.CargarColaboradores(cboColaborador, "", "", "")
        ' This fires chkTodosM_CheckedChanged, which clears and disables the combo.
        chkTodosM.Checked = True

        Text = $"{Text} - {vvvUsu} {vvvUsuNombre}"
    End Sub

    Private Sub Fecha_ValueChanged(sender As Object, e As EventArgs) Handles Fecha.ValueChanged
        Mostrar()
    End Sub

    Private Sub frmMsg_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The form is placed 5 pixels inside the primary screen's working area, with its height
        ' filling that area less 10.
        Top = Screen.PrimaryScreen.WorkingArea.Y + 5
        Left = Screen.PrimaryScreen.WorkingArea.X + 5
        Height = Screen.PrimaryScreen.WorkingArea.Height - 10
        Visible = True
        Mostrar()

        ' This restores the saved polling interval in seconds, defaulting to 0, before Tag is
        ' cleared, so the value is not written back.
        vRevisar = Integer.Parse(GetSetting(Application.ProductName, Name, "Revisar", "0"))
        TrackBar1.Value = vRevisar
        Tag = ""
    End Sub
    Private Sub chkTodosM_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodosM.CheckedChanged
        If chkTodosM.Checked = True Then
            cboColaborador.SelectedIndex = -1
            cboColaborador.Enabled = False
        Else
            cboColaborador.Enabled = True
        End If
        Mostrar()
    End Sub
    Private Sub cboColaborador_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboColaborador.SelectedIndexChanged
        Mostrar()
    End Sub
    Private Sub btnResponder_Click(sender As Object, e As EventArgs) Handles btnResponder.Click
        Dim usuario As String = ""
        If Not IsNothing(cboColaborador.SelectedValue) Then
            usuario = cboColaborador.SelectedValue
        End If
        BCMensajes.VerMensajesSend(usuario)
    End Sub

    Private vRevisar As Integer
    Private Sub GuardarRevision()
        SaveSetting(Application.ProductName, Name, "Revisar", vRevisar.ToString)
    End Sub

    Private Sub TrackBar1_ValueChanged(sender As Object, e As EventArgs) Handles TrackBar1.ValueChanged
        vRevisar = TrackBar1.Value

        ' 0 turns polling off. A value of 5 gives a 5000 ms interval.
        If vRevisar = 0 Then
            Timer1.Stop()
            grpRevisar.Text = "Revisión (NO)"
        Else
            grpRevisar.Text = $"Revisión cada {vRevisar}s"
            Timer1.Interval = (vRevisar * 1000)
            Timer1.Start()
        End If

        ' The setting is saved only after start-up has cleared Tag.
        If Not IsNothing(Tag) And Tag <> "." Then
            GuardarRevision()
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Mostrar()
    End Sub
End Class

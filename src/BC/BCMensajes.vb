' Opens the messaging windows, reusing an open instance found by form name instead of creating a
' second one.
Namespace BC
Public Class BCMensajes

    ''' <summary>
    ''' Returns True when an existing frmMsg was restored and brought to the front, and False when a
    ''' new one was opened.
    ''' </summary>
    Public Shared Function VerMensajes() As Boolean
        Dim f As frmMsg

        For Each fr As Form In My.Application.OpenForms
            If fr.Name = frmMsg.Name Then
                fr.Show()
                fr.WindowState = FormWindowState.Normal
                fr.BringToFront()
                Return True
            End If
        Next

        f = New frmMsg
        f.Show()

        Return False
    End Function
    ''' <summary>
    ''' Uses the same reuse rule. c is stored in the form's Tag on both paths, so an already open
    ''' window also receives the new value.
    ''' </summary>
    Public Shared Function VerMensajesSend(c As String) As Boolean
        Dim f As frmMsgSend

        For Each fr As Form In My.Application.OpenForms
            If fr.Name = frmMsgSend.Name Then
                fr.Tag = c
                fr.Show()
                fr.WindowState = FormWindowState.Normal
                fr.BringToFront()
                Return True
            End If
        Next

        f = New frmMsgSend
        f.Tag = c
        f.Show()

        Return False
    End Function

End Class
End Namespace

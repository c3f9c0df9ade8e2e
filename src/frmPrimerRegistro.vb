''' <summary>
''' First run: the connection of frmCambiarBD, and name and e-mail for the demo-access mail
''' (EnviaMailAutorizacion) when an e-mail is given.
''' </summary>
Public Class frmPrimerRegistro

    Protected Overrides Sub btnGrabar_Click(sender As Object, e As EventArgs)
        MyBase.btnGrabar_Click(sender, e)
        If CompruebaEmail(txtEmail.Text) Then
            Try
                EnviaMailAutorizacion(txtEmail.Text.Trim, txtNombre.Text.Trim)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.OkOnly, "ERROR EN: Envia Mail Autorizacion")
            End Try
        End If
    End Sub
End Class

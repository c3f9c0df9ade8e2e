''' <summary>Esendex check: sends a test SMS and lists the messages sent on the account (SMSConfigWS, provider ESENDEX).</summary>
Public Class frmSMSEsendexTest
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub btnEnviar_Click(sender As Object, e As EventArgs) Handles btnEnviar.Click
        DAO.DAOSms.GetSmsEsendexConfig()
        Try
            Respuesta.Text = BC.BCEsendex.SmsEsendexSend(Telefono.Text, Texto.Text)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnVer_Click(sender As Object, e As EventArgs) Handles btnVer.Click
        Dim ts As Long
        DAO.DAOSms.GetSmsEsendexConfig()
        Grid.DataSource = BC.BCEsendex.GetSmsEnviadosAll(100, -1, ts, "", "")
        Respuesta.Text = ts.ToString & " SMS"
    End Sub
End Class

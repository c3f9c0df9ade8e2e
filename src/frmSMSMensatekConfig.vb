''' <summary>Mensatek check: sends a test SMS through the active SMSConfigWS settings and shows the gateway's answer.</summary>
Public Class frmSMSMensatekConfig
    Public Sub New()
        InitializeComponent()
        btnVer.Visible = False
        Grid.Visible = False
    End Sub

    Private Sub btnEnviar_Click(sender As Object, e As EventArgs) Handles btnEnviar.Click
        DAO.DAOSms.GetSmsConfig()
        If IsNothing(vvvSMSConfigWS) Then Exit Sub
        If vvvSMSConfigWS.CERT_CIF <> "" Then
            Respuesta.Text = BC.BCSMS.MensatekEnviarSMSCertificado(Telefono.Text, Texto.Text)
        Else
            Respuesta.Text = BC.BCSMS.MensatekEnviarSMS(Telefono.Text, Texto.Text)
        End If
    End Sub
End Class

''' <summary>
''' Settings of the active SMS provider (table SMSConfigWS): provider, gateway address and paths, user,
''' password and licence (stored encrypted), sender. Opened by MailSMS.SMS.Configurar.
''' </summary>
Public Class frmSMSConfig
    ''' <summary>
    ''' Stays 0 when there is no active SMSConfigWS row, which makes btnGrabar insert a new row
    ''' instead of updating.
    ''' </summary>
    Private ID As Long

    Public Sub New()
        InitializeComponent()
        Dim dt As DataTable = MailSMS.EMAIL.Datos("select * from SMSConfigWS where isnull(Activo,0)=1")
        ' With no active provider, all fields stay blank.
        If dt.Rows.Count = 0 Then Exit Sub
        Dim r As DataRow = dt.Rows(0)
        ID = NoNulosN(r("ID"))
        Proveedor.Text = NoNulos(r("Proveedor")) : Servidor.Text = NoNulos(r("Servidor"))
        Enviar.Text = NoNulos(r("Enviar")) : EnviarVerbo.Text = NoNulos(r("EnviarVerbo"))
        Usuario.Text = NoNulos(r("Usuario")) : Remitente.Text = NoNulos(r("Remitente"))
        PWD.Text = Utils.CriptoUtil.Desencriptar(NoNulos(r("PWD")))
        Licencia.Text = Utils.CriptoUtil.Desencriptar(NoNulos(r("Licencia")))
    End Sub

    Private Sub btnGrabar_Click(sender As Object, e As EventArgs) Handles btnGrabar.Click
        ' The order of v matches @p0..@p8 in both statements. The INSERT reuses @p0 (provider) as
        ' Codigo and leaves ID unused. A new row is always Activo=1 with a 160-character limit.
        Dim v() As Object = {Proveedor.Text, Servidor.Text, Enviar.Text, EnviarVerbo.Text, Usuario.Text, Utils.CriptoUtil.Encriptar(PWD.Text), Utils.CriptoUtil.Encriptar(Licencia.Text), Remitente.Text, ID}
        If ID = 0 Then
            MailSMS.EMAIL.Insertar("INSERT INTO SMSConfigWS (Codigo,Activo,LimiteCaracteres,Proveedor,Servidor,Enviar,EnviarVerbo,Usuario,PWD,Licencia,Remitente) VALUES (@p0,1,160,@p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7)", v)
        Else
            MailSMS.EMAIL.Insertar("UPDATE SMSConfigWS SET Proveedor=@p0,Servidor=@p1,Enviar=@p2,EnviarVerbo=@p3,Usuario=@p4,PWD=@p5,Licencia=@p6,Remitente=@p7 WHERE ID=@p8", v)
        End If
        ' Reloads the settings so that later sends use the values just saved.
        DAO.DAOSms.GetSmsConfig()
        Close()
    End Sub
End Class

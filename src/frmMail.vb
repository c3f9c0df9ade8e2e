''' <summary>
''' Compose window for one e-mail: to a contact (MailSMS.EMAIL.EnviarEmail) or to a shop after a sale
''' (BCAcciones.ShowEmailToShop). Sends with the operator's own account when the collaborator has one,
''' else with Configuracion's, and records the sent mail as an action.
''' </summary>
Public Class frmMail
    ''' <summary>
    ''' These public fields are set by the caller. They are passed unchanged to InsertarAccion when
    ''' the sent mail is recorded.
    ''' </summary>
    Public Campana, Lista, Motivo, Extension, ContactoTipo, CIF, CodigoTienda As String
    Public ContactoID, IdLista As Long
    Public Prioridad As String = "N"
    Public Lectura, Entrega, Html As Boolean
    ''' <summary>
    ''' An empty Resultado means the send succeeded. btnEnviar_Click shows any non-empty value as
    ''' the error.
    ''' </summary>
    Public Resultado As String = "No enviado"

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub Enviar()
        ' The Configuracion account is the default, and the collaborator's row may replace it
        ' below.
        Dim cta As String = MiEmailCta, pwd As String = MiEmailPwd, puerto As String = MiEmailPuerto, servidor As String = MiEmailServidor
        Dim de As String = MiEmailDireccion, nombre As String = MiEmailUsu, ssl As Boolean = MiEmailSSL
        Dim dt As DataTable = MailSMS.EMAIL.Datos("select * from Colaboradores where Codigo=@p0", vvvUsu)
        ' The collaborator's settings are used only when the row has an EmailServidor. In that
        ' case every field comes from the row: the account and password are decrypted, and the
        ' address falls back to the Email column.
        If dt.Rows.Count > 0 AndAlso NoNulos(dt.Rows(0)("EmailServidor")) <> "" Then
            cta = Utils.CriptoUtil.Desencriptar(NoNulos(dt.Rows(0)("EmailCta")))
            pwd = Utils.CriptoUtil.Desencriptar(NoNulos(dt.Rows(0)("EmailPwd")))
            servidor = NoNulos(dt.Rows(0)("EmailServidor")) : puerto = NoNulos(dt.Rows(0)("EmailPuerto"))
            ssl = NoNulosBool(dt.Rows(0)("EmailSSL"))
            de = NoNulos(dt.Rows(0)("EmailD")) : nombre = NoNulos(dt.Rows(0)("EmailUsu"))
            If de = "" Then de = NoNulos(dt.Rows(0)("Email"))
        End If
        ' Outlook mode depends on the configured MiEmailPuerto, not on the port read from the
        ' collaborator's row.
        If MiEmailPuerto = "OutL" Then
            ' The Outlook path does not use the account, password, server, SSL, Entrega or
            ' IdLista.
            Resultado = OutlookEnviarEmails.Envia.EnviarEmailOutLook(vvvAplicacion, Destinatario.Text, Email.Text, CC.Text, CCO.Text, de, nombre, Asunto.Text, Adjuntos.Text, Texto, If(Html, "H", "T"), Prioridad, Lectura)
        Else
            Resultado = MailSMS.EMAIL.EnviarEmailImap(vvvAplicacion, Destinatario.Text, Email.Text, CC.Text, CCO.Text, de, nombre, Asunto.Text, Adjuntos.Text, Texto, If(Html, "H", "T"), Prioridad, Lectura, Entrega, cta, pwd, puerto, servidor, ssl, IdLista)
        End If
        ' The action, with code "EC", is recorded only for a successful send.
        If Resultado = "" Then
            MailSMS.EMAIL.InsertarAccion("", IdLista, Campana, Lista, Motivo, Extension, ContactoID, ContactoTipo, Asunto.Text, Destinatario.Text, Email.Text, Texto.Text, Adjuntos.Text, Html, Lectura, "EC")
        End If
    End Sub

    Public Sub ShowEmailToShopSale()
        Dim shop As Oficinas = DAO.DAOTiendas.GetShopByCodigo(CodigoTienda)
        ' When no shop matches CodigoTienda, the window is never shown.
        If IsNothing(shop) Then Exit Sub
        Campana = vvvUsuCampana : Lista = vvvUsuLista : Extension = vvvUsuExt
        Destinatario.Text = shop.Nombre
        Email.Text = shop.Email
        ' For example, the subject reads MiNombreCial followed by " / Venta " and the CIF.
        Asunto.Text = MiNombreCial & " / Venta " & CIF
        ShowDialog()
    End Sub

    Private Sub btnEnviar_Click(sender As Object, e As EventArgs) Handles btnEnviar.Click
        ' Only the main address is checked here. CC and CCO go to the send unchecked.
        If Not CompruebaEmail(Email.Text) Then
            MsgBox("El Email " & Email.Text & " no es válido ", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Enviar()
        If Resultado <> "" Then
            MsgBox(Resultado, MsgBoxStyle.OkOnly, Text)
        Else
            Close()
        End If
    End Sub

    Private Sub btnAdjuntar_Click(sender As Object, e As EventArgs) Handles btnAdjuntar.Click
        Using d As New OpenFileDialog
            ' Each chosen file is appended with ";" as the separator, so two picks give
            ' "a.pdf;b.pdf".
            If d.ShowDialog() = DialogResult.OK Then Adjuntos.Text = If(Adjuntos.Text = "", "", Adjuntos.Text & ";") & d.FileName
        End Using
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Close()
    End Sub
End Class

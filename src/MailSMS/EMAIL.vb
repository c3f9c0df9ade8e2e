Imports System.Net.Mail
Imports System.Data.SqlClient

Namespace MailSMS
''' <summary>
''' E-mail to contacts: EnviarEmail composes (frmMail when vAbrirFormulario) and sends through SMTP with
''' the operator's account or the one in Configuracion; InsertarAccion records a sent mail (Emails +
''' Acciones); InsertarEMailRecibido records a received one.
''' </summary>
Public Class EMAIL

    ''' <summary>
    ''' The parameters are ByRef and two are written back: vEmail and vArchivo receive what the form
    ''' finally held. The caller therefore sees any address or attachments the operator changed. The
    ''' return value is whatever frmMail set in Resultado.
    ''' </summary>
    Public Shared Function EnviarEmail(ByRef vAplicacion As String, ByRef vCampana As String, ByRef vLista As String, ByRef vMotivo As String, ByRef vExtension As String, ByRef vContactoID As Long, ByRef vContactoTipo As String, ByRef vNombre As String, ByRef vEmail As String, Optional ByRef vCC As String = "", Optional ByRef vCCO As String = "", Optional ByRef vAsunto As String = "", Optional ByRef vFichero As String = "", Optional ByRef vPies As Boolean = False, Optional ByRef vArchivo As String = "", Optional ByRef vAbrirFormulario As Boolean = True, Optional ByRef vPrioridad As String = "N", Optional ByRef vLectura As Boolean = False, Optional ByRef vEntrega As Boolean = False) As String
        ' Body: the template file named (as given or in MiRutaAplicacion's PlantillasEmails), merged with the contact's data.
        Dim vTexto As String = ""
        Dim f As String = NoNulos(vFichero)
        ' The name is first tried as given. If no such file exists, it is tried under
        ' PlantillasEmails, which assumes MiRutaAplicacion ends with a path separator.
        If f <> "" AndAlso Not IO.File.Exists(f) Then f = MiRutaAplicacion & "PlantillasEmails\" & f
        ' If neither location holds the file, the body stays empty rather than failing.
        If NoNulos(vFichero) <> "" AndAlso IO.File.Exists(f) Then vTexto = IO.File.ReadAllText(f)
        ' The footer is added even without a template, so the body may consist of the footer
        ' alone.
        If vPies Then vTexto &= vbCrLf & vbCrLf & MiNombreCial & vbCrLf & MiDireccion1 & vbCrLf & MiTel1 & " " & MiEmail & " " & MiWeb
        ' Merging is skipped for a message with no contact or an empty body.
        If vContactoID <> 0 AndAlso vTexto <> "" Then BC.BCEmail.MergeFieldsInBody(vTexto, vContactoTipo, vContactoID)

        Dim frm As New frmMail
        frm.Campana = vCampana : frm.Lista = vLista : frm.Motivo = vMotivo : frm.Extension = vExtension
        frm.ContactoID = vContactoID : frm.ContactoTipo = vContactoTipo
        frm.Destinatario.Text = NoNulos(vNombre) : frm.Email.Text = NoNulos(vEmail)
        frm.CC.Text = NoNulos(vCC) : frm.CCO.Text = NoNulos(vCCO)
        frm.Asunto.Text = NoNulos(vAsunto) : frm.Adjuntos.Text = NoNulos(vArchivo)
        frm.Texto.Text = vTexto
        ' Only a template path ending in ".html" makes the message HTML. With no template, f is ""
        ' and the mail is plain text.
        frm.Html = f.EndsWith(".html", StringComparison.OrdinalIgnoreCase)
        frm.Prioridad = NoNulos(vPrioridad) : frm.Lectura = vLectura : frm.Entrega = vEntrega
        ' With the form shown, the operator can edit and send. Otherwise Enviar sends with the
        ' prepared values and no interaction.
        If vAbrirFormulario Then
            frm.ShowDialog()
        Else
            frm.Enviar()
        End If
        ' Read back before Dispose below, because the form's controls are released there.
        vEmail = frm.Email.Text
        vArchivo = frm.Adjuntos.Text
        EnviarEmail = frm.Resultado
        frm.Dispose()
    End Function

    ''' <summary>Sends one message over SMTP; returns "" when sent, else the error text. Empty account data
    ''' falls back to Configuracion's (MiEmail*). vTexto is the body control or a string.</summary>
    Public Shared Function EnviarEmailImap(ByRef vAplicacion As String, ByRef vNombre As String, ByRef vEmail As String, ByRef vCC As String, ByRef vCCO As String, ByRef vRemitente As String, ByRef vRemitenteNombre As String, ByRef vAsunto As String, ByRef vAdjuntos As String, ByRef vTexto As Object, ByRef vHTML As String, ByRef vPrioridad As String, ByRef vLectura As Boolean, ByRef vEntrega As Boolean, ByRef vCuenta As String, ByRef vPwd As String, ByRef vPuerto As String, ByRef vServidor As String, ByRef vSSL As Boolean, ByRef vIdLista As Long) As String
        ' An empty server replaces all five account settings with Configuracion's, even if an
        ' account was passed. Being ByRef, the caller's variables receive these values too.
        If NoNulos(vServidor) = "" Then
            vCuenta = MiEmailCta : vPwd = MiEmailPwd : vPuerto = MiEmailPuerto : vServidor = MiEmailServidor : vSSL = MiEmailSSL
        End If
        Try
            ' Val turns an empty or non-numeric port into 0. Using disposes the message, including
            ' opened attachment files, whether or not sending succeeds.
            Using msg As New MailMessage, smtp As New SmtpClient(vServidor, CInt(Val(vPuerto)))
                msg.From = New MailAddress(vRemitente, NoNulos(vRemitenteNombre), System.Text.Encoding.UTF8)
                msg.To.Add(New MailAddress(Trim(vEmail), NoNulos(vNombre), System.Text.Encoding.UTF8))
                ' CC, CCO and attachments are semicolon-separated lists. Blank entries, such as
                ' those left by a trailing ";", are skipped.
                For Each d As String In Split(NoNulos(vCC), ";")
                    If Trim(d) <> "" Then msg.CC.Add(Trim(d))
                Next
                For Each d As String In Split(NoNulos(vCCO), ";")
                    If Trim(d) <> "" Then msg.Bcc.Add(Trim(d))
                Next
                For Each d As String In Split(NoNulos(vAdjuntos), ";")
                    If Trim(d) <> "" Then msg.Attachments.Add(New Attachment(Trim(d)))
                Next
                msg.Subject = NoNulos(vAsunto)
                msg.SubjectEncoding = System.Text.Encoding.UTF8
                ' The body may be a control, read through late binding of Text, or any value taken
                ' as a string.
                msg.Body = If(TypeOf vTexto Is Control, vTexto.Text, NoNulos(vTexto))
                msg.BodyEncoding = System.Text.Encoding.UTF8
                ' Only "H" means HTML; any other value sends plain text. Likewise, priority "A" is
                ' high, "B" is low and anything else leaves the default.
                msg.IsBodyHtml = (vHTML = "H")
                If vPrioridad = "A" Then msg.Priority = MailPriority.High
                If vPrioridad = "B" Then msg.Priority = MailPriority.Low
                If vLectura Then msg.Headers.Add("Disposition-Notification-To", vRemitente)
                If vEntrega Then msg.DeliveryNotificationOptions = DeliveryNotificationOptions.OnSuccess Or DeliveryNotificationOptions.OnFailure
                ' A custom header carries the work-list id so the message can be traced back to
                ' its ListaTrabajo row.
                If vIdLista <> 0 Then msg.Headers.Add("X-IdLista", CStr(vIdLista))
                ' Credentials are set only when an account is known; otherwise the connection is
                ' attempted without them.
                If NoNulos(vCuenta) <> "" Then smtp.Credentials = New System.Net.NetworkCredential(vCuenta, vPwd)
                smtp.EnableSsl = vSSL
                smtp.Send(msg)
            End Using
            Return ""
        Catch ex As Exception
            GrabarLog(vAplicacion, "EnviarEmailImap", vEmail & " " & ex.Message)
            Return ex.Message
        End Try
    End Function

    ''' <summary>Records a sent mail: an Emails row and the action (AccionesTipo marked Email) pointing at it.
    ''' Returns the action id.</summary>
    Public Shared Function InsertarAccion(ByVal vLocalizador As String, ByVal vIdLista As Long, ByVal vCampana As String, ByVal vLista As String, ByVal vMotivo As String, ByVal vExtension As String, ByVal vContactoID As Long, ByVal vContactoTipo As String, ByVal vAsunto As String, ByVal vNombre As String, ByVal vEmail As String, ByVal vTexto As String, ByVal vAdjuntos As String, ByVal vHTML As Boolean, ByVal vLectura As Boolean, ByVal vResultado As String) As Long
        ' The Emails row is written first because the action must store its id in IDMail.
        Dim idMail As Long = Insertar("INSERT INTO Emails (Fecha,Remitente,RemitenteNombre,Destinatario,DestinatarioNombre,Asunto,Cuerpo,Adjuntos,Html,Acuse) VALUES (GETDATE(),@p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8)",
                                      MiEmailDireccion, MiEmailUsu, vEmail, vNombre, vAsunto, vTexto, vAdjuntos, vHTML, vLectura)
        Dim vAccion As String = BC.Base.LeeCampo("Email=1", "AccionesTipo", "Codigo")
        ' @p2 (the operator, vvvUsu) is bound twice, so Origen receives the operator too. vMotivo
        ' goes to Articulo and vAsunto to Nota.
        Dim idAccion As Long = Insertar("INSERT INTO Acciones (Fecha,Campana,Lista,Operador,Extension,Accion,ContactoID,ContactoTipo,Resultado,IdLista,Articulo,Nota,Localizador,Adjuntos,Origen,IDMail) VALUES (GETDATE(),@p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11,@p12,@p2,@p13)",
                                        vCampana, vLista, vvvUsu, vExtension, vAccion, vContactoID, vContactoTipo, vResultado, vIdLista, vMotivo, vAsunto, vLocalizador, vAdjuntos, idMail)
        ' This closes the two-way link. As the text does not start with INSERT, Insertar appends
        ' no identity query here.
        Insertar("UPDATE Emails SET IdAccion=@p0 WHERE ID=@p1", idAccion, idMail)
        Return idAccion
    End Function

    ''' <summary>Records a received mail (bounce, unsubscribe or reply) of a mailing in EmailRecibidos.</summary>
    Public Shared Sub InsertarEMailRecibido(ByVal vLocalizador As String, ByVal vIdLista As Long, ByVal vFecha As Object, ByVal vCampana As String, ByVal vLista As String, ByVal vMotivo As String, ByVal vExtension As String, ByVal vContactoID As Long, ByVal vContactoTipo As String, ByVal vAsunto As String, ByVal vRemitente As String, ByVal vDe As String, ByVal vTexto As String, ByVal vAdjuntos As String, ByVal vLeido As Boolean, ByVal vCarpeta As String, ByVal vDestino As String)
        ' A missing or non-date fecha is stored as the current time. The operator is always the
        ' session's vvvUsu.
        Insertar("INSERT INTO EmailRecibidos (Localizador,IdLista,Fecha,Campana,Lista,Motivo,Operador,Extension,ContactoID,ContactoTipo,Asunto,Remitente,De,Texto,Adjuntos,Leido,Carpeta,Destino) VALUES (@p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11,@p12,@p13,@p14,@p15,@p16,@p17)",
                 vLocalizador, vIdLista, If(IsDate(vFecha), CDate(vFecha), Now), vCampana, vLista, vMotivo, vvvUsu, vExtension, vContactoID, vContactoTipo, vAsunto, vRemitente, vDe, vTexto, vAdjuntos, vLeido, vCarpeta, vDestino)
    End Sub

    Friend Shared Function Datos(sql As String, ParamArray valores() As Object) As DataTable
        Dim dt As New DataTable
        Using da As New SqlDataAdapter(sql, strConexion)
            For i As Integer = 0 To valores.Length - 1
                da.SelectCommand.Parameters.AddWithValue("@p" & i, If(valores(i), DBNull.Value))
            Next
            da.Fill(dt)
        End Using
        Return dt
    End Function

    ' Runs one parameterised statement; for an INSERT returns the new row's id.
    Friend Shared Function Insertar(sql As String, ParamArray valores() As Object) As Long
        ' The identity query is appended only when the text begins exactly with "INSERT". Lower
        ' case or a leading space would skip it, returning no id.
        Using cnn As New SqlConnection(strConexion), cmd As New SqlCommand(sql & If(sql.StartsWith("INSERT"), "; SELECT SCOPE_IDENTITY()", ""), cnn)
            For i As Integer = 0 To valores.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, If(valores(i), DBNull.Value))
            Next
            cnn.Open()
            ' For an INSERT this is SCOPE_IDENTITY, a decimal turned into Long. For an UPDATE,
            ' ExecuteScalar gets no row and the value goes through NoNulosN.
            Return NoNulosN(cmd.ExecuteScalar())
        End Using
    End Function
End Class
End Namespace

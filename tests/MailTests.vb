Imports System.IO
Imports NorviNor.CRM.MailSMS

' E-mail and SMS through the program's own code. The SMTP server is the one .ci/run starts on 127.0.0.1
' (NORVINOR_SMTP_PORT, default 2525) keeping every message in the Maildir NORVINOR_MAILDIR; Esendex goes to
' the SMS gateway stand-in (NORVINOR_SMS_GATEWAY); the Mensatek test answers its GET itself.
Public Class MailTests
    ''' <summary>
    ''' The folder is scanned recursively by Recibidos and nothing here empties it, so messages from
    ''' earlier runs stay there; each test searches by a subject carrying a fresh Guid fragment or
    ''' campaign code so that older files never match.
    ''' </summary>
    Private ReadOnly Maildir As String = If(Environment.GetEnvironmentVariable("NORVINOR_MAILDIR"), "/tmp/norvinor-mail")

    ''' <summary>
    ''' xUnit builds a new instance for every test, so these shared globals are set again before
    ''' each one: a plain SMTP connection with no account and no SSL, and an application folder
    ''' ending in a separator because the tests append folder names to it directly.
    ''' </summary>
    Public Sub New()
        Db.Conectar()
        ' The port stays a string; the refused-server test overwrites it and puts it back in a
        ' Finally block.
        MiEmailServidor = "127.0.0.1" : MiEmailPuerto = If(Environment.GetEnvironmentVariable("NORVINOR_SMTP_PORT"), "2525")
        MiEmailCta = "" : MiEmailSSL = False : MiEmailDireccion = "crm@test.local" : MiEmailUsu = "CRM"
        vvvUsu = "T1" : vvvTipoCliente = "C"
        MiRutaAplicacion = Path.Combine(Path.GetTempPath(), "norvinor-app") & Path.DirectorySeparatorChar
        Directory.CreateDirectory(MiRutaAplicacion & "PlantillasEmails")
    End Sub

    ''' <summary>
    ''' The next ID is computed as max(ID)+1, which gives 1 on an empty table. The returned value is
    ''' used by the callers to update the row and to filter Acciones.
    ''' </summary>
    Private Function NuevoCliente(nombre As String) As Long
        Dim id As Long = EjecutaBDEscalar("select isnull(max(ID),0)+1 from Clientes")
        EjecutaBD("INSERT INTO Clientes (ID,Nombre) VALUES (" & id & ",'" & nombre & "')")
        Return id
    End Function

    ''' <summary>
    ''' Returns Nothing when no stored message has the subject.
    ''' </summary>
    Private Function Recibido(asunto As String) As String
        Return Recibidos(asunto).FirstOrDefault()
    End Function

    ' "To: address|body" of every message with the subject.
    Private Function Recibidos(asunto As String) As List(Of String)
        Dim l As New List(Of String)
        For Each f As String In Directory.GetFiles(Maildir, "*", SearchOption.AllDirectories)
            Dim t As String = File.ReadAllText(f)
            ' Everything after the first blank line (LF LF) is treated as the body. It is trimmed,
            ' Base64-decoded and read as UTF-8, then joined to the first "To: " header line. A
            ' matching file whose body is not Base64 makes Convert.FromBase64String throw. The
            ' file order is not fixed, so callers that expect several messages sort the list.
            If t.Contains("Subject: " & asunto) Then l.Add(System.Text.Encoding.UTF8.GetString(Convert.FromBase64String(t.Substring(t.IndexOf(vbLf & vbLf)).Trim())) & "|" & t.Split({vbLf}, StringSplitOptions.None).First(Function(x) x.StartsWith("To: ")).Trim())
        Next
        Return l
    End Function

    ' A campaign with list L1 holding one client per address (e-mails allowed); returns the campaign code.
    Private Function Campana(ParamArray emails() As String) As String
        ' "M" plus 8 hex digits from a new Guid keeps each test's campaign, list rows and subjects
        ' apart from every other run.
        Dim c As String = "M" & Guid.NewGuid().ToString("N").Substring(0, 8)
        EjecutaBD("INSERT INTO Campanas (Codigo,Descripcion,Cerrada) VALUES ('" & c & "','" & c & "',0)")
        EjecutaBD("INSERT INTO CampanasLT (Campana,ListaT) VALUES ('" & c & "','L1')")
        ' List L1 is shared by every campaign these tests create, so it is inserted only the first
        ' time.
        If EjecutaBDEscalar("select count(*) from ListasT where Codigo='L1'") = 0 Then EjecutaBD("INSERT INTO ListasT (Codigo,Descripcion) VALUES ('L1','L1')")
        For Each e As String In emails
            Dim id As Long = NuevoCliente(e.Split("@"c)(0))
            EjecutaBD("UPDATE Clientes SET Email='" & e & "',Emails=1 WHERE ID=" & id)
            EjecutaBD("INSERT INTO ListaTrabajo (Campana,Lista,ContactoID,ContactoTipo,Nombre,Email) VALUES ('" & c & "','L1'," & id & ",'C','" & e.Split("@"c)(0) & "','" & e & "')")
        Next
        Return c
    End Function

    ''' <summary>
    ''' Show runs the form's Load before the campaign and list are chosen. The locator is set to the
    ''' campaign code, and the assertions later filter Acciones, Emailings and EmailRecibidos by
    ''' that code.
    ''' </summary>
    Private Function Masivo(c As String) As frmMailMasivo
        Dim f As New frmMailMasivo
        f.Show()
        f.cboCampana.SelectedValue = c : f.cboLista.SelectedValue = "L1"
        f.txtLocalizador.Text = c
        Return f
    End Function

    <Fact>
    Public Sub MailMasivo_SendsMergedTextToTheList_SkipsTheRobinsonAddress_RecordsEachSend()
        ' Six hex digits make every name and address unique to this run; they are stripped again
        ' before the row comparisons.
        Dim k As String = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim c As String = Campana("ana" & k & "@test.local", "rob" & k & "@test.local", "eva" & k & "@test.local")
        ' This address is in Robinson, so it must get no message and no result, even though it is
        ' on the list.
        EjecutaBD("INSERT INTO Robinson (Email,Alta) VALUES ('rob" & k & "@test.local',GETDATE())")
        Dim f As frmMailMasivo = Masivo(c)
        f.TabControl1.SelectTab("tabDestinatarios") : f.btnListaT.PerformClick()
        f.TabControl1.SelectTab("tabEnvio") : f.Button12.PerformClick()
        ' With Retardo at 0 the three recipients are processed without a pause.
        f.EmailCta.Text = MiEmailDireccion : f.Retardo.Value = 0
        f.Asunto.Text = "Oferta " & c : f.Texto.Text = "Hola <Nombre>"
        Assert.Contains("Proceso Terminado", Enviar(f, f.btnEnviar))
        Dim l As List(Of String) = Recibidos("Oferta " & c)
        ' Sorting puts "Hola ana…" before "Hola eva…", whatever order the files were written in.
        l.Sort()
        Assert.Equal(2, l.Count)
        ' " +" accepts one or more spaces between the greeting and the merged name.
        Assert.Matches("^Hola +ana" & k & "\|To: .*ana" & k & "@test.local", l(0))
        Assert.Matches("^Hola +eva" & k & "\|To: .*eva" & k & "@test.local", l(1))
        ' The rows are ordered by name with k removed. ana and eva both get result EC and TA E,
        ' while rob keeps both columns empty.
        Assert.Equal("ana,EC,E|eva,EC,E|rob,,", String.Join("|", ObtenerDatos("select Nombre,Resultado,TA from ListaTrabajo where Campana='" & c & "' order by Nombre").Rows.Cast(Of DataRow).Select(Function(r) NoNulos(r(0)).Replace(k, "") & "," & NoNulos(r(1)) & "," & NoNulos(r(2)))))
        ' The join only counts actions that have a stored e-mail, so it gives 2 for ana and eva.
        Assert.Equal(2, EjecutaBDEscalar("select count(*) from Acciones a join Emails e on e.ID=a.IDMail where a.Localizador='" & c & "' and a.Resultado='EC'"))
        Assert.Equal(2, EjecutaBDEscalar("select CEnviados from Emailings where Localizador='" & c & "'"))
    End Sub

    ' Clicks the window's Enviar (the mailing, the Esendex test) and answers the message box it ends with; returns the box's text.
    Private Function Enviar(f As Form, boton As Button) As String
        Dim t As New Timer With {.Interval = 200}
        Dim caja As String = Nothing
        AddHandler t.Tick, Sub()
                               Dim m = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.GetType().Name.Contains("MessageBox"))
                               If m IsNot Nothing Then t.Stop() : caja = CStr(m.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(m)) : m.DialogResult = DialogResult.OK
                           End Sub
        t.Start()
        boton.PerformClick()
        f.Close()
        Return caja
    End Function

    ' The template chosen from the folder single mails use is the body, shown in the text panel and merged per contact.
    <Fact>
    Public Sub MailMasivo_TemplateChosen_IsTheMergedBody()
        Dim k As String = Guid.NewGuid().ToString("N").Substring(0, 6)
        ' The template is written to the same PlantillasEmails folder that EnviarEmail reads,
        ' under a name unique to this run.
        File.WriteAllText(MiRutaAplicacion & "PlantillasEmails" & Path.DirectorySeparatorChar & "Masivo" & k & ".txt", "Buenas <Nombre>, plantilla " & k)
        Dim c As String = Campana("leo" & k & "@test.local")
        Dim f As frmMailMasivo = Masivo(c)
        ' Choosing a template is what makes the text panel visible, as the next assertion checks.
        f.TabControl1.SelectTab("tabContenido") : f.cboPlantilla.SelectedItem = "Masivo" & k & ".txt"
        Assert.True(f.PanelTexto.Visible)
        f.TabControl1.SelectTab("tabDestinatarios") : f.btnListaT.PerformClick()
        f.TabControl1.SelectTab("tabEnvio") : f.Button12.PerformClick()
        f.EmailCta.Text = MiEmailDireccion : f.Retardo.Value = 0 : f.Asunto.Text = "Plantilla " & c
        Assert.Contains("Proceso Terminado", Enviar(f, f.btnEnviar))
        Assert.Matches("^Buenas +leo" & k & ", plantilla " & k & "\|To: .*leo" & k & "@test.local", Recibido("Plantilla " & c))
    End Sub

    <Fact>
    Public Sub EnviarEmail_MergesTheTemplate_SendsAndRecordsTheAction()
        Dim id As Long = NuevoCliente("Ana Ruiz")
        File.WriteAllText(MiRutaAplicacion & "PlantillasEmails" & Path.DirectorySeparatorChar & "Cita.txt", "Hola <Nombre>")
        Dim asunto As String = "Cita " & Guid.NewGuid().ToString("N")
        ' An empty return string means success; the refused-server test expects a non-empty one.
        Dim r As String = EMAIL.EnviarEmail("t", "CAMP", "L1", "", "100", id, "C", "Ana Ruiz", "ana@test.local", "", "", asunto, "Cita.txt", False, "", False)
        Assert.Equal("", r)
        Dim mail As String = Recibido(asunto)
        Assert.StartsWith("Hola Ana Ruiz", mail)
        ' The join requires the e-mail and the action to point at each other, through a.IDMail and
        ' e.IdAccion, and exactly one such pair must exist.
        Dim dt As DataTable = ObtenerDatos("select a.Resultado, a.Campana, e.Destinatario from Acciones a join Emails e on e.ID=a.IDMail where a.ContactoID=" & id & " and e.IdAccion=a.Id")
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("EC", dt.Rows(0)("Resultado"))
        Assert.Equal("ana@test.local", dt.Rows(0)("Destinatario"))
    End Sub

    ' Dovecot from .ci/run (NORVINOR_IMAP host:port, user crm@test.local, password x): a bounce, a reply and another mail
    ' put in the inbox are downloaded, classified, marked on the list rows and moved under the mailing's locator.
    <Fact>
    Public Sub MailMasivo_Recibidos_ClassifiesBounceAndReply_MarksTheListAndMovesThem()
        Dim k As String = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim c As String = Campana("ana" & k & "@test.local", "eva" & k & "@test.local", "leo" & k & "@test.local")
        ' NORVINOR_IMAP is "host:port", split into srv(0) and srv(1).
        Dim srv() As String = Environment.GetEnvironmentVariable("NORVINOR_IMAP").Split(":"c)
        Using imap As New MailKit.Net.Imap.ImapClient
            imap.Connect(srv(0), CInt(srv(1)), MailKit.Security.SecureSocketOptions.None) : imap.Authenticate("crm@test.local", "x")
            ' There are three raw messages: a bounce from MAILER-DAEMON whose body names ana's
            ' address, a reply from eva whose subject is "Re: " plus the mailing subject, and an
            ' unrelated mail from leo.
            For Each m As String() In {({"MAILER-DAEMON", "Undelivered Mail Returned to Sender", "To: ana" & k & "@test.local"}), ({"eva" & k, "Re: Oferta " & c, "Me interesa"}), ({"leo" & k, "Hola " & c, "Hola"})}
                ' Each message is built as header lines, a blank line and the body, then appended
                ' straight to the inbox without going through SMTP.
                imap.Inbox.Append(New MailKit.AppendRequest(MimeKit.MimeMessage.Load(New MemoryStream(Text.Encoding.UTF8.GetBytes("Date: " & MimeKit.Utils.DateUtils.FormatDate(DateTimeOffset.Now) & vbCrLf & "From: " & m(0) & "@test.local" & vbCrLf & "Subject: " & m(1) & vbCrLf & vbCrLf & m(2) & vbCrLf)))))
            Next
            Dim f As frmMailMasivo = Masivo(c)
            f.TabControl1.SelectTab("tabEnvio")
            f.ServidorIMAP.Text = srv(0) : f.PuertoIMAP.Text = srv(1) : f.EmailCta.Text = "crm@test.local" : f.EmailPwd.Text = "x"
            ' These are the results the form writes for bounces (EN) and replies (NI), as the
            ' list-row assertion below expects.
            f.cbo2Dev.SelectedValue = "EN" : f.cbo6Res.SelectedValue = "NI"
            f.TabControl1.SelectTab("tabRecibidos") : f.btnDescargar.PerformClick()
            ' Each downloaded row becomes "Contenido De" with k removed, so that the fixed class
            ' names can be searched.
            Dim clase As String = String.Join("|", f.GridR.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("Contenido").Value & " " & NoNulos(r.Cells("De").Value).Replace(k, "")))
            f.Close()
            Assert.Contains("Devolución ana@test.local", clase) : Assert.Contains("Respuesta eva@test.local", clase) : Assert.Contains("Ordinario leo@test.local", clase)
            ' ana gets EN and ErrorNumero 1, eva gets NI and Agenda 1, and leo is left untouched.
            Assert.Equal("ana,EN,1,0|eva,NI,0,1|leo,,0,0", String.Join("|", ObtenerDatos("select Nombre,Resultado,isnull(ErrorNumero,0),isnull(Agenda,0) from ListaTrabajo where Campana='" & c & "' order by Nombre").Rows.Cast(Of DataRow).Select(Function(r) NoNulos(r(0)).Replace(k, "") & "," & NoNulos(r(1)) & "," & NoNulosN(r(2)) & "," & NoNulosN(r(3)))))
            ' The bounced client's Email is wrapped as ERROR|address|ERROR.
            Assert.Equal("ERROR|ana@test.local|ERROR", NoNulos(ObtenerDatos("select Email from Clientes where Nombre='ana" & k & "'").Rows(0)(0)).Replace(k, ""))
            Assert.Equal(3, EjecutaBDEscalar("select count(*) from EmailRecibidos where Localizador='" & c & "'"))
            ' Opens subfolder n of the folder named after the campaign code, read-only, and joins
            ' the subjects of every message in it (Fetch from 0 to -1).
            Dim carpeta = Function(n As String)
                              Dim d As MailKit.IMailFolder = imap.GetFolder(c).GetSubfolder(n) : d.Open(MailKit.FolderAccess.ReadOnly)
                              Return String.Join("|", d.Fetch(0, -1, New MailKit.FetchRequest(MailKit.MessageSummaryItems.Envelope)).Select(Function(x) x.Envelope.Subject))
                          End Function
            Assert.Equal("Undelivered Mail Returned to Sender", carpeta("Devueltos"))
            Assert.Equal("Re: Oferta " & c, carpeta("Respuestas"))
            Assert.Equal("Hola " & c, carpeta("SinClasificar"))
        End Using
    End Sub

    <Fact>
    Public Sub EnviarEmail_ServerRefuses_ReturnsTheErrorAndRecordsNothing()
        Dim antes As Long = EjecutaBDEscalar("select count(*) from Emails")
        Dim puerto As String = MiEmailPuerto
        ' No server listens on port 1, so the connection fails. The port is a shared global, so
        ' the Finally block restores it for later tests.
        MiEmailPuerto = "1"
        Try
            Assert.NotEqual("", EMAIL.EnviarEmail("t", "CAMP", "L1", "", "100", 0, "", "X", "x@test.local", "", "", "Fallo", "", False, "", False))
        Finally
            MiEmailPuerto = puerto
        End Try
        ' A failed send must leave the Emails table unchanged.
        Assert.Equal(antes, EjecutaBDEscalar("select count(*) from Emails"))
    End Sub

    <Fact>
    Public Sub SmsMensatek_TemplateMergedPerContact_ReachesTheGatewayAndIsKept()
        Dim url As String = "http://127.0.0.1:18081/"
        Using gw As New Net.HttpListener
            gw.Prefixes.Add(url) : gw.Start()
            ' Every other configuration is deactivated so the row inserted next is the only active
            ' one.
            EjecutaBD("UPDATE SMSConfigWS SET Activo=0")
            EjecutaBD("INSERT INTO SMSConfigWS (Codigo,LimiteCaracteres,Activo,Proveedor,Servidor,Enviar,Usuario,PWD,Licencia,Remitente) VALUES ('T',160,1,'MENSATEK','" & url & "','enviar','u','" &
                      Utils.CriptoUtil.Encriptar("p") & "','" & Utils.CriptoUtil.Encriptar("l") & "','CRM')")
            Dim id As Long = NuevoCliente("Eva Gil")
            Directory.CreateDirectory(MiRutaAplicacion & "PlantillasSMS")
            File.WriteAllText(MiRutaAplicacion & "PlantillasSMS" & Path.DirectorySeparatorChar & "Aviso.txt", "Hola <Nombre>")
            Dim consulta As String = Nothing
            ' The listener accepts exactly one request. GetContext blocks until it arrives; "+" is
            ' turned back into a space before unescaping, and the reply is the JSON {"Res":1}.
            Dim t = Threading.Tasks.Task.Run(Sub()
                                                 Dim c = gw.GetContext() : consulta = Uri.UnescapeDataString(c.Request.Url.Query.Replace("+", " "))
                                                 Dim b() As Byte = Text.Encoding.UTF8.GetBytes("{""Res"":1}")
                                                 c.Response.OutputStream.Write(b, 0, b.Length) : c.Response.Close()
                                             End Sub)
            ' "Aviso" names the template file Aviso.txt, merged with this contact's name.
            Assert.True(SMS.EnviarSMS("t", "Eva Gil", id, "C", "600111222", "Aviso", True, False))
            ' If no request reaches the listener within five seconds, the test fails instead of
            ' hanging.
            Assert.True(t.Wait(5000))
            Assert.Contains("Destinatarios=600111222", consulta)
            Assert.Contains("Mensaje=Hola Eva Gil", consulta)
            Assert.Equal(1, EjecutaBDEscalar("select count(*) from SMS where Telefono='600111222' and Texto='Hola Eva Gil' and DestinatarioID=" & id))
        End Using
    End Sub
    <Fact>
    Public Sub SmsMensatek_TextWithAmpersandPlusAndPercent_ReachesTheGatewayWhole()
        Dim url As String = "http://127.0.0.1:18082/"
        Using gw As New Net.HttpListener
            gw.Prefixes.Add(url) : gw.Start()
            ' The configuration is set directly on the global, bypassing the database, with a
            ' plain password.
            vvvSMSConfigWS = New Model.SMSConfigWS With {.Servidor = url, .Enviar = "enviar", .Usuario = "u", .PWD = "p", .Remitente = "CRM"}
            Dim mensaje As String = Nothing
            Dim t = Threading.Tasks.Task.Run(Sub()
                                                 ' QueryString decodes the value, so the text arrives
                                                 ' whole only if "&", "+" and "%" were encoded when
                                                 ' the request was built.
                                                 Dim c = gw.GetContext() : mensaje = c.Request.QueryString("Mensaje")
                                                 c.Response.Close()
                                             End Sub)
            BC.BCSMS.MensatekEnviarSMS("600111222", "Pan & vino + 10% dto.")
            Assert.True(t.Wait(5000))
            Assert.Equal("Pan & vino + 10% dto.", mensaje)
        End Using
    End Sub
    <Fact>
    Public Sub SmsEsendex_SentThroughTheGateway_IsInTheSentList()
        EjecutaBD("UPDATE SMSConfigWS SET Activo=0")
        EjecutaBD("INSERT INTO SMSConfigWS (Codigo,LimiteCaracteres,Activo,Proveedor,Usuario,PWD,Licencia,Remitente) VALUES ('E',160,1,'ESENDEX','u','" &
                  Utils.CriptoUtil.Encriptar("p") & "','" & Utils.CriptoUtil.Encriptar("EX01") & "','CRM')")
        Dim texto As String = "Prueba " & Guid.NewGuid().ToString("N")
        SMS.EnviarSMS("t", "Eva Gil", 0, "C", "600999888", texto, False, False)
        Dim ts As Long
        ' The gateway configuration is loaded before the sent list is queried.
        DAO.DAOSms.GetSmsEsendexConfig()
        ' The call asks for page 1 with 100 rows; ts receives the total count.
        Dim dt As DataTable = BC.BCEsendex.GetSmsEnviadosAll(100, 1, ts, "", "")
        Assert.Single(dt.Select("Texto='" & texto & "' and [Teléfono]='600999888'"))
        ' Paging through every page also fetches the last, partial one.
        SMS.EnviarSMS("t", "Eva Gil", 0, "C", "600999888", texto, False, False)
        SMS.EnviarSMS("t", "Eva Gil", 0, "C", "600999888", texto, False, False)
        Dim total As Long
        ' After two more sends there are ts+2 messages. A page size of ts+1 with page -1 (all
        ' pages) needs a second page holding one row: for example, ts = 5 gives 7 rows in pages of
        ' 6 and 1.
        Assert.Equal(CInt(ts) + 2, BC.BCEsendex.GetSmsEnviadosAll(CInt(ts) + 1, -1, total, "", "").Rows.Count)
    End Sub

    <Fact>
    Public Sub SmsEsendexTest_EmptyPhone_ShowsTheRefusalInABox()
        Dim f As New frmSMSEsendexTest
        f.Show() : f.Texto.Text = "Prueba"
        ' The refusal's text carries the status 400.
        Assert.Contains("400", Enviar(f, f.btnEnviar))
    End Sub

    ' Saves through the window and opens it again; the file in the config folder is put back as it was.
    <Fact>
    Public Sub ServicioEmails_Grabar_ComesBackOnOpening()
        Dim fichero As String = GetCarpetaConfiguracion() & "ctmk.emailservice"
        ' Nothing here means there was no file before, so the Finally block deletes the file
        ' instead of rewriting it.
        Dim antes() As Byte = If(File.Exists(fichero), File.ReadAllBytes(fichero), Nothing)
        Try
            Dim a As New frmEmailsIntegracion
            a.Show() : a.Minutos.Value = 17 : a.Proceso.Text = "svc" : a.Inicio.Checked = False : a.Minimizar.Checked = True : a.DiasArchivo.Value = 45
            a.btnGrabar.PerformClick() : a.Close()
            Dim b As New frmEmailsIntegracion
            b.Show()
            ' The values are compared as strings, so the booleans read back as "False" and "True".
            Assert.Equal({"17", "svc", "False", "True", "45"}, {b.Minutos.Value.ToString(), b.Proceso.Text, b.Inicio.Checked.ToString(), b.Minimizar.Checked.ToString(), b.DiasArchivo.Value.ToString()})
            b.Close()
        Finally
            If antes Is Nothing Then File.Delete(fichero) Else File.WriteAllBytes(fichero, antes)
        End Try
    End Sub
End Class

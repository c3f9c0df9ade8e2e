Imports System.IO
Imports NorviNor.CRM.MailSMS

' E-mail and SMS through the program's own code. The SMTP server is the one .ci/run starts on 127.0.0.1
' (NORVINOR_SMTP_PORT, default 2525) keeping every message in the Maildir NORVINOR_MAILDIR; Esendex goes to
' the SMS gateway stand-in (NORVINOR_SMS_GATEWAY); the Mensatek test answers its GET itself.
Public Class MailTests
    Private ReadOnly Maildir As String = If(Environment.GetEnvironmentVariable("NORVINOR_MAILDIR"), "/tmp/norvinor-mail")

    Public Sub New()
        Db.Conectar()
        MiEmailServidor = "127.0.0.1" : MiEmailPuerto = If(Environment.GetEnvironmentVariable("NORVINOR_SMTP_PORT"), "2525")
        MiEmailCta = "" : MiEmailSSL = False : MiEmailDireccion = "crm@test.local" : MiEmailUsu = "CRM"
        vvvUsu = "T1" : vvvTipoCliente = "C"
        MiRutaAplicacion = Path.Combine(Path.GetTempPath(), "norvinor-app") & Path.DirectorySeparatorChar
        Directory.CreateDirectory(MiRutaAplicacion & "PlantillasEmails")
    End Sub

    Private Function NuevoCliente(nombre As String) As Long
        Dim id As Long = EjecutaBDEscalar("select isnull(max(ID),0)+1 from Clientes")
        EjecutaBD("INSERT INTO Clientes (ID,Nombre) VALUES (" & id & ",'" & nombre & "')")
        Return id
    End Function

    Private Function Recibido(asunto As String) As String
        For Each f As String In Directory.GetFiles(Maildir, "*", SearchOption.AllDirectories)
            Dim t As String = File.ReadAllText(f)
            If t.Contains("Subject: " & asunto) Then Return System.Text.Encoding.UTF8.GetString(Convert.FromBase64String(t.Substring(t.IndexOf(vbLf & vbLf)).Trim()))
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub EnviarEmail_MergesTheTemplate_SendsAndRecordsTheAction()
        Dim id As Long = NuevoCliente("Ana Ruiz")
        File.WriteAllText(MiRutaAplicacion & "PlantillasEmails" & Path.DirectorySeparatorChar & "Cita.txt", "Hola <Nombre>")
        Dim asunto As String = "Cita " & Guid.NewGuid().ToString("N")
        Dim r As String = EMAIL.EnviarEmail("t", "CAMP", "L1", "", "100", id, "C", "Ana Ruiz", "ana@test.local", "", "", asunto, "Cita.txt", False, "", False)
        Assert.Equal("", r)
        Dim mail As String = Recibido(asunto)
        Assert.StartsWith("Hola Ana Ruiz", mail)
        Dim dt As DataTable = ObtenerDatos("select a.Resultado, a.Campana, e.Destinatario from Acciones a join Emails e on e.ID=a.IDMail where a.ContactoID=" & id & " and e.IdAccion=a.Id")
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("EC", dt.Rows(0)("Resultado"))
        Assert.Equal("ana@test.local", dt.Rows(0)("Destinatario"))
    End Sub

    <Fact>
    Public Sub EnviarEmail_ServerRefuses_ReturnsTheErrorAndRecordsNothing()
        Dim antes As Long = EjecutaBDEscalar("select count(*) from Emails")
        Dim puerto As String = MiEmailPuerto
        MiEmailPuerto = "1"
        Try
            Assert.NotEqual("", EMAIL.EnviarEmail("t", "CAMP", "L1", "", "100", 0, "", "X", "x@test.local", "", "", "Fallo", "", False, "", False))
        Finally
            MiEmailPuerto = puerto
        End Try
        Assert.Equal(antes, EjecutaBDEscalar("select count(*) from Emails"))
    End Sub

    <Fact>
    Public Sub SmsMensatek_TemplateMergedPerContact_ReachesTheGatewayAndIsKept()
        Dim url As String = "http://127.0.0.1:18081/"
        Using gw As New Net.HttpListener
            gw.Prefixes.Add(url) : gw.Start()
            EjecutaBD("UPDATE SMSConfigWS SET Activo=0")
            EjecutaBD("INSERT INTO SMSConfigWS (Codigo,LimiteCaracteres,Activo,Proveedor,Servidor,Enviar,Usuario,PWD,Licencia,Remitente) VALUES ('T',160,1,'MENSATEK','" & url & "','enviar','u','" &
                      Utils.CriptoUtil.Encriptar("p") & "','" & Utils.CriptoUtil.Encriptar("l") & "','CRM')")
            Dim id As Long = NuevoCliente("Eva Gil")
            Directory.CreateDirectory(MiRutaAplicacion & "PlantillasSMS")
            File.WriteAllText(MiRutaAplicacion & "PlantillasSMS" & Path.DirectorySeparatorChar & "Aviso.txt", "Hola <Nombre>")
            Dim consulta As String = Nothing
            Dim t = Threading.Tasks.Task.Run(Sub()
                                                 Dim c = gw.GetContext() : consulta = Uri.UnescapeDataString(c.Request.Url.Query.Replace("+", " "))
                                                 Dim b() As Byte = Text.Encoding.UTF8.GetBytes("{""Res"":1}")
                                                 c.Response.OutputStream.Write(b, 0, b.Length) : c.Response.Close()
                                             End Sub)
            Assert.True(SMS.EnviarSMS("t", "Eva Gil", id, "C", "600111222", "Aviso", True, False))
            Assert.True(t.Wait(5000))
            Assert.Contains("Destinatarios=600111222", consulta)
            Assert.Contains("Mensaje=Hola Eva Gil", consulta)
            Assert.Equal(1, EjecutaBDEscalar("select count(*) from SMS where Telefono='600111222' and Texto='Hola Eva Gil' and DestinatarioID=" & id))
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
        DAO.DAOSms.GetSmsEsendexConfig()
        Dim dt As DataTable = BC.BCEsendex.GetSmsEnviadosAll(100, 1, ts, "", "")
        Assert.Single(dt.Select("Texto='" & texto & "' and [Teléfono]='600999888'"))
    End Sub
End Class

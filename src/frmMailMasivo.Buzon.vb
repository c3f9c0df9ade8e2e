' Downloads messages from an IMAP inbox and sorts each one as a bounce, a reply, a Robinson
' message or an ordinary message by matching its subject (and its body for Robinson) against
' phrase lists. It looks up the sender among the CRM contacts, shows each result as a row of
' GridR, and moves the message into a subfolder under the folder named in txtLocalizador.
' LeerParametros must run before the classifier functions, because it fills strDevueltos,
' strRespuestas and strRobinson from text files beside the application or from built-in defaults.
' The form field cuerpo holds the current message body: the download loop sets it, and ExtraeEmail
' reads it to find the bounced address. The remaining handlers act on the grids or on the contact
' fields vContactoID, vContactoTipo and vMail.
Imports System.IO
Imports System.Security
Imports System.Text
Imports ActiveUp.Net.Common.DeltaZeros.Extensions
Imports ActiveUp.Net.Mail
Imports NorviNor.CRM.BC
Imports NorviNor.CRM.DTO

Partial Public Class frmMailMasivo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks the four connection fields in order and stops at the first empty one, showing the
    ''' tabEnvio tab and focusing that field. It then connects, picks the messages and processes
    ''' them from the last id backwards. The button stays disabled during the run and is enabled
    ''' again on the login-failure path and at the normal end.
    ''' </summary>
    Private Sub btnVer_Click(sender As Object, e As EventArgs) Handles btnDescargar.Click
        If PuertoIMAP.Text = "" Then
            MsgBox("Por favor, indique Puerto IMAP", , "Falta Puerto IMAP")
            TabControl1.SelectTab("tabEnvio")
            PuertoIMAP.Focus()
            Exit Sub
        End If

        If ServidorIMAP.Text = "" Then
            MsgBox("Por favor, indique Servidor IMAP", , "Falta Servidor IMAP")
            TabControl1.SelectTab("tabEnvio")
            ServidorIMAP.Focus()
            Exit Sub
        End If

        If EmailCta.Text = "" Then
            MsgBox("Por favor, indique cuenta Email", , "Falta cuenta Email")
            TabControl1.SelectTab("tabEnvio")
            EmailCta.Focus()
            Exit Sub
        End If

        If EmailPwd.Text = "" Then
            MsgBox("Por favor, indique contraseña Email", , "Falta contraseña Email")
            TabControl1.SelectTab("tabEnvio")
            EmailPwd.Focus()
            Exit Sub
        End If

        btnDescargar.Enabled = False

        ' Only emptiness is checked above, so the port text must already be numeric for CLng to
        ' convert it.
        Dim puerto As Long = CLng(PuertoIMAP.Text)

        Dim id As Long

        Dim existe As Boolean = False

        Dim strInbox As String

        Dim email As String

        Dim strDesde As String

        ' The phrase lists are reloaded on every run, so edits to the three text files apply to
        ' the next download without restarting.
        LeerParametros()

        ' The connection is closed at the end of each run, so every run reconnects and rebuilds
        ' the grid columns. A failed login is reported, the connection is closed and the run
        ' stops.
        If imap.IsConnected = False Then
            Try
                If SSLImap.Checked = True Then
                    imap.ConnectSsl(ServidorIMAP.Text, puerto)
                Else
                    imap.Connect(ServidorIMAP.Text, puerto)
                End If
                imap.Login(EmailCta.Text, EmailPwd.Text)
            Catch ex As Exception
                MsgBox(ex.Message)
                If imap.IsConnected = True Then imap.Disconnect()
                btnDescargar.Enabled = True
                Exit Sub
            End Try

            GridR.Rows.Clear()

            GridR.Columns.Clear()

            GridR.Columns.Add("Fecha", "Fecha")
            GridR.Columns.Add("Asunto", "Asunto")
            GridR.Columns.Add("De", "De")
            GridR.Columns.Add("Remitente", "Remitente")
            GridR.Columns.Add("Tipo", "Tipo")
            GridR.Columns.Add("ID", "ID")
            GridR.Columns.Add("Telefono", "Teléfono")
            GridR.Columns.Add("Web", "Web")
            GridR.Columns.Add("Contenido", "Contenido")
            GridR.Columns.Add("HTML", "HTML")
            GridR.Columns.Add("Texto", "Texto")

            GridR.Columns("Texto").Visible = False

        End If

        inbox = imap.SelectMailbox("INBOX")

        ' UNSEEN limits the search to unread messages, and ALL takes every message in INBOX; ids
        ' keeps the server's order, which the loop below walks from the end.
        If opcNoLeidos.Checked = True Then
            ids = inbox.Search("UNSEEN")
        Else
            ids = inbox.Search("ALL")
        End If

        Dim i As Integer


        ' Every mailbox is checked, even after a match. If no mailbox has the short name in
        ' txtLocalizador, the parent folder and its four subfolders are created, and the list is
        ' reloaded so the moves below can reach them.
        For i = 0 To imap.Mailboxes.Count - 1

            If imap.Mailboxes(i).ShortName = txtLocalizador.Text Then existe = True

        Next

        If Not existe Then
            imap.CreateMailbox(txtLocalizador.Text)
            imap.CreateMailbox(txtLocalizador.Text & "/" & "Devueltos")
            imap.CreateMailbox(txtLocalizador.Text & "/" & "Robinson")
            imap.CreateMailbox(txtLocalizador.Text & "/" & "Respuestas")
            imap.CreateMailbox(txtLocalizador.Text & "/" & "SinClasificar")

            imap.LoadMailboxes()
        End If

        Dim iMensajes As Integer = 0

        Dim iContador As Integer = 0

        Dim bSalir As Boolean = False

        Dim iMuestra As Long = 0

        Dim mif As New DTOCliente

        Long.TryParse(cboMuestra.Text, iMuestra)

        If iMuestra = 0 Then iMuestra = ids.Length

        lblAyudaRecibidos.Visible = True

        lblAyudaRecibidos.Text = ""

        lblAyudaRecibidos.Tag = "No hay emails recibidos"

        If iMuestra > 0 Then

            lblAyudaRecibidos.Tag = " de  (" & iMuestra.ToString & ") emails "

            GridR.Rows.Clear()

            ' The bar runs from 0 to iMuestra - 1, one step per message the sample size allows.
            Me.Progreso.Maximum = iMuestra - 1
            Me.Progreso.Minimum = 0
            Me.Progreso.Visible = True

            Dim iEmails As Long = 0

            Dim iUltimo As Long = ids.Length - 1 - iMuestra

            If iUltimo < 0 Then iUltimo = 0

            Dim vv As String = ""

            Dim DE As String

            If ids.Length > 0 Then
                For iMsg As Long = ids.Length - 1 To iUltimo Step -1

                    ' msg and cuerpo are form-level, so the helpers called below, such as
                    ' ExtraeEmail, work on the message fetched here.
                    msg = inbox.Fetch.MessageObject(ids(iMsg))

                    ' Row index iEmails lines up with the new row because the grid was cleared
                    ' before the loop and each message adds exactly one row.
                    GridR.Rows.Add()

                    If cboMuestra.Text = "Todos" Then
                        vv = " Revisando email {" & (iEmails + 1).ToString & "} " & lblAyudaRecibidos.Tag
                    Else
                        vv = " Bandeja Entrada  (" & iMuestra.ToString & ") emails  |  Revisando email {" & (iEmails + 1).ToString & "}  de (" & cboMuestra.Text & ") emails "
                    End If

                    GridR.Rows(iEmails).Cells("Fecha").Value = Format(msg.Date, "dd/MM/yyyy HH:mm:ss")
                    GridR.Rows(iEmails).Cells("Asunto").Value = msg.Subject

                    ' Plain-text messages keep their stripped text and HTML messages keep their
                    ' raw markup. The hidden Texto column stores this body, and the HTML column
                    ' records which kind it is as "0" or "1".
                    If msg.IsHtml = False Then

                        cuerpo = msg.BodyText.TextStripped

                    Else

                        cuerpo = msg.BodyHtml.Text

                    End If

                    GridR.Rows(iEmails).Cells("HTML").Value = Convert.ToInt32(msg.IsHtml).ToString
                    GridR.Rows(iEmails).Cells("Texto").Value = cuerpo

                    ' The order of the checks decides ties: a subject that matches both a bounce
                    ' phrase and a reply phrase counts as a bounce, and the Robinson test, which
                    ' also scans the body, runs only when neither matched. For a bounce, the
                    ' address comes from the "To: " line of the body rather than from the sender.
                    If EsDevolucion(msg.Subject) = True Then
                        DE = "Devolución"

                        GridR.Rows(iEmails).Cells("De").Value = ExtraeEmail()

                    ElseIf EsRespuesta(msg.Subject) = True Then

                        GridR.Rows(iEmails).Cells("De").Value = msg.From.Email.ToString
                        GridR.Rows(iEmails).Cells("Contenido").Value = "Respuesta"
                        DE = "Respuesta"
                    ElseIf EsRobinson(msg.Subject, cuerpo) = True Then

                        GridR.Rows(iEmails).Cells("De").Value = msg.From.Email.ToString
                        DE = "Robinson"

                    Else

                        GridR.Rows(iEmails).Cells("De").Value = msg.From.Email.ToString

                        DE = "Ordinario"

                    End If

                    GridR.Rows(iEmails).Cells("Contenido").Value = DE
                    GridR.Rows(iEmails).Cells("De").Value = Replace(GridR.Rows(iEmails).Cells("De").Value, "&lt;", "")
                    GridR.Rows(iEmails).Cells("De").Value = Replace(GridR.Rows(iEmails).Cells("De").Value, "&gt;", "")

                    ' Leer de Contactos

                    id = 0

                    ' The Tipo column ends up as "-" when the address fails CompruebaEmail, as ""
                    ' when no contact is found, and otherwise as whatever strDesde holds after
                    ' FindByEmail.
                    strDesde = "-"

                    Dim vRemit As String = ""

                    Dim vTel As String = ""

                    Dim vWeb As String = ""

                    email = NoNulos(GridR.Rows(iEmails).Cells("De").Value)

                    If CompruebaEmail(email) = True Then

                        mif = NorviNor.CRM.DAO.DAOContactos.FindByEmail(email, strDesde)

                        If IsNothing(mif) = False Then
                            id = NoNulosN(mif.ID)
                            vRemit = NoNulos(mif.Nombre)
                            vTel = NoNulos(mif.Telefono1)
                            vWeb = NoNulos(mif.Web)
                        Else
                            strDesde = ""
                            id = 0
                            vRemit = ""
                            vTel = ""
                            vWeb = ""
                        End If


                    End If


                    GridR.Rows(iEmails).Cells("Remitente").Value = vRemit
                    GridR.Rows(iEmails).Cells("Tipo").Value = strDesde

                    GridR.Rows(iEmails).Cells("ID").Value = id

                    GridR.Rows(iEmails).Cells("Telefono").Value = vTel
                    GridR.Rows(iEmails).Cells("Web").Value = vWeb

                    ' The Robinson record uses whatever the lookup found, so a sender with no
                    ' matching contact is stored with ContactoID 0 and an empty phone.
                    If DE = "Robinson" Then

                        Dim r2 As New Robinson With
                            {
                                .TELEFONO1 = vTel,
                                .Email = email,
                                .ContactoTipo = NorviNor.CRM.BC.BCContactos.ReturnContactType(strDesde),
                                .ContactoID = id
                            }
                        NorviNor.CRM.BC.BCRobinson.InsertIfNotExists(r2)

                    End If

                    If IsNumeric(cboMuestra.Text) = True Then

                        iMensajes = CLng(cboMuestra.Text)

                        If iMensajes > 0 Then
                            iContador += 1
                            If iContador >= iMensajes Then
                                iContador = 0
                                ' The loop ends after UpdateMsg and MoveMessage below, so the
                                ' message that reaches the count is also updated and moved.
                                bSalir = True
                            End If
                        End If

                    End If

                    ' Only rows whose sender matched a contact (id greater than 0) are passed to
                    ' UpdateMsg, identified by their grid row index.
                    If id > 0 Then UpdateMsg(iEmails)

                    ' The destination is chosen by the first two letters of DE: "De" for
                    ' Devolución, "Ro" for Robinson and "Re" for Respuesta. "Ordinario" falls
                    ' through to SinClasificar.
                    Select Case Mid(DE, 1, 2)
                        Case "De"
                            strInbox = txtLocalizador.Text & "/" & "Devueltos" & "/"
                        Case "Ro"
                            strInbox = txtLocalizador.Text & "/" & "Robinson" & "/"

                        Case "Re"
                            strInbox = txtLocalizador.Text & "/" & "Respuestas" & "/"

                        Case Else
                            strInbox = txtLocalizador.Text & "/" & "SinClasificar" & "/"

                    End Select

                    inbox.MoveMessage(ids(iMsg), strInbox)

                    MostrarProgreso(vv)

                    iEmails += 1

                    If bSalir Then Exit For

                Next

            Else

                lblAyudaRecibidos.Text = " NO HAY Emails recibidos en la bandeja de entrada"

            End If
        End If

        If imap.IsConnected = True Then imap.Close()

        btnDescargar.Enabled = True

    End Sub


    ''' <summary>
    ''' Reads three phrase lists from MiRutaAplicacion, one phrase per line, in the system default
    ''' encoding, and uses built-in phrases when a file is missing. Each array is grown one slot
    ''' past the line just read, so it always ends with an empty element. The defaults do the same,
    ''' for example 0 To 13 holding 13 phrases. The classifiers skip empty entries, and this also
    ''' ignores blank lines in the files.
    ''' </summary>
    Private Sub LeerParametros()
        Dim strDevolucion As String = MiRutaAplicacion & "Cabeceras-Mails-Devueltos.txt"

        Dim strRespuesta As String = MiRutaAplicacion & "Cabeceras-Mails-Respondidos.txt"

        Dim strDesubcribir As String = MiRutaAplicacion & "Cabeceras-Mails-Robinson.txt"

        Dim fichero1 As StreamReader

        Dim fichero2 As StreamReader

        Dim fichero3 As StreamReader

        Dim linea As String

        ' i starts at 0 for the first file and is reset before each of the other two.
        Dim i As Long = 0

        If compruebaFichero(strDevolucion) = True Then
            Dim sr As New StreamReader(strDevolucion, System.Text.Encoding.Default)

            While sr.EndOfStream = False
                linea = sr.ReadLine

                ReDim Preserve strDevueltos(0 To i + 1)
                strDevueltos(i) = linea
                i = i + 1
            End While

            sr.Close()
            sr.Dispose()
        Else

            ReDim Preserve strDevueltos(0 To 13)

            strDevueltos(0) = "Correo electrónico devuelto:"
            strDevueltos(1) = "Rechazado, Rejected:"
            strDevueltos(2) = "Mail delivery failed:"
            strDevueltos(3) = "Mail delivery failed: returning message to sender"
            strDevueltos(4) = "Undeliverable:"
            strDevueltos(5) = "Servidor de correo: Mensaje no entregado"
            strDevueltos(6) = "Undelivered Mail Returned to Sender"
            strDevueltos(7) = "Mensaje no entregado en destino"
            strDevueltos(8) = "Delivery Status Notification"
            strDevueltos(9) = "Fallo en la entrega del mensaje"
            strDevueltos(10) = "No se puede entregar:"
            strDevueltos(11) = "Returned mail:"
            strDevueltos(12) = "failure notice"

        End If


        If compruebaFichero(strRespuesta) = True Then
            fichero1 = New StreamReader(strRespuesta, System.Text.Encoding.Default)
            i = 0

            While fichero1.EndOfStream = False
                linea = fichero1.ReadLine

                ReDim Preserve strRespuestas(0 To i + 1)
                strRespuestas(i) = linea
                i = i + 1
            End While

            fichero1.Close()
            fichero1.Dispose()
        Else

            ReDim Preserve strRespuestas(0 To 2)

            strRespuestas(0) = "Re:"
            strRespuestas(1) = "Fwd:"

        End If

        If compruebaFichero(strDesubcribir) = True Then
            fichero1 = New StreamReader(strDesubcribir, System.Text.Encoding.Default)
            i = 0

            While fichero1.EndOfStream = False
                linea = fichero1.ReadLine

                ReDim Preserve strRobinson(0 To i + 1)
                strRobinson(i) = linea
                i = i + 1
            End While

            fichero1.Close()
            fichero1.Dispose()
        Else
            ReDim Preserve strRobinson(0 To 2)
            strRobinson(0) = "BORRAR"
            strRobinson(1) = "BAJA"

        End If

    End Sub

    ''' <summary>
    ''' Case-insensitive substring test that is true when any non-empty phrase appears anywhere in
    ''' the subject. For example, "RE: Undeliverable: oferta" matches "Undeliverable:". InStr
    ''' returns a 1-based position, and any nonzero value counts as True.
    ''' </summary>
    Private Function EsDevolucion(ByRef _Asunto As String) As Boolean
        Dim resultado As Boolean = False

        For i As Integer = 0 To strDevueltos.Length - 1
            If strDevueltos(i) <> "" Then
                If InStr(UCase(_Asunto), UCase(strDevueltos(i))) Then
                    resultado = True
                    Exit For
                End If
            End If
        Next

        Return resultado
    End Function

    ''' <summary>
    ''' Scans the subject first and then the body, returning at the first match. With the defaults,
    ''' any text containing "baja" in any case matches. For HTML messages the body is raw markup, so
    ''' tags and attributes are searched too.
    ''' </summary>
    Private Function EsRobinson(ByRef _Asunto As String, _body As String) As Boolean
        Dim resultado As Boolean = False

        Dim i As Integer

        For i = 0 To strRobinson.Length - 1
            If strRobinson(i) <> "" Then
                If InStr(_Asunto.ToUpper, strRobinson(i).ToUpper) Then
                    resultado = True
                    Return resultado
                End If
            End If


        Next

        For i = 0 To strRobinson.Length - 1
            If strRobinson(i) <> "" Then
                If InStr(_body.ToUpper, strRobinson(i).ToUpper) Then
                    resultado = True
                    Return resultado
                End If
            End If


        Next
        Return resultado
    End Function

    ''' <summary>
    ''' With the defaults, "Re:" and "Fwd:" match anywhere in the subject, not only at its start,
    ''' and in any letter case.
    ''' </summary>
    Private Function EsRespuesta(ByRef _Asunto As String) As Boolean
        Dim resultado As Boolean = False

        For i As Integer = 0 To strRespuestas.Length - 1
            If strRespuestas(i) <> "" Then
                If InStr(UCase(_Asunto), UCase(strRespuestas(i))) Then
                    resultado = True
                    Exit For
                End If
            End If
        Next

        Return resultado
    End Function


    Private Function ExtraeEmail() As String
        Dim DE As String = ""

        Dim iParte As Long = 0

        Dim q As String

        Dim arrQ() As Char

        iParte = InStr(cuerpo, "To: ")

        If iParte = 0 Then Return ""

        iParte = iParte + 3

        For i2 As Integer = iParte To cuerpo.Length - 1
            arrQ = cuerpo.ToCharArray

            q = Mid(cuerpo, iParte)

            Select Case arrQ(i2)
                Case Chr(13), Chr(0), Chr(0), Chr(10)
                    Exit For
                Case Else
                    DE &= arrQ(i2)
            End Select
        Next
        Return DE
    End Function


    Private Sub btnSelec_Click(sender As Object, e As EventArgs)
        GridR.SelectAll()
    End Sub

    Private Sub btnAnularS_Click(sender As Object, e As EventArgs)
        GridR.ClearSelection()
    End Sub

    ''' <summary>
    ''' Opens the contact card only when vContactoID and vContactoTipo have both been set elsewhere
    ''' on the form.
    ''' </summary>
    Private Sub btnFicha_Click(sender As Object, e As EventArgs) Handles btnFicha.Click
        If vContactoID = 0 Then Exit Sub
        If vContactoTipo = "" Then Exit Sub

        Dim l As New NorviNor.CRM.Contactos.Contactos

        Dim v As New IDTipoContacto

        v = l.AbrirContacto(vContactoID, vContactoTipo, vvvAplicacion)

    End Sub

    ''' <summary>
    ''' Creates a new action for the current contact only when GridR has a current row.
    ''' </summary>
    Private Sub btnNueva_Click(sender As Object, e As EventArgs)
        If IsNothing(GridR) Then Exit Sub

        If IsNothing(GridR.CurrentRow) = True Then Exit Sub

        Dim f As New NorviNor.CRM.Acciones.clsAccion

        f.NuevaAccion(vContactoID, vContactoTipo, 0, 0, True, vvvAplicacion, True)

    End Sub


    Private Sub btnExtraeWeb_Click(sender As Object, e As EventArgs) Handles btnExtraeWeb.Click
        If Grid.RowCount = 0 Then Exit Sub
        Dim Fila As Long = Grid.CurrentRow.Index

        If Fila < 0 Then Exit Sub

        Dim vMail As String

        vMail = Grid.Rows(Fila).Cells("De").Value

        If CompruebaEmail(vMail) = False Then Exit Sub

        Dim vPos As Integer = InStr(vMail, "@")

        If vPos > 0 Then vMail = Mid(vMail, vPos + 1)

        If Grid.Rows(Fila).Cells("Web").Value = "" Then Grid.Rows(Fila).Cells("Web").Value = vMail

    End Sub

    ''' <summary>
    ''' Sends to the current contact through EnviarEmail, using the campaign, list and reason
    ''' selected in the combo boxes. Nothing is sent when vMail is empty or fails CompruebaEmail.
    ''' </summary>
    Private Sub btnEmail_Click(sender As Object, e As EventArgs) Handles btnEmail.Click
        If vMail = "" Then Exit Sub

        If CompruebaEmail(vMail) = False Then Exit Sub

        NorviNor.CRM.MailSMS.EMAIL.EnviarEmail(vvvAplicacion, cboCampana.SelectedValue, cboLista.SelectedValue, cboMotivo.SelectedValue, vvvUsuExt, vContactoID, vContactoTipo, vNombre, vMail, "", "", "", "", False, "", True, "N", False, False)

    End Sub


End Class

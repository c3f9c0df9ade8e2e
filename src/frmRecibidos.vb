' Lists messages from an IMAP inbox in a grid. Each message is classed by its subject as a bounce,
' a reply or ordinary mail, and its address is matched against the Clientes, Potenciales and
' Contactos tables. When the form is shown it loads the subject phrase lists and logs in; the view
' button then selects INBOX, searches unseen or all messages and fetches each one into a row. For
' bounces the address is read from the "To: " line of the body instead of the From header.
' Selecting a row stores its contact data in form fields that the record and e-mail buttons read,
' and clicking a row refetches that message to show its body.
Imports System.IO
Imports System.Text
Imports ActiveUp.Net.Mail
Imports NorviNor.CRM.DTO
Imports NorviNor.CRM.Contactos


Public Class frmRecibidos

#Region "Declaraciones"

    ''' <summary>
    ''' Single connection shared by the whole form: Shown connects and logs in, btnVer and
    ''' Grid_Click read through it, and FormClosed releases it.
    ''' </summary>
    Private imap As New Imap4Client
    ''' <summary>
    ''' Subject phrases that mark a bounce and, in strRespuestas, a reply; LeerParametros fills
    ''' both, and the matchers ignore blank entries.
    ''' </summary>
    Dim strDevueltos() As String
    Dim strRespuestas() As String


    ''' <summary>
    ''' Kept after btnVer so Grid_Click can refetch a row's message by its index into ids without
    ''' searching again.
    ''' </summary>
    Dim inbox As Mailbox
    Dim ids() As Integer
    Dim msg As Message
    ''' <summary>
    ''' Body of the message being processed in btnVer; ExtraeEmail reads this field, so it must be
    ''' set before that call.
    ''' </summary>
    Dim cuerpo As String

    ''' <summary>
    ''' Selected row's contact data, written by Grid_SelectionChanged and read by btnFicha and
    ''' btnEmail.
    ''' </summary>
    Dim vContactoID As Long
    Dim vContactoTipo As String
    Dim vMail As String
    Dim vNombre As String


#End Region


    ''' <summary>
    ''' Loads each list from a text file in the application folder, one phrase per line, and falls
    ''' back to built-in phrases when the file is missing. ReDim Preserve to x + 1 leaves one spare
    ''' empty slot after the last line, so three lines give four elements with the last one empty.
    ''' An empty file leaves the array as it was.
    ''' </summary>
    Private Sub LeerParametros()
        Dim Path As String = MiRutaAplicacion & "Cabeceras-Mails-Devueltos.txt"
        Dim strLinea As String
        Dim x As Long = 0

        If compruebaFichero(Path) = True Then
            Dim sr As StreamReader = New StreamReader(Path, Encoding.Default)
            Do While sr.EndOfStream <> True
                strLinea = sr.ReadLine
                ReDim Preserve strDevueltos(x + 1)
                strDevueltos(x) = strLinea
                x = x + 1
            Loop
            sr.Close()
            sr.Dispose()
        Else
            ' Bounds 0 to 13 give 14 elements; the unset last one stays Nothing, which VB compares
            ' equal to "", so the matchers skip it.
            ReDim Preserve strDevueltos(13)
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

        Path = MiRutaAplicacion & "Cabeceras-Mails-Respondidos.txt"
        x = 0
        If compruebaFichero(Path) = True Then
            Dim sr As StreamReader = New StreamReader(Path, Encoding.Default)
            Do While sr.EndOfStream <> True
                strLinea = sr.ReadLine
                ReDim Preserve strRespuestas(x + 1)
                strRespuestas(x) = strLinea
                x = x + 1
            Loop
            sr.Close()
            sr.Dispose()
        Else
            ' Index 2 is left unset here too and is skipped in the same way.
            ReDim Preserve strRespuestas(2)
            strRespuestas(0) = "Re:"
            strRespuestas(1) = "Fwd:"
        End If
    End Sub


    Private Sub frmRecibidos_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' LeerParametros runs again on each view, so edits to the phrase files apply without reopening
    ''' the form. UNSEEN and ALL are IMAP search keys, and the result is a list of message numbers.
    ''' </summary>
    Private Sub btnVer_Click(sender As Object, e As EventArgs) Handles btnVer.Click

        inbox = imap.SelectMailbox("INBOX")

        If opcNoLeidos.Checked = True Then
            ids = inbox.Search("UNSEEN")
        Else
            ids = inbox.Search("ALL")
        End If

        Try
            LeerParametros()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


        Dim sql As String
        Dim dtDatos As DataTable

        Dim id As Long
        Dim tipo As String
        Dim remitente As String
        Dim Telefono As String
        Dim web As String

        Progreso.Value = 0
        lblProgreso.Text = ""

        ' With no matching messages the grid keeps its previous rows.
        If ids.Length > 0 Then
            Grid.Rows.Clear()
            Grid.Columns.Clear()

            Grid.Columns.Add("Fecha", "Fecha")
            Grid.Columns.Add("Asunto", "Asunto")
            Grid.Columns.Add("De", "De")
            Grid.Columns.Add("Remitente", "Remitente")
            Grid.Columns.Add("Tipo", "Tipo")
            Grid.Columns.Add("ID", "ID")
            Grid.Columns.Add("Telefono", "Teléfono")
            Grid.Columns.Add("Web", "Web")
            Grid.Columns.Add("Contenido", "Contenido")

            ' The bar runs from 0 to count - 1 to match the loop index; with one message both
            ' bounds are 0.
            Progreso.Maximum = ids.Length - 1
            Progreso.Minimum = 0
            Progreso.Visible = True

            ' Disabled during the loop because DoEvents lets clicks through, and running the view
            ' again would clear the grid while rows are still being filled.
            btnVer.Enabled = False
            For i As Integer = 0 To ids.Length - 1

                Progreso.Value = i
                Progreso.Refresh()

                msg = inbox.Fetch.MessageObject(ids(i))

                ' The rows were cleared first, so the new row lands at index i and can be
                ' addressed as Grid.Rows(i).
                Grid.Rows.Add()
                Grid.Rows(i).Tag = i
                lblProgreso.Text = "(" + ids.Length.ToString + ")"
                Grid.Rows(i).Cells("Fecha").Value = FormatDateTime(msg.Date, DateFormat.ShortDate)
                Grid.Rows(i).Cells("Asunto").Value = msg.Subject

                ' Plain-text mail uses the stripped text and HTML mail uses the raw markup, so
                ' ExtraeEmail may be searching HTML source.
                If msg.IsHtml = False Then
                    cuerpo = msg.BodyText.TextStripped
                Else
                    cuerpo = msg.BodyHtml.Text
                End If

                ' The bounce test runs before the reply test, so a subject matching both, such as
                ' "Re: Undeliverable:", is marked Devolución. Its De column then holds the address
                ' from the body rather than the From header.
                If EsDevolucion(msg.Subject) = True Then
                    Grid.Rows(i).Cells("Contenido").Value = "Devolución"
                    Grid.Rows(i).Cells("De").Value = ExtraeEmail()
                Else
                    If EsRespuesta(msg.Subject) = True Then
                        Grid.Rows(i).Cells("De").Value = msg.From.Email.ToString
                        Grid.Rows(i).Cells("Contenido").Value = "Respuesta"
                    Else
                        Grid.Rows(i).Cells("De").Value = msg.From.Email.ToString
                        Grid.Rows(i).Cells("Contenido").Value = "Ordinario"
                    End If
                End If

                ' comprobamos si es un cliente, un contacto o un potencial
                sql = "select id, Nombre, Telefono1, Web from Clientes where email='" & Replace(Grid.Rows(i).Cells("De").Value, "'", "''") & "' "
                ' Tables are tried in the order Clientes, Potenciales, Contactos. The first table
                ' with a match wins, only its first row is used, and quotes in the address are
                ' doubled to keep it inside the SQL literal.
                dtDatos = ObtenerDatos(sql)
                If dtDatos.Rows.Count > 0 Then
                    id = NoNulosN(dtDatos.Rows(0)("ID"))
                    tipo = "Cliente"
                    remitente = NoNulos(dtDatos.Rows(0)("Nombre"))
                    Telefono = NoNulos(dtDatos.Rows(0)("Telefono1"))
                    web = NoNulos(dtDatos.Rows(0)("Web"))
                Else
                    sql = "select id, Nombre, Telefono1, Web from Potenciales where email='" & Replace(Grid.Rows(i).Cells("De").Value, "'", "''") & "' "
                    dtDatos = ObtenerDatos(sql)
                    If dtDatos.Rows.Count > 0 Then
                        id = NoNulosN(dtDatos.Rows(0)("ID"))
                        tipo = "Potencial"
                        remitente = NoNulos(dtDatos.Rows(0)("Nombre"))
                        Telefono = NoNulos(dtDatos.Rows(0)("Telefono1"))
                        web = NoNulos(dtDatos.Rows(0)("Web"))
                    Else
                        sql = "select id, Nombre, Telefono1, Web from Contactos where email='" & Replace(Grid.Rows(i).Cells("De").Value, "'", "''") & "' "
                        dtDatos = ObtenerDatos(sql)
                        If dtDatos.Rows.Count > 0 Then
                            id = NoNulosN(dtDatos.Rows(0)("ID"))
                            tipo = "Contactos"
                            remitente = NoNulos(dtDatos.Rows(0)("Nombre"))
                            Telefono = NoNulos(dtDatos.Rows(0)("Telefono1"))
                            web = NoNulos(dtDatos.Rows(0)("Web"))
                        Else
                            ' No table matched, so the ID is 0 and the type is "-", which later
                            ' keeps the record button hidden.
                            id = 0
                            tipo = "-"
                            remitente = ""
                            Telefono = ""
                            web = ""
                        End If
                    End If
                End If
                Grid.Rows(i).Cells("Remitente").Value = remitente
                Grid.Rows(i).Cells("Tipo").Value = tipo
                Grid.Rows(i).Cells("ID").Value = id
                Grid.Rows(i).Cells("Telefono").Value = Telefono
                Grid.Rows(i).Cells("Web").Value = web

                Grid.Refresh()
                ' Lets the form repaint, so the progress bar and new rows show during long
                ' fetches.
                Application.DoEvents()

            Next

            Progreso.Visible = False
            btnVer.Enabled = True

        End If

    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    Private Sub frmRecibidos_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Separate Try blocks let Close run even when Disconnect throws, for example when login
        ' never succeeded; errors on close are ignored.
        Try
            imap.Disconnect()
        Catch ex As Exception
        End Try
        Try
            imap.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Function ExtraeEmail() As String
        Dim ch() As Char
        ' InStr gives the 1-based position of "To: " with a case-sensitive binary compare, and
        ' adding 3 turns it into the 0-based index of the first character after the marker. For a
        ' body "To: ab@cd", InStr returns 1 and xpos becomes 4, so ch(4) is 'a'. Characters are
        ' copied until CR, LF, NUL or the end; with no marker the result is "".
        Dim xpos As Long = InStr(cuerpo, "To: ", CompareMethod.Binary)
        Dim email As String = ""
        Dim v As String = ""
        If xpos > 0 Then
            xpos = xpos + 3
            For i As Integer = xpos To cuerpo.Length - 1
                ch = cuerpo.ToCharArray
                v = Mid(cuerpo, xpos)
                Select Case ch(i)
                    Case ControlChars.Lf, ControlChars.Cr, ControlChars.NullChar
                        Exit For
                    Case Else
                        email = email + ch(i)
                End Select
            Next
        End If
        ExtraeEmail = email
    End Function

    Private Sub Grid_Click(sender As Object, e As EventArgs) Handles Grid.Click
        ' Guards against clicks on an empty grid or with no current row.
        If IsNothing(Grid) Then Exit Sub
        If IsNothing(Grid.CurrentRow) Then Exit Sub
        If Grid.RowCount <= 0 Then Exit Sub
        Try
            ' The row Tag holds the index into ids, because btnVer tags each row it adds with the
            ' index of its id, so sorting the grid does not change it.
            msg = inbox.Fetch.MessageObject(ids(CInt(Grid.CurrentRow.Tag)))
            ' This local shadows the field, so viewing a message does not change what ExtraeEmail
            ' reads.
            Dim cuerpo As String
            If msg.IsHtml = False Then
                cuerpo = msg.BodyText.TextStripped
            Else
                cuerpo = msg.BodyHtml.Text
            End If
            txtCuerpo.Text = cuerpo
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Substring match anywhere in the subject: true as soon as any non-empty phrase occurs, so
    ''' "Returned mail:" matches "Returned mail: see transcript". The subject is passed ByRef but is
    ''' not modified.
    ''' </summary>
    Private Function EsDevolucion(ByRef _Asunto As String) As Boolean
        EsDevolucion = False
        For i As Integer = 0 To strDevueltos.Length - 1
            If strDevueltos(i) <> "" Then
                If InStr(_Asunto, strDevueltos(i)) <> 0 Then
                    EsDevolucion = True
                    Exit For
                End If
            End If
        Next
    End Function

    ''' <summary>
    ''' Same matching for replies: "Fwd:" matches "Fwd: Re: oferta" and stops the scan there.
    ''' </summary>
    Private Function EsRespuesta(ByRef _Asunto As String) As Boolean
        EsRespuesta = False
        For i As Integer = 0 To strRespuestas.Length - 1
            If strRespuestas(i) <> "" Then
                If InStr(_Asunto, strRespuestas(i)) <> 0 Then
                    EsRespuesta = True
                    Exit For
                End If
            End If
        Next
    End Function

    ''' <summary>
    ''' The phrase lists load before connecting, so they exist even if the connection fails.
    ''' MiEmailSSL chooses ConnectSsl or plain Connect, both on port 993. Any failure is shown in a
    ''' message box and the form stays open without a connection.
    ''' </summary>
    Private Sub frmRecibidos_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        Try
            LeerParametros()

            If MiEmailSSL = True Then
                imap.ConnectSsl("imap.1und1.de", 993)
            Else
                imap.Connect("imap.1und1.de", 993)
            End If
            imap.Login(MiEmailCta, MiEmailPwd)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub


    Private Sub btnSelec_Click(sender As Object, e As EventArgs) Handles btnSelec.Click
        Grid.SelectAll()
    End Sub

    Private Sub btnAnularS_Click(sender As Object, e As EventArgs) Handles btnAnularS.Click
        Grid.ClearSelection()
    End Sub

    Private Sub Grid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellContentClick

    End Sub

    ''' <summary>
    ''' The button is hidden first so it stays hidden on the early exits. The type is mapped from
    ''' the first two letters of Tipo: "Po" gives P, "Co" gives T, and anything else, including
    ''' "Cliente" and "-", gives C.
    ''' </summary>
    Private Sub Grid_SelectionChanged(sender As Object, e As EventArgs) Handles Grid.SelectionChanged
        btnFicha.Visible = False
        If IsNothing(Grid) Then Exit Sub
        If IsNothing(Grid.CurrentRow) Then Exit Sub

        vContactoID = 0
        vContactoTipo = vvvTipoCliente

        If Grid.RowCount > 0 Then
            vContactoID = Grid.Rows(Grid.CurrentRow.Index).Cells("ID").Value
            Select Case Mid(Grid.Rows(Grid.CurrentRow.Index).Cells("Tipo").Value, 1, 2)
                Case "Po"
                    vContactoTipo = "P"
                Case "Co"
                    vContactoTipo = "T"
                Case Else
                    vContactoTipo = "C"
            End Select
            vMail = Grid.Rows(Grid.CurrentRow.Index).Cells("De").Value
            vNombre = Grid.Rows(Grid.CurrentRow.Index).Cells("Remitente").Value
            If vContactoID > 0 Then btnFicha.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Needs both an ID and a type, then opens the record through the contacts library with the
    ''' selected row's values.
    ''' </summary>
    Private Sub btnFicha_Click(sender As Object, e As EventArgs) Handles btnFicha.Click
        If vContactoID = 0 Then Exit Sub
        If vContactoTipo = "" Then Exit Sub
        Dim Contacto As New NorviNor.CRM.Contactos.Contactos
        Dim MiTipo As New IDTipoContacto
        MiTipo = Contacto.AbrirContacto(vContactoID, vContactoTipo, vvvAplicacion)
    End Sub

    ''' <summary>
    ''' Needs a non-empty address that passes CompruebaEmail, then passes the selected contact's ID,
    ''' type, name and address to the e-mail sender.
    ''' </summary>
    Private Sub btnEmail_Click(sender As Object, e As EventArgs) Handles btnEmail.Click
        If vMail = "" Then Exit Sub
        If CompruebaEmail(vMail) = False Then Exit Sub
        NorviNor.CRM.MailSMS.EMAIL.EnviarEmail(vvvAplicacion, vvvUsuCampana, vvvUsuLista, "", vvvUsuExt, vContactoID, vContactoTipo, vNombre, vMail, "", "", "", "", False, "", True, "N", False, False)

    End Sub

    Private Sub btnNueva_Click(sender As Object, e As EventArgs) Handles btnNueva.Click

        If IsNothing(Grid) Then Exit Sub
        If IsNothing(Grid.CurrentRow) Then Exit Sub


    End Sub

    ''' <summary>
    ''' Fills Web with the sender's domain only when Web is empty. For "ab@cd", InStr returns 3 and
    ''' Mid from 4 gives "cd"; addresses that fail CompruebaEmail leave the cell untouched.
    ''' </summary>
    Private Sub btnExtraeWeb_Click(sender As Object, e As EventArgs) Handles btnExtraeWeb.Click
        If Grid.RowCount <= 0 Then Exit Sub
        Dim CurRow As Long = Grid.CurrentRow.Index
        If CurRow < 0 Then Exit Sub
        Dim miEmail As String = Grid.Rows(CurRow).Cells("De").Value
        If CompruebaEmail(miEmail) = False Then Exit Sub
        Dim pos As Integer = InStr(miEmail, "@")
        If pos > 0 Then miEmail = Mid(miEmail, pos + 1)
        If Grid.Rows(CurRow).Cells("Web").Value = "" Then Grid.Rows(CurRow).Cells("Web").Value = miEmail
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

    End Sub
End Class

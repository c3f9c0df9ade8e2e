' Sends one personalised email per selected grid row and records each result in ListaTrabajo, in
' the grid and in an action log. ProcesoEnvio reads each recipient's contact data from the
' database, fills the placeholders in the template held in Texto, sends through one of two senders
' and then creates or updates the matching ListaTrabajo row. Texto is shared state: it holds the
' template, takes each recipient's personalised body before the sender calls (which receive the
' control itself) and is restored after every processed row. The form-level counters are reset at
' the start and shown in labels at the end. LeerEnviados supplies the database total of sent rows,
' which is used for the average rate before btnGrabar is clicked.
Partial Public Class frmMailMasivo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on the UI thread. Application.DoEvents keeps the form responsive between rows, and
    ''' btnEnviar stays disabled until the run ends so it cannot be clicked again meanwhile.
    ''' </summary>
    Private Sub ProcesoEnvio()


        Me.btnEnviar.Enabled = False

        ' Priority defaults to "N". If both PrioridadA and PrioridadB are checked, "B" wins
        ' because it is tested second. vHTML is "T" for plain text and "H" when HTML is checked.
        Dim vPrioridad As String = "N"
        Dim vContacto As Long
        Dim vContactoTipo As String
        Dim vAccion As String
        Dim vTel As Long
        Dim vEmail As String
        Dim vOriginal As String
        Dim vHTML As String = ""
        Dim vEnviar As Boolean


        If Me.PrioridadA.Checked Then vPrioridad = "A"
        If Me.PrioridadB.Checked Then vPrioridad = "B"
        If Me.HTML.Checked = False Then
            vHTML = "T"
        Else
            vHTML = "H"
        End If

        ' The untouched template, copied back into Texto after each processed row so the next
        ' recipient starts from the placeholders again.
        Dim vMailOriginal As String = Me.Texto.Text
        ' Holds each address at its row index once its send attempt completed without an
        ' exception. Array.IndexOf over it is the duplicate check, and unfilled slots stay
        ' Nothing.
        Dim vMails(Me.Grid.RowCount) As String

        ' These counters are form fields. vSError counts sends that returned no error and ends up
        ' in lblEnviadosOK, while vCError counts sends that returned an error text.
        Me.vEnviados = 0
        Me.vCError = 0
        Me.vSError = 0
        Me.vDuplicados = 0

        Dim vError As String
        Dim vLog As String
        Dim vSQL As String
        Dim SQLTX As String
        Dim tabla As DataTable
        Dim vNS As String
        Dim vNE As String
        ' Tells the Catch which stage was reached. It becomes "1" when a send attempt starts and
        ' "2" before InsertarAccion, and it is not reset between rows.
        Dim vIDX As String = "0"

        If Me.Grid.RowCount > 0 Then
            Me.FHInicio.Text = Format(Now, "dd/MM/yyyy HH:mm:ss")
            Me.TabControl1.SelectTab("tabDestinatarios")
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ProgresoI(Me.Grid.RowCount)
            Me.Progreso.Value = 0
            For vcont As Long = 0 To Me.Grid.RowCount - 1
                ' By default a selected row is skipped once its CR cell holds a result code, which
                ' the update below writes. Checking chkEnviados processes such rows again.
                If Me.Grid.Rows(vcont).Selected = True And (Me.chkEnviados.Checked = True Or NoNulos(Me.Grid.Rows(vcont).Cells("CR").Value) = "") Then
                    vOriginal = Me.Texto.Text
                    Digo("Enviando Email (" & (vcont + 1).ToString & ") de " & (Me.Grid.RowCount - 1).ToString)
                    ' The ListaTrabajo id of the row. Zero sends the code, after sending, through
                    ' the lookup-and-insert branch that creates the ListaTrabajo row.
                    vTel = Me.Grid.Rows(vcont).Cells("IDLista").Value
                    vNS = ""
                    vEmail = Me.Grid.Rows(vcont).Cells("Email").Value
                    vEmail = QuitarEspacios(vEmail)
                    ' An address reaches sending only if IsEmailRobinson is False, CompruebaEmail
                    ' accepts it and it is not already in vMails. Only the duplicate case is
                    ' counted. The other rejections skip the row with no counter change.
                    If NorviNor.CRM.BC.BCRobinson.IsEmailRobinson(vEmail) = False Then
                        If CompruebaEmail(vEmail) = True Then
                            If Array.IndexOf(vMails, vEmail) >= 0 Then
                                vEnviar = False
                                vDuplicados += 1
                            Else
                                vEnviar = True
                                ' Chooses the source table from the ContactoTipo cell:
                                ' vvvTipoPotencial reads Potenciales, vvvTipoContacto reads
                                ' Contactos, and any other value, including empty, reads Clientes.
                                vContacto = NoNulosN(Me.Grid.Rows(vcont).Cells("ID").Value)
                                vContactoTipo = NoNulos(Me.Grid.Rows(vcont).Cells("ContactoTipo").Value)
                                SQLTX = "select isnull(t1.Descripcion,'') as [Atencion],t0.Nombre,t0.Alias,t0.Contacto,t0.Emails,t0.Robinson,"
                                SQLTX = SQLTX & "t0.Tratamiento as [Tratamiento],t0.NombrePropio as [NombrePropio] from "
                                Select Case vContactoTipo
                                    Case vvvTipoPotencial
                                        SQLTX = SQLTX & " Potenciales as t0 "
                                    Case vvvTipoContacto
                                        SQLTX = SQLTX & " Contactos as t0 "
                                    Case Else
                                        SQLTX = SQLTX & " Clientes as t0 "
                                End Select
                                SQLTX = SQLTX & " left join Tratamientos as t1 on t0.tipo=t1.codigo "
                                SQLTX = SQLTX & " WHERE "
                                SQLTX += " t0.ID=" & fsqEntero(vContacto)
                                tabla = ObtenerDatos(SQLTX)

                                ' A found contact with Emails False or Robinson True is not sent
                                ' to, but its placeholders are still filled. With no contact row
                                ' the send is cancelled and the contact id and type are cleared.
                                If tabla.Rows.Count > 0 Then
                                    If NoNulosBool(tabla.Rows(0).Item("Emails")) = False Then vEnviar = False
                                    vNS = NoNulos(tabla.Rows(0).Item("Nombre"))

                                    If NoNulosBool(tabla.Rows(0).Item("Robinson")) = True Then vEnviar = False

                                    ' Each placeholder is replaced both in raw form and in its
                                    ' &lt;...&gt; entity form, so HTML bodies that encoded the
                                    ' brackets still match. A value that trims to empty leaves the
                                    ' placeholder untouched. For example, Atencion "Sr." and
                                    ' Nombre "Pérez" give "Sr. Pérez", while both empty give " ",
                                    ' which trims to "" and so no replacement happens.
                                    vNE = NoNulos(tabla.Rows(0).Item("Atencion")) & " " & vNS
                                    If Trim(vNE) <> "" Then
                                        vOriginal = Replace(vOriginal, "<Nombre>", vNE)
                                        vOriginal = Replace(vOriginal, "&lt;Nombre&gt;", vNE)
                                    End If

                                    vNE = NoNulos(tabla.Rows(0).Item("Alias"))
                                    If Trim(vNE) <> "" Then
                                        vOriginal = Replace(vOriginal, "<Nombre+>", vNE)
                                        vOriginal = Replace(vOriginal, "&lt;Nombre+&gt;", vNE)
                                    End If

                                    vNE = NoNulos(tabla.Rows(0).Item("Contacto"))
                                    If Trim(vNE) <> "" Then
                                        vOriginal = Replace(vOriginal, "<Contacto>", vNE)
                                        vOriginal = Replace(vOriginal, "&lt;Contacto&gt;", vNE)
                                    End If

                                    vNE = NoNulos(tabla.Rows(0).Item("Tratamiento"))
                                    If Trim(vNE) <> "" Then
                                        vOriginal = Replace(vOriginal, "<Tratamiento>", vNE)
                                        vOriginal = Replace(vOriginal, "&lt;Tratamiento&gt;", vNE)
                                    End If

                                    vNE = NoNulos(tabla.Rows(0).Item("NombrePropio"))
                                    If Trim(vNE) <> "" Then
                                        vOriginal = Replace(vOriginal, "<NombrePropio>", vNE)
                                        vOriginal = Replace(vOriginal, "&lt;NombrePropio&gt;", vNE)
                                    End If

                                    ' The token, when present, becomes a trace line naming the
                                    ' recipient's name, address, contact type and internal id.
                                    If IsNothing(vOriginal) = False Then
                                        If vOriginal.IndexOf("{AXPBJZ}") >= 0 Then
                                            vOriginal = Replace(vOriginal, "{AXPBJZ}", String.Format("email enviado a: {0} ({1}) id interno {2}-{3}", vNS, vEmail, vContactoTipo, vContacto))
                                        End If
                                    End If
                                Else
                                    vEnviar = False
                                    vContacto = 0
                                    vContactoTipo = ""
                                End If
                            End If

                            ' Texto is set before the send because both senders receive the Texto
                            ' control and InsertarAccion logs Me.Texto.Text. When vEnviar is False
                            ' this is just the unchanged template.
                            Me.Texto.Text = vOriginal
                            If vEnviar Then
                                Try
                                    vIDX = "1"
                                    ' An MiEmailPuerto value of "OutL" selects the
                                    ' OutlookEnviarEmails sender. Any other value uses
                                    ' EnviarEmailImap with the account, password, port, server,
                                    ' SSL settings and vTel. The sender's return string is the
                                    ' error message, and empty means success.
                                    If MiEmailPuerto = "OutL" Then
                                        vError = OutlookEnviarEmails.Envia.EnviarEmailOutLook(vvvAplicacion, vNS, vEmail, "", Me.CCO.Text, Me.EmailCta.Text, Me.EmailUsu.Text, Me.Asunto.Text, Me.Adjuntos.Text, Me.Texto, vHTML, vPrioridad, Me.chkCLectura.Checked)
                                    Else
                                        vError = NorviNor.CRM.MailSMS.EMAIL.EnviarEmailImap(vvvAplicacion, vNS, vEmail, "", Me.CCO.Text, Me.EmailCta.Text, Me.EmailUsu.Text, Me.Asunto.Text, Me.Adjuntos.Text, Me.Texto, vHTML, vPrioridad, Me.chkCLectura.Checked, Me.chkEntrega.CheckState, Me.EmailCta.Text, Me.EmailPwd.Text, Me.EmailPuerto.Text, Me.EmailServidor.Text, Me.EmailSSL.Checked, vTel)
                                    End If

                                    If vError <> "" Then
                                        Me.vCError += 1
                                        vAccion = "EE"
                                    Else
                                        vAccion = "E"
                                        Me.vSError += 1
                                    End If

                                    ' For a row without a ListaTrabajo id, the contact is searched
                                    ' by exact Nombre, Telefono1 and Email in Clientes ("C"), then
                                    ' Potenciales ("P"), then Contactos ("T"), stopping at the
                                    ' first match.
                                    Dim vCT As Long
                                    Dim vCT_Tipo As String = ""
                                    If vTel = 0 Then
                                        vCT = 0
                                        vSQL = "select ID from Clientes where Nombre=" & preTexto(Me.Grid.Rows(vcont).Cells("Nombre").Value)
                                        vSQL += " and Telefono1=" & preTexto(Me.Grid.Rows(vcont).Cells("Teléfono").Value)
                                        vSQL += " and Email=" & preTexto(Me.Grid.Rows(vcont).Cells("Email").Value)
                                        tabla = ObtenerDatos(vSQL)
                                        If tabla.Rows.Count > 0 Then
                                            vCT = NoNulosN(tabla.Rows(0).Item("ID"))
                                            vCT_Tipo = "C"
                                        End If

                                        If vCT = 0 Then
                                            vSQL = "select ID from Potenciales where Nombre=" & preTexto(Me.Grid.Rows(vcont).Cells("Nombre").Value)
                                            vSQL += " and Telefono1=" & preTexto(Me.Grid.Rows(vcont).Cells("Teléfono").Value)
                                            vSQL += " and Email=" & preTexto(Me.Grid.Rows(vcont).Cells("Email").Value)
                                            tabla = ObtenerDatos(vSQL)
                                            If tabla.Rows.Count > 0 Then
                                                vCT = NoNulosN(tabla.Rows(0).Item("ID"))
                                                vCT_Tipo = "P"
                                            End If
                                        End If

                                        If vCT = 0 Then
                                            vSQL = "select ID from Contactos where Nombre=" & preTexto(Me.Grid.Rows(vcont).Cells("Nombre").Value)
                                            vSQL += " and Telefono1=" & preTexto(Me.Grid.Rows(vcont).Cells("Teléfono").Value)
                                            vSQL += " and Email=" & preTexto(Me.Grid.Rows(vcont).Cells("Email").Value)
                                            tabla = ObtenerDatos(vSQL)
                                            If tabla.Rows.Count > 0 Then
                                                vCT = NoNulosN(tabla.Rows(0).Item("ID"))
                                                vCT_Tipo = "T"
                                            End If
                                        End If

                                        ' With no match anywhere, the id is taken as one above the
                                        ' highest Contactos ID with type "T" (max 41 gives 42). No
                                        ' Contactos row is inserted here.
                                        If vCT = 0 Then
                                            Dim NewCodigoContacto As Long
                                            vSQL = "select max(ID) as n from Contactos"
                                            tabla = ObtenerDatos(vSQL)
                                            If tabla.Rows.Count > 0 Then
                                                NewCodigoContacto = NoNulosN(tabla.Rows(0).Item("n")) + 1
                                                vCT = NewCodigoContacto
                                                vCT_Tipo = "T"
                                            End If
                                        End If

                                        ' Inserts the ListaTrabajo row and then recovers its id by
                                        ' selecting the newest row (order by id desc) with the
                                        ' same campaign, list, operator, name, email and phone.
                                        ' The id and contact id are written back to the grid so
                                        ' later runs reuse them. If nothing is found, vTel becomes
                                        ' 0.
                                        vSQL = "INSERT INTO LISTATRABAJO (Campana,Lista,Operador,Nombre,Email,Telefono1,ContactoID,ContactoTipo) VALUES ("
                                        vSQL = vSQL & preTexto(Me.cboCampana.SelectedValue) & ","
                                        vSQL = vSQL & preTexto(Me.cboLista.SelectedValue) & ","
                                        vSQL = vSQL & preTexto(vvvUsu) & ","
                                        vSQL = vSQL & preTexto(Me.Grid.Rows(vcont).Cells("Nombre").Value) & ","
                                        vSQL = vSQL & preTexto(Me.Grid.Rows(vcont).Cells("Email").Value) & ","
                                        vSQL = vSQL & preTexto(Me.Grid.Rows(vcont).Cells("Teléfono").Value) & ","
                                        vSQL = vSQL & CStr(vCT) & ","
                                        vSQL = vSQL & preTexto(vCT_Tipo) & ") "
                                        EjecutaBD(vSQL, False)
                                        vSQL = "select top 1 id from ListaTrabajo where "
                                        vSQL += "Campana=" & preTexto(Me.cboCampana.SelectedValue)
                                        vSQL += " and Lista=" & preTexto(Me.cboLista.SelectedValue)
                                        vSQL += " and Operador=" & preTexto(vvvUsu)
                                        vSQL += " and Nombre=" & preTexto(Me.Grid.Rows(vcont).Cells("Nombre").Value)
                                        vSQL += " and Email=" & preTexto(Me.Grid.Rows(vcont).Cells("Email").Value)
                                        vSQL += " and Telefono1=" & preTexto(Me.Grid.Rows(vcont).Cells("Teléfono").Value)
                                        vSQL += " order by id desc"
                                        tabla = ObtenerDatos(vSQL)
                                        If tabla.Rows.Count > 0 Then
                                            vTel = NoNulosN(tabla.Rows(0).Item("ID"))
                                        Else
                                            vTel = 0
                                        End If
                                        Me.Grid.Rows(vcont).Cells("IDLista").Value = vTel
                                        Me.Grid.Rows(vcont).Cells("ID").Value = vCT
                                    End If

                                    ' Marks the row with TA='E', the Fecha date and the cboMotivo
                                    ' motive. A failed send stores cbo1NoEnv's code as Resultado
                                    ' with ErrorFax=1, and a successful one stores "EC" with
                                    ' Contactado=1. The same code goes into vAccion and the CR
                                    ' cell, which makes later runs skip the row.
                                    vSQL = "UPDATE ListaTrabajo SET "
                                    vSQL = vSQL & "Fecha=" & FecSql(Me.Fecha.Text)
                                    vSQL = vSQL & ",Nombre=" & preTexto(Me.Grid.Rows(vcont).Cells("Nombre").Value)
                                    vSQL = vSQL & ",Telefono1=" & preTexto(Me.Grid.Rows(vcont).Cells("Teléfono").Value)
                                    vSQL = vSQL & ",Email=" & preTexto(Me.Grid.Rows(vcont).Cells("Email").Value)
                                    vSQL = vSQL & ",TA='E'"
                                    vSQL = vSQL & ",Articulo=" & preTexto(Me.cboMotivo.SelectedValue)
                                    If vAccion = "EE" Then
                                        vSQL = vSQL & ",Resultado=" & preTexto(Me.cbo1NoEnv.SelectedValue)
                                        vSQL = vSQL & ",ErrorFax=1"
                                        vAccion = Me.cbo1NoEnv.SelectedValue
                                        Me.Grid.Rows(vcont).Cells("CR").Value = Me.cbo1NoEnv.SelectedValue
                                        Me.Grid.Rows(vcont).Cells("Resultado").Value = Me.cbo1NoEnv.Text
                                    Else
                                        vSQL = vSQL & ",Contactado=1"
                                        vSQL = vSQL + ",Resultado='EC'"
                                        vAccion = "EC"
                                        Me.Grid.Rows(vcont).Cells("CR").Value = "EC"
                                        Me.Grid.Rows(vcont).Cells("Resultado").Value = "Envío OK"
                                    End If
                                    vSQL = vSQL & " WHERE id=" & vTel.ToString
                                    EjecutaBD(vSQL, False)

                                    vIDX = "2"
                                    ' Logs the action with the personalised body still in Texto.
                                    ' It uses vContacto and vContactoTipo from the template
                                    ' lookup, not the vCT values found above.
                                    NorviNor.CRM.MailSMS.EMAIL.InsertarAccion(Me.txtLocalizador.Text, vTel, Me.cboCampana.SelectedValue, Me.cboLista.SelectedValue, Me.cboMotivo.SelectedValue, vvvUsuExt, vContacto, vContactoTipo, Me.Asunto.Text, Me.Grid.Rows(vcont).Cells("Nombre").Value, vEmail, Me.Texto.Text, Me.Adjuntos.Text, Me.HTML.Checked, Me.chkCLectura.Checked, vAccion)

                                    ' A send that returned an error text still reaches this point.
                                    ' vEnviados therefore counts attempts that finished without an
                                    ' exception, and the address is recorded for duplicate checks
                                    ' either way.
                                    vMails(vcont) = vEmail
                                    Me.vEnviados += 1
                                Catch ex As Exception
                                    If vIDX = "1" OrElse vIDX = "2" Then
                                        vLog = "Error en punto (" & vIDX & ") " & vEmail & " (" & vContacto.ToString & ") [" & vContactoTipo & "] " & ex.Message
                                        GrabarLog("Email masivo", "ProcesoEnvio 1 y 2", vLog)
                                    Else
                                        vLog = "Error Fuera de Puntos " & vEmail & " (" & vContacto.ToString & ") [" & vContactoTipo & "] " & ex.Message
                                        GrabarLog("Email masivo", "ProcesoEnvio else", vLog)
                                    End If
                                End Try
                            End If
                        End If
                    End If

                    ' Runs for every row that passed the selection test, whether it was sent,
                    ' skipped or failed.
                    Me.Texto.Text = vMailOriginal

                    ' Retardo is multiplied by 10 to give milliseconds, so a value of 50 pauses
                    ' 500 ms between recipients.
                    System.Threading.Thread.Sleep(CInt(10 * Me.Retardo.Value))
                    Application.DoEvents()
                End If

                Application.DoEvents()
                ' The bar advances once per grid row, processed or not, and the guard keeps Value
                ' from going past Maximum.
                If Me.Progreso.Value < Me.Progreso.Maximum Then
                    Me.Progreso.Value += 1
                End If
            Next
            NoDigo()

            ' tabla is still Nothing when no row reached a query, hence the check.
            If IsNothing(tabla) = False Then
                tabla.Dispose()
            End If

            Me.lblRepetidos.Text = fsqEntero(Me.vDuplicados)
            Me.lblEnviadosKO.Text = fsqEntero(Me.vCError)
            Me.lblEnviadosOK.Text = fsqEntero(Me.vSError)
            ' The sent total comes from the database count for the campaign and list, so it
            ' includes rows marked in earlier runs, unlike vEnviados.
            Me.lblEnviados.Text = LeerEnviados(cboCampana.SelectedValue, cboLista.SelectedValue).ToString

            Me.FHFinal.Text = Format(Now, "dd/MM/yyyy HH:mm:ss")
            ' Elapsed seconds come from the two timestamp labels read back with CDate. For
            ' example, 120 sent over 60 s gives 2.00, and a run shorter than one second leaves the
            ' average blank to avoid dividing by zero.
            Me.TiempoEnvio.Text = DateDiff(DateInterval.Second, CDate(Me.FHInicio.Text), CDate(Me.FHFinal.Text))
            If CLng(Me.TiempoEnvio.Text) > 0 Then
                Me.PromedioEnvio.Text = Format(CLng(Me.lblEnviados.Text) / CLng(Me.TiempoEnvio.Text), "##0.00")
            Else
                Me.PromedioEnvio.Text = ""
            End If

            ' Triggers the form's save handler once the run has finished, before the completion
            ' message.
            Me.btnGrabar.PerformClick()
            Windows.Forms.MessageBox.Show("Proceso Terminado")
        Else
            Windows.Forms.MessageBox.Show("No hay registros para envío")
        End If
        Me.btnEnviar.Enabled = True
    End Sub

    ''' <summary>
    ''' Counts ListaTrabajo rows with TA='E' for the campaign and list currently selected in
    ''' cboCampana and cboLista. Returns 0 if the query yields no row.
    ''' </summary>
    Private Function LeerEnviados(ByRef _Campana As String, _Lista As String) As Long
        Dim vEnviados As Long = 0
        Dim vSQL As String
        Dim tabla As DataTable

        vSQL = "select count(id) as n" _
                & " from listatrabajo where tA='E' " _
                & "and campana=" & preTexto(Me.cboCampana.SelectedValue) & " " _
                & "and lista=" & preTexto(Me.cboLista.SelectedValue)
        tabla = ObtenerDatos(vSQL)
        If tabla.Rows.Count > 0 Then
            ' The count query returns one row. Reading "N" finds the alias n because DataRow
            ' column lookup by name falls back to a case-insensitive match.
            vEnviados = tabla.Rows(0).Item("N")
        End If
        tabla.Dispose()

        Return vEnviados
    End Function

End Class

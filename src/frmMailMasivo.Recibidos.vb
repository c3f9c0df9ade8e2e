' Reviews received mail shown in GridR and records each message against the work list of the
' campaign and list chosen in the form. The message ids array is used in reverse, so a grid row
' maps to an inbox message. btnActualizaRecibidos_Click sends each selected row through UpdateMsg.
' UpdateMsg classifies the row by its Contenido prefix, updates the work-list record and the
' contact, moves the message to a subfolder, and stores it in the received-mail table.
' GridR_SelectionChanged loads the current row's sender, contact and body into form fields, and
' CalculaPorcentajes turns the E counters into percentages.
Imports ActiveUp.Net.Mail

Imports System.Data.SqlClient

Partial Public Class frmMailMasivo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the received message in GridR row iMsg, one at a time. The grid is filled from the last
    ''' id down, so row iMsg holds the message ids(ids.Length - 1 - iMsg).
    ''' </summary>
    Private Sub UpdateMsg(ByVal iMsg As Long)

        'este iMsg es el índice por el que se recorre en el grid de los recibidos

        Dim q As String
        Dim dt As DataTable
        Dim idListaTrabajo As Long
        Dim idContacto As Long
        Dim Tipologia As String
        Dim Replica As Long
        Dim Destino As String
        Dim Carpeta As String
        Dim msgError As String
        Dim listaID As Long
        Dim OkActual As Boolean = False

        'vamos de uno en uno, por más que se intente actualizar un lote de correos está limitado a traer un texto con codificación desconocida.
        'a veces lo coge y a veces no,

        If Not Me.GridR.RowCount > 0 Then
            MsgBox("No hay emails que actualizar")
            Exit Sub
        End If

        Me.lblAyudaRecibidos.Text = ""
        Me.lblAyudaRecibidos.Visible = False

        Dim idMailTrabajo As Long = 0
        Dim Resultado As String

        Dim Nota As String
        Dim iRecs As Long


        ' The loop runs exactly once, for row iMsg. The caller does the batching, one row per
        ' call.
        For i As Long = iMsg To iMsg

            Resultado = GridR.Rows(i).Cells("Tipo").Value
            Replica = GridR.Rows(i).Cells("ID").Value
            msgError = GridR.Rows(i).Cells("Contenido").Value
            'e inserto en EmailRecibidos, en listatrabajo y en el contacto, los leidos que son: respuestas, ver el cuerpo o maldelivery.
            listaID = 0
            ' The contact type comes from the first two letters of the Tipo cell. For example,
            ' "Co..." gives "T", "Po..." gives "P", and anything else, including an empty cell,
            ' gives "C". GridR_SelectionChanged uses the same mapping, so the two must stay in
            ' step.
            Select Case Mid(Resultado, 1, 2)
                Case "Co" : Tipologia = "T"
                Case "Po" : Tipologia = "P"
                Case Else : Tipologia = "C"
            End Select
            ' Replica is the contact id from the row's ID cell. With zero or less, no database or
            ' inbox work is done and the row is only struck through.
            If Replica > 0 Then
                ' Single quotes in the campaign and list values are doubled to keep the literal
                ' intact. Replica is numeric and Tipologia is one of three fixed letters. If
                ' several rows match, only the first one's ID is used.
                q = "select id from listatrabajo where Campana='" & Replace(Me.cboCampana.SelectedValue, "'", "''") & "' and Lista='" & Replace(Me.cboLista.SelectedValue, "'", "''") & "' and contactoid=" & Replica.ToString & " and contactotipo='" & Tipologia & "' "
                dt = ObtenerDatos(q)
                If dt.Rows.Count > 0 Then
                    listaID = NoNulosN(dt.Rows(0).Item("ID"))
                End If
                'a traves de la campana y lista del form lo obtengo
                If listaID > 0 Then
                    Try
                        ' From here on, q only acts as a flag: it stays non-empty unless the
                        ' Contenido prefix matches none of "De", "Ro" or "Re". The later insert
                        ' into received mail depends on that.
                        q = "UPDATE ListaTrabajo SET "
                        Select Case Mid(msgError, 1, 2)
                            ' Each recognised case follows the same pattern. It writes the result
                            ' chosen in its combo with a one-letter code (D, R or O) and sets the
                            ' folder to "ER" and the destination to that combo value. It then
                            ' moves the inbox message to a subfolder of the path in
                            ' txtLocalizador. For a grid of 10 ids and iMsg = 2, ids(7) goes to
                            ' path & "/Devueltos/".
                            Case "De"
                                DAO.DAOListasTrabajo.UpdateResultadoEmailByIdLista(listaID, Me.cbo2Dev.SelectedValue, "D")
                                Carpeta = "ER"
                                Destino = Me.cbo2Dev.SelectedValue

                                Dim vDestino As String
                                vDestino = Me.txtLocalizador.Text & "/Devueltos/"
                                'lo aprovecho para moverlo:
                                inbox.MoveMessage(Me.ids(Me.ids.Length - 1 - iMsg), vDestino)

                            Case "Ro"
                                DAO.DAOListasTrabajo.UpdateResultadoEmailByIdLista(listaID, Me.cbo3Rob.SelectedValue, "R")
                                Carpeta = "ER"
                                Destino = Me.cbo3Rob.SelectedValue

                                Dim vDestino As String
                                vDestino = Me.txtLocalizador.Text & "/Robinson/"
                                'lo aprovecho para moverlo:
                                inbox.MoveMessage(Me.ids(Me.ids.Length - 1 - iMsg), vDestino)

                            Case "Re"
                                DAO.DAOListasTrabajo.UpdateResultadoEmailByIdLista(listaID, Me.cbo6Res.SelectedValue, "O")
                                Carpeta = "ER"
                                Destino = Me.cbo6Res.SelectedValue

                                Dim vDestino As String
                                vDestino = Me.txtLocalizador.Text & "/Respuestas/"
                                'lo aprovecho para moverlo:
                                inbox.MoveMessage(Me.ids(Me.ids.Length - 1 - iMsg), vDestino)
                            Case Else
                                q = ""
                        End Select
                        ' The contact's email error is updated for every Contenido prefix,
                        ' including unrecognised ones, once a work-list id was found.
                        Call DAO.DAOContactos.UpdateErrorEmail(Tipologia, Replica)

                    Catch ex As Exception
                        ' A failure here only shows its message. Processing then continues to the
                        ' insert step and to striking the row through.
                        MsgBox(ex.Message)
                    End Try

                    ' Only "De", "Ro" and "Re" rows reach this point with q still set. Carpeta and
                    ' Destino then hold the values set by the matching case.
                    If q <> "" Then

                        'primero hay que meterlo en EmailRecibidos como NoLeido: listatrabajoid,!contactoid,contactotipo,fecha,camaña,lista,Respuesta,usuario, y la excepcion de asunto, from address y de

                        Call MailSMS.EMAIL.InsertarEMailRecibido( _
                            Me.txtLocalizador.Text, _
                                listaID, _
                                Me.GridR.Rows(i).Cells("Fecha").Value, _
                                Me.cboCampana.SelectedValue, _
                                Me.cboLista.SelectedValue, _
                                Me.cboMotivo.SelectedValue, _
                                vvvUsuExt, _
                                Replica, _
                                Tipologia, _
                                GridR.Rows(i).Cells("Asunto").Value, _
                                GridR.Rows(i).Cells("Remitente").Value, _
                                GridR.Rows(i).Cells("De").Value, _
                                GridR.Rows(i).Cells("texto").Value, _
                                "", False, Carpeta, Destino)

                        ' A reply gets a second received-mail record with folder "TA" and an empty
                        ' destination. It holds the same date, subject, sender and body as the
                        ' first.
                        If Mid(msgError, 1, 2) = "Re" Then
                            'debería ser el único caso en que metemos 2 (o más) regs en emailrecibidos:

                            Carpeta = "TA"
                            Destino = ""
                            Call MailSMS.EMAIL.InsertarEMailRecibido(Me.txtLocalizador.Text, listaID, Me.GridR.Rows(i).Cells("Fecha").Value, Me.cboCampana.SelectedValue, Me.cboLista.SelectedValue, Me.cboMotivo.SelectedValue, vvvUsuExt, Replica, Tipologia, GridR.Rows(i).Cells("Asunto").Value, GridR.Rows(i).Cells("Remitente").Value, GridR.Rows(i).Cells("De").Value, GridR.Rows(i).Cells("texto").Value, "", False, Carpeta, Destino)


                        End If

                    End If
                End If
            End If

            ' The row is struck through whatever happened above. Only the font marks it as
            ' handled; nothing stops it from being processed again.
            Me.GridR.Rows(i).DefaultCellStyle.Font = New Font(Me.Font.Name, Me.Font.Size, FontStyle.Strikeout)

        Next i

    End Sub

    Private Sub btnActualizaRecibidos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActualizaRecibidos.Click

        ' Selected rows are passed by grid index, and UpdateMsg turns that index into the matching
        ' reversed message id.
        If Me.GridR.RowCount > 0 Then
            For Each r As DataGridViewRow In Me.GridR.SelectedRows
                UpdateMsg(r.Index)
            Next

        End If
    End Sub

    Private Sub GridR_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    Private Sub GridR_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridR.SelectionChanged
        ' btnEmail is hidden on every selection change. btnFicha is only ever shown here, never
        ' hidden.
        Me.btnEmail.Visible = False

        If IsNothing(Me.GridR) Then Exit Sub
        If IsNothing(Me.GridR.CurrentRow) Then Exit Sub
        ' The contact fields are reset first, so an empty grid leaves id 0 and the default client
        ' type.
        vContactoID = 0
        vContactoTipo = vvvTipoCliente

        If Me.GridR.RowCount > 0 Then
            vContactoID = Me.GridR.Rows(Me.GridR.CurrentRow.Index).Cells("ID").Value

            ' Uses the same Tipo-prefix mapping as UpdateMsg, but assigns a different variable.
            Select Case Mid(Me.GridR.Rows(Me.GridR.CurrentRow.Index).Cells("Tipo").Value, 1, 2)
                Case "Po" : vContactoTipo = "P"
                Case "Co" : vContactoTipo = "T"
                Case Else : vContactoTipo = "C"
            End Select
            Me.vMail = Me.GridR.Rows(Me.GridR.CurrentRow.Index).Cells("De").Value
            Me.vNombre = Me.GridR.Rows(Me.GridR.CurrentRow.Index).Cells("Remitente").Value

            Me.txtCuerpo.Text = Me.GridR.Rows(Me.GridR.CurrentRow.Index).Cells("texto").Value
            ' The record button is offered only when the row carries a real contact id.
            If vContactoID > 0 Then Me.btnFicha.Visible = True
        End If
    End Sub

    Private Sub Carpetas_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnActualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub E2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub E2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles E12.TextChanged

    End Sub

    Private Sub CalculaPorcentajes()

        Dim Enviados As Long = 0
        Dim Abiertos As Long = 0
        Dim Clics As Long = 0
        Dim Automaticos As Long = 0
        Dim Desinscritos As Long = 0
        Dim SMS As Long = 0
        Dim Devueltos As Long = 0
        Dim Malos As Long = 0
        Dim Respuestas As Long = 0
        Dim Leidos As Long = 0
        Dim Motivos As Long = 0
        Dim Indesea As Long = 0


        ' Boxes whose text is not numeric count as zero. CLng rounds any decimal text.
        If IsNumeric(Me.E1.Text) Then Enviados = CLng(Me.E1.Text)
        If IsNumeric(Me.E2.Text) Then Abiertos = CLng(Me.E2.Text)
        If IsNumeric(Me.E3.Text) Then Clics = CLng(Me.E3.Text)
        If IsNumeric(Me.E4.Text) Then Automaticos = CLng(Me.E4.Text)
        If IsNumeric(Me.E5.Text) Then Desinscritos = CLng(Me.E5.Text)
        If IsNumeric(Me.E6.Text) Then SMS = CLng(Me.E6.Text)
        If IsNumeric(Me.E7.Text) Then Devueltos = CLng(Me.E7.Text)
        If IsNumeric(Me.E8.Text) Then Malos = CLng(Me.E8.Text)
        If IsNumeric(Me.E9.Text) Then Respuestas = CLng(Me.E9.Text)
        If IsNumeric(Me.E10.Text) Then Leidos = CLng(Me.E10.Text)
        If IsNumeric(Me.E11.Text) Then Motivos = CLng(Me.E11.Text)

        If IsNumeric(Me.E12.Text) Then Indesea = CLng(Me.E12.Text)

        ' Nothing is recalculated unless some mail was sent, so the labels keep their previous
        ' text. The first ratio is over messages sent and the rest are over messages opened. For
        ' example, 25 opened out of 200 sent shows "12.5%".
        If Enviados > 0 Then
            Me.p1.Text = Format(Abiertos / Enviados * 100, "####.#") & "%"
            Me.p2.Text = Format(Clics / Abiertos * 100, "####.#") & "%"
            Me.p3.Text = Format(Automaticos / Abiertos * 100, "####.#") & "%"
            Me.p4.Text = Format(Desinscritos / Abiertos * 100, "####.#") & "%"
            Me.p5.Text = Format(SMS / Abiertos * 100, "####.#") & "%"
            Me.p6.Text = Format(Devueltos / Abiertos * 100, "####.#") & "%"
            Me.p7.Text = Format(Malos / Abiertos * 100, "####.#") & "%"
            Me.p8.Text = Format(Respuestas / Abiertos * 100, "####.#") & "%"
            Me.p9.Text = Format(Leidos / Abiertos * 100, "####.#") & "%"
            Me.p10.Text = Format(Motivos / Abiertos * 100, "####.#") & "%"
            Me.p11.Text = Format(Indesea / Abiertos * 100, "####.#") & "%"
        End If

    End Sub

    ''' <summary>
    ''' Handles both send buttons. ControlPrevio must succeed before ProcesoEnvio runs.
    ''' </summary>
    Private Sub btnEnviarSelec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnviarSelec.Click, btnEnviar.Click

        'el chequeo general
        If Not ControlPrevio() Then Exit Sub

        ProcesoEnvio()

    End Sub

    Private Sub btnMovimientos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMovimientos.Click
        ' This reads the main Grid, not GridR. The history form is opened without a modal wait, so
        ' several can be open at once.
        If IsNothing(Me.Grid.CurrentRow) Then Exit Sub
        ContactoID = Me.Grid.CurrentRow.Cells("ID").Value
        ContactoTipo = Me.Grid.CurrentRow.Cells("ContactoTipo").Value

        ' A row with no contact id or no contact type opens nothing.
        If ContactoID = 0 Then Exit Sub
        If ContactoTipo = "" Then Exit Sub

        Dim frmF As New frmHistorico
        frmF.ContactoID = ContactoID
        frmF.ContactoTipo = ContactoTipo

        frmF.Show()
    End Sub

#Region "masivo"

    Private Sub txtEnvios_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtEnvios_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Empty text is accepted and means no value. Any non-numeric text is reported and cleared.
        If Me.txtEnvios.Text.Length > 0 And Not IsNumeric(Me.txtEnvios.Text) Then
            BC.Avisos.Exclamacion("Valor inválido, se borra", "Límite de envíos")
            Me.txtEnvios.Clear()
        Else
        End If
    End Sub


    Private Sub chkListaCompleta_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkListaCompleta.CheckedChanged

    End Sub

#End Region


End Class

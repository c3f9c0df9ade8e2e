' Runs an outbound qualification dialer form: it picks contacts from the selected campaign and
' list, dials them through the Phoner component, and writes each call's outcome back to the
' database. While the motor is on, TimerNOP calls ProcesaLlamada. It calls NewCall only when
' CallsList holds fewer calls than the parallel limit and the checkbox for the current hour is
' ticked. NewCall fetches and screens a contact and passes it to LaunchCall, which adds a CallOut
' to CallsList. myPhoner_OnChangeState later binds the phoner's call ID to that entry by number
' and routes state changes through TrataResultado, which sets State/Resultado codes and, on Idle,
' saves the result and removes the entry. TimerRingWait keeps the clock text current and hangs up
' calls that have waited too long, while settings and hour checkboxes are restored on Shown and
' saved on closing.
Imports NorviNor.CRM.DAO
Imports NorviNor.CRM.BC
Imports PREDICTIVA_LISTAS = NorviNor.CRM.Model.PREDICTIVA_LISTAS
Imports NorviNor.CRM.Contactos

''' <summary>
''' The form-level fields are shared by the phoner event handler, both timers and the button
''' handlers, which all read and write CallsList and the v* state directly.
''' </summary>
Public Class frmQualify

    ''' <summary>
    ''' Campaign configuration record: LeerAsterikCampana fills it from the database and
    ''' GuardaAsteriskCampana fills it from the controls before saving.
    ''' </summary>
    Private ca As New AsteriskCampana
    ''' <summary>
    ''' Declared WithEvents so that the Handles clause on myPhoner_OnChangeState can bind to its
    ''' OnChangeState event.
    ''' </summary>
    Public WithEvents myPhoner As New Phoner.CPhoner
    Private _IDLlamada As String
    Private antwort, i As Integer
    Private boolIdFound As Boolean = False

    Private Status As Phoner.TCallState
    Private Direction As Phoner.TDirection
    Private CallerID, CalledID As String
    ''' <summary>
    ''' Only ResponderPhoner reads this. It answers only when the value is nonzero, and
    ''' myPhoner_OnChangeState resets it to 0 on every event with a nonzero call ID.
    ''' </summary>
    Private AnnahmeID As Long = 0

    Private vIntentos As Short
    Private vPredictiva_listas As PREDICTIVA_LISTAS
    Private vPRE_LISTAS_ID As Long

    Public Sub New()
        InitializeComponent()
        AddHandler Load, AddressOf frmQualify_Load
    End Sub

    ''' <summary>
    ''' Central call-state handler. It reads the phoner's view of the call, updates the matching
    ''' CallsList entry through TrataResultado or by binding its CallId, and writes a one-line
    ''' summary to lblNumero through Digo.
    ''' </summary>
    Private Sub myPhoner_OnChangeState(ByVal CallID As Integer) Handles myPhoner.OnChangeState
        'si CallID es igual a cero, no puede haber un 'status' para este (CallId=0)
        '                       (necesitamos un CallId!=0 )
        Application.DoEvents()

        ' A zero call ID has no state to query, so the handler returns before it changes any
        ' field.
        If CallID = 0 Then
            Exit Sub
        End If
        Dim t As String = ""

        vIDllamadaActiva = CallID
        _IDLlamada = vIDllamadaActiva
        vlblIDCall = fsqEntero(CallID)

        Dim njl As Long = NoNulosN(CallsList.Count)

        'Recoge los datos de la llamada
        If myPhoner.GetCallInfo(CallID, Status, Direction, CallerID, CalledID) Then
            ' The phoner's default indexed property gives a text for the call; the Idle branch of
            ' TrataResultado parses this same text for a result code.
            Dim str As String = NoNulos(myPhoner(CallID))
            MeDigo(String.Format("[{4}] ({5}-{6}) CalledID ({3}) CallerID ({2}) Direccción ({1}) ({0}) {7}", Status.ToString, Direction.ToString, CallerID, CalledID, CallID, vCurrentLaunchCalls, DameStatus(CallID), str))

            Select Case Direction
                'llamada entrante
                Case Phoner.TDirection.Incoming
                    t = "Entrante <-:"

                'llamada saliente
                Case Phoner.TDirection.Outgoing
                    t = "Saliente ->:"
                    ' States 11 and 12 are compared as plain numbers and forwarded to
                    ' TrataResultado as the codes "11" and "12".
                    Select Case Status
                        Case 11
                            t += String.Format("({0}) Status 11 ", CalledID)
                            TrataResultado(CallID, "11")

                        Case 12
                            t += String.Format("({0}) Status 12 ", CalledID)
                            TrataResultado(CallID, "12")

                        Case Phoner.TCallState.Idle
                            t += String.Format("({0}) Termina llamada ", CallerID)
                            ' Undoes the increment made in LaunchCall, so vCurrentLaunchCalls
                            ' tracks outgoing calls that have not yet gone Idle.
                            vCurrentLaunchCalls -= 1
                            TrataResultado(CallID, "Idle")

                        Case Phoner.TCallState.Offering

                        Case Phoner.TCallState.Connecting
                            ' Makes sure the ring-wait watchdog is running once a dial is under
                            ' way.
                            If Not TimerRingWait.Enabled Then
                                TimerRingWait.Start()
                            End If
                            If Not IsNothing(CallsList) Then
                                If CallsList.Count > 0 Then
                                    ' LaunchCall adds entries with no CallId because MakeCall
                                    ' returns none, so the ID is bound here by matching the
                                    ' dialled number. The loop does not stop at the first match:
                                    ' if two unbound entries share a number, both receive this
                                    ' CallID.
                                    For Each llamada As CallOut In CallsList
                                        If llamada.Numero = CalledID Then
                                            If NoNulosN(llamada.CallId) = 0 Then
                                                llamada.CallId = CallID
                                                llamada.State = "D"
                                                t &= String.Format("({0}) Llamando ", CalledID)
                                                ' Inserts the action row and stores its returned ID
                                                ' in the CallOut, which is passed on to
                                                ' AccionesQualifyUpdateResultado when the call goes
                                                ' Idle.
                                                NuevaAccionQualify(llamada)
                                            End If
                                        End If
                                    Next
                                End If
                            End If

                        Case Phoner.TCallState.Connected
                            t += String.Format("({0}) Conectado ", CalledID)
                            ' If CalledID evaluates to zero, the call is hung up and the handler
                            ' returns before Digo, so the label is not updated for this event.
                            If NoNulosN(CalledID) = 0 Then
                                myPhoner.DisconnectCall(CallID)
                                Exit Sub
                            End If

                            TrataResultado(CallID, "Connected")

                        Case Phoner.TCallState.Disconnecting

                        Case Phoner.TCallState.Disconnected

                        Case Phoner.TCallState.Parked

                        Case Phoner.TCallState.Hold

                        Case Phoner.TCallState.Holding

                        Case Phoner.TCallState.Unholding

                        Case Phoner.TCallState.Conferenced

                    End Select

                Case Else
                    t = "Indeter <->"

            End Select
        End If
        AnnahmeID = 0

        ' For an incoming call being offered, shows the caller number or a placeholder when it is
        ' "0" or blank.
        If (Status = Phoner.TCallState.Offering) And (Direction = Phoner.TDirection.Incoming) Then
            If (CallerID = "0") Or (Trim(CallerID) = "") Then

                vlblIDCall = "Nº No Identificado"
            Else
                vlblIDCall = CallerID
            End If
            ' Keeps only the part before "@", for example "612345678@pbx" becomes "612345678"; a
            ' value without "@" is used as is.
            If InStr(CallerID, "@") <> 0 Then
                nTelefono = Mid(CallerID, 1, InStr(CallerID, "@") - 1)
            Else
                nTelefono = CallerID
            End If
        End If

        ' Writes the summary built in the Select; it stays empty when GetCallInfo failed or the
        ' direction gave no text.
        Digo(t)
        If (Status = Phoner.TCallState.Connecting) And (Direction = Phoner.TDirection.Outgoing) Then
        End If
        If (Status = Phoner.TCallState.Connected) And (Direction = Phoner.TDirection.Outgoing) Then
        End If
        If (Status = Phoner.TCallState.Disconnected) And (Direction = Phoner.TDirection.Outgoing) Then
        End If
    End Sub

    ''' <summary>
    ''' Stores the action ID from the insert in c.IdAccion so that the later result update refers to
    ''' the same action.
    ''' </summary>
    Private Sub NuevaAccionQualify(ByRef c As CallOut)
        c.IdAccion = DAOAcciones.AccionesInsertQualify(c, vCampana, vLista)
    End Sub

    Private Sub Digo(s As String)
        lblNumero.Text = s
    End Sub

    ''' <summary>
    ''' Builds the "(R:result-S:state)" fragment for the log line. When no entry has this CallId,
    ''' the function returns Nothing, which String.Format prints as empty.
    ''' </summary>
    Private Function DameStatus(ByRef idllamada As Long) As String
        For Each c As CallOut In CallsList
            If c.CallId = idllamada Then
                Return String.Format("(R:{0}-S:{1})", c.Resultado, c.State)
            End If
        Next
    End Function

    ''' <summary>
    ''' Trata el resultado de la llamada
    ''' </summary>
    Private Sub TrataResultado(ByRef idllamada As Long, s As String, Optional colgar As Boolean = False)
        ' Acts on the first CallsList entry with this CallId. "11" sets TE/QE, "12" sets TF/QF,
        ' "Connected" sets TR/QR, "QA" sets TA/QA and hangs up, and "Idle" saves the final result
        ' and removes the entry. The colgar flag only adds a hang-up to "11" and "12".
        For Each c As CallOut In CallsList
            If c.CallId = idllamada Then
                Select Case s
                    Case "11"
                        c.State = "TE"
                        c.Resultado = "QE"
                        If colgar Then myPhoner.DisconnectCall(c.CallId)
                        Exit For
                    Case "12"
                        ' QR is set only by "Connected", so a later "12" on an answered call just
                        ' hangs up and keeps the QR result.
                        If c.Resultado = "QR" Then
                            myPhoner.DisconnectCall(c.CallId)
                            Exit For
                        End If

                        c.State = "TF"
                        c.Resultado = "QF"
                        If colgar Then myPhoner.DisconnectCall(c.CallId)
                        Exit For

                    Case "Idle"
                        ' Fetches the recording into c.Fichero before the entry is removed below.
                        myPhoner.GetRecordedWAVE(c.CallId, c.Fichero)
                        Dim str As String = NoNulos(myPhoner(c.CallId))
                        Dim num As String = ""
                        ' IndexOf > 0 requires at least one character before the colon. For
                        ' "600:Texto", num is "600", which starts with "6", so Resultado becomes
                        ' "600". For "486:Busy Here", Resultado becomes QC and num "486" does not
                        ' override it.
                        If str.IndexOf(":") > 0 Then
                            num = str.Split(":")(0).Trim
                        End If
                        If str = "486:Busy Here" Then c.Resultado = "QC"
                        If num.Length > 0 Then
                            If num.Substring(0, 1) = "6" Then
                                c.Resultado = num
                            End If
                        End If
                        ' The final result is saved against vCampanaL/vListaL, the second
                        ' campaign/list selector pair, not vCampana/vLista.
                        DAOAcciones.AccionesQualifyUpdateResultado(c, vCampanaL, vListaL)
                        ' The entry is removed from the list this For Each is enumerating, so the
                        ' Exit For that follows is required; advancing the enumerator after the
                        ' change would throw.
                        EliminarLlamada(idllamada)
                        Exit For

                    Case "Connected"
                        c.State = "TR"
                        c.Resultado = "QR"
                        Exit For

                    Case "Disconect"
                        Exit For

                    Case "QA"
                        c.State = "TA"
                        c.Resultado = "QA"
                        myPhoner.DisconnectCall(c.CallId)
                        Exit For
                End Select

            End If
        Next
    End Sub

    ''' <summary>
    ''' Removes the first entry whose CallId matches; when nothing matches, or the list is empty or
    ''' Nothing, the list is left unchanged. The Int16 index limits the search to 32767 entries.
    ''' </summary>
    Private Sub EliminarLlamada(ByRef idllamada As Long)

        Dim pos As Int16 = -1
        If Not IsNothing(CallsList) Then
            If CallsList.Count > 0 Then
                For p As Int16 = 0 To CallsList.Count - 1
                    ' This removes the first entry that matches idllamada.
                    If CallsList(p).CallId = idllamada Then
                        pos = p
                        Exit For
                    End If
                Next
            End If
        End If

        If pos < 0 Then Exit Sub
        CallsList.RemoveAt(pos)
    End Sub

    ''' <summary>
    ''' Answers the call held in AnnahmeID when it is nonzero; any exception from the phoner is
    ''' ignored.
    ''' </summary>
    Private Sub ResponderPhoner()
        Try
            If AnnahmeID <> 0 Then myPhoner.AnswerCall(AnnahmeID)
        Catch ex As Exception

        End Try
    End Sub

    Private vlblIDCall As String
    Private vlblTipoCall As String
    Private nTelefono As String
    Private vIDllamadaActiva As String

    ''' <summary>
    ''' Picks the next contact for the current round and hour and dials it, or reports why it
    ''' cannot. The sentinel IDs returned by the lookup decide which branch runs.
    ''' </summary>
    Private Sub NewCall()
        ' TimerNOP is stopped so that no tick starts another ProcesaLlamada while the lookup and
        ' dial are in progress; every path that reaches the end restarts it.
        TimerNOP.Stop()
        Application.DoEvents()

        ' This local shadows the vIntentos field and is used only in the error message below.
        Dim vIntentos As Int16 = Convert.ToInt16(numRondas.Value)
        Dim vRonda, rondadesde As Int16
        Dim vHoraSql As String
        Dim predictivalista As ListaTrabajo
        Dim t As String
        ' entro starts at vRonda, which is 0, so text that fails to parse leaves 0, and the next
        ' lines turn that into round 1.
        Dim entro As Long = vRonda
        Int64.TryParse(txtRonda.Text, entro)
        vRonda = entro
        If vIntentos = 0 Then vIntentos = 1
        If vRonda = 0 Then vRonda = 1

        ' Keeps the starting round so that any change to vRonda after the lookup is logged and
        ' written back to txtRonda.
        rondadesde = vRonda

        ' ProcesaLlamada exits while this flag is True, which keeps launches from overlapping.
        vLanzando = True
        vHoraSql = DameHoraSql()

        lbStatus.Text = String.Format("...")
        lbStatus.ForeColor = Color.White

        ' The lookup is keyed by round, campaign, list and the hour column name from DameHoraSql,
        ' for example "H14".
        predictivalista = DAOListasTrabajo.GetNextContactoToQualifyCall(vRonda, vCampana, vLista, vHoraSql)
        If vRonda <> rondadesde Then
            MeDigo(String.Format("Cambio de ronda {0} a {1}", rondadesde, vRonda))
            txtRonda.Text = fmtEntero(vRonda)
        End If
        ' -9 means the round is finished for this time slot. The message is logged only once until
        ' a contact is found again, which clears vAvisado.
        If predictivalista.Id = -9 Then
            t = String.Format("Terminada Ronda ({0} de {1}) en este tramo horario, haga clic en el botón para iniciar nueva Ronda o espere al próximo tramo ", rondadesde, numRondas.Value)
            Ayuda(t)
            If Not vAvisado Then
                vAvisado = True
                MeDigo(t)
            End If
            ' Reloads page 1 of the grid and the counters so that the display matches the database
            ' after the round ends.
            LeerLista(0)
            ' Only this early exit restarts TimerNOP. The -1 and -99/0 exits below leave it
            ' stopped until the motor is started again.
            TimerNOP.Start()
            vLanzando = False
            Exit Sub
        End If
        If predictivalista.Id = -1 Then
            t = "Terminadas las rondas de Contactos para llamar en esta lista"
            MeDigo(t)
            Ayuda(t)
            LeerLista(0)
            vLanzando = False

            Exit Sub
        End If
        If predictivalista.Id = -99 Or predictivalista.Id = 0 Then
            t = String.Format("Hay un error en la recuperación del número a llamar. Revise:GetNextContactoToPredictivaCall intentos({0}) campaña ({1}) lista ({2})", vIntentos, vCampana, vLista)
            MeDigo(t)
            Ayuda(t)
            LeerLista(0)
            vLanzando = False
            Exit Sub

        End If
        vAvisado = False

        Dim numerox As Long
        ' A phone number that doesn't parse, such as "91 234", leaves numerox at 0 and takes the
        ' discard branch that marks the number as erroneous.
        Long.TryParse(predictivalista.Telefono1, numerox)
        vIdLista = NoNulosN(predictivalista.Id)
        If numerox > 0 Then
            ' A number found on the Robinson list is flagged in the work list and not dialled.
            If BCRobinson.IsTelefonoRobinson(numerox.ToString, "*", predictivalista) Then
                BCListaTrabajo.UpdateRobinsonInListaByIdLista(vIdLista)
                t = String.Format("Robinson número ({0}) ContactoTipo {1} ContactoId {2} IdLista {3} ", numerox, predictivalista.ContactoTipo, predictivalista.ContactoID, vIdLista)
                MeDigo(t)
            Else
                lbStatus.Text = String.Format("Lanzando llamada a ({0}) -{1}-", predictivalista.Telefono1, predictivalista.Nombre)
                lbStatus.BackColor = Color.Green
                lbStatus.ForeColor = Color.White
                MeDigo(String.Format("Lanza llamada Ronda -{3}- a ({0}) {1} IdLista {2}", predictivalista.Telefono1, predictivalista.Nombre, predictivalista.Id, vRonda))
                LaunchCall(numerox, vIdLista, vRonda, predictivalista.ContactoTipo, predictivalista.ContactoID)
            End If
        Else
            t = String.Format("El número {0} no es válido para marcar, se descarta de la lista", numerox)
            DAOListasTrabajo.UpdateNumErroneoInListaByIdLista(vIdLista)
            MeDigo(t)
            Ayuda(t)
        End If
        TimerNOP.Start()
        vLanzando = False

    End Sub

    ''' <summary>
    ''' Logs an INFO line through GrabarLogQualify.
    ''' </summary>
    Private Sub MeDigo(s As String)
        GrabarLogQualify("INFO", s, False)
    End Sub

    Private vEncendido As Boolean = False
    Private vAvisado As Boolean = False
    Private vLanzando As Boolean = False

    Private Sub Ayuda(s As String)
        lblAyuda.Text = s
    End Sub

    ''' <summary>
    ''' Shows in the group title whether the motor is on.
    ''' </summary>
    Private Sub MostrarEstadoMotor()
        If vEncendido Then
            grpMotor.Text = "Intentar contacto en estos rangos horarios (Activo)"
        Else
            grpMotor.Text = "Intentar contacto en estos rangos horarios (Apagado)"
        End If
    End Sub

    ''' <summary>
    ''' Toggles the motor. Starting it sets TimerNOP to 2000 ms and TimerRingWait to 1000 ms and
    ''' processes at once instead of waiting for the first tick. Stopping only clears vEncendido,
    ''' and TimerNOP_Tick then does nothing.
    ''' </summary>
    Private Sub btnInicioNOP_Click(sender As Object, e As EventArgs) Handles btnInicioNOP.Click
        lblAyuda.Text = ""
        If vEncendido Then
            vEncendido = False
        Else
            vEncendido = True
            TimerNOP.Interval = 2000
            TimerNOP.Start()
            TimerRingWait.Interval = 1000
            ProcesaLlamada()
        End If
        MostrarEstadoMotor()
    End Sub

    Private vIdLista As Long = 0
    ''' <summary>
    ''' Restores the saved state when the form is shown. The SelectedValue assignments fire the
    ''' combo handlers, which set vCampana/vLista and load the dependent lists.
    ''' </summary>
    Private Sub frmQualify_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        vIdLista = 0
        ' Clears the "." flag on Me.Tag; while it is set, the cboTodos, cboPagina and
        ' tbTEstLLamada handlers do nothing.
        Me.Tag = ""
        LeerAsterikCampana()
        Dim valor As Int32
        ' Reads from the per-user VB program settings store. Only this value is range-checked
        ' before it is assigned; the next two are assigned directly.
        valor = CInt(GetSetting("CallaRia", Me.Name, tbTEstLLamada.Name, "0"))
        If valor >= tbTEstLLamada.Minimum And valor <= tbTEstLLamada.Maximum Then tbTEstLLamada.Value = valor
        tbVelocidadRefresco.Value = CInt(GetSetting("CallaRia", Me.Name, tbVelocidadRefresco.Name, "0"))
        numMaxCallsParalell.Value = CInt(GetSetting("CallaRia", Me.Name, numMaxCallsParalell.Name, "1"))

        Dim c As String = GetSetting("CallaRia", Me.Name, cboCampana.Name, "")
        Dim l As String = GetSetting("CallaRia", Me.Name, cboLista.Name, "")
        Dim cl As String = GetSetting("CallaRia", Me.Name, cboCampanaL.Name, "")
        Dim ll As String = GetSetting("CallaRia", Me.Name, cboListaL.Name, "")

        ' A stored empty string leaves the combo with no selection.
        If c <> "" Then
            cboCampana.SelectedValue = c
        Else
            cboCampana.SelectedIndex = -1

        End If
        If l <> "" Then
            cboLista.SelectedValue = l
        Else
            cboLista.SelectedIndex = -1
        End If
        If cl <> "" Then
            cboCampanaL.SelectedValue = cl
        Else
            cboCampanaL.SelectedIndex = -1
        End If
        If ll <> "" Then
            cboListaL.SelectedValue = ll
        Else
            cboListaL.SelectedIndex = -1
        End If

        LeerChecks()
        MostrarEstadoMotor()

        ' If the recording configuration check for "Q" fails, the form closes before TimerRingWait
        ' is started.
        If BCParametrica.ParametricaCheckValidConfigRecorgCalls("Q") = False Then
            Me.Close()
            Exit Sub
        End If


        TimerRingWait.Start()
    End Sub

    ''' <summary>
    ''' Writes the trackbar values, the four combo selections, the grid column widths and the hour
    ''' checkboxes back to the settings store.
    ''' </summary>
    Private Sub frmQualify_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        Base.ShowMenuEmpresa()

        SaveSetting("CallaRia", Me.Name, tbTEstLLamada.Name, tbTEstLLamada.Value.ToString())
        SaveSetting("CallaRia", Me.Name, tbVelocidadRefresco.Name, tbVelocidadRefresco.Value.ToString())
        ' IIf evaluates both branches and the result is converted to String; a missing selection
        ' is stored as "".
        Dim c As String = IIf(Not IsNothing(cboCampana.SelectedValue), cboCampana.SelectedValue, "")
        Dim l As String = IIf(Not IsNothing(cboLista.SelectedValue), cboLista.SelectedValue, "")
        Dim cl As String = IIf(Not IsNothing(cboCampanaL.SelectedValue), cboCampanaL.SelectedValue, "")
        Dim ll As String = IIf(Not IsNothing(cboListaL.SelectedValue), cboListaL.SelectedValue, "")
        SaveSetting("CallaRia", Me.Name, cboCampana.Name, c)
        SaveSetting("CallaRia", Me.Name, cboLista.Name, l)
        SaveSetting("CallaRia", Me.Name, cboCampanaL.Name, cl)
        SaveSetting("CallaRia", Me.Name, cboListaL.Name, ll)

        Utils.GuardarAnchoColumnasGrid(Me.Name, Grid)

        GuardaChecks()

    End Sub

    ''' <summary>
    ''' A new campaign sets vCampana and reloads cboLista, whose own handler then reloads the grid.
    ''' </summary>
    Private Sub cboCampana_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCampana.SelectedIndexChanged
        If IsNothing(cboCampana) Then Exit Sub
        If cboCampana.SelectedIndex < 0 Then Exit Sub

        vCampana = cboCampana.SelectedValue
        Base.CargarListasCampana(vCampana, cboLista)

    End Sub


    ''' <summary>
    ''' Saves and then reloads, so the controls show what is stored, including the defaults that
    ''' GetDatosLista applies.
    ''' </summary>
    Private Sub btnGrabar_Click(sender As Object, e As EventArgs) Handles btnGrabar.Click
        GuardarDatosLista()
        GetDatosLista()
    End Sub

    ''' <summary>
    ''' Copies the campaign, list, attempts and the four start/end hour pairs from the controls into
    ''' ca and saves it.
    ''' </summary>
    Private Sub GuardaAsteriskCampana()

        ca.Campana = cboCampana.SelectedValue
        ca.Lista = cboLista.SelectedValue
        ca.Intentos = numRondas.Value
        ca.HoraI1 = HoraI1.Text
        ca.HoraI2 = HoraI2.Text
        ca.HoraI3 = HoraI3.Text
        ca.HoraI4 = HoraI4.Text
        ca.HoraF1 = HoraF1.Text
        ca.HoraF2 = HoraF2.Text
        ca.HoraF3 = HoraF3.Text
        ca.HoraF4 = HoraF4.Text

        DaoAsterisk.InsertUpdateAsterisCampana(ca)
    End Sub

    ''' <summary>
    ''' Saves the dialing settings for the current list together with the vContactos and
    ''' vContactados counts from the last GetCountContactos.
    ''' </summary>
    Private Sub GuardarDatosLista()
        With vPredictiva_listas
            .ID_LISTA = -100
            .INTENTOS = Convert.ToInt16(numRondas.Value)
            ' Round text that isn't numeric is stored as 0, which GetDatosLista shows as 1.
            .RONDA = If(IsNumeric(txtRonda.Text), CShort(txtRonda.Text), 0S)
            .T1_DESDE = HoraI1.Text
            .T1_HASTA = HoraF1.Text
            .T2_DESDE = HoraI2.Text
            .T2_HASTA = HoraF2.Text
            .T3_DESDE = HoraI3.Text
            .T3_HASTA = HoraF3.Text
            .T4_DESDE = HoraI4.Text
            .T4_HASTA = HoraF4.Text
            .MAX_CALL_PARALLEL = numMaxCallsParalell.Value
            .CONTACTOS = vContactos
            .CONTACTADOS = vContactados
        End With
        DAOPredictivaLista.InsertUpdate(vPredictiva_listas)

    End Sub

    ''' <summary>
    ''' Loads the campaign configuration; when none exists, a blank record is created and shown.
    ''' </summary>
    Private Sub LeerAsterikCampana()

        ca = DaoAsterisk.GetConfigCampana()
        If IsNothing(ca) Then
            ca = New AsteriskCampana
            NuevaAsteriskCampana()
        End If

        MostrarAsteriskCampana()
    End Sub

    ''' <summary>
    ''' Sets every text field to "" so that the display code never meets Nothing.
    ''' </summary>
    Private Sub NuevaAsteriskCampana()
        ca.Campana = ""
        ca.Lista = ""
        ca.Intentos = ""
        ca.Desde = ""
        ca.Hasta = ""
        ca.HoraI1 = ""
        ca.HoraI2 = ""
        ca.HoraI3 = ""
        ca.HoraI4 = ""
        ca.HoraF1 = ""
        ca.HoraF2 = ""
        ca.HoraF3 = ""
        ca.HoraF4 = ""
        ca.Extens1 = ""
        ca.Extens2 = ""
        ca.Extens3 = ""
        ca.Extens4 = ""
    End Sub

    ''' <summary>
    ''' Selects the saved campaign and list, which runs their change handlers, and then loads the
    ''' list settings for the resulting vCampana/vLista.
    ''' </summary>
    Private Sub MostrarAsteriskCampana()
        If Not IsNothing(ca.Campana) Then
            cboCampana.SelectedValue = ca.Campana
        Else
            cboCampana.SelectedIndex = -1
        End If
        If Not IsNothing(ca.Lista) Then
            cboLista.SelectedValue = ca.Lista
        Else
            cboLista.SelectedIndex = -1

        End If
        GetDatosLista()

    End Sub

    ''' <summary>
    ''' Loads the stored settings for vCampana/vLista, or a new record from
    ''' BCPredictivasListas.SetNew, into the controls, and refreshes the counters.
    ''' </summary>
    Private Sub GetDatosLista()

        vPredictiva_listas = DAOPredictivaLista.GetByCampanaLista(vCampana, vLista, True)
        If IsNothing(vPredictiva_listas.ID_LISTA) Then
            vPredictiva_listas = New PREDICTIVA_LISTAS
            Nueva(vPredictiva_listas)
        End If

        With vPredictiva_listas
            vPRE_LISTAS_ID = .PRE_LISTAS_ID
            numRondas.Value = NoNulosN(.INTENTOS)
            ' A stored round of 0 or Nothing is shown as 1, matching the default in NewCall.
            txtRonda.Text = IIf(NoNulosN(.RONDA) = 0, 1, fmtEntero(.RONDA))
            HoraI1.Text = .T1_DESDE
            HoraF1.Text = .T1_HASTA
            HoraI2.Text = .T2_DESDE
            HoraF2.Text = .T2_HASTA
            HoraI3.Text = .T3_DESDE
            HoraF3.Text = .T3_HASTA
            HoraI4.Text = .T4_DESDE
            HoraF4.Text = .T4_HASTA
            ' Assigning a NumericUpDown value outside Minimum..Maximum throws
            ' ArgumentOutOfRangeException, so out-of-range values are skipped.
            Dim t As Int64 = NoNulos(.MAX_CALL_PARALLEL)
            If t >= numMaxCallsParalell.Minimum And t <= numMaxCallsParalell.Maximum Then
                numMaxCallsParalell.Value = t
            End If
        End With
        GetCountContactos()
    End Sub

    Private Sub Nueva(ByRef vPredictiva_listas As Model.PREDICTIVA_LISTAS)
        BCPredictivasListas.SetNew(vPredictiva_listas, vCampana, vLista, vContactos, vContactados)
    End Sub

    Dim vContactos As Int64
    Dim vContactados As Int64
    ''' <summary>
    ''' Sets the progress bar Maximum to the total before GetCountContactados assigns Value, because
    ''' a ProgressBar value above its maximum throws.
    ''' </summary>
    Private Sub GetCountContactos()

        vContactos = BCListaTrabajo.Lista_GetRowsCountByCampana(vCampana, "*", vLista, False)

        Avance.Minimum = 0
        Avance.Maximum = vContactos
        GetCountContactados()
    End Sub

    ''' <summary>
    ''' Computes percentages with guards against division by zero. For 200 contacts and 50
    ''' contacted, avpercent is 25, pendientes is 150 and avpendiente is 75.
    ''' </summary>
    Private Sub GetCountContactados()
        vContactados = BCListaTrabajo.Lista_GetContactadoCount(vCampana, vLista)

        Dim avpercent As Single = 0
        Dim avpendiente As Single = 0
        Dim pendientes As Int64 = vContactos - vContactados
        If vContactos <> 0 And vContactados <> 0 Then
            avpercent = (vContactados * 100) / vContactos
        End If
        If vContactos <> 0 And pendientes <> 0 Then
            avpendiente = (pendientes * 100) / vContactos
        End If

        Avance.Value = vContactados
        grVpLista.Text = String.Format("Contactos lista ({0}) Contactados ({1}) {2}% Pendientes ({3}) {4}%", vContactos, vContactados, FmtnD(avpercent, 1), pendientes, FmtnD(avpendiente, 1))
    End Sub

    Dim vLista As String
    Dim vCampana As String
    ''' <summary>
    ''' A new list resets the page selector and shows page 1.
    ''' </summary>
    Private Sub cboLista_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLista.SelectedIndexChanged

        If IsNothing(cboLista) Then Exit Sub
        If IsNothing(cboLista.SelectedValue) Then Exit Sub

        vLista = cboLista.SelectedValue

        cboPagina.Items.Clear()
        cboPagina.Text = ""

        LeerLista(0)
    End Sub

    ''' <summary>
    ''' Shows one page of 50 rows for the current campaign and list and rebuilds the page selector.
    ''' It does nothing until both a campaign and a list are chosen.
    ''' </summary>
    Private Sub LeerLista(p As Int64)
        If String.IsNullOrEmpty(vCampana) Then Exit Sub
        If String.IsNullOrEmpty(vLista) Then Exit Sub

        Dim total As Int64 = 0

        ' Page 0 is treated as page 1.
        If p = 0 Then p = 1
        Dim vTodos As Boolean = False
        ' Any cboTodos text starting with "P" switches to the vTodos view.
        If cboTodos.Text.Length > 0 Then
            If cboTodos.Text.Substring(0, 1) = "P" Then vTodos = True
        End If
        ' vIdLista, the last entry picked by NewCall, is passed to both queries along with the
        ' page number and the page size of 50.
        total = DAOListasTrabajo.Lista_TotalesByCampanaPagerQualify(vCampana, "*", vLista, p, 50, vTodos, vIdLista)
        lblPaginados.Text = String.Format("({0})", total)

        Grid.DataSource = BCListaTrabajo.Lista_GetByCampanaPagerReduxQualify(vCampana, "*", vLista, p, 50, vTodos, vIdLista)
        ' Every column named below must be present in the returned data when there are rows.
        If Grid.Rows.Count > 0 Then
            Grid.Columns("ID").Visible = False
            Grid.Columns("ContactoTipo").Visible = False
            Grid.Columns("ContactoId").Visible = False

            Grid.Columns("llamadas").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Grid.Columns("9-10").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Grid.Columns("10-11").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Grid.Columns("11-12").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Grid.Columns("12-13").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Grid.Columns("13-14").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Grid.Columns("14-15").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Grid.Columns("15-16").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Grid.Columns("16-17").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Grid.Columns("17-18").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Grid.Columns("18-19").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Grid.Columns("19-20").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Grid.Columns("20-21").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            Grid.Columns("C").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Grid.Columns("SR").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Grid.Columns("R").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Grid.Columns("EF").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Grid.Columns("EN").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Grid.Columns("OK").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Grid.Columns("KO").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Grid.Columns("√").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Grid.Columns("C POSTAL").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End If

        GetCountContactos()


        ' Page count is total/50 rounded up. For 120 rows, 2.4 plus 1 for the remainder of 20 is
        ' 3.4, which truncates to 3 pages. For 100 rows, 2.0 with no remainder gives 2 pages.
        cboPagina.Items.Clear()
        If Grid.RowCount > 0 Then
            Grid.Visible = True
            If total > 50 Then
                Dim p1 As Single = total / 50
                If total Mod 50 > 0 Then p1 += 1
                p1 = Int(p1)

                If p1 > 1 Then
                    For l As Int64 = 1 To CLng(p1)
                        cboPagina.Items.Add(l.ToString)
                    Next
                Else
                    cboPagina.Items.Add("1")
                End If
            Else
                cboPagina.Items.Add("1")
            End If
        Else
            Grid.Visible = False
            cboPagina.SelectedIndex = -1
        End If
        ' Clears the re-entry flag that cboPagina_TextChanged sets.
        cboPagina.Tag = ""

    End Sub

    ''' <summary>
    ''' Reloads from page 1 when the filter changes, unless the form-level suppression flag is set.
    ''' </summary>
    Private Sub cboTodos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTodos.SelectedIndexChanged
        If Me.Tag = "." Then Exit Sub

        LeerLista(0)
    End Sub

    Private Sub cboPagina_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPagina.SelectedIndexChanged
    End Sub


    ''' <summary>
    ''' Loads the page typed or selected. cboPagina.Tag guards against re-entry, because setting
    ''' cboPagina.Text inside this handler raises TextChanged again.
    ''' </summary>
    Private Sub cboPagina_TextChanged(sender As Object, e As EventArgs) Handles cboPagina.TextChanged

        If Me.Tag = "." Then Exit Sub
        If cboPagina.Tag = "." Then Exit Sub
        cboPagina.Tag = "."


        ' Text that isn't numeric falls back to page 1.
        If Not IsNumeric(cboPagina.Text) Then cboPagina.Text = "1"
        Dim p As Int64
        Int64.TryParse(cboPagina.Text.ToString, p)
        LeerLista(p)
        ' LeerLista has cleared the Tag, so it is set again before the text is written back, which
        ' stops that write from reloading the page. An unlisted page number is replaced by "1".
        If cboPagina.Items.Contains(p.ToString.Trim) Then
            cboPagina.Tag = "."
            cboPagina.Text = p
        Else
            cboPagina.Text = 1
        End If
        cboPagina.Tag = ""
    End Sub

    ''' <summary>
    ''' Moves to the next page; the selection change updates the text, and cboPagina_TextChanged
    ''' loads the page.
    ''' </summary>
    Private Sub btnS_Click(sender As Object, e As EventArgs) Handles btnS.Click
        If cboPagina.SelectedIndex < cboPagina.Items.Count - 1 Then
            cboPagina.SelectedIndex = cboPagina.SelectedIndex + 1
        End If

    End Sub

    ''' <summary>
    ''' Moves to the previous page through the same path as btnS.
    ''' </summary>
    Private Sub btnR_Click(sender As Object, e As EventArgs) Handles btnR.Click
        If cboPagina.SelectedIndex > 0 Then
            cboPagina.SelectedIndex = cboPagina.SelectedIndex - 1
        End If
    End Sub



    ''' <summary>
    ''' Returns the two-digit hour from txtHoraActual for hours 09 to 20 and "10" otherwise; "09:15"
    ''' gives "09", which LaunchCall turns into "Q09".
    ''' </summary>
    Private Function DameHora() As String
        If txtHoraActual.Text.Length < 2 Then Return "10"
        Dim h As String = txtHoraActual.Text.Substring(0, 2)
        If h = "09" Or h = "10" Or h = "11" Or h = "12" Or h = "13" Or h = "14" Or h = "15" _
            Or h = "16" Or h = "17" Or h = "18" Or h = "19" Or h = "20" Then Return h

        Return "10"
    End Function

    ''' <summary>
    ''' Maps the hour to a column name for the lookup: "09:15" gives "H9", "14:30" gives "H14", and
    ''' "08:00" or short text gives "H10".
    ''' </summary>
    Private Function DameHoraSql() As String
        If txtHoraActual.Text.Length < 2 Then Return "H10"
        Dim h As String = txtHoraActual.Text.Substring(0, 2)
        If h = "09" Then Return "H9"
        If h = "10" Or h = "11" Or h = "12" Or h = "13" Or h = "14" Or h = "15" _
            Or h = "16" Or h = "17" Or h = "18" Or h = "19" Or h = "20" Then Return "H" + h

        Return "H10"
    End Function

    Private vContactoTipo As String
    Private vContactoId As Int64
    Private vCampanaL As String
    Private vListaL As String

    ''' <summary>
    ''' Registers the call in CallsList, dials it, marks the list entry as launched for this hour,
    ''' and refreshes the grid and counters.
    ''' </summary>
    Private Sub LaunchCall(numero As String, idlista As Long, _ronda As Int16, contactotipo As String, contactoid As Int64)
        Try
            Dim obs = String.Format("IDLISTA|{0}", idlista)
            vCurrentLaunchCalls += 1
            Dim c As New CallOut
            c.IdLista = idlista
            c.Numero = numero
            c.TimeStart = Now()
            c.State = "D"
            c.Resultado = "QD"
            c.ContactoTipo = contactotipo
            c.ContactoId = contactoid
            ' The entry is added before MakeCall so that the Connecting event can find it by
            ' number; its CallId stays 0 until then.
            CallsList.Add(c)

            myPhoner.MakeCall(numero)
            Dim rondac As String = String.Format("Q{0}", DameHora())
            DAOListasTrabajo.UpdateQualifyLaunchCall(rondac, "QD", idlista, txtHoraActual.Text, cboCampana.SelectedValue, cboLista.SelectedValue)

            LeerLista(Long.Parse(cboPagina.Text.ToString))
            Application.DoEvents()
            GetCountContactados()

        Catch ex As Exception
            ' Errors whose message contains "TIMEOUT" end the launch silently. Any other error is
            ' logged and stops TimerNOP, which halts launching until it is restarted.
            If ex.Message.ToUpper.Contains("TIMEOUT") Then Exit Sub
            MeDigo("Se para el lanzamiento por " & "Error: " & ex.Message & vbNewLine & ex.StackTrace)
            TimerNOP.Stop()
        End Try
    End Sub

    ''' <summary>
    ''' The timer keeps ticking while the motor is off, but this check stops it from launching
    ''' anything.
    ''' </summary>
    Private Sub TimerNOP_Tick(sender As Object, e As EventArgs) Handles TimerNOP.Tick
        If vEncendido Then ProcesaLlamada()
    End Sub

    ''' <summary>
    ''' Counts the active calls and lists them in lstCalls. Entries still without a CallId are
    ''' dropped here, so a launched call is kept only if the phoner has reported Connecting for it
    ''' by the next tick.
    ''' </summary>
    Private Function LlamadasEnCurso() As Int16
        lstCalls.Items.Clear()
        If Not IsNothing(CallsList) Then
            If CallsList.Count > 0 Then
                ' Runs backwards so that RemoveAt doesn't shift entries that haven't been checked
                ' yet.
                For p As Int16 = CallsList.Count - 1 To 0 Step -1
                    If NoNulos(CallsList(p).CallId) = 0 Then CallsList.RemoveAt(p)
                Next

                For Each c As CallOut In CallsList
                    lstCalls.Items.Add(String.Format("({0}) {1}:{2}-{3}", c.CallId, c.Numero, c.State, c.Resultado))
                Next
                Return lstCalls.Items.Count
            End If
        End If
        Return 0
    End Function
    ''' <summary>
    ''' Goes up in LaunchCall and down on outgoing Idle; it is only displayed, because the parallel
    ''' limit is enforced with LlamadasEnCurso.
    ''' </summary>
    Private vCurrentLaunchCalls As Long
    Private CallsList As New List(Of CallOut)

    ''' <summary>
    ''' Launch gate run on each TimerNOP tick. It exits when a launch is under way, when the limit
    ''' is 0, or when the limit is reached; otherwise it launches if the current hour is enabled,
    ''' and if not it blinks the status text.
    ''' </summary>
    Private Sub ProcesaLlamada()
        Dim vMaxCallsParalell As Int64 = Convert.ToInt64(numMaxCallsParalell.Value)
        Esperando()

        If vLanzando Then Exit Sub
        If vMaxCallsParalell = 0 Then Exit Sub

        Application.DoEvents()
        ' Launches only while the count is below the limit; with a limit of 2 and 2 calls listed,
        ' no new call is made.
        If LlamadasEnCurso() >= vMaxCallsParalell Then Exit Sub
        If IsActiveCallsInThisHour() Then
            NewCall()
        Else
            lbStatus.Text = String.Format("Llamadas no activas en esta hora...")
            If lbStatus.ForeColor = Color.Green Then
                lbStatus.ForeColor = Color.White
            Else
                lbStatus.ForeColor = Color.Green
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the launched-call counter against the parallel limit and resets lblNumero before each
    ''' gate check.
    ''' </summary>
    Private Sub Esperando()
        lblAyuda.Text = String.Format("Esperando para lanzar llamada: concurentes {0}/{1} ", vCurrentLaunchCalls, numMaxCallsParalell.Value)
        lblAyuda.BackColor = Color.Gray
        lblAyuda.ForeColor = Color.White
        lblNumero.Text = "..."
    End Sub

    ''' <summary>
    ''' Resets all hour checkboxes to the neutral color before ColorChecks highlights the current
    ''' one.
    ''' </summary>
    Private Sub GrisChecks()
        chkH9.BackColor = Color.WhiteSmoke
        chkH10.BackColor = Color.WhiteSmoke
        chkH11.BackColor = Color.WhiteSmoke
        chkH12.BackColor = Color.WhiteSmoke
        chkH13.BackColor = Color.WhiteSmoke
        chkH14.BackColor = Color.WhiteSmoke
        chkH15.BackColor = Color.WhiteSmoke
        chkH16.BackColor = Color.WhiteSmoke
        chkH17.BackColor = Color.WhiteSmoke
        chkH18.BackColor = Color.WhiteSmoke
        chkH19.BackColor = Color.WhiteSmoke
        chkH20.BackColor = Color.WhiteSmoke
    End Sub

    ''' <summary>
    ''' Runs every second after Shown. It updates the clock unless chkHoraFija keeps a fixed hour,
    ''' blinks lblNumero, and hangs up at most one call per tick that has exceeded the ring wait.
    ''' </summary>
    Private Sub TimerRingWait_Tick(sender As Object, e As EventArgs) Handles TimerRingWait.Tick
        If Not chkHoraFija.Checked Then
            txtHoraActual.Text = Now.ToString("HH:mm")

        End If
        ' Alternates the text between black and the background color, so the label blinks once per
        ' tick.
        If lblNumero.ForeColor = lblNumero.BackColor Then
            lblNumero.ForeColor = Color.Black
        Else
            lblNumero.ForeColor = lblNumero.BackColor
        End If

        If Not IsNothing(CallsList) Then
            If CallsList.Count > 0 Then
                For Each ll As CallOut In CallsList
                    If ll.State = "D" Or ll.State = "TE" Or ll.State = "TF" Then
                        If ll.CallId > 0 Then

                            ' Elapsed whole seconds since TimeStart. With numRingWait at 30 and
                            ' TimeStart at 10:00:00, the call is handled from 10:00:30 onward.
                            If DateDiff(DateInterval.Second, ll.TimeStart, Now()) >= numRingWait.Value Then
                                If ll.State = "TE" Or ll.State = "TF" Then
                                    TrataResultado(ll.CallId, "11", True)
                                End If
                                If ll.State = "TF" Then
                                    TrataResultado(ll.CallId, "12", True)
                                End If


                                ' Ends in the QA branch, which marks the call TA/QA and hangs it
                                ' up; Exit For limits the handling to one call per tick.
                                TrataResultado(ll.CallId, "QA", True)
                                Exit For

                            End If
                        End If
                    End If
                Next
            End If
        End If
    End Sub


    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies the trackbar value to numRingWait, the timeout that TimerRingWait uses.
    ''' </summary>
    Private Sub tbTEstLLamada_ValueChanged(sender As Object, e As EventArgs) Handles tbTEstLLamada.ValueChanged
        If Me.Tag = "." Then Exit Sub
        numRingWait.Value = tbTEstLLamada.Value
    End Sub

    ''' <summary>
    ''' After confirmation, clears the work list and then reselects the campaign and list before
    ''' reloading the current page.
    ''' </summary>
    Private Sub btnLimpiar_Click(sender As Object, e As EventArgs) Handles btnLimpiar.Click
        If MsgBox("¿ Seguro ?", MsgBoxStyle.YesNo, "LIMPIAR LISTA") = MsgBoxResult.No Then Exit Sub
        Dim c As String = cboCampana.SelectedValue
        Dim l As String = cboLista.SelectedValue
        DAOListasTrabajo.LimpiarListaTrabajo(c, l)
        cboLista.SelectedValue = l
        cboCampana.SelectedValue = c
        LeerLista(Long.Parse(cboPagina.Text.ToString))
    End Sub

    Private Sub btnTodos_Click(sender As Object, e As EventArgs) Handles btnTodos.Click
        chkH9.Checked = True
        chkH10.Checked = True
        chkH11.Checked = True
        chkH12.Checked = True
        chkH13.Checked = True
        chkH14.Checked = True
        chkH15.Checked = True
        chkH16.Checked = True
        chkH17.Checked = True
        chkH18.Checked = True
        chkH19.Checked = True
        chkH20.Checked = True
    End Sub

    ''' <summary>
    ''' Saves the 12 hour checkboxes from 9 to 20 as "1"/"0" joined by "|", for example
    ''' "1|1|0|0|0|0|0|0|0|0|0|1".
    ''' </summary>
    Private Sub GuardaChecks()
        Dim valor As String
        If chkH9.Checked Then valor = "1" Else valor = "0"
        valor += "|"
        If chkH10.Checked Then valor += "1" Else valor += "0"
        valor += "|"
        If chkH11.Checked Then valor += "1" Else valor += "0"
        valor += "|"
        If chkH12.Checked Then valor += "1" Else valor += "0"
        valor += "|"
        If chkH13.Checked Then valor += "1" Else valor += "0"
        valor += "|"
        If chkH14.Checked Then valor += "1" Else valor += "0"
        valor += "|"
        If chkH15.Checked Then valor += "1" Else valor += "0"
        valor += "|"
        If chkH16.Checked Then valor += "1" Else valor += "0"
        valor += "|"
        If chkH17.Checked Then valor += "1" Else valor += "0"
        valor += "|"
        If chkH18.Checked Then valor += "1" Else valor += "0"
        valor += "|"
        If chkH19.Checked Then valor += "1" Else valor += "0"
        valor += "|"
        If chkH20.Checked Then valor += "1" Else valor += "0"
        SaveSetting("CallaRia", Me.Name, "checks", valor)
    End Sub

    Private Sub LeerChecks()

        Dim valor As String = GetSetting("CallaRia", Me.Name, "checks", "")
        If valor = "" Then Exit Sub
        Dim v As String() = valor.Split("|")
        ' A stored value that doesn't split into exactly 12 fields is ignored and the checkboxes
        ' keep their state.
        If v.Length <> 12 Then Exit Sub
        chkH9.Checked = IIf(v(0) = "1", True, False)
        chkH10.Checked = IIf(v(1) = "1", True, False)
        chkH11.Checked = IIf(v(2) = "1", True, False)
        chkH12.Checked = IIf(v(3) = "1", True, False)
        chkH13.Checked = IIf(v(4) = "1", True, False)
        chkH14.Checked = IIf(v(5) = "1", True, False)
        chkH15.Checked = IIf(v(6) = "1", True, False)
        chkH16.Checked = IIf(v(7) = "1", True, False)
        chkH17.Checked = IIf(v(8) = "1", True, False)
        chkH18.Checked = IIf(v(9) = "1", True, False)
        chkH19.Checked = IIf(v(10) = "1", True, False)
        chkH20.Checked = IIf(v(11) = "1", True, False)
    End Sub

    Private Sub btnDesmarcar_Click(sender As Object, e As EventArgs) Handles btnDesmarcar.Click
        chkH9.Checked = False
        chkH10.Checked = False
        chkH11.Checked = False
        chkH12.Checked = False
        chkH13.Checked = False
        chkH14.Checked = False
        chkH15.Checked = False
        chkH16.Checked = False
        chkH17.Checked = False
        chkH18.Checked = False
        chkH19.Checked = False
        chkH20.Checked = False
    End Sub

    ''' <summary>
    ''' Highlights the checkbox for the current hour; hours outside 09 to 20 leave all of them
    ''' neutral.
    ''' </summary>
    Private Sub ColorChecks()
        GrisChecks()
        If txtHoraActual.Text.Length < 2 Then Exit Sub
        Dim h As String = txtHoraActual.Text.Substring(0, 2)
        Select Case h
            Case "09" : chkH9.BackColor = Color.GreenYellow
            Case "10" : chkH10.BackColor = Color.GreenYellow
            Case "11" : chkH11.BackColor = Color.GreenYellow
            Case "12" : chkH12.BackColor = Color.GreenYellow
            Case "13" : chkH13.BackColor = Color.GreenYellow
            Case "14" : chkH14.BackColor = Color.GreenYellow
            Case "15" : chkH15.BackColor = Color.GreenYellow
            Case "16" : chkH16.BackColor = Color.GreenYellow
            Case "17" : chkH17.BackColor = Color.GreenYellow
            Case "18" : chkH18.BackColor = Color.GreenYellow
            Case "19" : chkH19.BackColor = Color.GreenYellow
            Case "20" : chkH20.BackColor = Color.GreenYellow

        End Select

    End Sub

    ''' <summary>
    ''' Reports whether calls may be made in the current hour. Hours outside 09 to 20, or text
    ''' shorter than two characters, give False, the Boolean default for a Function that does not
    ''' return.
    ''' </summary>
    Private Function IsActiveCallsInThisHour() As Boolean
        If txtHoraActual.Text.Length < 2 Then Return False
        Dim h As String = txtHoraActual.Text.Substring(0, 2)
        Select Case h
            Case "09" : Return chkH9.Checked
            Case "10" : Return chkH10.Checked
            Case "11" : Return chkH11.Checked
            Case "12" : Return chkH12.Checked
            Case "13" : Return chkH13.Checked
            Case "14" : Return chkH14.Checked
            Case "15" : Return chkH15.Checked
            Case "16" : Return chkH16.Checked
            Case "17" : Return chkH17.Checked
            Case "18" : Return chkH18.Checked
            Case "19" : Return chkH19.Checked
            Case "20" : Return chkH20.Checked

        End Select

    End Function

    ''' <summary>
    ''' Recolors the hour checkboxes whenever the clock text changes.
    ''' </summary>
    Private Sub txtHoraActual_TextChanged(sender As Object, e As EventArgs) Handles txtHoraActual.TextChanged
        If NoNulos(txtHoraActual.Text) = "" Then Exit Sub
        ColorChecks()
    End Sub


    ''' <summary>
    ''' Sets vCampanaL and loads its lists into cboListaL; this pair decides where TrataResultado
    ''' saves final results.
    ''' </summary>
    Private Sub cboCampanaL_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCampanaL.SelectedIndexChanged
        If IsNothing(cboCampanaL) Then Exit Sub
        If cboCampanaL.SelectedIndex < 0 Then Exit Sub

        vCampanaL = cboCampanaL.SelectedValue
        Base.CargarListasCampana(vCampanaL, cboListaL)
    End Sub

    Private Sub cboListaL_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboListaL.SelectedIndexChanged
        If IsNothing(cboListaL) Then Exit Sub
        If IsNothing(cboListaL.SelectedValue) Then Exit Sub
        vListaL = cboListaL.SelectedValue
    End Sub

    ''' <summary>
    ''' Opens the contact record for the grid row chosen in Grid_SelectionChanged; it does nothing
    ''' until a row with a type and ID is chosen.
    ''' </summary>
    Private Sub btnFicha_Click(sender As Object, e As EventArgs) Handles btnFicha.Click
        If vContactoId = 0 Then Exit Sub
        If vContactoTipo = "" Then Exit Sub
        Dim f As New Contactos.Contactos
        f.AbrirNoModal(vContactoId, vContactoTipo, Application.ProductName, "")
    End Sub

    ''' <summary>
    ''' Opens the history for the selected contact, with the same guard as btnFicha.
    ''' </summary>
    Private Sub btnHistorico_Click(sender As Object, e As EventArgs) Handles btnHistorico.Click
        If vContactoId = 0 Then Exit Sub
        If vContactoTipo = "" Then Exit Sub
        Dim f As New frmHistorico
        f.ContactoID = vContactoId
        f.ContactoTipo = vContactoTipo
        f.Show()
    End Sub

    Private Sub Grid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellContentClick

    End Sub

    ''' <summary>
    ''' Keeps the contact type and ID from the hidden grid columns for btnFicha and btnHistorico.
    ''' </summary>
    Private Sub Grid_SelectionChanged(sender As Object, e As EventArgs) Handles Grid.SelectionChanged
        If IsNothing(Grid.CurrentRow) Then Exit Sub
        vContactoTipo = NoNulos(Grid.CurrentRow.Cells("ContactoTipo").Value)
        vContactoId = NoNulos(Grid.CurrentRow.Cells("ContactoId").Value)
    End Sub

    ''' <summary>
    ''' Opens the work-list form for the second campaign/list pair with origin "Q".
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim f As New frmListaTrabajo
        f.CampanaSel = vCampanaL
        f.ListaSel = vListaL
        f.Origen = "Q"
        f.Show()
    End Sub
End Class

' Manages one shared Asterisk Manager Interface connection through AsterNET. It sends hangup and
' queue-pause actions, and it turns dial, agent and queue events into PREDICTIVA_CALLS records
' that DaoPredictivaCalls and DaoPredictivaQueues persist. Every action calls HostConnect first.
' The first run of HostConnect loads AsteriskConfig if needed, sets the credentials, subscribes
' the event handlers and logs in; later runs only log in again after the connection drops. Most
' handlers keep a shared tag with the last unique ID they handled, so a back-to-back repeat of the
' same event is skipped. All state is Shared, so every caller in the process shares the
' connection, configuration and tags.
Imports NorviNor.CRM.DAO
Imports AsterNET.Manager
Imports AsterNET.Manager.Event

Namespace BC
Public Class BCAsterisk


    ''' <summary>
    ''' Each tag holds the unique ID last processed by its handler, and only an immediate repeat is
    ''' dropped: for IDs A, A, B, A the second A is skipped but the last A is processed again.
    ''' </summary>
    Private Shared manager_DialBeginEventTag As String
    Private Shared manager_DialEndEventTag As String
    Private Shared manager_DialEventTag As String
    Private Shared manager_QueueEntryTag As String
    Private Shared manager_QueueCallerAbandonTag As String
    Private Shared manager_QueueCallerLeaveTag As String
    Private Shared manager_QueueCallerJoinTag As String
    Private Shared manager_QueueStatusCompleteTag As String
    Private Shared manager_AgentConnectEventTag As String
    Private Shared manager_AgentCompleteEventTag As String
    ''' <summary>
    ''' Set to "OK" after the first successful login and to "KO" when HostConnect catches an
    ''' exception; a reconnect does not change it.
    ''' </summary>
    Private Shared vHostConnect As String
    ''' <summary>
    ''' ac supplies AMI host, port, credentials and the queue names passed to DaoPredictivaQueues;
    ''' HostConnect loads it lazily and LeerAsterikConfig replaces it.
    ''' </summary>
    Private Shared ac As New AsteriskConfig
    Private Shared ca As New AsteriskCampana
    ''' <summary>
    ''' A single connection for the whole process; its Hostname being empty is what marks it as
    ''' never configured.
    ''' </summary>
    Private Shared Manager As New ManagerConnection( )

#Region "Acciones de llamada"

    ''' <summary>
    ''' Builds the action ID from the phone number, so telefono 600123456 gives "HG600123456";
    ''' IsAgent is used only for the log entry.
    ''' </summary>
    Public Shared Function HangUp(ByVal chanel As String, ByVal IsAgent As Boolean, ByVal telefono As String)
        Dim action As New AsterNET.Manager.Action.HangupAction( )
        action.ActionId = "HG" & telefono
        action.Channel = chanel
        HostConnect()
        Dim response As AsterNET.Manager.Response.ManagerResponse = Manager.SendAction(action)
        MeDigo(String.Format("HangUp {0} ", telefono), IsAgent)
    End Function
#End Region


#Region "Acciones de cola"
    ''' <summary>
    ''' Pauses or resumes the SIP interface of an extension, e.g. ext "201" with pause True targets
    ''' "SIP/201". HostConnect swallows its own errors, so a failed login surfaces here as an
    ''' exception from SendAction, and any exception returns "" instead of the response text.
    ''' </summary>
    Public Shared Function QueuePausePlay(ByVal ext As String, ByVal idAction As String, ByVal pause As Boolean) As String
        Try
            Dim action As New AsterNET.Manager.Action.QueuePauseAction
            action.ActionId = idAction
            action.Interface = "SIP/" & ext
            action.Paused = pause
            HostConnect()
            Dim response As AsterNET.Manager.Response.ManagerResponse = Manager.SendAction(action)
            MeDigo(String.Format("Response QueuePausePlay Interface:{0} Pause:{1} Response:{2}", action.Interface, pause.ToString(), response.ToString()))
            Return response.ToString()
        Catch ex As Exception
            Return ""
        End Try
    End Function
#End Region


#Region "Configuración"
    ''' <summary>
    ''' Replaces the shared configuration. After the first HostConnect this does not move the
    ''' connection, because host and credentials are copied into Manager only while its Hostname is
    ''' empty.
    ''' </summary>
    Public Shared Function LeerAsterikConfig() As AsteriskConfig
        ac = DaoAsterisk.GetConfig()
        Return ac
    End Function
    Public Shared Function LeerAsterikCampana() As AsteriskCampana
        ca = DaoAsterisk.GetConfigCampana()
        Return ca
    End Function
    Public Shared Sub HostConnect()
        ' Configuration is read from the database only when no host is loaded yet.
        If IsNothing(ac.AmiHost) Then LeerAsterikConfig()
        Dim Port As Integer = 0
        ' A missing or non-numeric AmiPort leaves Port at 0, since TryParse yields 0 on failure.
        Integer.TryParse(ac.AmiPort, Port)

        Try
            ' Hostname is assigned before Login, so even if this first login fails the next call
            ' takes the reconnect branch and handlers are never attached a second time, which
            ' would run each handler twice per event.
            If NoNulos(Manager.Hostname) = "" Then
                Manager.Hostname = ac.AmiHost
                Manager.Port = Port
                Manager.Username = ac.UserName
                Manager.Password = ac.Secret

                Manager.KeepAlive = True


                AddHandler Manager.UnhandledEvent, AddressOf manager_UnhandledEvent

                AddHandler Manager.Dial, AddressOf manager_DialEvent
                AddHandler Manager.DialBegin, AddressOf manager_DialBeginEvent
                AddHandler Manager.DialEnd, AddressOf manager_DialEndEvent


                AddHandler Manager.AgentCalled, AddressOf manager_AgentCalled
                AddHandler Manager.AgentComplete, AddressOf manager_AgentCompleteEvent
                AddHandler Manager.AgentConnect, AddressOf manager_AgentConnectEvent

                AddHandler Manager.QueueEntry, AddressOf manager_QueueEntry
                AddHandler Manager.QueueCallerAbandon, AddressOf manager_QueueCallerAbandon
                AddHandler Manager.QueueCallerLeave, AddressOf manager_QueueCallerLeave
                AddHandler Manager.QueueCallerJoin, AddressOf manager_QueueCallerJoin

                Manager.PingInterval = 0
                Manager.Login()
                MeDigo(String.Format("Conexión y login con host: ({0}) correcta", Manager.Hostname))
                vHostConnect = "OK"
            Else
                ' When already connected nothing happens, which keeps the call to HostConnect
                ' before every action cheap.
                If Manager.IsConnected = False Then
                    Manager.PingInterval = 0
                    Manager.Login()
                    MeDigo(String.Format("Re-Conexión y login con host: ({0}) correcta", Manager.Hostname))
                End If
            End If
        Catch ex As Exception
            ' The error is only logged; callers go on and send their action anyway.
            MeDigo("Error de conexión con host:" & ex.Message)
            vHostConnect = "KO"
        End Try


    End Sub
    ''' <summary>
    ''' Every message goes to GrabarLogPredictiva at INFO level, with IsAgent passed through
    ''' unchanged.
    ''' </summary>
    Public Shared Sub MeDigo(ByVal s As String, Optional IsAgent As Boolean = False)
        GrabarLogPredictiva("INFO", s, IsAgent)
    End Sub

#End Region

#Region "Eventos"

    Private Delegate Sub delUnhandled(ByVal e As ManagerEvent)

    ''' <summary>
    ''' These are handed to the DAO on agent completion and caller abandon; vRonda forms the round
    ''' code, e.g. 3 gives "I3" and the default 0 gives "I0".
    ''' </summary>
    Private Shared vExtActuales() As String
    Private Shared vUltimoAsignado As String
    Private Shared vRonda As Int16

    ''' <summary>
    ''' Repeats with the same DestUniqueId as the previous DialEvent are skipped before logging.
    ''' </summary>
    Public Shared Sub manager_DialEvent(ByVal sender As Object, ByVal e As DialEvent)
        If manager_DialEventTag = e.DestUniqueId Then
            Exit Sub
        End If
        MeDigo(String.Format("{0}", e), False)
        With New PREDICTIVA_CALLS
            .CHANNEL = e.Channel
            .CALLERIDNUM = e.Attributes("destcalleridnum")
            .UNIQUEID = e.DestUniqueId
            .Eventos = "DialEvent"
            .DialBegin = Now
            .DialStatus = e.DialStatus
            .Llamadas = Now.ToString("dd/MM/yyyy")
            .DateTimeRing = Now
        End With
        manager_DialEventTag = e.DestUniqueId
    End Sub


    ''' <summary>
    ''' The length of destcalleridnum separates the two cases: "600123456" (9 characters) is treated
    ''' as a call and persisted, while "201" (3 characters) is treated as an extension login and is
    ''' not saved.
    ''' </summary>
    Public Shared Sub manager_DialBeginEvent(ByVal sender As Object, e As DialBeginEvent)
        If manager_DialBeginEventTag = e.DestUniqueId Then
            Exit Sub
        End If
        MeDigo(String.Format("{0}", e), False)
        Dim oLlamada As New PREDICTIVA_CALLS
        Dim cNumExt = NoNulos(e.Attributes("destcalleridnum"))
        With oLlamada
            ' Only this branch writes to the database, keyed by DestUniqueId with the event's
            ' receive time as dial start.
            If cNumExt.Length > 4 Then 'llamada
                .CHANNEL = e.Attributes("destchannel")
                .CALLERIDNUM = e.Attributes("destcalleridnum")
                .EXTEN = ""
                .UNIQUEID = e.DestUniqueId
                .DateTimeRing = Now
                .Llamadas = Now.ToString("dd/MM/yyyy")
                .Eventos = "DialBeginEvent"
                .DialBegin = e.DateReceived
                DaoPredictivaCalls.UpdateDialBeginEvent(oLlamada, False)
            Else
                'login
                .CALLERIDNUM = e.Attributes("connectedlinenum")
                .EXTEN = e.Attributes("destcalleridnum")
                .UNIQUEID = e.Attributes("linkedid")
            End If
        End With
        manager_DialBeginEventTag = e.DestUniqueId
    End Sub

    ''' <summary>
    ''' Uses the same length test as DialBegin, but both cases are persisted: calls are keyed by
    ''' DestUniqueId with the receive time as ring time, and logins are keyed by linkedid with the
    ''' receive time as DialEnd.
    ''' </summary>
    Public Shared Sub manager_DialEndEvent(ByVal sender As Object, e As DialEndEvent)
        If manager_DialEndEventTag = e.DestUniqueId Then
            Exit Sub
        End If
        MeDigo(String.Format("{0}", e), False)
        Dim cNumExt = NoNulos(e.Attributes("destcalleridnum"))
        Dim oLlamada As New PREDICTIVA_CALLS


        With oLlamada
            .CHANNEL = e.Attributes("destchannel")
            If cNumExt.Length > 4 Then 'llamada
                .EXTEN = ""
                .UNIQUEID = e.DestUniqueId
                .DateTimeRing = e.DateReceived
                .Llamadas = e.DateReceived.ToString("dd/MM/yyyy")
                .Eventos = "DialEndEvent"
                .DialStatus = e.DialStatus
                .DialBegin = e.DateReceived
            Else
                'login
                .EXTEN = e.Attributes("destcalleridnum")
                .UNIQUEID = e.Attributes("linkedid")
                .DialStatus = e.DialStatus
                .DialEnd = e.DateReceived
            End If
            DaoPredictivaCalls.UpdateDialEndEvent(oLlamada, True)
        End With
        manager_DialEndEventTag = e.DestUniqueId
    End Sub


    ''' <summary>
    ''' Unlike most handlers it keeps no last-ID tag, so every AgentCalled event is logged.
    ''' </summary>
    Public Shared Sub manager_AgentCalled(ByVal sender As Object, ByVal e As AsterNET.Manager.Event.AgentCalledEvent)
        MeDigo(String.Format("{0}", e), False)
        Dim variables As Dictionary(Of String, String) = e.GetVariables()
        With New PREDICTIVA_CALLS
            .CHANNEL = e.Channel
            .CALLERIDNUM = e.CallerId
            .UNIQUEID = e.UniqueId
            .Eventos = "AgentCompleteEvent"
        End With
    End Sub

    ''' <summary>
    ''' Stores hold time, ring time and agent start for the call's UniqueId, then records an exit
    ''' from the configured queues through DaoPredictivaQueues.
    ''' </summary>
    Public Shared Sub manager_AgentConnectEvent(ByVal sender As Object, ByVal e As AgentConnectEvent)
        If manager_AgentConnectEventTag = e.UniqueId Then
            Exit Sub
        End If
        MeDigo(String.Format("{0}", e), False)
        Dim variables As Dictionary(Of String, String) = e.GetVariables()
        Dim oLlamada As New PREDICTIVA_CALLS
        With oLlamada
            .UNIQUEID = e.UniqueId
            .HoldTime = e.HoldTime
            .RingTime = e.RingTime
            .AgentBegin = e.DateReceived
            .Eventos = "AgentConnectEvent"
        End With
        DaoPredictivaCalls.UpdateAgentConnectEvent(oLlamada)
        DaoPredictivaQueues.UpdateExitFromQueue(ac.Queues)

        manager_AgentConnectEventTag = e.UniqueId
    End Sub

    ''' <summary>
    ''' Stores hold and talk time, end time, reason and the member name as the agent extension, then
    ''' passes the round code and the shared extension state to the DAO.
    ''' </summary>
    Public Shared Sub manager_AgentCompleteEvent(ByVal sender As Object, ByVal e As AsterNET.Manager.Event.AgentCompleteEvent)
        If manager_AgentCompleteEventTag = e.UniqueId Then
            Exit Sub
        End If

        MeDigo(String.Format("{0}", e), False)
        Dim variables As Dictionary(Of String, String) = e.GetVariables()
        Dim oLlamada As New PREDICTIVA_CALLS

        With oLlamada
            .UNIQUEID = e.UniqueId
            .HoldTime = e.HoldTime
            .TalkTime = e.TalkTime
            .Eventos = "AgentCompleteEvent"
            .AgentEnd = e.DateReceived
            .Reason = e.Reason
            .AgentExt = e.MemberName 'Agregado EBAC-1280
        End With
        Dim Q As String = "I" & vRonda.ToString
        DaoPredictivaCalls.UpdateAgentCompletetEvent(oLlamada, Q, vExtActuales, vUltimoAsignado)



        manager_AgentCompleteEventTag = e.UniqueId
    End Sub

    ''' <summary>
    ''' Skips a repeat of the previous UniqueId, then logs the entry.
    ''' </summary>
    Public Shared Sub manager_QueueEntry(ByVal sender As Object, ByVal e As AsterNET.Manager.Event.QueueEntryEvent)
        If manager_QueueEntryTag = e.UniqueId Then
            Exit Sub
        End If
        MeDigo(String.Format("{0}", e), False)
        With New PREDICTIVA_CALLS
            .UNIQUEID = e.UniqueId
            .Eventos = "QueueEntryEvent"
            .QueueWait = e.Wait
            .QueueBegin = e.DateReceived
            .QueuePosition = e.Position
        End With

        manager_QueueEntryTag = e.UniqueId
    End Sub


    ''' <summary>
    ''' Records hold time, end time and final and original queue position. The tag is set before the
    ''' queue exit update, so if that update throws, a repeat of this event is still skipped.
    ''' </summary>
    Public Shared Sub manager_QueueCallerAbandon(ByVal sender As Object, ByVal e As AsterNET.Manager.Event.QueueCallerAbandonEvent)
        If manager_QueueCallerAbandonTag = e.UniqueId Then
            Exit Sub
        End If

        MeDigo(String.Format("{0}", e), False)
        Dim posFinal As Integer = e.Position
        Dim oLlamada As New PREDICTIVA_CALLS

        With oLlamada
            .UNIQUEID = e.UniqueId
            .Eventos = "QueueCallerAbandonEvent"
            .QueueHold = e.HoldTime
            .QueueEnd = e.DateReceived
            .QueuePosition = e.Position
            .QueueOriginalPosition = e.OriginalPosition
        End With
        Dim Q As String = "I" & vRonda.ToString
        If vExtActuales?.Count > 0 Then
        End If
        DaoPredictivaCalls.UpdateQueueCallerAbandonEvent(oLlamada, Q, vExtActuales, vUltimoAsignado)

        manager_QueueCallerAbandonTag = e.UniqueId
        DaoPredictivaQueues.UpdateExitFromQueue(ac.Queues)
    End Sub

    ''' <summary>
    ''' Position comes from the raw "position" attribute, and the receive time is stored as
    ''' QueueBegin.
    ''' </summary>
    Public Shared Sub manager_QueueCallerLeave(ByVal sender As Object, ByVal e As AsterNET.Manager.Event.QueueCallerLeaveEvent)
        If manager_QueueCallerLeaveTag = e.UniqueId Then
            Exit Sub
        End If
        MeDigo(String.Format("{0}", e), False)
        Dim oLlamada As New PREDICTIVA_CALLS
        With oLlamada
            .UNIQUEID = e.UniqueId
            .Eventos = "QueueCallerLeaveEvent"
            .QueueBegin = e.DateReceived
            .QueuePosition = e.Attributes("position")
        End With
        DaoPredictivaCalls.UpdateQueueCallerLeaveEvent(oLlamada)
        manager_QueueCallerLeaveTag = e.UniqueId
    End Sub

    ''' <summary>
    ''' The queue size is kept both in the event text, e.g. Count 3 gives "QueueCallerJoinEvent(3)",
    ''' and in the configured queues through UpdateCount.
    ''' </summary>
    Public Shared Sub manager_QueueCallerJoin(ByVal sender As Object, ByVal e As AsterNET.Manager.Event.QueueCallerJoinEvent)
        If manager_QueueCallerJoinTag = e.UniqueId Then
            Exit Sub
        End If
        MeDigo(String.Format("{0}", e), False)
        Dim oLlamada As New PREDICTIVA_CALLS
        With oLlamada
            .UNIQUEID = e.UniqueId
            .Eventos = String.Format("QueueCallerJoinEvent({0})", e.Count)
            .QueuePosition = e.Position
            .CHANNEL = e.Channel
        End With
        DaoPredictivaCalls.UpdateQueueCallerJoinEvent(oLlamada)
        DaoPredictivaQueues.UpdateCount(ac.Queues, e.Count)

        manager_QueueCallerJoinTag = e.UniqueId
    End Sub
    ''' <summary>
    ''' Events without a dedicated handler are only logged, with a "ManagerEvent:" prefix.
    ''' </summary>
    Public Shared Sub manager_UnhandledEvent(ByVal sender As Object, ByVal e As AsterNET.Manager.Event.ManagerEvent)
        MeDigo(String.Format("ManagerEvent:{0}", e), False)
    End Sub
#End Region

End Class


End Namespace

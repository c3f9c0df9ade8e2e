' Stand-in for AsterNET (Asterisk Manager Interface client): a small real AMI client. It logs
' in over TCP, sends actions, waits for their responses and raises the events the program
' handles; every other event goes to UnhandledEvent. Handlers run on the reader thread.
Imports System.Net.Sockets
Imports System.Threading

Namespace Global.AsterNET.Manager.Event
    Public Class ManagerEvent
        Inherits EventArgs
        Public Property DateReceived As DateTime = DateTime.Now
        ' Every field of the packet, keys in lower case (e.g. "destcalleridnum").
        Public Property Attributes As New Dictionary(Of String, String)
        Friend Variables As New Dictionary(Of String, String)
        Protected Function F(key As String) As String
            Dim v As String = Nothing
            Attributes.TryGetValue(key, v)
            Return v
        End Function
        Protected Function N(key As String) As Long
            Dim r As Long
            Long.TryParse(F(key), r)
            Return r
        End Function
        Public ReadOnly Property UniqueId As String
            Get
                Return F("uniqueid")
            End Get
        End Property
        Public ReadOnly Property Channel As String
            Get
                Return F("channel")
            End Get
        End Property
        Public Function GetVariables() As Dictionary(Of String, String)
            Return Variables
        End Function
        Public Overrides Function ToString() As String
            Return String.Join("; ", Attributes.Select(Function(kv) kv.Key & ": " & kv.Value))
        End Function
    End Class

    Public Class DialEvent
        Inherits ManagerEvent
        Public ReadOnly Property DestUniqueId As String
            Get
                Return F("destuniqueid")
            End Get
        End Property
        Public ReadOnly Property DialStatus As String
            Get
                Return F("dialstatus")
            End Get
        End Property
    End Class
    Public Class DialBeginEvent
        Inherits DialEvent
    End Class
    Public Class DialEndEvent
        Inherits DialEvent
    End Class

    Public Class AgentCalledEvent
        Inherits ManagerEvent
        Public ReadOnly Property CallerId As String
            Get
                Return If(F("calleridnum"), F("callerid"))
            End Get
        End Property
    End Class
    Public Class AgentConnectEvent
        Inherits ManagerEvent
        Public ReadOnly Property HoldTime As Long
            Get
                Return N("holdtime")
            End Get
        End Property
        Public ReadOnly Property RingTime As Long
            Get
                Return N("ringtime")
            End Get
        End Property
    End Class
    Public Class AgentCompleteEvent
        Inherits ManagerEvent
        Public ReadOnly Property HoldTime As Long
            Get
                Return N("holdtime")
            End Get
        End Property
        Public ReadOnly Property TalkTime As Long
            Get
                Return N("talktime")
            End Get
        End Property
        Public ReadOnly Property Reason As String
            Get
                Return F("reason")
            End Get
        End Property
        Public ReadOnly Property MemberName As String
            Get
                Return F("membername")
            End Get
        End Property
    End Class

    Public Class QueueEventBase
        Inherits ManagerEvent
        Public ReadOnly Property Position As Integer
            Get
                Return CInt(N("position"))
            End Get
        End Property
    End Class
    Public Class QueueEntryEvent
        Inherits QueueEventBase
        Public ReadOnly Property Wait As Long
            Get
                Return N("wait")
            End Get
        End Property
    End Class
    Public Class QueueCallerJoinEvent
        Inherits QueueEventBase
        Public ReadOnly Property Count As Integer
            Get
                Return CInt(N("count"))
            End Get
        End Property
    End Class
    Public Class QueueCallerLeaveEvent
        Inherits QueueCallerJoinEvent
    End Class
    Public Class QueueCallerAbandonEvent
        Inherits QueueEventBase
        Public ReadOnly Property OriginalPosition As Integer
            Get
                Return CInt(N("originalposition"))
            End Get
        End Property
        Public ReadOnly Property HoldTime As Long
            Get
                Return N("holdtime")
            End Get
        End Property
    End Class
End Namespace

Namespace Global.AsterNET.Manager.Response
    Public Class ManagerResponse
        Public Property Attributes As New Dictionary(Of String, String)
        Public ReadOnly Property Response As String
            Get
                Return If(Attributes.ContainsKey("response"), Attributes("response"), Nothing)
            End Get
        End Property
        Public ReadOnly Property Message As String
            Get
                Return If(Attributes.ContainsKey("message"), Attributes("message"), Nothing)
            End Get
        End Property
        Public Overrides Function ToString() As String
            Return String.Join("; ", Attributes.Select(Function(kv) kv.Key & ": " & kv.Value))
        End Function
    End Class
End Namespace

Namespace Global.AsterNET.Manager.Action
    Public MustInherit Class ManagerAction
        Public Property ActionId As String
        Public MustOverride ReadOnly Property Action As String
        Friend MustOverride Function Fields() As IEnumerable(Of KeyValuePair(Of String, String))
    End Class
    Public Class HangupAction
        Inherits ManagerAction
        Public Property Channel As String
        Public Overrides ReadOnly Property Action As String
            Get
                Return "Hangup"
            End Get
        End Property
        Friend Overrides Function Fields() As IEnumerable(Of KeyValuePair(Of String, String))
            Return {New KeyValuePair(Of String, String)("Channel", Channel)}
        End Function
    End Class
    Public Class QueuePauseAction
        Inherits ManagerAction
        Public Property [Interface] As String
        Public Property Paused As Boolean
        Public Overrides ReadOnly Property Action As String
            Get
                Return "QueuePause"
            End Get
        End Property
        Friend Overrides Function Fields() As IEnumerable(Of KeyValuePair(Of String, String))
            Return {New KeyValuePair(Of String, String)("Interface", [Interface]), New KeyValuePair(Of String, String)("Paused", If(Paused, "true", "false"))}
        End Function
    End Class
End Namespace

Namespace Global.AsterNET.Manager
    Public Class ManagerConnection
        Public Property Hostname As String
        Public Property Port As Integer = 5038
        Public Property Username As String
        Public Property Password As String
        ''' <summary>
        ''' Nothing in this stub reads KeepAlive or PingInterval: no Ping action is ever sent on a
        ''' timer.
        ''' </summary>
        Public Property KeepAlive As Boolean
        Public Property PingInterval As Integer
        Public Property DefaultResponseTimeout As Integer = 2000

        Public Event UnhandledEvent As EventHandler(Of [Event].ManagerEvent)
        Public Event Dial As EventHandler(Of [Event].DialEvent)
        Public Event DialBegin As EventHandler(Of [Event].DialBeginEvent)
        Public Event DialEnd As EventHandler(Of [Event].DialEndEvent)
        Public Event AgentCalled As EventHandler(Of [Event].AgentCalledEvent)
        Public Event AgentComplete As EventHandler(Of [Event].AgentCompleteEvent)
        Public Event AgentConnect As EventHandler(Of [Event].AgentConnectEvent)
        Public Event QueueEntry As EventHandler(Of [Event].QueueEntryEvent)
        Public Event QueueCallerAbandon As EventHandler(Of [Event].QueueCallerAbandonEvent)
        Public Event QueueCallerLeave As EventHandler(Of [Event].QueueCallerLeaveEvent)
        Public Event QueueCallerJoin As EventHandler(Of [Event].QueueCallerJoinEvent)

        Private client As TcpClient
        Private writer As IO.StreamWriter
        Private loggedIn As Boolean
        Private nextId As Integer
        Private ReadOnly pending As New Dictionary(Of String, Response.ManagerResponse)

        Public ReadOnly Property IsConnected As Boolean
            Get
                Return loggedIn AndAlso client IsNot Nothing AndAlso client.Connected
            End Get
        End Property

        Public Sub Login()
            If client IsNot Nothing Then client.Close()
            loggedIn = False
            client = New TcpClient(Hostname, Port)
            Dim reader As New IO.StreamReader(client.GetStream(), Text.Encoding.ASCII)
            writer = New IO.StreamWriter(client.GetStream(), Text.Encoding.ASCII) With {.NewLine = vbCrLf, .AutoFlush = True}
            Dim banner As String = reader.ReadLine()
            If banner Is Nothing OrElse Not banner.StartsWith("Asterisk Call Manager") Then
                client.Close()
                Throw New Exception("Unknown protocol from " & Hostname & ": " & banner)
            End If
            Dim t As New Thread(Sub() ReadLoop(reader)) With {.IsBackground = True}
            t.Start()
            ' This stub logs in with one Login action that carries the Secret in plain text.
            ' AsterNET by default first sends a Challenge action for an MD5 challenge and logs in
            ' with the hashed key.
            Dim r = Send("Login", {New KeyValuePair(Of String, String)("Username", Username), New KeyValuePair(Of String, String)("Secret", Password)}, Nothing)
            If Not String.Equals(r.Response, "Success", StringComparison.OrdinalIgnoreCase) Then
                client.Close()
                Throw New Exception("Login failed: " & r.Message)
            End If
            loggedIn = True
        End Sub

        Public Function SendAction(action As Action.ManagerAction) As Response.ManagerResponse
            Return Send(action.Action, action.Fields(), action.ActionId)
        End Function

        Private Function Send(name As String, fields As IEnumerable(Of KeyValuePair(Of String, String)), actionId As String) As Response.ManagerResponse
            If client Is Nothing OrElse Not client.Connected Then Throw New InvalidOperationException("Not connected to Asterisk")
            Dim id As String = Interlocked.Increment(nextId) & "#" & actionId
            Dim sb As New Text.StringBuilder()
            sb.Append("Action: " & name & vbCrLf & "ActionID: " & id & vbCrLf)
            For Each kv In fields
                If kv.Value IsNot Nothing Then sb.Append(kv.Key & ": " & kv.Value & vbCrLf)
            Next
            SyncLock pending
                pending(id) = Nothing
                writer.Write(sb.ToString() & vbCrLf)
                Dim limit = DateTime.Now.AddMilliseconds(DefaultResponseTimeout)
                While pending(id) Is Nothing
                    If Not Monitor.Wait(pending, CInt(Math.Max(0, (limit - DateTime.Now).TotalMilliseconds))) AndAlso pending(id) Is Nothing Then
                        pending.Remove(id)
                        Throw New TimeoutException("Timeout waiting for response to " & name)
                    End If
                End While
                Dim r = pending(id)
                pending.Remove(id)
                Return r
            End SyncLock
        End Function

        Private Sub ReadLoop(reader As IO.StreamReader)
            Dim attrs As New Dictionary(Of String, String)
            Dim vars As New Dictionary(Of String, String)
            Try
                Do
                    Dim line As String = reader.ReadLine()
                    If line Is Nothing Then Exit Do
                    If line.Length = 0 Then
                        If attrs.Count > 0 Then Dispatch(attrs, vars)
                        attrs = New Dictionary(Of String, String)
                        vars = New Dictionary(Of String, String)
                        Continue Do
                    End If
                    Dim p = line.IndexOf(":"c)
                    If p < 0 Then Continue Do
                    Dim key = line.Substring(0, p).Trim().ToLowerInvariant(), value = line.Substring(p + 1).Trim()
                    If (key = "variable" OrElse key = "chanvariable") AndAlso value.Contains("=") Then
                        vars(value.Substring(0, value.IndexOf("="c))) = value.Substring(value.IndexOf("="c) + 1)
                    ElseIf Not attrs.ContainsKey(key) Then
                        attrs(key) = value
                    End If
                Loop
            Catch ex As IO.IOException
            Catch ex As ObjectDisposedException
            End Try
            ' When the link drops, this stub only clears loggedIn and stops reading; it never
            ' reconnects. AsterNET with KeepAlive set tries to reconnect and log in again.
            loggedIn = False
        End Sub

        Private Sub Dispatch(attrs As Dictionary(Of String, String), vars As Dictionary(Of String, String))
            If attrs.ContainsKey("response") AndAlso attrs.ContainsKey("actionid") Then
                SyncLock pending
                    If pending.ContainsKey(attrs("actionid")) Then
                        pending(attrs("actionid")) = New Response.ManagerResponse With {.Attributes = attrs}
                        Monitor.PulseAll(pending)
                    End If
                End SyncLock
                Return
            End If
            If Not attrs.ContainsKey("event") Then Return
            Dim e As [Event].ManagerEvent
            Select Case attrs("event").ToLowerInvariant()
                Case "dial" : e = New [Event].DialEvent
                Case "dialbegin" : e = New [Event].DialBeginEvent
                Case "dialend" : e = New [Event].DialEndEvent
                Case "agentcalled" : e = New [Event].AgentCalledEvent
                Case "agentcomplete" : e = New [Event].AgentCompleteEvent
                Case "agentconnect" : e = New [Event].AgentConnectEvent
                Case "queueentry" : e = New [Event].QueueEntryEvent
                Case "queuecallerabandon" : e = New [Event].QueueCallerAbandonEvent
                Case "queuecallerleave" : e = New [Event].QueueCallerLeaveEvent
                Case "queuecallerjoin" : e = New [Event].QueueCallerJoinEvent
                Case Else : e = New [Event].ManagerEvent
            End Select
            e.Attributes = attrs
            e.Variables = vars
            ' As the library does, a handler's failure is logged and the reader goes on with the next event.
            Try
            Select Case True
                Case TypeOf e Is [Event].DialBeginEvent : RaiseEvent DialBegin(Me, DirectCast(e, [Event].DialBeginEvent))
                Case TypeOf e Is [Event].DialEndEvent : RaiseEvent DialEnd(Me, DirectCast(e, [Event].DialEndEvent))
                Case TypeOf e Is [Event].DialEvent : RaiseEvent Dial(Me, DirectCast(e, [Event].DialEvent))
                Case TypeOf e Is [Event].AgentCalledEvent : RaiseEvent AgentCalled(Me, DirectCast(e, [Event].AgentCalledEvent))
                Case TypeOf e Is [Event].AgentCompleteEvent : RaiseEvent AgentComplete(Me, DirectCast(e, [Event].AgentCompleteEvent))
                Case TypeOf e Is [Event].AgentConnectEvent : RaiseEvent AgentConnect(Me, DirectCast(e, [Event].AgentConnectEvent))
                Case TypeOf e Is [Event].QueueEntryEvent : RaiseEvent QueueEntry(Me, DirectCast(e, [Event].QueueEntryEvent))
                Case TypeOf e Is [Event].QueueCallerAbandonEvent : RaiseEvent QueueCallerAbandon(Me, DirectCast(e, [Event].QueueCallerAbandonEvent))
                Case TypeOf e Is [Event].QueueCallerLeaveEvent : RaiseEvent QueueCallerLeave(Me, DirectCast(e, [Event].QueueCallerLeaveEvent))
                Case TypeOf e Is [Event].QueueCallerJoinEvent : RaiseEvent QueueCallerJoin(Me, DirectCast(e, [Event].QueueCallerJoinEvent))
                Case Else : RaiseEvent UnhandledEvent(Me, e)
            End Select
            Catch ex As Exception
                Trace.WriteLine("AsterNET: event handler failed: " & ex.ToString())
            End Try
        End Sub
    End Class
End Namespace

' Stand-in for the Asterisk PBX: a plain AMI endpoint (Manager interface, TCP on 127.0.0.1) that takes Login, Ping,
' Logoff, QueuePause and Hangup and emits the call, queue and agent events of the calls it places; plus a phone port
' where softphones (stubs/Phoner) register an extension and dial, answer and hang up, and where a user or a test asks
' it to place a call: "CALL <number> [<ext>]" (the customer answers, joins the queue, and a registered, unpaused
' agent - or <ext> - is rung), "END <number>" (the customer hangs up). Outgoing calls from a phone are answered after
' a second, but for numbers marked "BUSY <number>", which answer busy (486). Phone lines: REGISTER ext, DIAL number, ANSWER id, HANGUP id; to the phone: STATE id state dir caller called text.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Public Class AsteriskStandIn
    Public Const Idle = 0, Offering = 1, Connecting = 2, Connected = 3, FinEntrante = 11, FinSaliente = 12
    Private Class Llamada
        Public Id As Integer, Numero, Ext, UniqueId, Canal As String, Entrante, Contestada As Boolean
        Public Entrada, Timbre, Respuesta As Date
    End Class
    Private ReadOnly ami, fonos As TcpListener
    Private ReadOnly usuario, clave, cola As String
    Private ReadOnly sesiones As New List(Of StreamWriter)
    Private ReadOnly telefonos As New Dictionary(Of String, StreamWriter)
    Private ReadOnly pausados As New HashSet(Of String)
    Private ReadOnly llamadas As New List(Of Llamada)
    Private ReadOnly ocupados As New HashSet(Of String)
    Private sec As Integer

    Public Sub New(puertoAmi As Integer, puertoFonos As Integer, usuario As String, clave As String, cola As String)
        ami = New TcpListener(IPAddress.Loopback, puertoAmi) : fonos = New TcpListener(IPAddress.Loopback, puertoFonos)
        Me.usuario = usuario : Me.clave = clave : Me.cola = cola
    End Sub

    Public Sub Start()
        ami.Start() : fonos.Start()
        Aceptar(ami, AddressOf SesionAmi) : Aceptar(fonos, AddressOf SesionFono)
    End Sub
    Public Sub [Stop]()
        ami.Stop() : fonos.Stop()
    End Sub
    Private Sub Aceptar(l As TcpListener, atender As Action(Of TcpClient))
        Dim t As New Thread(Sub()
                                Try
                                    Do
                                        Dim c = l.AcceptTcpClient()
                                        Dim h As New Thread(Sub() atender(c)) With {.IsBackground = True}
                                        h.Start()
                                    Loop
                                Catch ex As SocketException
                                End Try
                            End Sub) With {.IsBackground = True}
        t.Start()
    End Sub

    Private Shared Function Escritor(c As TcpClient) As StreamWriter
        Return New StreamWriter(c.GetStream(), Text.Encoding.ASCII) With {.NewLine = vbCrLf, .AutoFlush = True}
    End Function

    ' AMI: packets of "Key: value" lines ending in a blank line.
    Private Sub SesionAmi(c As TcpClient)
        Dim w = Escritor(c), r As New StreamReader(c.GetStream(), Text.Encoding.ASCII)
        Dim dentro As Boolean = False
        SyncLock Me
            w.Write("Asterisk Call Manager/5.0.1" & vbCrLf)
        End SyncLock
        Try
            Dim p As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Do
                Dim linea = r.ReadLine()
                If linea Is Nothing Then Exit Do
                If linea.Contains(":") Then
                    p(linea.Substring(0, linea.IndexOf(":"c)).Trim()) = linea.Substring(linea.IndexOf(":"c) + 1).Trim()
                    Continue Do
                End If
                If p.Count = 0 Then Continue Do
                Dim accion = Campo(p, "Action").ToLowerInvariant(), id = Campo(p, "ActionID")
                SyncLock Me
                    If accion = "login" Then
                        ' Only Username and Secret are read. An Events field is ignored, so every
                        ' logged-in session receives every event. In Asterisk, that field can turn
                        ' a session's events off or filter them.
                        dentro = Campo(p, "Username") = usuario AndAlso Campo(p, "Secret") = clave
                        Responder(w, id, dentro, If(dentro, "Authentication accepted", "Authentication failed"))
                        If dentro Then sesiones.Add(w)
                    ElseIf Not dentro Then
                        Responder(w, id, False, "Permission denied")
                    ElseIf accion = "ping" Then
                        Responder(w, id, True, "Pong")
                    ElseIf accion = "logoff" Then
                        Responder(w, id, True, "Thanks for all the fish.", "Goodbye")
                        Exit Do
                    ElseIf accion = "queuepause" Then
                        Dim ext = Campo(p, "Interface").Replace("SIP/", ""), pausa = Campo(p, "Paused").ToLowerInvariant() = "true"
                        If pausa Then pausados.Add(ext) Else pausados.Remove(ext)
                        Responder(w, id, True, If(pausa, "Interface paused successfully", "Interface unpaused successfully"))
                        Emitir("QueueMemberPause", "Queue", cola, "Interface", "SIP/" & ext, "MemberName", "SIP/" & ext, "Paused", If(pausa, "1", "0"))
                        If Not pausa Then AsignarEsperando()
                    ElseIf accion = "hangup" Then
                        Dim l = llamadas.FirstOrDefault(Function(x) x.Canal = Campo(p, "Channel"))
                        Responder(w, id, l IsNot Nothing, If(l Is Nothing, "No such channel", "Channel Hungup"))
                        If l IsNot Nothing Then Terminar(l, "caller")
                    Else
                        Responder(w, id, False, "Invalid/unknown command")
                    End If
                End SyncLock
                p.Clear()
            Loop
        Catch ex As IOException
        End Try
        SyncLock Me
            sesiones.Remove(w)
        End SyncLock
        c.Close()
    End Sub
    Private Shared Function Campo(p As Dictionary(Of String, String), k As String) As String
        Return If(p.ContainsKey(k), p(k), "")
    End Function
    Private Shared Sub Responder(w As StreamWriter, id As String, ok As Boolean, mensaje As String, Optional respuesta As String = Nothing)
        w.Write("Response: " & If(respuesta, If(ok, "Success", "Error")) & vbCrLf & "ActionID: " & id & vbCrLf & "Message: " & mensaje & vbCrLf & vbCrLf)
    End Sub
    Private Sub Emitir(evento As String, ParamArray kv As String())
        Dim s As New Text.StringBuilder("Event: " & evento & vbCrLf & "Privilege: call,all" & vbCrLf)
        For i = 0 To kv.Length - 2 Step 2
            s.Append(kv(i) & ": " & kv(i + 1) & vbCrLf)
        Next
        For Each w In sesiones.ToList()
            Try
                w.Write(s.ToString() & vbCrLf)
            Catch ex As IOException
                sesiones.Remove(w)
            End Try
        Next
    End Sub

    ' Phones and commands: one line each.
    Private Sub SesionFono(c As TcpClient)
        Dim w = Escritor(c), r As New StreamReader(c.GetStream(), Text.Encoding.ASCII), ext As String = Nothing
        Try
            Do
                Dim linea = r.ReadLine()
                If linea Is Nothing Then Exit Do
                Dim a = linea.Trim().Split(" "c)
                SyncLock Me
                    Select Case a(0).ToUpperInvariant()
                        Case "REGISTER"
                            ext = a(1) : telefonos(ext) = w
                            For Each l In Esperando().Where(Function(x) x.Ext = a(1)) : Estado(l, Offering, "180:Ringing") : Next
                            AsignarEsperando()
                        Case "DIAL" : Marcar(ext, a(1))
                        Case "ANSWER" : Contestar(CInt(a(1)))
                        Case "HANGUP"
                            Dim l = llamadas.FirstOrDefault(Function(x) x.Id = CInt(a(1)))
                            If l IsNot Nothing Then Terminar(l, "agent")
                        Case "CALL" : w.WriteLine(Llamar(a(1), If(a.Length > 2, a(2), "")))
                        Case "END" : Colgar(a(1)) : w.WriteLine("OK")
                        Case "BUSY" : Ocupar(a(1)) : w.WriteLine("OK")
                    End Select
                End SyncLock
            Loop
        Catch ex As IOException
        End Try
        SyncLock Me
            If ext IsNot Nothing AndAlso telefonos.ContainsKey(ext) AndAlso telefonos(ext) Is w Then telefonos.Remove(ext)
        End SyncLock
        c.Close()
    End Sub
    Private Sub Estado(l As Llamada, st As Integer, texto As String)
        If l.Ext Is Nothing OrElse Not telefonos.ContainsKey(l.Ext) Then Return
        Dim quien = If(l.Entrante, l.Numero & " " & l.Ext, l.Ext & " " & l.Numero)
        Try
            telefonos(l.Ext).WriteLine(String.Format("STATE {0} {1} {2} {3} {4}", l.Id, st, If(l.Entrante, 0, 1), quien, texto))
        Catch ex As IOException
        End Try
    End Sub
    Private Function Nueva(numero As String, entrante As Boolean) As Llamada
        sec += 1
        Dim l As New Llamada With {.Id = sec, .Numero = numero, .Entrante = entrante, .Entrada = Now,
            .UniqueId = (DateTime.UtcNow - New Date(1970, 1, 1)).TotalSeconds.ToString("0") & "." & sec, .Canal = "SIP/trunk-" & sec.ToString("x8")}
        llamadas.Add(l)
        Return l
    End Function
    Private Sub Marcar(ext As String, numero As String)
        Dim l = Nueva(numero, False)
        l.Ext = ext
        ' These events carry only the fields listed here. Asterisk's DialBegin and DialEnd also
        ' carry channel state and caller ID fields for both channels.
        Emitir("DialBegin", "Channel", "SIP/" & ext & "-" & l.Id.ToString("x8"), "DestChannel", l.Canal, "DestCallerIDNum", numero, "DestUniqueid", l.UniqueId, "Linkedid", l.UniqueId)
        Estado(l, Connecting, "100:Trying")
        Dim t As Timer = Nothing
        t = New Timer(Sub()
                          SyncLock Me
                              If llamadas.Contains(l) AndAlso ocupados.Contains(numero) Then
                                  llamadas.Remove(l)
                                  Emitir("DialEnd", "Channel", "SIP/" & ext & "-" & l.Id.ToString("x8"), "DestChannel", l.Canal, "DestUniqueid", l.UniqueId, "DialStatus", "BUSY")
                                  Estado(l, FinSaliente, "486:Busy Here") : Estado(l, Idle, "486:Busy Here")
                              ElseIf llamadas.Contains(l) Then
                                  l.Contestada = True : l.Respuesta = Now
                                  Emitir("DialEnd", "Channel", "SIP/" & ext & "-" & l.Id.ToString("x8"), "DestChannel", l.Canal, "DestCallerIDNum", numero, "DestUniqueid", l.UniqueId, "Linkedid", l.UniqueId, "DialStatus", "ANSWER")
                                  Estado(l, Connected, "200:OK")
                              End If
                          End SyncLock
                          t.Dispose()
                      End Sub, Nothing, 1000, Timeout.Infinite)
    End Sub
    ''' <summary>Places a predictive call to number: the customer answers, joins the queue and an agent (ext, or the first free one) is rung. Returns its Uniqueid.</summary>
    Public Function Llamar(numero As String, Optional ext As String = "") As String
        SyncLock Me
            Dim l = Nueva(numero, True)
            Dim kv = {"Channel", "Local/" & numero & "@from-queue", "DestChannel", l.Canal, "DestCallerIDNum", numero, "ConnectedLineNum", numero, "DestUniqueid", l.UniqueId, "Linkedid", l.UniqueId}
            Emitir("DialBegin", kv)
            Emitir("DialEnd", kv.Concat({"DialStatus", "ANSWER"}).ToArray())
            Emitir("QueueCallerJoin", "Queue", cola, "Channel", l.Canal, "CallerIDNum", numero, "Uniqueid", l.UniqueId, "Position", Esperando().Count.ToString(), "Count", Esperando().Count.ToString())
            If ext <> "" Then Timbrar(l, ext) Else AsignarEsperando()
            Return l.UniqueId
        End SyncLock
    End Function
    ''' <summary>Calls to number answer busy from now on.</summary>
    Public Sub Ocupar(numero As String)
        SyncLock Me
            ocupados.Add(numero)
        End SyncLock
    End Sub
    ''' <summary>The customer on number hangs up.</summary>
    Public Sub Colgar(numero As String)
        SyncLock Me
            For Each l In llamadas.Where(Function(x) x.Numero = numero).ToList()
                Terminar(l, "caller")
            Next
        End SyncLock
    End Sub
    Private Function Esperando() As List(Of Llamada)
        Return llamadas.Where(Function(x) x.Entrante AndAlso Not x.Contestada).ToList()
    End Function
    Private Sub AsignarEsperando()
        For Each l In Esperando().Where(Function(x) x.Ext Is Nothing)
            Dim ext = telefonos.Keys.FirstOrDefault(Function(e) Not pausados.Contains(e) AndAlso Not llamadas.Any(Function(x) x.Ext = e))
            If ext Is Nothing Then Return
            Timbrar(l, ext)
        Next
    End Sub
    Private Sub Timbrar(l As Llamada, ext As String)
        l.Ext = ext : l.Timbre = Now
        Emitir("AgentCalled", "Queue", cola, "AgentCalled", "SIP/" & ext, "Interface", "SIP/" & ext, "MemberName", "SIP/" & ext, "Channel", l.Canal, "CallerIDNum", l.Numero, "Uniqueid", l.UniqueId)
        Estado(l, Offering, "180:Ringing")
    End Sub
    Private Sub Contestar(id As Integer)
        Dim l = llamadas.FirstOrDefault(Function(x) x.Id = id AndAlso x.Entrante AndAlso Not x.Contestada)
        If l Is Nothing Then Return
        l.Contestada = True : l.Respuesta = Now
        Emitir("QueueCallerLeave", "Queue", cola, "Channel", l.Canal, "Uniqueid", l.UniqueId, "Position", "1", "Count", (Esperando().Count).ToString())
        Emitir("AgentConnect", "Queue", cola, "Channel", l.Canal, "Uniqueid", l.UniqueId, "MemberName", "SIP/" & l.Ext, "Interface", "SIP/" & l.Ext,
               "HoldTime", Segundos(l.Entrada, l.Respuesta), "RingTime", Segundos(l.Timbre, l.Respuesta))
        Estado(l, Connected, "200:OK")
    End Sub
    Private Sub Terminar(l As Llamada, quien As String)
        llamadas.Remove(l)
        If l.Entrante AndAlso l.Contestada Then
            Emitir("AgentComplete", "Queue", cola, "Channel", l.Canal, "Uniqueid", l.UniqueId, "MemberName", "SIP/" & l.Ext, "Interface", "SIP/" & l.Ext,
                   "HoldTime", Segundos(l.Entrada, l.Respuesta), "TalkTime", Segundos(l.Respuesta, Now), "Reason", quien)
        ElseIf l.Entrante AndAlso quien = "agent" Then
            ' The agent turned the call down: it waits in the queue for the next free agent.
            Emitir("AgentRingNoAnswer", "Queue", cola, "Channel", l.Canal, "Uniqueid", l.UniqueId, "MemberName", "SIP/" & l.Ext)
            Estado(l, FinEntrante, "603:Decline") : Estado(l, Idle, "603:Decline")
            l.Ext = Nothing : llamadas.Add(l)
            Return
        ElseIf l.Entrante Then
            Emitir("QueueCallerAbandon", "Queue", cola, "Uniqueid", l.UniqueId, "Position", "1", "OriginalPosition", "1", "HoldTime", Segundos(l.Entrada, Now))
        End If
        Emitir("Hangup", "Channel", l.Canal, "Uniqueid", l.UniqueId, "Cause", "16", "Cause-txt", "Normal Clearing")
        Dim texto = If(l.Contestada, "200:OK", "487:Request Terminated")
        Estado(l, If(l.Entrante, FinEntrante, FinSaliente), texto) : Estado(l, Idle, texto)
        AsignarEsperando()
    End Sub
    Private Shared Function Segundos(desde As Date, hasta As Date) As String
        Return CInt(Math.Max(0, (hasta - desde).TotalSeconds)).ToString()
    End Function
End Class

Module AsteriskPrograma
    ' AsteriskStandIn.exe [--port 5038] [--phones 5039] [--user admin] [--secret admin] [--queue 600]; commands also on stdin.
    Sub Main(args As String())
        Dim a = args.ToList()
        Dim arg = Function(k As String, d As String) If(a.IndexOf(k) >= 0, a(a.IndexOf(k) + 1), d)
        Dim s As New AsteriskStandIn(CInt(arg("--port", "5038")), CInt(arg("--phones", "5039")), arg("--user", "admin"), arg("--secret", "admin"), arg("--queue", "600"))
        s.Start()
        Console.WriteLine("listening")
        Do
            Dim l = Console.ReadLine()
            If l Is Nothing Then Thread.Sleep(Timeout.Infinite)
            Dim p = l.Trim().Split(" "c)
            If p(0).ToUpperInvariant() = "CALL" AndAlso p.Length > 1 Then Console.WriteLine(s.Llamar(p(1), If(p.Length > 2, p(2), "")))
            If p(0).ToUpperInvariant() = "END" AndAlso p.Length > 1 Then s.Colgar(p(1))
        Loop
    End Sub
End Module

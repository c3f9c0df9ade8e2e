' Stand-in for Phoner (COM softphone): a small softphone that registers its extension with the PBX stand-in
' (stubs/Asterisk, phone port) and places, answers and hangs up calls there; each state the PBX reports raises
' OnChangeState on the thread that made the phone. Settings (the softphone's own account): NORVINOR_PHONER
' (host:port, default 127.0.0.1:5039), NORVINOR_PHONER_EXT (extension, default 201), NORVINOR_PHONER_REC (folder
' for the recordings, default %TEMP%/Phoner). Calls end with state 11 (incoming) or 12 (outgoing), then Idle.
Imports System.IO
Imports System.Net.Sockets
Imports System.Threading

Namespace Global.Phoner
    Public Enum TCallState
        Idle = 0
        Offering
        Connecting
        Connected
        Disconnecting
        Disconnected
        Hold
        Holding
        Unholding
        Parked
        Conferenced
    End Enum
    Public Enum TDirection
        Incoming = 0
        Outgoing
    End Enum

    Public Class CPhoner
        Public Event OnChangeState(CallID As Integer)

        Private Class Llamada
            Public Estado As TCallState, Direccion As TDirection, Llamante, Llamado, Texto As String, Inicio, Fin As Date
        End Class
        Private ReadOnly llamadas As New Dictionary(Of Integer, Llamada)
        Private ReadOnly contexto As SynchronizationContext = SynchronizationContext.Current
        Private escritor As StreamWriter
        Public ReadOnly Property Extension As String = If(Environment.GetEnvironmentVariable("NORVINOR_PHONER_EXT"), "201")

        Public Sub New()
            Conectar()
        End Sub
        Private Sub Conectar()
            Dim destino = If(Environment.GetEnvironmentVariable("NORVINOR_PHONER"), "127.0.0.1:5039").Split(":"c)
            Try
                Dim c As New TcpClient(destino(0), CInt(destino(1)))
                escritor = New StreamWriter(c.GetStream(), Text.Encoding.ASCII) With {.AutoFlush = True}
                escritor.WriteLine("REGISTER " & Extension)
                Dim r As New StreamReader(c.GetStream(), Text.Encoding.ASCII)
                Dim t As New Thread(Sub() Leer(r)) With {.IsBackground = True}
                t.Start()
            Catch ex As SocketException
                escritor = Nothing
            End Try
        End Sub
        Private Sub Enviar(linea As String)
            If escritor Is Nothing Then Conectar()
            If escritor IsNot Nothing Then escritor.WriteLine(linea)
        End Sub
        Private Sub Leer(r As StreamReader)
            Try
                Do
                    Dim linea = r.ReadLine()
                    If linea Is Nothing Then Exit Do
                    Dim p = linea.Split(New Char() {" "c}, 7)
                    If p(0) <> "STATE" OrElse p.Length < 7 Then Continue Do
                    Dim id = CInt(p(1))
                    SyncLock llamadas
                        If Not llamadas.ContainsKey(id) Then llamadas(id) = New Llamada With {.Inicio = Now}
                        With llamadas(id)
                            .Estado = CType(CInt(p(2)), TCallState) : .Direccion = CType(CInt(p(3)), TDirection)
                            .Llamante = p(4) : .Llamado = p(5) : .Texto = p(6)
                            If .Estado = TCallState.Connected Then .Inicio = Now
                            If .Estado = TCallState.Idle Then .Fin = Now
                        End With
                    End SyncLock
                    If contexto IsNot Nothing Then contexto.Post(Sub(o) RaiseEvent OnChangeState(id), Nothing) Else RaiseEvent OnChangeState(id)
                Loop
            Catch ex As IOException
            End Try
            escritor = Nothing
        End Sub

        ' The softphone's last status text ("code:text") of a call.
        Default Public ReadOnly Property Item(CallID As Integer) As String
            Get
                SyncLock llamadas
                    Return If(llamadas.ContainsKey(CallID), llamadas(CallID).Texto, "")
                End SyncLock
            End Get
        End Property
        Public Function MakeCall(number As String) As Integer
            Enviar("DIAL " & number)
            Return 0
        End Function
        Public Sub AnswerCall(CallID As Integer)
            Enviar("ANSWER " & CallID)
        End Sub
        Public Sub DisconnectCall(CallID As Integer)
            Enviar("HANGUP " & CallID)
        End Sub
        Public Function GetCallInfo(CallID As Integer, ByRef State As TCallState, ByRef Direction As TDirection, ByRef CallerID As String, ByRef CalledID As String) As Boolean
            SyncLock llamadas
                If Not llamadas.ContainsKey(CallID) Then Return False
                With llamadas(CallID)
                    State = .Estado : Direction = .Direccion : CallerID = .Llamante : CalledID = .Llamado
                End With
                Return True
            End SyncLock
        End Function
        ' Writes the recording of an answered call (silence as long as the talk, at most 5 s) as
        ' yyyy_MM_dd_HHmmss_<number>.wav in the recordings folder and gives its path.
        Public Function GetRecordedWAVE(CallID As Integer, ByRef FileName As String) As Boolean
            Dim l As Llamada
            SyncLock llamadas
                If Not llamadas.ContainsKey(CallID) OrElse Not llamadas(CallID).Texto.StartsWith("200") Then Return False
                l = llamadas(CallID)
            End SyncLock
            Dim carpeta = If(Environment.GetEnvironmentVariable("NORVINOR_PHONER_REC"), Path.Combine(Path.GetTempPath(), "Phoner"))
            Directory.CreateDirectory(carpeta)
            Dim otro = If(l.Direccion = TDirection.Incoming, l.Llamante, l.Llamado)
            FileName = Path.Combine(carpeta, l.Inicio.ToString("yyyy_MM_dd_HHmmss") & "_" & otro & ".wav")
            Dim muestras = CInt(8000 * Math.Min(5, Math.Max(0.1, ((If(l.Fin = Nothing, Now, l.Fin)) - l.Inicio).TotalSeconds)))
            Using w As New BinaryWriter(File.Create(FileName))
                w.Write(Text.Encoding.ASCII.GetBytes("RIFF")) : w.Write(36 + muestras * 2) : w.Write(Text.Encoding.ASCII.GetBytes("WAVEfmt "))
                w.Write(16) : w.Write(CShort(1)) : w.Write(CShort(1)) : w.Write(8000) : w.Write(16000) : w.Write(CShort(2)) : w.Write(CShort(16))
                w.Write(Text.Encoding.ASCII.GetBytes("data")) : w.Write(muestras * 2) : w.Write(New Byte(muestras * 2 - 1) {})
            End Using
            Return True
        End Function
    End Class
End Namespace

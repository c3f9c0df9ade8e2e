' Stand-in for Microsoft SQL Server: a TDS 7.4 server on 127.0.0.1 for the program's SqlClient (pre-login without
' encryption, LOGIN7, SQL batches, RPC incl. sp_executesql and stored procedures, TM transactions, attention).
' Statements run on SQLite (Engine.vb, TSql.vb). Any user/password is accepted: it is a local stand-in for the database.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

''' <summary>
''' Serves SQLite through the TDS protocol. Main reads --port, --db and any number of --init
''' options, prepares Engine, and then gives each client accepted on the loopback address a
''' background thread that runs its own Session with a fresh Engine. Session joins packets into
''' whole messages and dispatches them by packet type to a pre-login reply, LoginAck, Batch, Rpc, Tm
''' or an attention reply. It builds each reply with a TW and sends it in packets of at most 4096
''' bytes. RD and TI decode the RPC parameters, and the same TI is used again to write output
''' parameters back.
''' </summary>
Module Program
    Sub Main(args As String())
        Dim port = 14330, db = "crm.db", inits As New List(Of String)
        For i = 0 To args.Length - 2
            Select Case args(i)
                Case "--port" : port = CInt(args(i + 1))
                Case "--db" : db = args(i + 1)
                Case "--init" : inits.Add(args(i + 1))
            End Select
        Next
        Engine.Init(db, inits)
        Dim l As New TcpListener(IPAddress.Loopback, port)
        l.Start()
        Console.WriteLine("listening on 127.0.0.1:" & port)
        Do
            Dim c = l.AcceptTcpClient()
            Dim t As New Threading.Thread(Sub() Call New Session(c).Run())
            t.IsBackground = True : t.Start()
        Loop
    End Sub
End Module

Class TI ' TDS TYPE_INFO
    Public T As Byte, L As Integer, P As Byte, S As Byte
    Sub New(t As Byte, l As Integer, Optional p As Byte = 0, Optional s As Byte = 0)
        Me.T = t : Me.L = l : Me.P = p : Me.S = s
    End Sub
End Class

Class RD ' reader over a message
    Public M As Byte(), P As Integer
    Sub New(m As Byte(), p As Integer)
        Me.M = m : Me.P = p
    End Sub
    Function B() As Byte
        P += 1 : Return M(P - 1)
    End Function
    Function U16() As Integer
        P += 2 : Return BitConverter.ToUInt16(M, P - 2)
    End Function
    Function I32() As Integer
        P += 4 : Return BitConverter.ToInt32(M, P - 4)
    End Function
    Function I64() As Long
        P += 8 : Return BitConverter.ToInt64(M, P - 8)
    End Function
    Function Bytes(n As Integer) As Byte()
        Dim r(n - 1) As Byte
        Array.Copy(M, P, r, 0, n) : P += n : Return r
    End Function
    Function Str(nChars As Integer) As String
        Return Encoding.Unicode.GetString(Bytes(nChars * 2))
    End Function
    Function ReadTI() As TI
        Dim t = B()
        Select Case t
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24 : Return New TI(t, B())
            Case &H6A, &H6C : Return New TI(t, B(), B(), B())
            Case &HE7, &HA7, &HAF, &HEF : Dim l = U16() : P += 5 : Return New TI(t, l)
            Case &HA5, &HAD : Return New TI(t, U16())
            Case &H28 : Return New TI(t, 3)
            Case &H29, &H2A : Return New TI(t, 0, 0, B())
            Case &H63, &H23 : Dim l = I32() : P += 5 : Return New TI(t, l)
            Case &H22 : Return New TI(t, I32())
            Case Else : Throw New Exception("unsupported parameter type 0x" & Hex(t))
        End Select
    End Function
    Function ReadVal(ti As TI) As Object
        Select Case ti.T
            Case &H26, &H68
                Dim n = B()
                If n = 0 Then Return Nothing
                Dim b8 = Bytes(n)
                Select Case n
                    Case 1 : Return CLng(b8(0))
                    Case 2 : Return CLng(BitConverter.ToInt16(b8, 0))
                    Case 4 : Return CLng(BitConverter.ToInt32(b8, 0))
                    Case Else : Return BitConverter.ToInt64(b8, 0)
                End Select
            Case &H6D
                Dim n = B()
                If n = 0 Then Return Nothing
                If n = 4 Then Return CDbl(BitConverter.ToSingle(Bytes(4), 0))
                Return BitConverter.ToDouble(Bytes(8), 0)
            Case &H6A, &H6C
                Dim n = B()
                If n = 0 Then Return Nothing
                Dim sign = B(), mag(15) As Byte
                Array.Copy(Bytes(n - 1), mag, n - 1)
                Return New Decimal(BitConverter.ToInt32(mag, 0), BitConverter.ToInt32(mag, 4), BitConverter.ToInt32(mag, 8), sign = 0, ti.S)
            Case &H6E
                Dim n = B()
                If n = 0 Then Return Nothing
                If n = 4 Then Return I32() / 10000D
                Dim hi = CLng(I32()), lo = CLng(CUInt(I32() And &HFFFFFFFFL))
                Return ((hi << 32) Or lo) / 10000D
            Case &H6F
                Dim n = B()
                If n = 0 Then Return Nothing
                If n = 4 Then Return New DateTime(1900, 1, 1).AddDays(U16()).AddMinutes(U16())
                Dim d = I32(), tk = CLng(CUInt(I32() And &HFFFFFFFFL))
                Return New DateTime(1900, 1, 1).AddDays(d).AddMilliseconds(Math.Round(tk * 10 / 3.0))
            Case &H28, &H2A, &H29
                Dim n = B()
                If n = 0 Then Return Nothing
                Dim tb = If(ti.T = &H28, 0, n - If(ti.T = &H29, 0, 3))
                Dim tm As Long = 0
                For i = 0 To tb - 1 : tm = tm Or (CLng(B()) << (8 * i)) : Next
                tm *= CLng(Math.Pow(10, 7 - ti.S))
                If ti.T = &H29 Then Return New DateTime(2000, 1, 1).AddTicks(tm)
                Dim days = B() Or (CInt(B()) << 8) Or (CInt(B()) << 16)
                Return New DateTime(1, 1, 1).AddDays(days).AddTicks(tm)
            Case &H24
                Dim n = B()
                If n = 0 Then Return Nothing
                Return New Guid(Bytes(16)).ToString()
            Case &H63, &H23, &H22
                Dim n = I32()
                If n = -1 Then Return Nothing
                Return Dec(ti.T, Bytes(n))
            Case Else ' E7 A7 AF EF A5 AD
                If ti.L = &HFFFF Then
                    Dim tot = I64()
                    If tot = -1 Then Return Nothing
                    Dim ms As New MemoryStream
                    Do
                        Dim c = I32()
                        If c = 0 Then Exit Do
                        ms.Write(Bytes(c), 0, c)
                    Loop
                    Return Dec(ti.T, ms.ToArray())
                End If
                Dim l = U16()
                If l = &HFFFF Then Return Nothing
                Return Dec(ti.T, Bytes(l))
        End Select
    End Function
    Shared Function Dec(t As Byte, b As Byte()) As Object
        Select Case t
            Case &HE7, &HEF, &H63 : Return Encoding.Unicode.GetString(b)
            Case &HA7, &HAF, &H23 : Return Encoding.Latin1.GetString(b)
            Case Else : Return b
        End Select
    End Function
End Class

Class TW ' token writer
    Public W As New BinaryWriter(New MemoryStream, Encoding.Unicode)
    Shared ReadOnly Coll As Byte() = {9, 4, &HD0, 0, &H34}
    Sub B(x As Integer)
        W.Write(CByte(x And 255))
    End Sub
    Sub U16(x As Integer)
        W.Write(CUShort(x And &HFFFF))
    End Sub
    Sub BV(s As String) ' B_VARCHAR
        B(s.Length) : W.Write(Encoding.Unicode.GetBytes(s))
    End Sub
    Function ToArray() As Byte()
        W.Flush() : Return CType(W.BaseStream, MemoryStream).ToArray()
    End Function
    Sub Done(status As Integer, cmd As Integer, cnt As Long, Optional tok As Integer = &HFD)
        B(tok) : U16(status) : U16(cmd) : W.Write(cnt)
    End Sub
    Sub Env(t As Integer, nv As Byte(), ov As Byte())
        B(&HE3) : U16(3 + nv.Length + ov.Length) : B(t) : B(nv.Length) : W.Write(nv) : B(ov.Length) : W.Write(ov)
    End Sub
    Sub EnvS(t As Integer, nv As String, ov As String)
        B(&HE3) : U16(3 + 2 * (nv.Length + ov.Length)) : B(t) : BV(nv) : BV(ov)
    End Sub
    Sub Err(msg As String, Optional num As Integer = 50000)
        If msg.Length > 2000 Then msg = msg.Substring(0, 2000)
        B(&HAA) : U16(4 + 1 + 1 + 2 + 2 * msg.Length + 1 + 2 * 3 + 1 + 4)
        W.Write(num) : B(1) : B(16) : U16(msg.Length) : W.Write(Encoding.Unicode.GetBytes(msg)) : BV("CRM") : B(0) : W.Write(1)
    End Sub
    Sub LoginAck()
        EnvS(1, "CRM", "master")
        Env(7, Coll, New Byte() {})
        ' The packet size is always reported as 4096, whatever the client asked for in LOGIN7,
        ' whereas SQL Server negotiates it.
        EnvS(4, "4096", "4096")
        B(&HAD) : U16(1 + 4 + 1 + 2 * 10 + 4) : B(1) : W.Write(New Byte() {&H74, 0, 0, 4}) : BV("SQL Server") : W.Write(New Byte() {12, 0, 0, 0})
        Done(0, 0, 0)
    End Sub
    Sub WTI(t As TI)
        B(t.T)
        Select Case t.T
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24 : B(t.L)
            Case &H6A, &H6C : B(17) : B(t.P) : B(t.S)
            Case &HE7, &HA7, &HAF, &HEF : U16(t.L) : W.Write(Coll)
            Case &HA5, &HAD : U16(t.L)
            Case &H29, &H2A : B(t.S)
        End Select
    End Sub
    Sub WVal(t As TI, v As Object)
        If v Is Nothing OrElse TypeOf v Is DBNull Then WNull(t) : Return
        Dim pos = W.BaseStream.Position
        Try
            WV(t, v)
        Catch ex As Exception
            ' A value that cannot be converted to the column type is sent as NULL, whereas SQL
            ' Server fails the query with a conversion error.
            W.Flush() : W.BaseStream.SetLength(pos) : W.BaseStream.Position = pos : WNull(t)
        End Try
    End Sub
    Sub WNull(t As TI)
        Select Case t.T
            Case &HE7, &HA7, &HA5, &HAD, &HAF, &HEF
                If t.L = &HFFFF Then W.Write(-1L) Else U16(&HFFFF)
            Case Else : B(0)
        End Select
    End Sub
    Sub WV(t As TI, v As Object)
        Dim ic = Globalization.CultureInfo.InvariantCulture
        Select Case t.T
            Case &H26
                Dim x = Convert.ToInt64(v, ic)
                B(t.L)
                For i = 0 To t.L - 1 : B(CInt((x >> (8 * i)) And 255)) : Next
            Case &H68
                Dim x = If(TypeOf v Is String, v.ToString().Trim() = "1" OrElse v.ToString().ToLower() = "true", Convert.ToDouble(v, ic) <> 0)
                B(1) : B(If(x, 1, 0))
            Case &H6D
                If t.L = 4 Then B(4) : W.Write(Convert.ToSingle(v, ic)) Else B(8) : W.Write(Convert.ToDouble(v, ic))
            Case &H6A, &H6C
                Dim d = Math.Round(Convert.ToDecimal(v, ic), t.S)
                Dim m = Decimal.Truncate(Math.Abs(d) * CDec(Math.Pow(10, t.S)))
                Dim bits = Decimal.GetBits(m)
                B(17) : B(If(d < 0, 0, 1)) : W.Write(bits(0)) : W.Write(bits(1)) : W.Write(bits(2)) : W.Write(0)
            Case &H6E
                Dim m = CLng(Convert.ToDecimal(v, ic) * 10000D)
                B(8) : W.Write(CInt(m >> 32)) : W.Write(CInt(m And &HFFFFFFFFL))
            Case &H6F
                Dim d = ToDate(v)
                If t.L = 4 Then
                    B(4) : U16((d.Date - New DateTime(1900, 1, 1)).Days) : U16(CInt(d.TimeOfDay.TotalMinutes))
                Else
                    B(8) : W.Write((d.Date - New DateTime(1900, 1, 1)).Days) : W.Write(CInt(Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3)))
                End If
            Case &H28, &H2A
                Dim d = ToDate(v), tb = If(t.T = &H28, 0, If(t.S <= 2, 3, If(t.S <= 4, 4, 5)))
                B(tb + 3)
                Dim tm = d.TimeOfDay.Ticks \ CLng(Math.Pow(10, 7 - t.S))
                For i = 0 To tb - 1 : B(CInt((tm >> (8 * i)) And 255)) : Next
                Dim days = (d.Date - New DateTime(1, 1, 1)).Days
                B(days) : B(days >> 8) : B(days >> 16)
            Case &H24
                B(16) : W.Write(Guid.Parse(v.ToString()).ToByteArray())
            Case Else
                Dim b As Byte()
                If TypeOf v Is Byte() Then
                    b = v
                ElseIf t.T = &HA7 OrElse t.T = &HAF Then
                    b = Encoding.Latin1.GetBytes(Str(v))
                ElseIf t.T = &HE7 OrElse t.T = &HEF Then
                    b = Encoding.Unicode.GetBytes(Str(v))
                Else
                    b = Encoding.UTF8.GetBytes(Str(v))
                End If
                If t.L = &HFFFF Then
                    W.Write(CLng(b.Length))
                    If b.Length > 0 Then W.Write(b.Length) : W.Write(b)
                    W.Write(0)
                Else
                    U16(b.Length) : W.Write(b)
                End If
        End Select
    End Sub
    Shared Function Str(v As Object) As String
        If TypeOf v Is Double Then Return CDbl(v).ToString(Globalization.CultureInfo.InvariantCulture)
        If TypeOf v Is DateTime Then Return CDate(v).ToString("yyyy-MM-dd HH:mm:ss.fff")
        Return v.ToString()
    End Function
    Shared Function ToDate(v As Object) As DateTime
        If TypeOf v Is DateTime Then Return v
        If v.ToString() = "" Then Return New DateTime(1900, 1, 1)
        Return DateTime.Parse(v.ToString().Replace("T", " "), Globalization.CultureInfo.InvariantCulture)
    End Function
    Sub Result(rs As ResultSet)
        Dim tis As New List(Of TI)
        B(&H81) : U16(rs.Cols.Count)
        For i = 0 To rs.Cols.Count - 1
            Dim t = Engine.ColType(rs, i)
            tis.Add(t)
            ' Each column is sent with user type 0 and flags 1 (nullable), whereas SQL Server
            ' reports each column's real nullability and other flags.
            W.Write(0) : U16(1) : WTI(t) : BV(If(rs.Cols(i), ""))
        Next
        For Each r In rs.Rows
            B(&HD1)
            For i = 0 To tis.Count - 1 : WVal(tis(i), r(i)) : Next
        Next
    End Sub
    Sub Outs(os As List(Of Outcome), tok As Integer)
        For Each o In os
            If o.RS IsNot Nothing Then Result(o.RS)
            Done(If(o.NoCount, 0, &H10) Or 1, If(o.RS IsNot Nothing, &HC1, &HC3), If(o.RS IsNot Nothing, o.RS.Rows.Count, o.Count), tok)
        Next
    End Sub
End Class

Class Session
    Private c As TcpClient, s As NetworkStream, eng As Engine
    Sub New(c As TcpClient)
        Me.c = c : s = c.GetStream()
    End Sub
    Function Fill(b As Byte(), n As Integer) As Boolean
        Dim o = 0
        While o < n
            Dim r = s.Read(b, o, n - o)
            If r <= 0 Then Return False
            o += r
        End While
        Return True
    End Function
    Function ReadMsg(ByRef typ As Byte) As Byte()
        Dim ms As New MemoryStream, h(7) As Byte
        Do
            If Not Fill(h, 8) Then Return Nothing
            typ = h(0)
            Dim n = ((CInt(h(2)) << 8) Or h(3)) - 8
            Dim b(Math.Max(n, 1) - 1) As Byte
            If n > 0 AndAlso Not Fill(b, n) Then Return Nothing
            ms.Write(b, 0, n)
            If (h(1) And 1) = 1 Then Return ms.ToArray()
        Loop
    End Function
    Sub Send(data As Byte())
        Dim o = 0, id = 1
        Do
            Dim n = Math.Min(4096 - 8, data.Length - o)
            Dim last = o + n >= data.Length
            s.Write(New Byte() {4, CByte(If(last, 1, 0)), CByte((n + 8) >> 8), CByte((n + 8) And 255), 0, 0, CByte(id And 255), 0}, 0, 8)
            s.Write(data, o, n)
            o += n : id += 1
            If last Then Exit Do
        Loop
    End Sub
    Sub Run()
        Try
            eng = New Engine()
            Do
                Dim typ As Byte, m = ReadMsg(typ)
                If m Is Nothing Then Exit Do
                Dim w As New TW
                Select Case typ
                    Case &H12 ' PRELOGIN: VERSION, ENCRYPTION=NOT_SUP, INSTOPT, MARS
                        For Each x In New Integer() {0, 0, 21, 0, 6, 1, 0, 27, 0, 1, 2, 0, 28, 0, 1, 4, 0, 29, 0, 1, &HFF, 12, 0, 0, 0, 0, 0, 2, 0, 0}
                            w.B(x)
                        Next
                    Case &H10 : w.LoginAck()
                    Case 1 : Batch(w, Encoding.Unicode.GetString(m, BitConverter.ToInt32(m, 0), m.Length - BitConverter.ToInt32(m, 0)))
                    Case 3 : Rpc(w, m)
                    Case &HE : Tm(w, New RD(m, BitConverter.ToInt32(m, 0)))
                    ' Attention gets a DONE with the attention flag at once, and there is nothing
                    ' to cancel, because each earlier message was already handled to the end
                    ' before this one was read.
                    Case 6 : w.Done(&H20, 0, 0)
                End Select
                Send(w.ToArray())
            Loop
        Catch ex As Exception
            Console.Error.WriteLine("session: " & ex.Message)
        End Try
        If eng IsNot Nothing Then eng.Close()
        c.Close()
    End Sub
    Sub Batch(w As TW, sql As String)
        Dim cx As New Ctx
        Try
            eng.RunBatch(sql, cx)
            w.Outs(cx.Outs, &HFD) : w.Done(0, 0, 0)
        Catch ex As Exception
            Console.Error.WriteLine("error: " & ex.Message) : w.Outs(cx.Outs, &HFD) : w.Err(ex.Message) : w.Done(2, 0, 0)
        End Try
    End Sub
    Sub Rpc(w As TW, m As Byte())
        Dim r As New RD(m, BitConverter.ToInt32(m, 0))
        Dim nl = r.U16(), name As String
        If nl = &HFFFF Then
            name = If(r.U16() = 10, "sp_executesql", "?")
        Else
            name = r.Str(nl)
        End If
        r.U16()
        Dim ps As New List(Of RpcParam)
        While r.P < m.Length
            Dim p As New RpcParam With {.Name = r.Str(r.B()), .Status = r.B()}
            p.Type = r.ReadTI() : p.Value = r.ReadVal(p.Type)
            ps.Add(p)
        End While
        Dim cx As New Ctx
        Try
            Dim ret As Object = 0
            If name.ToLower().EndsWith("sp_executesql") Then
                ' Parameters from the third onward become variables, and the second (the
                ' declaration list) is never checked against them, whereas SQL Server validates
                ' them against that list.
                For i = 2 To ps.Count - 1 : cx.SetVar(ps(i).Name, ps(i).Value) : Next
                eng.RunBatch(ps(0).Value, cx)
            Else
                ret = eng.CallProc(name, ps, cx)
            End If
            w.Outs(cx.Outs, &HFF)
            w.B(&H79) : w.W.Write(CInt(If(ret, 0)))
            For i = 0 To ps.Count - 1
                If (ps(i).Status And 1) = 0 Then Continue For
                w.B(&HAC) : w.U16(i) : w.BV(ps(i).Name) : w.B(1) : w.W.Write(0) : w.U16(1) : w.WTI(ps(i).Type) : w.WVal(ps(i).Type, ps(i).Value)
            Next
            w.Done(0, &HE0, 0, &HFE)
        Catch ex As Exception
            Console.Error.WriteLine("error: " & ex.Message) : w.Outs(cx.Outs, &HFF) : w.Err(ex.Message) : w.Done(2, &HE0, 0, &HFE)
        End Try
    End Sub
    Shared Tid As Long = 1
    Private cur As Byte() = {}
    Sub Tm(w As TW, r As RD)
        Try
            Select Case r.U16()
                Case 5
                    eng.Raw("BEGIN")
                    cur = BitConverter.GetBytes(Threading.Interlocked.Increment(Tid))
                    w.Env(8, cur, New Byte() {})
                Case 7 : eng.Raw("COMMIT") : w.Env(9, New Byte() {}, cur)
                Case 8 : eng.Raw("ROLLBACK") : w.Env(10, New Byte() {}, cur)
            End Select
            w.Done(0, 0, 0)
        Catch ex As Exception
            w.Err(ex.Message) : w.Done(2, 0, 0)
        End Try
    End Sub
End Class

Class RpcParam
    Public Name As String, Status As Byte, Type As TI, Value As Object
End Class

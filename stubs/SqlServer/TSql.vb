' Stand-in for Microsoft SQL Server: T-SQL tokenizer and the rewrite to SQLite of the forms the program sends
' (TOP, OFFSET/FETCH, ISNULL, GETDATE, + on strings, CONVERT/CAST styles 101-126, DATEADD/DATEDIFF/DATEPART/YEAR/MONTH/DAY,
' LEN, CHARINDEX, SUBSTRING, LEFT/RIGHT, (NOLOCK), SCOPE_IDENTITY, @@IDENTITY, [names], N'..', date literals, PIVOT).
Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>
''' Rewrites T-SQL text into SQLite SQL. Tokenize turns the text into Tk tokens, each with a kind K,
''' its text S and an upper-cased copy U. StEnd and CondEnd find where a statement or a condition
''' ends in that token list, and Tr rewrites one token range into SQLite text. Tr builds a list of
''' pieces, recursing into parentheses and handing each function call to Fn, which calls Tr again on
''' every argument. Whether a piece counts as text comes from the instance fields StrCols and Cx,
''' and PIVOT asks Eng for the source's columns.
''' </summary>
Class Tk
    Public K As Char, S As String, U As String ' K: s string, d #date#, i ident, q [ident], v @var, n number, o other
    Sub New(k As Char, s As String)
        Me.K = k : Me.S = s : U = s.ToUpperInvariant()
    End Sub
    Function Txt() As String
        Select Case K
            Case "s"c, "d"c : Return "'" & TSql.NormDate(S, K = "d"c).Replace("'", "''") & "'"
            Case "q"c : Return """" & S & """"
            Case "v"c : Return S.ToLowerInvariant()
            Case Else : Return S
        End Select
    End Function
End Class

Class TSql
    Public Const NowX = "strftime('%Y-%m-%d %H:%M:%f','now','localtime')"
    Shared ReadOnly StmtKw As New HashSet(Of String)({"BEGIN", "SELECT", "INSERT", "UPDATE", "DELETE", "SET", "DECLARE", "RETURN", "EXEC", "EXECUTE", "PRINT", "RAISERROR", "THROW", "IF", "WHILE", "COMMIT", "ROLLBACK", "TRUNCATE"})
    Public StrCols As HashSet(Of String), Cx As Ctx, Eng As Engine

    Shared Function Tokenize(s As String) As List(Of Tk)
        Dim r As New List(Of Tk), i = 0, n = s.Length
        While i < n
            Dim c = s(i)
            If Char.IsWhiteSpace(c) Then
                i += 1
            ElseIf c = "-"c AndAlso i + 1 < n AndAlso s(i + 1) = "-"c Then
                While i < n AndAlso s(i) <> vbLf : i += 1 : End While
            ElseIf c = "/"c AndAlso i + 1 < n AndAlso s(i + 1) = "*"c Then
                Dim j = s.IndexOf("*/", i + 2) : i = If(j < 0, n, j + 2)
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso i + 1 < n AndAlso s(i + 1) = "'"c) Then
                If c <> "'"c Then i += 1
                Dim sb As New StringBuilder : i += 1
                While i < n
                    If s(i) = "'"c Then
                        If i + 1 < n AndAlso s(i + 1) = "'"c Then sb.Append("'"c) : i += 2 : Continue While
                        Exit While
                    End If
                    sb.Append(s(i)) : i += 1
                End While
                i += 1 : r.Add(New Tk("s"c, sb.ToString()))
            ElseIf c = "["c OrElse c = """"c Then
                Dim j = s.IndexOf(If(c = "["c, "]"c, """"c), i + 1)
                If j < 0 Then j = n
                r.Add(New Tk("q"c, s.Substring(i + 1, j - i - 1))) : i = j + 1
            ElseIf c = "#"c AndAlso i + 1 < n AndAlso Char.IsDigit(s(i + 1)) AndAlso s.IndexOf("#"c, i + 1) > 0 Then
                Dim j = s.IndexOf("#"c, i + 1)
                r.Add(New Tk("d"c, s.Substring(i + 1, j - i - 1))) : i = j + 1
            ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "#"c OrElse c = "@"c Then
                Dim j = i + 1
                While j < n AndAlso (Char.IsLetterOrDigit(s(j)) OrElse "_#$@".Contains(s(j))) : j += 1 : End While
                r.Add(New Tk(If(c = "@"c, "v"c, "i"c), s.Substring(i, j - i))) : i = j
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < n AndAlso Char.IsDigit(s(i + 1))) Then
                Dim j = i + 1
                While j < n AndAlso (Char.IsDigit(s(j)) OrElse s(j) = "."c) : j += 1 : End While
                r.Add(New Tk("n"c, s.Substring(i, j - i))) : i = j
            Else
                Dim two = If(i + 1 < n, s.Substring(i, 2), "")
                If {"<=", ">=", "<>", "!=", "||", "!<", "!>"}.Contains(two) Then
                    r.Add(New Tk("o"c, two)) : i += 2
                Else
                    r.Add(New Tk("o"c, c.ToString())) : i += 1
                End If
            End If
        End While
        Return r
    End Function

    Shared Function NormDate(s As String, mdy As Boolean, Optional ymd As Boolean = False) As String
        If ymd AndAlso Regex.IsMatch(s, "^\d{8}$") Then s = s.Substring(0, 4) & "-" & s.Substring(4, 2) & "-" & s.Substring(6)
        Dim m = Regex.Match(s, "^(\d{1,2})[/.-](\d{1,2})[/.-](\d{4})(?:\s+(\d{1,2}):(\d{2})(?::(\d{2})(?:\.(\d{1,3}))?)?)?$")
        Dim y, mo, d As Integer, tm As String = "00:00:00.000"
        If m.Success Then
            y = m.Groups(3).Value : mo = m.Groups(If(mdy, 1, 2)).Value : d = m.Groups(If(mdy, 2, 1)).Value
        Else
            m = Regex.Match(s, "^(\d{4})-(\d{2})-(\d{2})(?:[ T](\d{1,2}):(\d{2})(?::(\d{2})(?:\.(\d{1,3}))?)?)?$")
            If Not m.Success Then Return s
            y = m.Groups(1).Value : mo = m.Groups(2).Value : d = m.Groups(3).Value
        End If
        If mo < 1 OrElse mo > 12 OrElse d < 1 OrElse d > 31 Then Return s
        If m.Groups(4).Success Then tm = CInt(m.Groups(4).Value).ToString("00") & ":" & m.Groups(5).Value & ":" & If(m.Groups(6).Success, m.Groups(6).Value, "00") & "." & If(m.Groups(7).Success, m.Groups(7).Value.PadRight(3, "0"c), "000")
        Return y.ToString("0000") & "-" & mo.ToString("00") & "-" & d.ToString("00") & " " & tm
    End Function

    Shared Function Match(t As List(Of Tk), i As Integer) As Integer ' index of the ")" closing t(i) = "("
        Dim d = 0
        For j = i To t.Count - 1
            If t(j).K = "o"c AndAlso t(j).S = "(" Then d += 1
            If t(j).K = "o"c AndAlso t(j).S = ")" Then d -= 1 : If d = 0 Then Return j
        Next
        Return t.Count
    End Function
    Shared Function Args(t As List(Of Tk), a As Integer, b As Integer) As List(Of Integer()) ' [a,b) split at top-level commas
        Dim r As New List(Of Integer()), d = 0, s = a
        For j = a To b - 1
            If t(j).K = "o"c Then
                If t(j).S = "(" Then d += 1
                If t(j).S = ")" Then d -= 1
                If t(j).S = "," AndAlso d = 0 Then r.Add({s, j}) : s = j + 1
            End If
        Next
        If b > a Then r.Add({s, b})
        Return r
    End Function
    Shared Function Raw(t As List(Of Tk), a As Integer, b As Integer) As String
        Return String.Join("", t.Skip(a).Take(b - a).Select(Function(x) x.U))
    End Function
    Shared Function IsO(t As List(Of Tk), i As Integer, s As String) As Boolean
        Return i < t.Count AndAlso t(i).K = "o"c AndAlso t(i).S = s
    End Function

    Class Pc
        Public X As String, Str As Boolean, Plus As Boolean, Lit As Tk
    End Class

    Function Tr(t As List(Of Tk), a As Integer, b As Integer, Optional ByRef isStr As Boolean = False) As String
        Dim P As New List(Of Pc), i = a, top As String = Nothing
        While i < b
            Dim k = t(i), pc As New Pc
            If k.K = "o"c AndAlso k.S = "(" Then
                Dim j = Math.Min(Match(t, i), b)
                ' Table hints like (NOLOCK) are dropped and change nothing here, whereas in SQL
                ' Server NOLOCK makes the read see uncommitted rows.
                If i + 1 < b AndAlso t(i + 1).U = "NOLOCK" Then i = j + 1 : Continue While
                Dim st As Boolean
                pc.X = "(" & Tr(t, i + 1, j, st) & ")" : pc.Str = st : i = j + 1
            ElseIf k.U = "PIVOT" AndAlso IsO(t, i + 1, "(") AndAlso P.Count > 0 Then ' src PIVOT (AGG(v) FOR c IN ([x], ...)) -> grouped subquery
                Dim j = Match(t, i + 1), f = i + 2
                While t(f).U <> "FOR" : f += 1 : End While
                Dim v = t(i + 4).S, c = t(f + 1).S, src = P(P.Count - 1).X
                Dim rest = Eng.ColsOf(src).Where(Function(x) Not x.Equals(v, StringComparison.OrdinalIgnoreCase) AndAlso Not x.Equals(c, StringComparison.OrdinalIgnoreCase)).Select(Function(x) """" & x & """").ToList()
                Dim pv = Args(t, f + 4, Match(t, f + 3)).Select(Function(x) t(i + 2).S & "(CASE WHEN """ & c & """='" & t(x(0)).S.Replace("'", "''") & "' THEN " & Tr(t, i + 4, f - 1) & " END) AS """ & t(x(0)).S & """")
                P(P.Count - 1).X = "(SELECT " & String.Join(",", rest.Concat(pv)) & " FROM " & src & " GROUP BY " & String.Join(",", rest) & ")"
                i = j + 1 : Continue While
            ElseIf k.K = "i"c AndAlso k.U <> "TOP" AndAlso IsO(t, i + 1, "(") AndAlso i + 1 < b AndAlso Not (k.U <> "WITH" AndAlso i + 2 < b AndAlso t(i + 2).U = "NOLOCK") Then
                Dim j = Math.Min(Match(t, i + 1), b)
                If k.U = "WITH" AndAlso i + 2 < t.Count AndAlso t(i + 2).U = "NOLOCK" Then i = j + 1 : Continue While
                pc.X = Fn(k, t, Args(t, i + 2, j), pc.Str) : i = j + 1
            ElseIf k.K = "i"c AndAlso k.U = "TOP" AndAlso i + 1 < b Then
                If IsO(t, i + 1, "(") Then top = t(i + 2).Txt() : i += 4 Else top = t(i + 1).Txt() : i += 2
                ' PERCENT is skipped, so TOP 10 PERCENT returns 10 rows, whereas SQL Server
                ' returns 10 percent of the rows.
                If i < b AndAlso t(i).U = "PERCENT" Then i += 1
                Continue While
            ElseIf k.K = "i"c AndAlso k.U = "OFFSET" AndAlso i + 1 < b Then
                Dim off = t(i + 1).Txt() : i += 2
                If i < b AndAlso (t(i).U = "ROWS" OrElse t(i).U = "ROW") Then i += 1
                Dim lim = "-1"
                If i < b AndAlso t(i).U = "FETCH" Then lim = t(i + 2).Txt() : i += 5
                pc.X = "LIMIT " & lim & " OFFSET " & off
            ElseIf k.K = "i"c AndAlso (k.U = "DELETE" OrElse k.U = "INSERT") AndAlso i + 1 < b AndAlso (i = 0 OrElse t(i - 1).U <> "ON") AndAlso (t(i + 1).K = "q"c OrElse (t(i + 1).K = "i"c AndAlso t(i + 1).U <> "FROM" AndAlso t(i + 1).U <> "INTO")) Then
                pc.X = k.S & If(k.U = "DELETE", " FROM", " INTO") : i += 1
            ElseIf k.K = "i"c AndAlso k.U = "COLLATE" Then
                ' The COLLATE clause and its collation name are dropped, so comparisons use
                ' SQLite's own collation rather than the named one.
                i += 2 : Continue While
            ElseIf k.K = "i"c AndAlso (k.U = "CLUSTERED" OrElse k.U = "NONCLUSTERED") Then
                i += 1 : Continue While
            ElseIf k.K = "i"c AndAlso k.U = "CURRENT_TIMESTAMP" Then
                pc.X = NowX : i += 1
            ElseIf k.K = "v"c Then
                Select Case k.U
                    Case "@@IDENTITY" : pc.X = "last_insert_rowid()"
                    Case "@@ROWCOUNT" : pc.X = "@__rowcount"
                    ' These are fixed at 0, whereas SQL Server reports the last error number and
                    ' the count of open transactions.
                    Case "@@ERROR", "@@TRANCOUNT" : pc.X = "0"
                    Case Else : pc.X = k.Txt() : pc.Str = Cx IsNot Nothing AndAlso Cx.IsStr(k.S)
                End Select
                i += 1
            ElseIf k.K = "i"c OrElse k.K = "q"c Then
                Dim parts As New List(Of String), last = k.S
                Do
                    If Not (t(i).U = "DBO" AndAlso IsO(t, i + 1, ".")) Then parts.Add(t(i).Txt())
                    last = t(i).S : i += 1
                    If i + 1 < b AndAlso IsO(t, i, ".") AndAlso (t(i + 1).K = "i"c OrElse t(i + 1).K = "q"c OrElse IsO(t, i + 1, "*")) Then
                        i += 1
                        If IsO(t, i, "*") Then parts.Add("*") : i += 1 : Exit Do
                    Else
                        Exit Do
                    End If
                Loop
                pc.X = String.Join(".", parts) : pc.Str = StrCols IsNot Nothing AndAlso StrCols.Contains(last)
            Else
                pc.X = k.Txt() : pc.Str = k.K = "s"c OrElse k.K = "d"c : pc.Plus = k.K = "o"c AndAlso k.S = "+" : pc.Lit = If(k.K = "s"c, k, Nothing) : i += 1
            End If
            P.Add(pc)
        End While
        ' a date-looking literal compared with a text expression stays text (as SQL Server compares it)
        Dim cmp = Function(q As Integer, o As Integer) q + 2 * o >= 0 AndAlso q + 2 * o < P.Count AndAlso {"=", "<>", "!=", "<", ">", "<=", ">="}.Contains(P(q + o).X) AndAlso P(q + 2 * o).Str AndAlso P(q + 2 * o).Lit Is Nothing
        For q = 0 To P.Count - 1
            If P(q).Lit IsNot Nothing AndAlso (cmp(q, -1) OrElse cmp(q, 1)) Then P(q).X = "'" & P(q).Lit.S.Replace("'", "''") & "'"
        Next
        ' + between strings -> ||
        isStr = P.Count = 1 AndAlso P(0).Str
        Dim s0 = 0
        While s0 < P.Count
            Dim e = s0
            While e + 2 < P.Count AndAlso P(e + 1).Plus AndAlso Not P(e + 2).Plus : e += 2 : End While
            If e > s0 Then
                Dim anyS = False
                For q = s0 To e Step 2 : anyS = anyS Or P(q).Str : Next
                If anyS Then
                    For q = s0 + 1 To e Step 2 : P(q).X = "||" : Next
                    If s0 = 0 AndAlso e = P.Count - 1 Then isStr = True
                End If
            End If
            s0 = e + 1
        End While
        Dim r = String.Join(" ", P.Select(Function(x) x.X))
        If top IsNot Nothing Then r &= " LIMIT " & top
        Return r
    End Function

    Shared Function DFmt(part As String) As String
        Select Case part
            Case "YEAR", "YY", "YYYY" : Return "%Y"
            Case "MONTH", "MM", "M" : Return "%m"
            Case "DAY", "DD", "D" : Return "%d"
            Case "HOUR", "HH" : Return "%H"
            Case "MINUTE", "MI", "N" : Return "%M"
            Case "SECOND", "SS", "S" : Return "%S"
            Case "DAYOFYEAR", "DY", "Y" : Return "%j"
            Case "WEEK", "WK", "WW" : Return "%W"
            Case Else : Return "%w"
        End Select
    End Function

    Function Fn(k As Tk, t As List(Of Tk), ar As List(Of Integer()), ByRef isStr As Boolean) As String
        Dim A = ar.Select(Function(x) Tr(t, x(0), x(1))).ToList()
        Dim Ar0 = If(ar.Count > 0, Raw(t, ar(0)(0), ar(0)(1)), "")
        Select Case k.U
            Case "ISNULL", "COALESCE"
                Dim anyS = False
                For Each x In ar
                    Dim s As Boolean : Tr(t, x(0), x(1), s) : anyS = anyS Or s
                Next
                isStr = anyS : Return If(A.Count = 2, "IFNULL(", "COALESCE(") & String.Join(",", A) & ")"
            Case "GETDATE", "SYSDATETIME", "GETUTCDATE" : Return NowX
            Case "LEN" : Return "length(rtrim(" & A(0) & "))"
            ' SQLite's length counts characters for text, whereas DATALENGTH in SQL Server counts
            ' bytes, two per nvarchar character.
            Case "DATALENGTH" : Return "length(" & A(0) & ")"
            Case "CHARINDEX"
                If A.Count > 2 Then Return "(CASE WHEN instr(substr(" & A(1) & "," & A(2) & ")," & A(0) & ")>0 THEN instr(substr(" & A(1) & "," & A(2) & ")," & A(0) & ")+(" & A(2) & ")-1 ELSE 0 END)"
                Return "instr(" & A(1) & "," & A(0) & ")"
            Case "SUBSTRING" : isStr = True : Return "substr(" & String.Join(",", A) & ")"
            Case "LEFT" : isStr = True : Return "substr(" & A(0) & ",1," & A(1) & ")"
            Case "RIGHT" : isStr = True : Return "substr(" & A(0) & ",-(" & A(1) & "))"
            Case "YEAR" : Return "CAST(strftime('%Y'," & A(0) & ") AS INTEGER)"
            Case "MONTH" : Return "CAST(strftime('%m'," & A(0) & ") AS INTEGER)"
            Case "DAY" : Return "CAST(strftime('%d'," & A(0) & ") AS INTEGER)"
            Case "DATEPART"
                Dim f = DFmt(Ar0)
                Return "(CAST(strftime('" & f & "'," & A(1) & ") AS INTEGER)" & If(f = "%w" OrElse f = "%W", "+1", "") & ")"
            Case "DATEADD"
                Dim u = DFmt(Ar0), n = "(" & A(1) & ")"
                If u = "%W" Then n = "(" & A(1) & ")*7"
                Dim unit = If(u = "%Y", " years", If(u = "%m", " months", If(u = "%H", " hours", If(u = "%M", " minutes", If(u = "%S", " seconds", " days")))))
                Return "strftime('%Y-%m-%d %H:%M:%f'," & A(2) & "," & n & "||'" & unit & "')"
            Case "DATEDIFF"
                Dim u = DFmt(Ar0), x = A(1), y = A(2)
                Select Case u
                    Case "%Y" : Return "(strftime('%Y'," & y & ")-strftime('%Y'," & x & "))"
                    Case "%m" : Return "((strftime('%Y'," & y & ")-strftime('%Y'," & x & "))*12+strftime('%m'," & y & ")-strftime('%m'," & x & "))"
                    Case "%H" : Return "CAST(round((julianday(strftime('%Y-%m-%d %H:00'," & y & "))-julianday(strftime('%Y-%m-%d %H:00'," & x & ")))*24) AS INTEGER)"
                    Case "%M" : Return "CAST(round((julianday(strftime('%Y-%m-%d %H:%M'," & y & "))-julianday(strftime('%Y-%m-%d %H:%M'," & x & ")))*1440) AS INTEGER)"
                    Case "%S" : Return "CAST(round((julianday(strftime('%Y-%m-%d %H:%M:%S'," & y & "))-julianday(strftime('%Y-%m-%d %H:%M:%S'," & x & ")))*86400) AS INTEGER)"
                    ' Weeks are whole days divided by 7, whereas SQL Server counts the week
                    ' boundaries crossed: from a Saturday to the next Sunday this gives 1/7 = 0,
                    ' where SQL Server gives 1.
                    Case "%W" : Return "(CAST(julianday(date(" & y & "))-julianday(date(" & x & ")) AS INTEGER)/7)"
                    Case Else : Return "CAST(julianday(date(" & y & "))-julianday(date(" & x & ")) AS INTEGER)"
                End Select
            Case "CONVERT"
                Dim r As String
                If A.Count > 2 AndAlso Not Ar0.StartsWith("DATE") AndAlso Not Ar0.StartsWith("SMALLDATE") Then
                    Dim f As String
                    Select Case A(2).Trim()
                        Case "101" : f = "%m/%d/%Y"
                        Case "102" : f = "%Y.%m.%d"
                        Case "103" : f = "%d/%m/%Y"
                        Case "104" : f = "%d.%m.%Y"
                        Case "105" : f = "%d-%m-%Y"
                        Case "108", "8" : f = "%H:%M:%S"
                        Case "112" : f = "%Y%m%d"
                        Case "120", "20" : f = "%Y-%m-%d %H:%M:%S"
                        Case "23" : f = "%Y-%m-%d"
                        Case "126" : f = If(Raw(t, ar(1)(0), ar(1)(1)).Contains("ASDATE)"), "%Y-%m-%d", "%Y-%m-%dT%H:%M:%f")
                        Case Else : f = "%Y-%m-%d %H:%M:%f"
                    End Select
                    r = "strftime('" & f & "'," & A(1) & ")"
                Else
                    r = CastX(A(1), Ar0, If(A.Count > 2, A(2).Trim(), "0"))
                End If
                isStr = Ar0.Contains("CHAR") OrElse Ar0.Contains("TEXT")
                Dim m = Regex.Match(Ar0, "CHAR\((\d+)\)")
                Return If(m.Success, "substr(" & r & ",1," & m.Groups(1).Value & ")", r)
            Case "CAST"
                Dim x = ar(0), j = x(0), d = 0
                While j < x(1) AndAlso Not (d = 0 AndAlso t(j).U = "AS")
                    If IsO(t, j, "(") Then d += 1
                    If IsO(t, j, ")") Then d -= 1
                    j += 1
                End While
                Dim ty = Raw(t, j + 1, x(1))
                isStr = ty.Contains("CHAR") OrElse ty.Contains("TEXT")
                Return CastX(Tr(t, x(0), j), ty)
            ' IDENT_CURRENT ignores its table argument and gives this connection's last inserted
            ' rowid, whereas SQL Server gives the last identity generated for that table by any
            ' session.
            Case "SCOPE_IDENTITY", "IDENT_CURRENT" : Return "last_insert_rowid()"
            ' This gives 32 lowercase hex digits with no hyphens, unlike SQL Server's NEWID, which
            ' gives the 36-character hyphenated form.
            Case "NEWID" : Return "lower(hex(randomblob(16)))"
            Case "FORMAT"
                isStr = True
                Dim pt = If(ar.Count > 1 AndAlso t(ar(1)(0)).K = "s"c, t(ar(1)(0)).S, "")
                If Regex.IsMatch(pt, "[yMdHhms]") Then Return "strftime('" & pt.Replace("yyyy", "%Y").Replace("MM", "%m").Replace("dd", "%d").Replace("HH", "%H").Replace("mm", "%M").Replace("ss", "%S") & "'," & A(0) & ")"
                Return If(pt.Contains("."), "CAST(" & A(0) & " AS TEXT)", "CAST(CAST(round(" & A(0) & ") AS INTEGER) AS TEXT)")
            ' Only EngineEdition is answered, with a fixed 3, and every other property gives NULL
            ' here, where SQL Server returns a value.
            Case "SERVERPROPERTY" : Return "(CASE WHEN upper(" & A(0) & ")='ENGINEEDITION' THEN 3 END)"
            Case "DB_ID" : Return "1"
            ' The optional object-type argument is ignored, and the result is an SQLite rowid from
            ' sqlite_master, not a SQL Server object id.
            Case "OBJECT_ID" : Return "(SELECT rowid FROM sqlite_master WHERE lower(name)=lower(replace(replace(replace(" & A(0) & ",'dbo.',''),'[',''),']','')))"
            Case "UPPER", "LOWER", "LTRIM", "RTRIM", "REPLACE", "STR", "TRIM" : isStr = True
        End Select
        Return k.Txt() & "(" & String.Join(",", A) & ")"
    End Function

    Shared Function CastX(e As String, ty As String, Optional st As String = "0") As String
        If ty = "DATE" Then Return "strftime('%Y-%m-%d 00:00:00.000',todate(" & e & "," & st & "))"
        If ty.StartsWith("DATETIME") OrElse ty = "SMALLDATETIME" Then Return "strftime('%Y-%m-%d %H:%M:%f',todate(" & e & "," & st & "))"
        If ty.StartsWith("TIME") Then Return "strftime('%H:%M:%S'," & e & ")"
        If ty.Contains("CHAR") OrElse ty.Contains("TEXT") OrElse ty = "UNIQUEIDENTIFIER" Then Return "CAST(" & e & " AS TEXT)"
        If ty = "BIT" Then Return "CAST(" & e & " AS BIT)"
        If ty.Contains("INT") Then Return "CAST(" & e & " AS INTEGER)"
        If ty.StartsWith("DEC") OrElse ty.StartsWith("NUM") OrElse ty.Contains("MONEY") OrElse ty = "FLOAT" OrElse ty = "REAL" Then Return "CAST(" & e & " AS REAL)"
        Return e
    End Function

    ' end of the statement starting at t(i) (exclusive)
    Shared Function StEnd(t As List(Of Tk), i As Integer, n As Integer) As Integer
        Dim first = t(i).U, d = 0, cs = 0, vals = False, sets = 0
        If first = "BEGIN" OrElse first = "COMMIT" OrElse first = "ROLLBACK" Then
            Dim j0 = i + 1
            If j0 < n AndAlso (t(j0).U = "TRAN" OrElse t(j0).U = "TRANSACTION") Then j0 += 1
            If j0 < n AndAlso (t(j0).K = "i"c AndAlso Not StmtKw.Contains(t(j0).U) AndAlso t(j0).U <> "END" AndAlso t(j0).U <> "ELSE") Then j0 += 1
            Return j0
        End If
        For j = i + 1 To n - 1
            Dim k = t(j)
            If k.K = "o"c Then
                If k.S = "(" Then d += 1
                If k.S = ")" Then d -= 1
                If k.S = ";" AndAlso d = 0 Then Return j
                Continue For
            End If
            If d <> 0 OrElse k.K <> "i"c Then Continue For
            Select Case k.U
                Case "CASE" : cs += 1
                Case "END" : If cs > 0 Then cs -= 1 Else Return j
                Case "ELSE" : If cs = 0 Then Return j
                Case "VALUES" : vals = True
                Case "SELECT"
                    If first = "CREATE" OrElse first = "ALTER" Then Continue For
                    Dim pv = t(j - 1).U
                    If pv = "UNION" OrElse pv = "ALL" OrElse pv = "EXCEPT" OrElse pv = "INTERSECT" Then Continue For
                    If (first = "INSERT" OrElse first = "WITH") AndAlso Not vals Then vals = True : Continue For
                    Return j
                Case "SET"
                    sets += 1
                    If (first <> "UPDATE" OrElse sets > 1) AndAlso first <> "CREATE" AndAlso first <> "ALTER" Then Return j
                Case "UPDATE", "DELETE" : If t(j - 1).U <> "ON" AndAlso t(j - 1).U <> "FOR" Then Return j
                Case "CREATE", "INSERT", "DECLARE", "IF", "BEGIN", "RETURN", "EXEC", "EXECUTE", "PRINT", "RAISERROR", "THROW", "WHILE", "COMMIT", "ROLLBACK", "DROP", "TRUNCATE"
                    If (first = "CREATE" OrElse first = "ALTER") AndAlso k.U <> "CREATE" AndAlso k.U <> "INSERT" AndAlso k.U <> "IF" Then Continue For
                    Return j
            End Select
        Next
        Return n
    End Function

    Shared Function CondEnd(t As List(Of Tk), i As Integer, n As Integer) As Integer
        Dim d = 0
        For j = i To n - 1
            If IsO(t, j, "(") Then d += 1
            If IsO(t, j, ")") Then d -= 1
            If d = 0 AndAlso t(j).K = "i"c AndAlso StmtKw.Contains(t(j).U) Then Return j
        Next
        Return n
    End Function
End Class

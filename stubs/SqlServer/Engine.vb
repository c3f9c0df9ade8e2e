' Stand-in for Microsoft SQL Server: runs the statements on SQLite (Microsoft.Data.Sqlite) and interprets batches and
' stored procedures. Subset interpreted (write procedures to it):
'   CREATE [OR ALTER] PROC[EDURE] name [(] @p TYPE [= default] [OUTPUT|OUT], ... [)] AS [BEGIN] body [END]  (one per GO batch;
'   stored in table __procs, run when called by RPC or EXEC).  Body / batch statements:
'   SET NOCOUNT ON|OFF; DECLARE @v TYPE [= expr] [, ...]; SET @v = expr; SELECT @v = expr [, @w = expr] [FROM ...];
'   IF [NOT] EXISTS(...) | IF expr  statement | BEGIN ... END  [ELSE statement | BEGIN ... END];
'   INSERT / UPDATE / DELETE / SELECT (each SELECT returning rows is a result set); RETURN [expr];
'   EXEC [@r =] name [@p =] expr [OUTPUT], ...; BEGIN TRAN / COMMIT / ROLLBACK; RAISERROR('msg', 16, 1); THROW n, 'msg', s.
'   Expressions are rewritten by TSql.vb and evaluated by SQLite; @variables become SQLite parameters.
'   Not supported: WHILE, cursors, #temp tables, table variables, TRY/CATCH, dynamic SQL (other than sp_executesql).
' Scripts: CREATE TABLE (IDENTITY -> INTEGER PRIMARY KEY AUTOINCREMENT, declared type names kept for result typing),
'   CREATE VIEW / INDEX, ALTER TABLE ADD, DROP, INSERT; SET IDENTITY_INSERT and other SET options are ignored.
' Gaps: no UPDATE/DELETE with joins, MERGE, STUFF (CTEs go to SQLite as they are); '+' is string concatenation only when an operand is a literal,
'   a string function/variable or a column that is text in every table; RAISERROR text is not formatted; text-batch
'   BEGIN TRAN/COMMIT send no ENVCHANGE (use SqlTransaction); DATEADD(month) past month end rolls over like SQLite.
Imports System.IO
Imports System.Text.RegularExpressions
Imports Microsoft.Data.Sqlite

Class ResultSet
    Public Cols As New List(Of String), Decl As New List(Of String), Rows As New List(Of Object())
End Class

Class Outcome
    Public RS As ResultSet, Count As Long, NoCount As Boolean
End Class

Class Ctx
    Public V As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
    Public Ty As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Public Outs As New List(Of Outcome), NoCount As Boolean, Done As Boolean, Ret As Object, LastCount As Long
    Sub SetVar(n As String, x As Object)
        V(If(n.StartsWith("@"), n, "@" & n)) = x
    End Sub
    Sub Put(n As String, x As Object) ' a DATE/DATETIME variable holds the stored date text
        Dim t As String = Nothing
        If TypeOf x Is String AndAlso Ty.TryGetValue(n, t) AndAlso (t.StartsWith("DATE") OrElse t = "SMALLDATETIME") Then x = TSql.NormDate(x, False, True)
        V(n) = x
    End Sub
    Function IsStr(n As String) As Boolean
        Dim t As String = Nothing, x As Object = Nothing
        If Ty.TryGetValue(n, t) Then Return t.Contains("CHAR") OrElse t.Contains("TEXT")
        Return V.TryGetValue(n, x) AndAlso TypeOf x Is String
    End Function
End Class

Class Engine
    Shared DbPath As String, StrCols As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
    Shared ReadOnly DateRx As New Regex("^\d{4}-\d{2}-\d{2} \d{2}:\d{2}:\d{2}(\.\d{1,3})?$")
    Public Cn As SqliteConnection

    Sub New()
        Cn = New SqliteConnection("Data Source=" & DbPath & ";Default Timeout=30;Pooling=False")
        Cn.Open()
        ' SQL Server's default collation is case-insensitive beyond ASCII
        Cn.CreateCollation("NOCASE", Function(x As String, y As String) String.Compare(x, y, StringComparison.OrdinalIgnoreCase))
        Cn.CreateFunction("upper", Function(x As Object) If(TypeOf x Is String, CStr(x).ToUpperInvariant(), x))
        Cn.CreateFunction("lower", Function(x As Object) If(TypeOf x Is String, CStr(x).ToLowerInvariant(), x))
        Cn.CreateFunction("like", Function(p As String, x As String) If(p Is Nothing OrElse x Is Nothing, CType(Nothing, Object), If(LikeRx(p).IsMatch(x), 1L, 0L)))
        Cn.CreateFunction("todate", Function(x As Object, st As Object) If(TypeOf x Is String, TSql.NormDate(x, Convert.ToString(st) = "101", True), x))
        Cn.CreateFunction("isnumeric", Function(x As Object) If(x IsNot Nothing AndAlso Double.TryParse(Convert.ToString(x, Globalization.CultureInfo.InvariantCulture), Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, Nothing), 1L, 0L))
        Raw("PRAGMA busy_timeout=20000")
        Raw("ATTACH ':memory:' AS information_schema")
        Raw("CREATE TABLE information_schema.columns(TABLE_CATALOG TEXT, TABLE_SCHEMA TEXT, TABLE_NAME TEXT COLLATE NOCASE, COLUMN_NAME TEXT COLLATE NOCASE, ORDINAL_POSITION INT, DATA_TYPE TEXT, CHARACTER_MAXIMUM_LENGTH INT, IS_NULLABLE TEXT)")
    End Sub
    Shared Likes As New Concurrent.ConcurrentDictionary(Of String, Regex)
    Shared Function LikeRx(p As String) As Regex
        Return Likes.GetOrAdd(p, Function(k) New Regex("^" & Regex.Replace(k, "\[[^\]]*\]|%|_|[^%_\[]+", Function(m) If(m.Value = "%", ".*", If(m.Value = "_", ".", If(m.Value.StartsWith("["), m.Value, Regex.Escape(m.Value))))) & "$", RegexOptions.IgnoreCase Or RegexOptions.Singleline))
    End Function
    Sub Close()
        Cn.Dispose()
    End Sub

    Shared Sub Init(db As String, inits As List(Of String))
        DbPath = db
        Dim fresh = Not File.Exists(db), e As New Engine()
        e.Raw("PRAGMA journal_mode=WAL")
        e.Raw("CREATE TABLE IF NOT EXISTS __procs(name TEXT PRIMARY KEY COLLATE NOCASE, src TEXT)")
        If fresh Then
            For Each f In inits
                Dim n = 0
                For Each b In Regex.Split(File.ReadAllText(f), "^\s*GO\s*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
                    n += 1
                    If b.Trim() = "" Then Continue For
                    Try
                        e.RunBatch(b, New Ctx)
                    Catch ex As Exception
                        Console.Error.WriteLine(f & " batch " & n & ": " & ex.Message)
                    End Try
                Next
                e.LoadCols()
            Next
        End If
        e.LoadCols() : e.Close()
    End Sub

    Sub LoadCols()
        Dim s As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase), nn As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        For Each r In Exec("SELECT p.name, upper(p.type) FROM sqlite_master m, pragma_table_info(m.name) p WHERE m.type='table'", Nothing).RS.Rows
            If CStr(r(1)).Contains("CHAR") OrElse CStr(r(1)).Contains("TEXT") Then s.Add(r(0)) Else nn.Add(r(0))
        Next
        s.ExceptWith(nn)
        StrCols = s
    End Sub

    Sub Raw(sql As String)
        Using c = Cn.CreateCommand()
            c.CommandText = sql : c.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Decimal and Single values are bound as Double, so a decimal with more significant digits
    ''' than a Double holds loses them, while SQL Server keeps decimal parameters exact.
    ''' </summary>
    Shared Function Bind(v As Object) As Object
        If v Is Nothing Then Return DBNull.Value
        If TypeOf v Is DateTime Then Return CDate(v).ToString("yyyy-MM-dd HH:mm:ss.fff")
        If TypeOf v Is Boolean Then Return If(CBool(v), 1L, 0L)
        If TypeOf v Is Decimal OrElse TypeOf v Is Single Then Return CDbl(v)
        Return v
    End Function

    Function Exec(sql As String, cx As Ctx) As Outcome
        If sql.IndexOf("information_schema", StringComparison.OrdinalIgnoreCase) >= 0 Then
            Raw("DELETE FROM information_schema.columns")
            Raw("INSERT INTO information_schema.columns SELECT 'CRM','dbo',m.name,p.name,p.cid+1,lower(CASE WHEN instr(p.type,'(')>0 THEN substr(p.type,1,instr(p.type,'(')-1) ELSE p.type END),CASE WHEN upper(p.type) LIKE '%CHAR(%' THEN CAST(substr(p.type,instr(p.type,'(')+1) AS INTEGER) END,CASE WHEN p.""notnull"" THEN 'NO' ELSE 'YES' END FROM main.sqlite_master m, pragma_table_info(m.name,'main') p WHERE m.type IN ('table','view') AND m.name NOT LIKE 'sqlite%' AND m.name<>'__procs'")
        End If
        Using c = Cn.CreateCommand()
            c.CommandText = sql
            For Each m As Match In Regex.Matches(sql, "@[\w#$@]+")
                Dim n = m.Value.ToLowerInvariant(), v As Object = Nothing
                If c.Parameters.Contains(n) Then Continue For
                ' A variable that was never declared is bound as NULL here, whereas SQL Server
                ' rejects the batch with "Must declare the scalar variable".
                If cx IsNot Nothing Then cx.V.TryGetValue(n, v)
                If n = "@__rowcount" AndAlso cx IsNot Nothing Then v = cx.LastCount
                c.Parameters.AddWithValue(n, Bind(v))
            Next
            Dim o As New Outcome With {.NoCount = cx IsNot Nothing AndAlso cx.NoCount}
            Using r = c.ExecuteReader()
                If r.FieldCount > 0 Then
                    o.RS = New ResultSet
                    Dim st As SQLitePCL.sqlite3_stmt = Nothing, tail As String = Nothing
                    SQLitePCL.raw.sqlite3_prepare_v2(Cn.Handle, sql, st, tail)
                    Dim sel = Regex.Match(sql, "\bselect\b(.*?)\bfrom\b", RegexOptions.IgnoreCase Or RegexOptions.Singleline).Groups(1).Value
                    For i = 0 To r.FieldCount - 1
                        ' SQL Server names an unaliased column as the select list writes it (t0.ID gives ID); SQLite gives the declared name.
                        Dim nm = r.GetName(i), mt = Regex.Match(sel, "(?<=(^|[\s.,\[""]))" & Regex.Escape(nm) & "(?=[\s,\]""]|$)", RegexOptions.IgnoreCase)
                        Dim esAlias = Regex.IsMatch(sel, "(?i:\bas)\s+[\[""]?" & Regex.Escape(nm) & "(?=[\s,\]""]|$)")
                        o.RS.Cols.Add(If(mt.Success And Not esAlias, mt.Value, nm))
                        o.RS.Decl.Add(If(If(st Is Nothing, Nothing, SQLitePCL.raw.sqlite3_column_decltype(st, i).utf8_to_string()), Infer(sql, nm, 0)))
                    Next
                    If st IsNot Nothing Then st.Dispose()
                    While r.Read()
                        Dim row(r.FieldCount - 1) As Object
                        For i = 0 To r.FieldCount - 1
                            row(i) = If(r.IsDBNull(i), Nothing, r.GetValue(i))
                        Next
                        o.RS.Rows.Add(row)
                    End While
                    o.Count = o.RS.Rows.Count
                Else
                    While r.NextResult() : End While
                    o.Count = Math.Max(r.RecordsAffected, 0)
                End If
            End Using
            If cx IsNot Nothing Then cx.LastCount = o.Count
            Return o
        End Using
    End Function

    Function ColsOf(tb As String) As List(Of String)
        Return Exec("SELECT name FROM pragma_table_info('" & tb.Trim(""""c).Replace("'", "''") & "')", Nothing).RS.Rows.Select(Function(r) CStr(r(0))).ToList()
    End Function

    ' declared type of result column nm when SQLite gives none: from its select-list expression, or the views the query reads
    Function Infer(sql As String, nm As String, dp As Integer) As String
        Dim its As New List(Of String), d = 0, q = False, a = -1, fr = 0
        For j = 0 To sql.Length - 1
            Dim c = sql(j)
            If c = "'"c Then q = Not q
            If q Then Continue For
            If c = "("c Then d += 1
            If c = ")"c Then d -= 1
            If d <> 0 OrElse Not Char.IsLetter(c) OrElse (j > 0 AndAlso (Char.IsLetterOrDigit(sql(j - 1)) OrElse sql(j - 1) = "_"c)) Then Continue For
            If a < 0 AndAlso String.Compare(sql, j, "SELECT ", 0, 7, True) = 0 Then a = j + 7
            If a >= 0 AndAlso String.Compare(sql, j, "FROM", 0, 4, True) = 0 AndAlso (j + 4 >= sql.Length OrElse Not Char.IsLetterOrDigit(sql(j + 4))) Then its.Add(sql.Substring(a, j - a)) : fr = j : Exit For
        Next
        If its.Count = 0 Then Return Nothing
        Dim all = Regex.Replace(its(0), "^\s*DISTINCT\s+", "", RegexOptions.IgnoreCase), b = 0 : its.Clear() : d = 0 : q = False
        For j = 0 To all.Length
            If j < all.Length AndAlso all(j) = "'"c Then q = Not q
            If j < all.Length AndAlso Not q AndAlso all(j) = "("c Then d += 1
            If j < all.Length AndAlso Not q AndAlso all(j) = ")"c Then d -= 1
            If j = all.Length OrElse (Not q AndAlso d = 0 AndAlso all(j) = ","c) Then its.Add(all.Substring(b, j - b).Trim()) : b = j + 1
        Next
        For Each it In its
            Dim m = Regex.Match(it, "^(.*?)\s+(?:AS\s+)?""?(\w+)""?$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            Dim ex = If(m.Success, m.Groups(1).Value, it)
            If Not (If(m.Success, m.Groups(2).Value, Regex.Match(it, "\w+(?=""?$)").Value)).Equals(nm, StringComparison.OrdinalIgnoreCase) Then Continue For
            Do
                Dim f = Regex.Match(ex, "^(?:IFNULL|COALESCE|ISNULL|MAX|MIN)\(\s*([^,()]+?)\s*[,)]", RegexOptions.IgnoreCase)
                If Not f.Success Then Exit Do
                ex = f.Groups(1).Value
            Loop
            If Regex.IsMatch(ex, "^strftime\('%Y-%m-%d (%H:%M:%f|00:00:00\.000)'") Then Return "DATETIME"
            If Regex.IsMatch(ex, "^CAST\(.* AS BIT\)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline) Then Return "BIT"
            If Not Regex.IsMatch(ex, "^[\w"".]+$") Then Continue For
            For Each fp In {sql.Substring(fr), Regex.Replace(sql.Substring(fr), "\s+ORDER\s+BY\s+[^()]*$", "", RegexOptions.IgnoreCase)}
                Dim st As SQLitePCL.sqlite3_stmt = Nothing, tl As String = Nothing
                If SQLitePCL.raw.sqlite3_prepare_v2(Cn.Handle, "SELECT " & ex & " " & fp, st, tl) <> 0 OrElse st Is Nothing Then Continue For
                Dim dt = SQLitePCL.raw.sqlite3_column_decltype(st, 0).utf8_to_string()
                st.Dispose()
                If dt IsNot Nothing Then Return dt
            Next
            nm = ex.Split("."c).Last().Trim(""""c) : Exit For
        Next
        If dp > 2 Then Return Nothing
        For Each r In Exec("SELECT name, sql FROM sqlite_master WHERE type='view'", Nothing).RS.Rows
            If Not Regex.IsMatch(sql, "\b" & Regex.Escape(CStr(r(0))) & "\b", RegexOptions.IgnoreCase) Then Continue For
            Dim ty = Infer(Regex.Replace(CStr(r(1)), "^\s*CREATE\s+VIEW\s+\S+\s+AS\s+", "", RegexOptions.IgnoreCase), nm, dp + 1)
            If ty IsNot Nothing Then Return ty
        Next
        Return Nothing
    End Function

    Function Eval(t As List(Of Tk), a As Integer, b As Integer, cx As Ctx, Optional pre As String = "", Optional post As String = "") As Object
        Dim tr As New TSql With {.StrCols = StrCols, .Cx = cx, .Eng = Me}
        Dim o = Exec("SELECT " & pre & tr.Tr(t, a, b) & post, cx)
        Return If(o.RS.Rows.Count > 0, o.RS.Rows(0)(0), Nothing)
    End Function

    Sub RunBatch(sql As String, cx As Ctx)
        Dim t = TSql.Tokenize(sql)
        If t.Count > 3 AndAlso (t(0).U = "CREATE" OrElse t(0).U = "ALTER") Then
            Dim p = If(t(1).U = "OR", 3, 1)
            If t(p).U = "PROC" OrElse t(p).U = "PROCEDURE" Then
                Dim j = p + 1
                While TSql.IsO(t, j + 1, ".") : j += 2 : End While
                Using c = Cn.CreateCommand()
                    c.CommandText = "INSERT OR REPLACE INTO __procs(name, src) VALUES(@n, @s)"
                    c.Parameters.AddWithValue("@n", t(j).S) : c.Parameters.AddWithValue("@s", sql)
                    c.ExecuteNonQuery()
                End Using
                Return
            End If
        End If
        Dim i = 0
        While i < t.Count AndAlso Not cx.Done : i = Blk(t, i, t.Count, cx, True) : End While
    End Sub

    Function Blk(t As List(Of Tk), i As Integer, n As Integer, cx As Ctx, run As Boolean) As Integer
        If i >= n Then Return n
        Dim k = t(i)
        If TSql.IsO(t, i, ";") OrElse k.U = "END" OrElse k.U = "ELSE" OrElse k.U = "GO" Then Return i + 1
        run = run AndAlso Not cx.Done
        If k.U = "BEGIN" AndAlso Not (i + 1 < n AndAlso (t(i + 1).U = "TRAN" OrElse t(i + 1).U = "TRANSACTION")) Then
            Dim j = i + 1
            While j < n AndAlso t(j).U <> "END" : j = Blk(t, j, n, cx, run) : End While
            Return j + 1
        End If
        If k.U = "IF" Then
            Dim j = TSql.CondEnd(t, i + 1, n)
            Dim c = run AndAlso CLng(If(Eval(t, i + 1, j, cx, "CASE WHEN ", " THEN 1 ELSE 0 END"), 0)) = 1
            j = Blk(t, j, n, cx, c)
            While TSql.IsO(t, j, ";") : j += 1 : End While
            If j < n AndAlso t(j).U = "ELSE" Then j = Blk(t, j + 1, n, cx, run AndAlso Not c)
            Return j
        End If
        If k.U = "WHILE" Then Throw New Exception("WHILE is not supported by the SQL Server stand-in")
        Dim e = TSql.StEnd(t, i, n)
        If run Then Simple(t, i, e, cx)
        Return e
    End Function

    Shared Function ItemEnd(t As List(Of Tk), j As Integer, e As Integer, stops As String()) As Integer
        Dim d = 0
        While j < e
            If TSql.IsO(t, j, "(") Then d += 1
            If TSql.IsO(t, j, ")") Then d -= 1
            If d < 0 Then Exit While
            If d = 0 AndAlso (TSql.IsO(t, j, ",") OrElse (t(j).K = "i"c AndAlso stops.Contains(t(j).U))) Then Exit While
            j += 1
        End While
        Return j
    End Function

    Sub Simple(t As List(Of Tk), a As Integer, e As Integer, cx As Ctx)
        Dim tr As New TSql With {.StrCols = StrCols, .Cx = cx, .Eng = Me}
        Dim f = t(a).U, f2 = If(a + 1 < e, t(a + 1).U, "")
        Select Case f
            Case "DECLARE"
                Dim j = a + 1
                While j < e
                    Dim vn = t(j).S : j += 1
                    If t(j).U = "AS" Then j += 1
                    Dim k = ItemEnd(t, j, e, {})
                    Dim q = j
                    While q < k AndAlso Not TSql.IsO(t, q, "=") : q += 1 : End While
                    cx.Ty(vn) = TSql.Raw(t, j, q)
                    cx.Put(vn, If(q < k, Eval(t, q + 1, k, cx), Nothing))
                    j = k + 1
                End While
            Case "SET"
                If t(a + 1).K = "v"c Then
                    Dim op = t(a + 2).S
                    cx.Put(t(a + 1).S, If(op = "=", Eval(t, a + 3, e, cx), Eval(t, a + 4, e, cx, t(a + 1).S.ToLowerInvariant() & op & "(", ")")))
                ElseIf f2 = "NOCOUNT" Then
                    cx.NoCount = t(a + 2).U = "ON"
                End If
            Case "RETURN"
                cx.Ret = If(a + 1 < e, Eval(t, a + 1, e, cx), 0) : cx.Done = True
            Case "EXEC", "EXECUTE" : ExecCall(t, a + 1, e, cx)
            ' PRINT is ignored, whereas SQL Server sends its text to the client as an
            ' informational message.
            Case "PRINT"
            ' Any RAISERROR aborts the whole batch or procedure call with an exception. In SQL
            ' Server, severity 10 or lower is only a message, and severity 11 to 18 outside
            ' TRY/CATCH still lets the batch go on to the next statement. THROW ends the batch in
            ' both, but its error number and state are dropped here.
            Case "RAISERROR", "THROW"
                Dim s = a + 1
                If TSql.IsO(t, s, "(") Then s += 1
                Dim ar = TSql.Args(t, s, If(TSql.IsO(t, e - 1, ")"), e - 1, e))
                Dim x = ar(If(f = "THROW", 1, 0))
                Throw New Exception(CStr(Eval(t, x(0), x(1), cx)))
            ' BEGIN TRAN opens a SQLite transaction, and those do not nest, so a second BEGIN TRAN
            ' fails here, whereas SQL Server only raises @@TRANCOUNT. A COMMIT or ROLLBACK then
            ' acts on the single transaction instead of counting nesting levels.
            Case "BEGIN" : Raw("BEGIN")
            Case "COMMIT" : Raw("COMMIT")
            Case "ROLLBACK" : Raw("ROLLBACK")
            ' TRUNCATE becomes a plain DELETE, so the AUTOINCREMENT counter is kept and new rows
            ' continue from the old highest id, whereas SQL Server's TRUNCATE TABLE resets the
            ' identity to its seed.
            Case "TRUNCATE" : cx.Outs.Add(Exec("DELETE FROM " & tr.Tr(t, a + 2, e), cx))
            Case "CREATE", "ALTER", "DROP"
                Dim sql = tr.Tr(t, a, e)
                If f = "CREATE" AndAlso f2 = "TABLE" Then sql = CreateTable(t, a, e, tr)
                If f = "ALTER" AndAlso f2 = "TABLE" Then sql = Regex.Replace(sql, "\bADD\s+(?!COLUMN\b|CONSTRAINT\b)", "ADD COLUMN ", RegexOptions.IgnoreCase)
                If f = "CREATE" AndAlso f2 = "VIEW" AndAlso t.Skip(a).Take(e - a).Any(Function(x) x.U = "TOP") Then sql = Regex.Replace(sql, "\s+LIMIT\s+\d+\s*$", "")
                If f = "DROP" AndAlso (f2 = "PROC" OrElse f2 = "PROCEDURE") Then sql = "DELETE FROM __procs WHERE name='" & t(e - 1).S & "'"
                If f = "DROP" AndAlso TSql.IsO(t, a + 3, ".") Then sql = "DROP " & f2 & " IF EXISTS " & t(e - 1).Txt()
                Exec(sql, cx) : LoadCols()
            Case Else
                If f = "SET" Then Return
                If f = "SELECT" AndAlso t(a + 1).K = "v"c AndAlso TSql.IsO(t, a + 2, "=") Then
                    Dim j = a + 1, vars As New List(Of String), ex As New List(Of String)
                    Do
                        vars.Add(t(j).S)
                        Dim k = ItemEnd(t, j + 2, e, {"FROM", "WHERE", "ORDER", "GROUP"})
                        ex.Add(tr.Tr(t, j + 2, k)) : j = k
                        If TSql.IsO(t, j, ",") Then j += 1 Else Exit Do
                    Loop
                    Dim o = Exec("SELECT " & String.Join(", ", ex) & " " & tr.Tr(t, j, e), cx)
                    If o.RS.Rows.Count > 0 Then
                        For q = 0 To vars.Count - 1 : cx.Put(vars(q), o.RS.Rows(o.RS.Rows.Count - 1)(q)) : Next
                    End If
                    Return
                End If
                cx.Outs.Add(Exec(tr.Tr(t, a, e), cx))
        End Select
    End Sub

    Function CreateTable(t As List(Of Tk), a As Integer, e As Integer, tr As TSql) As String
        Dim p = a + 2
        While Not TSql.IsO(t, p, "(") : p += 1 : End While
        Dim name = tr.Tr(t, a + 2, p), cl = TSql.Match(t, p)
        Dim defs = TSql.Args(t, p + 1, cl)
        Dim has = Function(d As Integer(), w As String) Enumerable.Range(d(0), d(1) - d(0)).Any(Function(j) t(j).U = w)
        Dim hasId = defs.Any(Function(d) has(d, "IDENTITY"))
        Dim L As New List(Of String)
        For Each d In defs
            Dim f = t(d(0)).U
            If t(d(0)).K = "i"c AndAlso {"CONSTRAINT", "PRIMARY", "UNIQUE", "FOREIGN", "CHECK", "INDEX"}.Contains(f) Then
                If hasId AndAlso has(d, "PRIMARY") Then Continue For
                Dim x = d(0)
                While x < d(1) AndAlso Not (t(x).U = "WITH" AndAlso TSql.IsO(t, x + 1, "(")) AndAlso Not (t(x).U = "ON" AndAlso x + 1 < d(1) AndAlso t(x + 1).U = "PRIMARY") : x += 1 : End While
                L.Add(tr.Tr(t, d(0), x)) : Continue For
            End If
            Dim col = t(d(0)).Txt()
            ' The IDENTITY seed and increment are dropped, so IDENTITY(100,5) numbers rows 1, 2,
            ' 3… here instead of 100, 105, 110… as SQL Server would.
            If has(d, "IDENTITY") Then L.Add(col & " INTEGER PRIMARY KEY AUTOINCREMENT") : Continue For
            Dim j = d(0) + 1, ty = ""
            If j < d(1) Then ty = t(j).U : j += 1
            If TSql.IsO(t, j, "(") Then
                Dim c2 = TSql.Match(t, j)
                ty &= "(" & TSql.Raw(t, j + 1, c2).Replace("MAX", "-1") & ")" : j = c2 + 1
            End If
            Dim rest = ""
            While j < d(1)
                Dim q = j + 1
                If t(j).U = "DEFAULT" AndAlso j + 2 < d(1) AndAlso t(j + 1).K = "i"c AndAlso TSql.IsO(t, j + 2, "(") Then
                    q = TSql.Match(t, j + 2) + 1 : rest &= " DEFAULT (" & tr.Tr(t, j + 1, q) & ")"
                Else
                    If TSql.IsO(t, j, "(") Then q = TSql.Match(t, j) + 1
                    If t(j).K = "i"c AndAlso TSql.IsO(t, q, "(") Then q = TSql.Match(t, q) + 1
                    rest &= " " & tr.Tr(t, j, q)
                End If
                j = q
            End While
            L.Add(col & " " & ty & If(ty.Contains("CHAR") OrElse ty.Contains("TEXT"), " COLLATE NOCASE", "") & rest)
        Next
        Return "CREATE TABLE " & name & " (" & String.Join(", ", L) & ")"
    End Function

    Sub ExecCall(t As List(Of Tk), j As Integer, e As Integer, cx As Ctx)
        Dim rv As String = Nothing, nm = ""
        If t(j).K = "v"c AndAlso TSql.IsO(t, j + 1, "=") Then rv = t(j).S : j += 2
        While j < e AndAlso (t(j).K = "i"c OrElse t(j).K = "q"c OrElse TSql.IsO(t, j, ".")) : nm &= t(j).S : j += 1 : End While
        Dim ps As New List(Of RpcParam), outv As New List(Of String)
        For Each ar In TSql.Args(t, j, e)
            Dim s = ar(0), x = ar(1), pn = ""
            If t(s).K = "v"c AndAlso TSql.IsO(t, s + 1, "=") Then pn = t(s).S : s += 2
            Dim isOut = x > s AndAlso (t(x - 1).U = "OUTPUT" OrElse t(x - 1).U = "OUT")
            If isOut Then x -= 1
            ps.Add(New RpcParam With {.Name = pn, .Value = Eval(t, s, x, cx), .Status = If(isOut, 1, 0)})
            outv.Add(If(isOut, t(s).S, Nothing))
        Next
        Dim ret As Object = 0
        If nm.ToLowerInvariant().EndsWith("sp_executesql") Then
            Dim c2 As New Ctx With {.Outs = cx.Outs}
            For q = 2 To ps.Count - 1 : c2.SetVar(ps(q).Name, ps(q).Value) : Next
            ' The parameter declaration string in ps(1) is not applied, and values set inside the
            ' dynamic batch are never copied back into ps, so an OUTPUT argument of sp_executesql
            ' keeps the value it was passed, unlike in SQL Server.
            RunBatch(ps(0).Value, c2)
        Else
            ret = CallProc(nm, ps, cx)
        End If
        For q = 0 To ps.Count - 1
            If outv(q) IsNot Nothing Then cx.V(outv(q)) = ps(q).Value
        Next
        If rv IsNot Nothing Then cx.V(rv) = ret
    End Sub

    Function CallProc(name As String, ps As List(Of RpcParam), outer As Ctx) As Object
        name = name.Split("."c).Last().Trim("["c, "]"c)
        Dim src As Object = Nothing
        Using c = Cn.CreateCommand()
            c.CommandText = "SELECT src FROM __procs WHERE name=@n" : c.Parameters.AddWithValue("@n", name)
            src = c.ExecuteScalar()
        End Using
        If src Is Nothing Then Throw New Exception("Could not find stored procedure '" & name & "'.")
        Dim t = TSql.Tokenize(src), n = t.Count, j = 0
        While t(j).U <> "PROC" AndAlso t(j).U <> "PROCEDURE" : j += 1 : End While
        j += 2
        While TSql.IsO(t, j, ".") : j += 2 : End While
        Dim cx As New Ctx With {.Outs = outer.Outs}, decl As New List(Of String)
        While j < n AndAlso t(j).U <> "AS"
            If t(j).K <> "v"c Then j += 1 : Continue While
            Dim pn = t(j).S, k = ItemEnd(t, j + 1, n, {"AS"})
            Dim q = j + 1, d = 0
            While q < k AndAlso Not TSql.IsO(t, q, "=") AndAlso t(q).U <> "OUTPUT" AndAlso t(q).U <> "OUT" AndAlso t(q).U <> "READONLY" : q += 1 : End While
            cx.Ty(pn) = TSql.Raw(t, j + 1, q)
            Dim v As Object = Nothing
            If TSql.IsO(t, q, "=") Then
                Dim q2 = q + 1
                While q2 < k AndAlso t(q2).U <> "OUTPUT" AndAlso t(q2).U <> "OUT" AndAlso Not (TSql.IsO(t, q2, ")") AndAlso q2 = k - 1) : q2 += 1 : End While
                v = Eval(t, q + 1, q2, cx)
            End If
            Dim pos = decl.Count, sup = ps.FirstOrDefault(Function(p) p.Name.Equals(pn, StringComparison.OrdinalIgnoreCase))
            If sup Is Nothing AndAlso pos < ps.Count AndAlso ps(pos).Name = "" Then sup = ps(pos)
            If sup IsNot Nothing AndAlso (sup.Status And 2) = 0 Then v = sup.Value
            ' As SQL Server, a DATE/DATETIME parameter takes text such as '2026.12.14' (year first, any separator).
            If TypeOf v Is String AndAlso cx.Ty(pn).ToUpperInvariant().StartsWith("DATE") AndAlso Regex.IsMatch(CStr(v), "^\d{4}[.\-/]\d{2}[.\-/]\d{2}") Then v = Date.Parse(Regex.Replace(CStr(v), "^(\d{4})[.\-/](\d{2})[.\-/](\d{2})", "$1-$2-$3"), Globalization.CultureInfo.InvariantCulture)
            cx.Put(pn, v) : decl.Add(pn) : j = k
        End While
        j += 1
        While j < n AndAlso Not cx.Done : j = Blk(t, j, n, cx, True) : End While
        For q = 0 To ps.Count - 1
            If (ps(q).Status And 1) = 0 Then Continue For
            Dim key = If(ps(q).Name <> "", ps(q).Name, If(q < decl.Count, decl(q), ""))
            Dim v As Object = Nothing
            If cx.V.TryGetValue(key, v) Then ps(q).Value = v
        Next
        Return If(cx.Ret, 0)
    End Function

    Shared Function ColType(rs As ResultSet, i As Integer) As TI
        Dim d = If(rs.Decl(i), "").ToUpperInvariant()
        Dim m = Regex.Match(d, "\((\d+)\s*,\s*(\d+)\)")
        If d.Contains("BIGINT") Then Return New TI(&H26, 8)
        If d.Contains("SMALLINT") Then Return New TI(&H26, 2)
        If d.Contains("TINYINT") Then Return New TI(&H26, 1)
        If d.Contains("INT") AndAlso d <> "INTEGER" Then Return New TI(&H26, 4)
        If d = "BIT" Then Return New TI(&H68, 1)
        If d.StartsWith("DECIMAL") OrElse d.StartsWith("NUMERIC") Then Return New TI(&H6A, 17, If(m.Success, CByte(m.Groups(1).Value), 18), If(m.Success, CByte(m.Groups(2).Value), 0))
        If d.Contains("MONEY") Then Return New TI(&H6A, 17, 19, 4)
        If d.StartsWith("FLOAT") OrElse d.StartsWith("DOUBLE") Then Return New TI(&H6D, 8)
        ' DATE, DATETIME2, DATETIMEOFFSET and SMALLDATETIME columns all get the same description
        ' as DATETIME, so a client reads a date-only value with a midnight time part and loses any
        ' offset.
        If d.StartsWith("DATE") OrElse d = "SMALLDATETIME" Then Return New TI(&H6F, 8)
        If d.Contains("BINARY") OrElse d = "IMAGE" Then Return New TI(&HA5, &HFFFF)
        ' UNIQUEIDENTIFIER, TIME and XML get the same description as character columns, so a
        ' client reader gets text where SQL Server would deliver a Guid, a TimeSpan or an XML
        ' value.
        If (d.Contains("CHAR") OrElse d.Contains("TEXT") OrElse d = "UNIQUEIDENTIFIER" OrElse d = "TIME" OrElse d = "XML") AndAlso d <> "TEXT" Then Return New TI(&HE7, &HFFFF)
        Dim kind = 0, big = False, dates = True
        For Each r In rs.Rows
            Dim v = r(i)
            If v Is Nothing Then Continue For
            If TypeOf v Is Long Then
                kind = Math.Max(kind, 1)
                If CLng(v) > Integer.MaxValue OrElse CLng(v) < Integer.MinValue Then big = True
            ElseIf TypeOf v Is Double Then
                kind = Math.Max(kind, 2)
            ElseIf TypeOf v Is Byte() Then
                kind = 4
            Else
                kind = Math.Max(kind, 3)
                If Not DateRx.IsMatch(v.ToString()) Then dates = False
            End If
        Next
        Select Case kind
            Case 1 : Return New TI(&H26, If(big, 8, 4))
            Case 2 : Return New TI(&H6D, 8)
            Case 3 : If dates Then Return New TI(&H6F, 8)
            Case 4 : Return New TI(&HA5, &HFFFF)
        End Select
        Return New TI(&HE7, &HFFFF)
    End Function
End Class

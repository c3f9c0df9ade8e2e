' Stand-in for System.Data.OleDb with the Microsoft ACE provider (Excel and text files): Mono has no OleDb and ACE is a
' Windows program. Sheets are read through EPPlus (.xlsx) or ExcelDataReader (.xls): SELECT * FROM [Sheet$] and the sheet
' list (GetOleDbSchemaTable); SELECT ... INTO [sheet] writes a new .xlsx sheet (EPPlus) from SQL Server (IN ''[ODBC;...])
' or from a delimited text file (IN ''[Excel 12.0;DATABASE=file] FROM [file.txt], a path or a name in the Data Source folder). Other connection strings go to SqlClient.
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports OfficeOpenXml

Namespace Global.System.Data.OleDb
    Public Class OleDbSchemaGuid
        Public Shared ReadOnly Tables As New Guid("c8b52229-5cf3-11ce-ade5-00aa0044773d")
    End Class

    Public Class OleDbConnection
        Implements IDisposable
        Public Property ConnectionString As String
        Public Property State As ConnectionState = ConnectionState.Closed
        Public Sub New(Optional connectionString As String = "")
            Me.ConnectionString = connectionString
        End Sub
        Friend Function Valor(clave As String) As String
            Dim b As New DbConnectionStringBuilder With {.ConnectionString = ConnectionString}
            Return If(b.ContainsKey(clave), CStr(b(clave)), "")
        End Function
        Friend ReadOnly Property EsAce As Boolean
            Get
                Return Valor("Provider").ToUpper.Contains("ACE") OrElse Valor("Provider").ToUpper.Contains("JET")
            End Get
        End Property
        Friend Function SqlCadena() As String
            Dim b As New DbConnectionStringBuilder With {.ConnectionString = ConnectionString}
            b.Remove("Provider")
            Return b.ConnectionString
        End Function
        Public Sub Open()
            If EsAce AndAlso Not Valor("Extended Properties").ToUpper.Contains("TEXT") AndAlso Not IO.File.Exists(Valor("Data Source")) AndAlso Not Valor("Data Source").EndsWith(".xlsx", StringComparison.OrdinalIgnoreCase) Then Throw New IO.FileNotFoundException("No se encuentra el fichero", Valor("Data Source"))
            State = ConnectionState.Open
        End Sub
        Public Sub Close()
            State = ConnectionState.Closed
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
        ''' <summary>
        ''' The schema Guid and the restrictions are ignored, and the table only has the TABLE_NAME
        ''' and TABLE_TYPE columns, one row per sheet. The OleDb provider's Tables schema also gives
        ''' catalog, schema, description and date columns, and it answers the other schema Guids as
        ''' well.
        ''' </summary>
        Public Function GetOleDbSchemaTable(schema As Guid, restrictions As Object()) As DataTable
            Dim dt As New DataTable
            dt.Columns.Add("TABLE_NAME")
            dt.Columns.Add("TABLE_TYPE")
            For Each h In Libro.Hojas(Valor("Data Source"))
                dt.Rows.Add(h & "$", "TABLE")
            Next
            Return dt
        End Function
    End Class

    Public Class OleDbCommand
        Implements IDisposable
        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public Sub New(Optional sql As String = "", Optional cn As OleDbConnection = Nothing)
            CommandText = sql : Connection = cn
        End Sub
        ''' <summary>SELECT ... INTO [sheet]: the rows of the rest of the statement go to a new sheet; returns their count.</summary>
        Public Function ExecuteNonQuery() As Integer
            Dim sql = CommandText
            Dim mInto = Regex.Match(sql, "\bINTO\s+\[([^\]]+)\]", RegexOptions.IgnoreCase)
            Dim mIn = Regex.Match(sql, "\bIN\s+''\[([^\]]*)\]", RegexOptions.IgnoreCase)
            ' Any other statement throws here. A real OleDbCommand passes whatever SQL it is given
            ' to the provider.
            If Not mInto.Success Then Throw New NotSupportedException("OleDb stand-in: only SELECT ... INTO [sheet] is available here.")
            sql = sql.Remove(mIn.Index, mIn.Length).Remove(mInto.Index, mInto.Length)
            Dim ext As New DbConnectionStringBuilder With {.ConnectionString = "X=" & mIn.Groups(1).Value}
            Dim dt As DataTable, destino As String
            If mIn.Groups(1).Value.StartsWith("ODBC;", StringComparison.OrdinalIgnoreCase) Then
                destino = Connection.Valor("Data Source")
                sql = Regex.Replace(sql, "#(\d\d)/(\d\d)/(\d{4})( [\d:]+)?#", "'$3$1$2$4'")
                dt = New DataTable
                ' The ODBC string names no port: the program's own (vvvPuerto) is taken then.
                Dim srv = CStr(ext("Server")) & If(CStr(ext("Server")).Contains(",") OrElse Global.NorviNor.CRM.vvvPuerto = 0, "", "," & Global.NorviNor.CRM.vvvPuerto)
                Using da As New SqlDataAdapter(sql, String.Format("Data Source={0};Initial Catalog={1};User ID={2};Password={3}", srv, ext("Database"), ext("UID"), ext("PWD")))
                    da.Fill(dt)
                End Using
            Else
                destino = CStr(ext("DATABASE"))
                ' As with ACE's text driver, a file named without a folder lies in the connection's Data Source folder.
                dt = Libro.LeerTexto(IO.Path.Combine(Connection.Valor("Data Source"), Regex.Match(sql, "\bFROM\s+(.+?)\s*$", RegexOptions.IgnoreCase).Groups(1).Value.Trim("["c, "]"c)))
            End If
            Libro.Escribir(destino, mInto.Groups(1).Value, dt)
            Return dt.Rows.Count
        End Function
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Implements IDisposable
        Public ReadOnly Property TableMappings As New DataTableMappingCollection
        Private ReadOnly vSql As String, vCn As OleDbConnection
        Public Sub New(sql As String, cn As OleDbConnection)
            vSql = sql : vCn = cn
        End Sub
        Public Sub New(sql As String, connectionString As String)
            Me.New(sql, New OleDbConnection(connectionString))
        End Sub
        Public Function Fill(dt As DataTable) As Integer
            ' A Provider that names neither ACE nor Jet is not loaded. The query runs through
            ' SqlClient with the Provider key dropped, where OleDb would use the named provider.
            If Not vCn.EsAce Then
                Using da As New SqlDataAdapter(vSql, vCn.SqlCadena())
                    Return da.Fill(dt)
                End Using
            End If
            Dim hoja = Regex.Match(vSql, "\bFROM\s+\[([^\]]+)\]", RegexOptions.IgnoreCase).Groups(1).Value.TrimEnd("$"c)
            Libro.Leer(vCn.Valor("Data Source"), hoja, dt, Not vCn.Valor("Extended Properties").ToUpper.Contains("HDR=NO"))
            Return dt.Rows.Count
        End Function
        Public Function Fill(ds As DataSet) As Integer
            Dim nombre = If(TableMappings.Contains("Table"), TableMappings("Table").DataSetTable, "Table")
            Dim dt = If(ds.Tables.Contains(nombre), ds.Tables(nombre), ds.Tables.Add(nombre))
            Return Fill(dt)
        End Function
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    ''' <summary>Workbook access through EPPlus (.xlsx) and delimited text files.</summary>
    Friend Module Libro
        Private Function Paquete(ruta As String) As ExcelPackage
            ' Only writing is refused. ACE can also write sheets into .xls workbooks.
            If EsXls(ruta) Then Throw New NotSupportedException("Escribir en formato .xls (Excel 97-2003) no está disponible aquí: use .xlsx")
            Return New ExcelPackage(New IO.FileInfo(ruta))
        End Function
        Private Function EsXls(ruta As String) As Boolean
            Return ruta.EndsWith(".xls", StringComparison.OrdinalIgnoreCase)
        End Function
        ''' <summary>The sheets of a workbook with their rows (.xls through ExcelDataReader, .xlsx through EPPlus).</summary>
        Private Function Libro(ruta As String) As List(Of KeyValuePair(Of String, List(Of Object())))
            Dim l As New List(Of KeyValuePair(Of String, List(Of Object())))
            If EsXls(ruta) Then
                Using s = IO.File.OpenRead(ruta), x = ExcelDataReader.ExcelReaderFactory.CreateBinaryReader(s)
                    Do
                        Dim filas As New List(Of Object())
                        While x.Read()
                            filas.Add(Enumerable.Range(0, x.FieldCount).Select(Function(i) x.GetValue(i)).ToArray())
                        End While
                        l.Add(New KeyValuePair(Of String, List(Of Object()))(x.Name, filas))
                    Loop While x.NextResult()
                End Using
                Return l
            End If
            Using p = Paquete(ruta)
                For Each w In p.Workbook.Worksheets
                    Dim filas As New List(Of Object())
                    If w.Dimension IsNot Nothing Then
                        For f = 1 To w.Dimension.End.Row
                            filas.Add(Enumerable.Range(1, w.Dimension.End.Column).Select(Function(c) Celda(w.Cells(f, c))).ToArray())
                        Next
                    End If
                    l.Add(New KeyValuePair(Of String, List(Of Object()))(w.Name, filas))
                Next
            End Using
            Return l
        End Function
        ''' <summary>A cell as ACE gives it: a number under a date format (d or y outside quotes and brackets) is a DateTime.</summary>
        Function Celda(c As ExcelRange) As Object
            If TypeOf c.Value Is Double AndAlso Regex.IsMatch(Regex.Replace(c.Style.Numberformat.Format, "\[[^\]]*\]|""[^""]*""", ""), "[dy]", RegexOptions.IgnoreCase) Then Return DateTime.FromOADate(CDbl(c.Value))
            Return c.Value
        End Function
        Function Hojas(ruta As String) As List(Of String)
            Return Libro(ruta).Select(Function(h) h.Key).ToList()
        End Function
        ''' <summary>A sheet into dt; columns of numbers only are Double, of dates only DateTime, else String.</summary>
        Sub Leer(ruta As String, hoja As String, dt As DataTable, cabecera As Boolean)
            Dim h = Libro(ruta).Where(Function(x) hoja = "" OrElse x.Key = hoja).ToList()
            If h.Count = 0 Then Throw New ArgumentException("No existe la hoja " & hoja)
            Dim filas = h(0).Value
            If filas.Count = 0 Then Return
            Dim nc = filas.Max(Function(x) x.Length), d0 = If(cabecera, 1, 0)
            Dim Valor = Function(f As Integer, c As Integer) If(c < filas(f).Length AndAlso filas(f)(c) IsNot Nothing AndAlso Not IsDBNull(filas(f)(c)) AndAlso filas(f)(c).ToString <> "", filas(f)(c), Nothing)
            For c = 0 To nc - 1
                Dim vals = Enumerable.Range(d0, filas.Count - d0).Select(Function(f) Valor(f, c)).Where(Function(v) v IsNot Nothing).ToList()
                ' The type is chosen from every non-empty value in the column. ACE samples only
                ' the first rows (TypeGuessRows) and takes the type most of them have.
                Dim tipo = If(vals.Count > 0 AndAlso vals.All(Function(v) TypeOf v Is Double), GetType(Double), If(vals.Count > 0 AndAlso vals.All(Function(v) TypeOf v Is DateTime), GetType(DateTime), GetType(String)))
                Dim nombre = If(cabecera AndAlso Valor(0, c) IsNot Nothing, Valor(0, c).ToString, "F" & (c + 1))
                If dt.Columns.Contains(nombre) Then nombre = "F" & (c + 1)
                dt.Columns.Add(nombre, tipo)
            Next
            For f = d0 To filas.Count - 1
                Dim r = dt.NewRow()
                For c = 0 To nc - 1
                    Dim v = Valor(f, c)
                    If v IsNot Nothing Then r(c) = If(dt.Columns(c).DataType Is GetType(String), v.ToString, v)
                Next
                dt.Rows.Add(r)
            Next
        End Sub
        ''' <summary>A new sheet with a header row and the rows of dt (the file is created when missing).</summary>
        Sub Escribir(ruta As String, hoja As String, dt As DataTable)
            Using p = Paquete(ruta)
                If p.Workbook.Worksheets(hoja) IsNot Nothing Then Throw New InvalidOperationException("La tabla '" & hoja & "' ya existe.")
                Dim w = p.Workbook.Worksheets.Add(hoja)
                For c = 0 To dt.Columns.Count - 1
                    w.Cells(1, c + 1).Value = dt.Columns(c).ColumnName
                    For f = 0 To dt.Rows.Count - 1
                        If Not IsDBNull(dt.Rows(f)(c)) Then w.Cells(f + 2, c + 1).Value = dt.Rows(f)(c)
                        If TypeOf dt.Rows(f)(c) Is DateTime Then w.Cells(f + 2, c + 1).Style.Numberformat.Format = "dd/mm/yyyy hh:mm"
                    Next
                Next
                p.Save()
            End Using
        End Sub
        ''' <summary>A delimited text file with a header row (delimiter: the first of ; | + found in the header, else comma).</summary>
        Function LeerTexto(ruta As String) As DataTable
            Dim dt As New DataTable
            Dim lineas = IO.File.ReadAllLines(ruta, Text.Encoding.Default)
            If lineas.Length = 0 Then Return dt
            Dim sep As Char = ","c
            ' The delimiter is guessed from the header line. ACE's text driver takes it from
            ' schema.ini or its registry settings and otherwise uses a comma.
            For Each ch In ";|+"
                If lineas(0).Contains(ch) Then sep = ch : Exit For
            Next
            Dim partir = Function(l As String) Regex.Split(l, Regex.Escape(sep.ToString) & "(?=(?:[^""]*""[^""]*"")*[^""]*$)").Select(Function(x) If(x.Length > 1 AndAlso x.StartsWith("""") AndAlso x.EndsWith(""""), x.Substring(1, x.Length - 2).Replace("""""", """"), x)).ToArray()
            For Each n In partir(lineas(0))
                dt.Columns.Add(n)
            Next
            For Each l In lineas.Skip(1)
                ' Every column of a text file stays String. ACE's text driver also infers number
                ' and date columns.
                dt.Rows.Add(partir(l).Take(dt.Columns.Count).ToArray())
            Next
            Return dt
        End Function
    End Module
End Namespace

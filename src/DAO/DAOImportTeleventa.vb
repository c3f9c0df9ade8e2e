Imports System.Data.OleDb
Imports System.Data.SqlClient
Namespace DAO
    ''' <summary>
    ''' Televenta data from Excel files (read through OleDb, as the program reads its other sheets) into Articulos, Tarifas,
    ''' Promociones, Ofertas, Clientes (their _CRUD procedures), Inhabiles and Escalados.
    ''' Files live in MiRutaAplicacion\FicherosImport\ named after the kind (Articulos.xlsx, or Articulos_campaign.xlsx first).
    ''' </summary>
    Public Class DAOImportTeleventa
        ''' <summary>
        ''' Returns the import folder under MiRutaAplicacion, joined without adding a separator, so
        ''' MiRutaAplicacion has to end with one.
        ''' </summary>
        Private Shared Function Carpeta() As String
            Return MiRutaAplicacion & "FicherosImport\"
        End Function
        ''' <summary>
        ''' Maps a one-letter kind to the base name used for the Excel file, and in TeleventaImport
        ''' also for the table or its _CRUD procedure. Any other letter, empty included, falls to
        ''' Clientes.
        ''' </summary>
        Private Shared Function Nombre(tipo As String) As String
            Select Case tipo
                Case "A" : Return "Articulos"
                Case "T" : Return "Tarifas"
                Case "P" : Return "Promociones"
                Case "O" : Return "Ofertas"
                Case "I" : Return "Inhabiles"
                Case "E" : Return "Escalados"
                Case Else : Return "Clientes"
            End Select
        End Function
        ''' <summary>
        ''' Returns the first file in the import folder matching nombre plus any .xls extension
        ''' (.xls, .xlsx, .xlsm). Returns "" when the folder is missing or nothing matches, which is
        ''' the empty marker the callers test for.
        ''' </summary>
        Private Shared Function Fichero(nombre As String) As String
            If Not IO.Directory.Exists(Carpeta()) Then Return ""
            Return If(IO.Directory.GetFiles(Carpeta(), nombre & ".xls*").FirstOrDefault(), "")
        End Function
        ''' <summary>
        ''' HDR=Yes makes the sheet's first row the header, so its cells become the DataTable's
        ''' column names that TeleventaImport later turns into parameter and column names.
        ''' </summary>
        Private Shared Function Conexion(ruta As String) As OleDbConnection
            Return New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ruta & ";Extended Properties='Excel 12.0 Xml;HDR=Yes'")
        End Function
        ''' <summary>A sheet (the first when hoja is empty) as a table.</summary>
        Private Shared Function LeerHoja(ruta As String, Optional hoja As String = "") As DataTable
            ' An empty sheet name is resolved through BC.Base.ObtenerNombrePrimeraHoja before the
            ' SELECT is built.
            If hoja = "" Then hoja = BC.Base.ObtenerNombrePrimeraHoja(ruta)
            Dim dt As New DataTable
            ' The sheet name goes inside brackets in the query text; Fill opens and closes the
            ' connection by itself.
            Using da As New OleDbDataAdapter("SELECT * FROM [" & hoja & "]", Conexion(ruta))
                da.Fill(dt)
            End Using
            Return dt
        End Function

        ''' <summary>The file of kind tipo (for the campaign first); Nothing when there is none or it can't be read.</summary>
        Public Shared Function GetFileXLS(tipo As String, campana As String) As DataTable
            Try
                ' The campaign's own file wins. For example, tipo "T" with campana "C01" first
                ' looks for Tarifas_C01.xls*, then falls back to Tarifas.xls*.
                Dim ruta = Fichero(Nombre(tipo) & "_" & campana)
                If ruta = "" Then ruta = Fichero(Nombre(tipo))
                If ruta = "" Then Return Nothing
                Return LeerHoja(ruta)
            Catch ex As Exception
                ' A read failure is logged and turned into Nothing, the same result as a missing
                ' file, so callers must test for Nothing before using the table.
                GrabarLog("DAOImportTeleventa", "GetFileXLS", ex.Message)
                Return Nothing
            End Try
        End Function
        ''' <summary>The first sheet of the file; an empty table (logged) when it can't be read.</summary>
        Public Shared Function GetFileXLSAUT(ruta As String, lb As ListBox) As DataTable
            Try
                Return LeerHoja(ruta)
            Catch ex As Exception
                ' The failure goes to the given ListBox log as an "E" entry, and an empty table
                ' comes back instead of Nothing.
                GrabarLogAUT(lb, "E", "DAOImportTeleventa", "GetFileXLSAUT", ex.Message)
                Return New DataTable
            End Try
        End Function
        ''' <summary>Sheets of the Escalados file whose name holds filtro.</summary>
        Public Shared Function EscaladosObtainNamesSheets(filtro As String) As List(Of String)
            Dim hojas As New List(Of String)
            Dim ruta = Fichero(Nombre("E"))
            If ruta = "" Then Return hojas
            Try
                Using cn = Conexion(ruta)
                    cn.Open()
                    ' The OleDb Tables schema lists the workbook's sheets. Contains is
                    ' case-sensitive, and an empty filtro keeps every sheet.
                    For Each r As DataRow In cn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, Nothing).Rows
                        If NoNulos(r("TABLE_NAME")).Contains(filtro) Then hojas.Add(NoNulos(r("TABLE_NAME")))
                    Next
                End Using
            Catch ex As Exception
                ' On failure the names gathered so far are still returned.
                GrabarLog("DAOImportTeleventa", "EscaladosObtainNamesSheets", ex.Message)
            End Try
            Return hojas
        End Function
        Public Shared Function GetFileEscaladosXLS(hoja As String) As DataTable
            Try
                Dim ruta = Fichero(Nombre("E"))
                ' An empty sheet name gives Nothing here rather than the first sheet, unlike
                ' LeerHoja.
                If ruta = "" Or hoja = "" Then Return Nothing
                Return LeerHoja(ruta, hoja)
            Catch ex As Exception
                GrabarLog("DAOImportTeleventa", "GetFileEscaladosXLS", ex.Message)
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Imports the rows (those with a first cell) of kind fichero into campana. tipo: I add, U replace, B wipe the campaign's
        ''' rows first. sobreescribir also writes articles' prices on the campaign. Each column goes as the parameter of its name.
        ''' </summary>
        Public Shared Sub TeleventaImport(tb As DataTable, campana As String, sobreescribir As Boolean, tipo As String, fichero As String)
            ' Rows whose first cell reads as "" through NoNulos are dropped before anything runs,
            ' so they also don't count in the progress total.
            Dim filas = tb.Rows.Cast(Of DataRow).Where(Function(r) NoNulos(r(0)) <> "").ToList()
            Dim tabla As String = Nombre(fichero)
            Using cnn As New SqlConnection(strConexion)
                cnn.Open()
                ' The wipe and every row share one transaction that is committed only after the
                ' last row. If any command throws, Commit is never reached, and disposing the
                ' connection leaves nothing written.
                Dim tr = cnn.BeginTransaction()
                ' Every command is bound to the same connection and transaction, because SqlClient
                ' refuses a command without the pending transaction on that connection.
                Dim Cmd = Function(sql As String, esSp As Boolean) As SqlCommand
                              Dim c As New SqlCommand(sql, cnn, tr) With {.CommandTimeout = vvvBDTimeOut}
                              If esSp Then c.CommandType = CommandType.StoredProcedure
                              Return c
                          End Function
                ' Only Inhabiles (I) and Escalados (E) go through plain SQL; every other kind
                ' calls its tabla_CRUD procedure.
                Dim sp As Boolean = fichero <> "I" And fichero <> "E"
                ' For B, procedures get Accion "BC" for the campaign, Inhabiles is emptied whole,
                ' and Escalados is cleared for each distinct Campana value in the rows, so that
                ' sheet needs a Campana column.
                If tipo = "B" Then
                    If sp Then
                        Dim c = Cmd(tabla & "_CRUD", True)
                        c.Parameters.AddRange({Prm("@Usuario", vvvUsu), Prm("@Campana", campana), Prm("@Accion", "BC")})
                        c.ExecuteNonQuery()
                    ElseIf fichero = "I" Then
                        Cmd("DELETE FROM Inhabiles", False).ExecuteNonQuery()
                    Else
                        For Each camp In filas.Select(Function(r) NoNulos(r("Campana"))).Distinct()
                            Dim c = Cmd("DELETE FROM Escalados WHERE Campana=@c", False)
                            c.Parameters.Add(Prm("@c", camp)) : c.ExecuteNonQuery()
                        Next
                    End If
                End If
                Dim n As Long = 0
                For Each r In filas
                    n += 1
                    Progreso.Ver(String.Format("Importando ({0}) {1} de {2}", tabla, n, filas.Count), 0, filas.Count, n)
                    ' The list of column names is rebuilt for each row, with the same result every
                    ' time.
                    Dim cols = tb.Columns.Cast(Of DataColumn).Select(Function(k) k.ColumnName).ToList()
                    Dim c As SqlCommand
                    If sp Then
                        c = Cmd(tabla & "_CRUD", True)
                        c.Parameters.AddRange({Prm("@Usuario", vvvUsu), Prm("@Accion", If(tipo = "B", "I", tipo))})
                        ' Only Articulos takes @CampanaUpdate, 1 when sobreescribir is set and 0
                        ' otherwise.
                        If fichero = "A" Then c.Parameters.Add(Prm("@CampanaUpdate", If(sobreescribir, 1, 0)))
                        ' @Campana is added only when the sheet has no Campana column (checked
                        ' case-insensitively). Otherwise the column's own value is sent by the
                        ' loop below.
                        If Not cols.Any(Function(x) x.ToUpper = "CAMPANA") Then c.Parameters.Add(Prm("@Campana", campana))
                    Else
                        ' For example, columns Fecha and Campana give INSERT INTO Inhabiles
                        ' ([Fecha],[Campana]) VALUES (@Fecha,@Campana).
                        c = Cmd(String.Format("INSERT INTO {0} ({1}) VALUES ({2})", tabla, String.Join(",", cols.Select(Function(x) "[" & x & "]")), String.Join(",", cols.Select(Function(x) "@" & x))), False)
                    End If
                    For Each col In cols
                        Dim v = r(col)
                        ' The parameter name capitalises the column's first letter, so "precio"
                        ' becomes @Precio and a column name can't be empty. A cell reading "NULL"
                        ' in any case is sent as DBNull.
                        c.Parameters.Add(Prm("@" & col.Substring(0, 1).ToUpper & col.Substring(1), If(NoNulos(v).ToUpper = "NULL", DBNull.Value, v)))
                    Next
                    c.ExecuteNonQuery()
                Next
                tr.Commit()
            End Using
            ' Runs only after the commit and the connection's disposal.
            Progreso.Ocultar()
        End Sub
    End Class
End Namespace

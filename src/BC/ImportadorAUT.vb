' Imports spreadsheets found in the application's FicherosImportAUT folder into the CRM tables,
' then builds call work from the imported clients. CompruebaFicheros drives the run. For each
' workbook it parses the file name with ValidaNombreFichero, reads the sheet through
' DAOImportTeleventa, moves the file to the log directory, checks its columns with ValidaCampoAUT
' and ControlCamposClaveAUT, and passes the table to ImportAUT_BGR or ImportAUT_GALVOVEL, both of
' which write the rows through BorrarInsertar in one transaction. Planificador_BGR runs once per
' client file and rebuilds a ListaTrabajo list. Planificador_GALVOVEL runs once at the end,
' selecting due contacts through ContactosDia_GALVOVEL and turning them into actions through
' CreaAcciones. The shared _Default fields carry campaign, list, agent, supervisor and extension
' between LoadDefaults, BorrarInsertar and the GALVOVEL planner, so what each method sees depends
' on which of them ran before it in the process.
Imports System.Data.SqlClient
Imports NorviNor.CRM.DTO
Imports NorviNor.CRM.DAO

Namespace BC
''' <summary>
''' Reads spreadsheets from FicherosImportAUT, imports each by type through the _CRUD procedures,
''' and plans calls in BGR or GALVOVEL mode as chosen by the /BGR and /GALVOVEL switches. Every step is logged
''' through GrabarLogAUT.
''' </summary>
Public Class ImportadorAUT

    ''' <summary>
    ''' Shared defaults used by GALVOVEL import and planning. LoadDefaults and BorrarInsertar overwrite
    ''' them, and the values persist between calls in the same process.
    ''' </summary>
    Public Shared _DefaultCampana As String = "xxx"
    ''' <summary>
    ''' These are placeholder values until LoadDefaults reads Configuracion. LoadDefaults also
    ''' replaces any of them that end up empty with the campaign it is given.
    ''' </summary>
    Public Shared _DefaultLista As String = "xxx"
    Public Shared _DefaultAgente As String = "xxx"
    ''' <summary>
    ''' Supervisor and extension start empty and change only when the default agent's Colaboradores
    ''' row has a non-empty Inspector or Extension. ContactosDia_GALVOVEL falls back to them when a
    ''' client's own collaborator row has neither.
    ''' </summary>
    Public Shared _DefaultSupervisor As String = String.Empty
    Public Shared _DefaultExtension As String = String.Empty

    ''' <summary>
    ''' Splits a file name without extension at underscore index _p into a type name (_n) and an
    ''' owner suffix (_c), and sets _TF to the one-letter type code the rest of the class works
    ''' with. In /BGR or /GALVOVEL mode, CLIENTES_C12 gives _p 8, _n CLIENTES, _c C12 and _TF C.
    ''' TARIFAS has no underscore (_p is -1), so _c becomes *. Returns False after logging when the
    ''' name maps to no type. The mode test reads the shared vvvArgServiceImport, not a parameter.
    ''' </summary>
    Public Shared Function ValidaNombreFichero(ByRef _f As String, ByRef _p As Long,
                                           ByRef _c As String, ByRef _n As String, ByRef _TF As String,
                                           ByRef _lb As ListBox) As Boolean
        'EL NOMBRE DEL FICHERO DEBE TERNER UN SUBRAY QUE INDICARÁ QUIEN ES EL PROPIETARIO DEL REGISTRO
        If InStr(vvvArgServiceImport.ToUpper, "/BGR") <> 0 Or InStr(vvvArgServiceImport.ToUpper, "/GALVOVEL") <> 0 Then
            ' An underscore at index 0, 1 or 2 counts as no underscore. AB_X keeps its whole name
            ' as the type and is then rejected.
            If _p > 2 Then
                _n = _f.Substring(0, _p)
                _c = _f.Substring(_p + 1)
            Else
                _n = _f
                _c = "*"
                ' Without a suffix only PROMOCIONES, TARIFAS and OFERTAS pass, so in these modes
                ' CLIENTES and ARTICULOS files need an owner suffix.
                If _n.ToUpper <> "PROMOCIONES" And _n.ToUpper <> "TARIFAS" And _n.ToUpper <> "OFERTAS" Then
                    GrabarLogAUT(_lb, "E", "ImportadorAUT", "CompruebaFicheros", String.Format("El nombre {0} no es válido", _f))
                    Return False
                End If
            End If
        Else
            ' Outside both modes the whole name is taken as the type. CLIENTES_C12 therefore fails
            ' the Select below, while a plain CLIENTES passes.
            _n = _f
            _c = "*"
        End If
        ' Matching is case-insensitive, so clientes, Clientes and CLIENTES all give C.
        Select Case _n.ToUpper
            Case "CLIENTES"
                _TF = "C"
            Case "TARIFAS"
                _TF = "T"
            Case "PROMOCIONES"
                _TF = "P"
            Case "ARTICULOS"
                _TF = "A"
            Case "OFERTAS"
                _TF = "O"
            Case Else
                GrabarLogAUT(_lb, "E", "ImportadorAUT", "CompruebaFicheros", String.Format("El nombre {0} no es válido", _n))
                Return False
        End Select
        Return True
    End Function

    ''' <summary>
    ''' Processes each workbook in the import folder and then runs planning. _planificar turns
    ''' planning on. _borrarantes is passed down to BorrarInsertar as the flag that adds one
    ''' campaign-wide procedure call before the rows. The Catch sits outside the file loop, so an
    ''' exception while handling any file also stops the files after it and the final planning.
    ''' </summary>
    Public Shared Sub CompruebaFicheros(ByRef _lb As ListBox, ByRef _vvvArgServiceImport As String, _planificar As Boolean, _borrarantes As Boolean)
        'VALIDA REGISTRO Y CONEXION
        If CompruebaRegistro(vvvIsInbound) = False Then
            ' Nothing is logged or processed when CompruebaRegistro fails.
            Exit Sub
        End If
        Try
            Dim myCampania As String
            Dim myCampania1 As String = "", myCampania2 As String = ""
            Dim LongitudCampania As Integer
            Dim FichImp As String
            Dim msgprg As String
            ' The folder name is appended directly, so MiRutaAplicacion is expected to end with a
            ' path separator.
            Dim vRuta As String = MiRutaAplicacion + "FicherosImportAUT\"
            Dim Propietario As String = ""


            'COMPRUEBA RUTA
            If System.IO.Directory.Exists(vRuta) = False Then
                ' This only writes a log entry and execution continues. Directory.GetFiles then
                ' throws for the missing folder, and the run ends in the Catch below.
                GrabarLogAUT(_lb, "E", "ImportadorAUT", "CompruebaFicheros", "No se encuentra la ruta " + vRuta)
            End If

            'COMPRUEBA FICHERO
            Dim FicherosValidosXLS() As String = System.IO.Directory.GetFiles(vRuta, "*.xls*")
            ' An empty folder is only logged. Both loops then do nothing, and the GALVOVEL
            ' planning after them still runs.
            If FicherosValidosXLS.Count = 0 Then
                GrabarLogAUT(_lb, "I", "ImportadorAUT", "CompruebaFicheros", "No se encuentran ficheros en la ruta " + vRuta)
            End If

            ' The array is declared with upper bound Count, so it has one slot more than there are
            ' files. The loops read only indexes 0 to Count-1.
            Dim ficherosValidosXLSName(FicherosValidosXLS.Count) As String
            For cb As Long = 0 To FicherosValidosXLS.Count - 1
                ficherosValidosXLSName(cb) = System.IO.Path.GetFileNameWithoutExtension(FicherosValidosXLS(cb))
                GrabarLogAUT(_lb, "I", "ImportadorAUT", "CompruebaFicheros", String.Format("Encontrado fichero ({0}) ", FicherosValidosXLS(cb)))
            Next
            ' Each file is handled completely, including reading, moving, validating, importing
            ' and BGR planning, before the next file is touched.
            For cb As Long = 0 To FicherosValidosXLS.Count - 1
                FichImp = FicherosValidosXLS(cb)
                myCampania = ficherosValidosXLSName(cb)
                ' IndexOf gives the first underscore, or -1 when there is none, and
                ' ValidaNombreFichero relies on that value.
                LongitudCampania = myCampania.IndexOf("_")

                ' These arguments are passed by reference. myCampania2 receives the suffix (the
                ' campaign in BGR, the agent in GALVOVEL), myCampania1 the type name, and
                ' Propietario the type letter.
                If ValidaNombreFichero(myCampania, LongitudCampania, myCampania2, myCampania1, Propietario, _lb) Then
                    GrabarLogAUT(_lb, "P", "CallaRiaServiceImport", "Inicio proceso", String.Format("Inicio Fichero ({0}) ", FichImp))
                    ' starttime covers reading, moving, checking and importing, and it feeds the
                    ' elapsed time in the final log lines.
                    Dim starttime As DateTime = Now()
                    Dim tb As DataTable

                    GrabarLogAUT(_lb, "I", "ImportadorAUT", "CompruebaFicheros", String.Format("Va a leer Fichero ({0}) ", FichImp))
                    ' The call may return Nothing, and the next log line then reports 0 records.
                    tb = DAOImportTeleventa.GetFileXLSAUT(FichImp, _lb)
                    GrabarLogAUT(_lb, "I", "ImportadorAUT", "CompruebaFicheros", String.Format("Fichero ({0}) tiene ({1}) registros", FichImp, If(tb Is Nothing, 0, tb.Rows.Count).ToString))

                    'MOVER FICHERO DE IMPORTACION A LOG
                    Dim DirectorioLog As String = CompruebaDirectorioLog()
                    ' The workbook is moved to the log directory before its contents are checked.
                    ' A file that later fails validation or import is therefore not picked up
                    ' again on the next run.
                    Dim oldNameArchive As String = System.IO.Path.GetFileName(FichImp)
                    Dim extArchive As String = System.IO.Path.GetExtension(FichImp)
                    Dim newNameArchive As String = DirectorioLog + oldNameArchive
                    ' On a name clash a counter is added to the base name. If CLIENTES_C12.xlsx is
                    ' already in the log folder, the file becomes CLIENTES_C12(1).xlsx, then (2)
                    ' and so on until a name is free.
                    If System.IO.File.Exists(newNameArchive) Then
                        Dim icont As Integer = 1
                        Do While System.IO.File.Exists(newNameArchive)
                            newNameArchive = DirectorioLog + myCampania + "(" + icont.ToString + ")" + extArchive
                            icont += 1
                        Loop
                    End If
                    ' File.Move throws when the destination exists, so the loop above must have
                    ' found a name that did not exist when it was checked.
                    System.IO.File.Move(FichImp, newNameArchive)
                    GrabarLogAUT(_lb, "I", "ImportadorAUT", "CompruebaFicheros", String.Format("Fichero ({0}) movido a ({1}) ", FichImp, newNameArchive))

                    ' A Nothing table and an empty table are both logged as errors, but neither
                    ' stops the loop.
                    If IsNothing(tb) = False Then
                        If tb.Rows.Count > 0 Then
                            Dim cs As String

                            'COMPRUEBO CAMPOS DEL FICHERO   
                            cs = ""
                            ' Every column is checked against the whitelist for the type letter
                            ' held in Propietario. All unknown names are collected into one
                            ' comma-separated list before anything is decided.
                            For x As Integer = 0 To tb.Columns.Count - 1
                                If ValidaCampoAUT(Propietario, tb.Columns(x).ColumnName.ToUpper) = False Then
                                    If cs <> "" Then cs = cs + ","
                                    cs = cs + tb.Columns(x).ColumnName.ToUpper
                                End If
                            Next
                            ' A comma in the collected list tells several bad columns from one,
                            ' and that choice decides between the plural and singular message.
                            If cs.Length > 0 Then
                                If InStr(cs, ",") <> 0 Then
                                    cs = "Los campos: " + cs + " son erróneos"
                                Else
                                    cs = "Campo: " + cs + " erróneo"
                                End If
                                ' myCampania1 is the type name from ValidaNombreFichero, for
                                ' example CLIENTES.
                                cs = cs + " del fichero: " + myCampania1
                            End If
                            ' Exit Sub ends the whole run. Later files are not processed and the
                            ' GALVOVEL planning at the end is not reached. The current file has
                            ' already been moved to the log folder.
                            If cs.Length > 0 Then
                                GrabarLogAUT(_lb, "E", "ImportadorAUT", "CompruebaFicheros", cs)
                                tb.Dispose()
                                Exit Sub
                            End If

                            'COMPRUEBA LOS CAMPOS CLAVE           
                            cs = ""
                            ' ControlCamposClaveAUT returns the descriptions of missing required
                            ' columns, and an empty string means all are present. A failure here
                            ' exits the run in the same way as above.
                            cs = ControlCamposClaveAUT(tb, Propietario)
                            If cs.Length > 0 Then
                                GrabarLogAUT(_lb, "E", "ImportadorAUT", "CompruebaFicheros", String.Format("Falta(n) campo(s): {0} NO SE PUEDE IMPORTAR", cs))
                                tb.Dispose()
                                Exit Sub
                            End If

                            If tb.Rows.Count > 0 Then
                                'GRABAR O ACTUALIZAR EL CONTENIDO EN CAMPANA

                                GrabarLogAUT(_lb, "I", "ImportadorAUT", "CompruebaFicheros", String.Format("Inicio importación de ({0}) registro(s) de {1}", tb.Rows.Count.ToString, myCampania1))

                                ' If both /BGR and /GALVOVEL are given, both imports run on the same
                                ' table, one after the other.
                                If InStr(_vvvArgServiceImport.ToUpper, "/BGR") <> 0 Then ImportAUT_BGR(tb, myCampania2, _borrarantes, Propietario, _lb, _vvvArgServiceImport)
                                If InStr(_vvvArgServiceImport.ToUpper, "/GALVOVEL") <> 0 Then ImportAUT_GALVOVEL(tb, myCampania2, _borrarantes, Propietario, _lb, _vvvArgServiceImport)

                                ' This row count is read after BorrarInsertar has removed rows
                                ' with an empty first cell from this same table. It can therefore
                                ' be lower than the count logged when the file was read.
                                Dim tiempotrans As String = saberTiempoTrasncurrido(starttime, Now)
                                GrabarLogAUT(_lb, "I", "ImportadorAUT", "CompruebaFicheros", String.Format("Importados ({0}) registro(s) de ({1}) en {2}", tb.Rows.Count.ToString, myCampania1, tiempotrans))
                                GrabarLogAUT(_lb, "P", "CallaRiaServiceImport", "Termina [OK] ", String.Format("Importados ({0}) registro(s) de ({1}) en {2}", tb.Rows.Count.ToString, myCampania1, tiempotrans))
                            Else
                                GrabarLogAUT(_lb, "I", "ImportadorAUT", "CompruebaFicheros", String.Format("No hay reqistros para actualizar de {0}", myCampania1))
                            End If
                        Else
                            tb.Dispose()
                            GrabarLogAUT(_lb, "E", "ImportadorAUT", "CompruebaFicheros", String.Format("El fichero [{0}] no tiene datos para importar ", FichImp))
                        End If
                    Else
                        GrabarLogAUT(_lb, "E", "ImportadorAUT", "CompruebaFicheros", String.Format("El fichero [{0}] no tiene datos para importar (Nothig)", FichImp))
                    End If

                End If

                'PLANIFICACIÓN DE LLAMADAS
                If _planificar And Propietario = "C" Then
                    ' BGR planning runs inside the file loop, once per client file, with that
                    ' file's suffix as campaign. Propietario holds the last letter that
                    ' ValidaNombreFichero set.
                    If InStr(_vvvArgServiceImport.ToUpper, "/BGR") <> 0 Then
                        GrabarLogAUT(_lb, "I", "ImportadorAUT", "INICIO: Planificador_BGR", msgprg)
                        ' The count returned by Planificador_BGR, or -1 on error, becomes the text
                        ' of the closing log line.
                        msgprg = CStr(ImportadorAUT.Planificador_BGR(myCampania2, _lb, _vvvArgServiceImport))
                        GrabarLogAUT(_lb, "I", "ImportadorAUT", "FINALIZA: Planificador_BGR", msgprg)
                    End If
                End If
            Next
            'PLANIFICACIÓN DE LLAMADAS
            If _planificar Then
                ' GALVOVEL planning runs once after all files and works only from what is already
                ' in the database, so it also runs when no file was found.
                If InStr(_vvvArgServiceImport.ToUpper, "/GALVOVEL") <> 0 Then
                    'LEE LA CONFIGURACION E INFORMA LOS OPERADORES, AGENTES... SI LOS HUBIERA
                    LoadDefaults(_DefaultCampana)
                    ' LoadDefaults was just given the current default campaign as its fallback.
                    ' Any default left empty in Configuracion therefore ends up holding that
                    ' campaign value before the planner reads the shared fields.
                    GrabarLogAUT(_lb, "I", "ImportadorAUT", "INICIO: Planificador_GALVOVEL", msgprg)
                    msgprg = ImportadorAUT.Planificador_GALVOVEL(_lb, _vvvArgServiceImport)
                    GrabarLogAUT(_lb, "I", "ImportadorAUT", "FINALIZA: Planificador_GALVOVEL", msgprg)
                End If
            End If
        Catch ex As Exception
            ' Any exception ends the run. It is logged at level C and also shown through
            ' Avisos.Exclamacion.
            GrabarLogAUT(_lb, "C", "ImportadorAUT", "CompruebaFicheros", ex.Message)
            Avisos.Exclamacion(ex.Message, "ImportadorAUT: CompruebaFicheros")
        End Try
    End Sub

    ''' <summary>
    ''' Refreshes the shared defaults from the database in two steps, then fills any that are still
    ''' empty with _campana. Only Configuracion row id=1 is read. The Colaboradores lookup uses
    ''' _DefaultAgente as it stands after step one, before the fallback, so an empty configured
    ''' agent is looked up as an empty code. For example, configured campaign C1, empty list, agent
    ''' A2 and _campana X give C1, X and A2.
    ''' </summary>
    Private Shared Sub LoadDefaults(_campana As String)
        Dim stSql As String
        Dim tb As DataTable

        'LEE LA CONFIGURACION E INFORMA LOS OPERADORES, AGENTES... SI LOS HUBIERA
        stSql = "select ImportCampanaDefault,ImportListaDefault,ImportAgenteDefault from Configuracion where id=1"
        tb = ObtenerDatos(stSql)
        ' When the configuration row is missing, the previous shared values stay, including those
        ' from an earlier call in the same process.
        If tb.Rows.Count > 0 Then
            ' The three configured values replace the current ones outright, even when empty. The
            ' fallback at the end fills in any empties.
            _DefaultCampana = NoNulos(tb.Rows(0)("ImportCampanaDefault"))
            _DefaultLista = NoNulos(tb.Rows(0)("ImportListaDefault"))
            _DefaultAgente = NoNulos(tb.Rows(0)("ImportAgenteDefault"))
        End If
        'LEE LA CONEXION DE AGENTE PARA VER EL SUPERVISOR
        stSql = String.Format("select Inspector,Extension from Colaboradores where Codigo='{0}'", Replace(_DefaultAgente, "'", "''"))
        tb = ObtenerDatos(stSql)
        If tb.Rows.Count > 0 Then
            ' Supervisor and extension change only when the column is non-empty, so a value from
            ' an earlier call survives an agent row with blanks.
            _DefaultSupervisor = IIf(NoNulos(tb.Rows(0)("Inspector")) <> "", NoNulos(tb.Rows(0)("Inspector")), _DefaultSupervisor)
            _DefaultExtension = IIf(NoNulos(tb.Rows(0)("Extension")) <> "", NoNulos(tb.Rows(0)("Extension")), _DefaultExtension)
        End If
        tb.Dispose()

        ' Each default that is still empty falls back to _campana on its own, independently of the
        ' other two.
        _DefaultCampana = IIf(NoNulos(_DefaultCampana) <> "", _DefaultCampana, _campana)
        _DefaultLista = IIf(NoNulos(_DefaultLista) <> "", _DefaultLista, _campana)
        _DefaultAgente = IIf(NoNulos(_DefaultAgente) <> "", _DefaultAgente, _campana)
    End Sub

    ''' <summary>
    ''' Writes the table through the stored procedure for type _tf, using one connection and one
    ''' transaction. An optional campaign-wide call comes first, then one call per remaining row.
    ''' Success returns 0, because no value is assigned and the Integer default applies. When
    ''' anything throws, it logs, rolls back and returns -1, and no row stays written. Rows with an
    ''' empty first cell are removed from _tb itself, which the caller still holds.
    ''' </summary>
    Private Shared Function BorrarInsertar(_tb As DataTable, _campana As String,
                                           _borraranteriores As Boolean, _tf As String,
                                           _lb As ListBox,
                                           ByRef _vvvArgServiceImport As String) As Integer
        Dim mTransa As SqlTransaction
        Dim myTable As String
        Dim count As Long
        Dim Param1 As String
        Dim resultado As String = ""
        Dim accion As String = "I"       'Alta/Modificacion/Baja

        Try
            ' In GALVOVEL mode the file name suffix is the agent, and the campaign comes from
            ' Configuracion. In BGR mode the suffix is both campaign and list. Example:
            ' CLIENTES_A07 under /GALVOVEL gives agent A07 and campaign ImportCampanaDefault, or A07
            ' when that is empty. These shared fields stay changed after the call.
            If InStr(_vvvArgServiceImport.ToUpper, "/GALVOVEL") <> 0 Then
                'LEE LA CONFIGURACION E INFORMA LOS OPERADORES, AGENTES... SI LOS HUBIERA
                LoadDefaults(_campana)
                _DefaultAgente = _campana
                _campana = _DefaultCampana
            Else
                _DefaultLista = _campana
            End If

            Dim sqlpar1 As New SqlParameter
            sqlpar1.ParameterName = "@Result"
            sqlpar1.DbType = DbType.Double
            sqlpar1.Direction = ParameterDirection.Output

            Dim StoredProcedure As String = ""
            ' Every known type sets this to BC. It is sent as @Accion only in the optional
            ' campaign-wide call.
            Dim MyPropietario As String = "I"


            'ABRIMOS LA CONEXIÓN
            Using con As New SqlConnection(strConexion)
                ' A new SqlConnection starts in the Closed state, so Open runs here.
                If con.State = ConnectionState.Connecting Then
                Else
                    con.Open()
                End If

                ' One transaction covers the campaign-wide call and all row calls. Each command is
                ' enlisted through cmd.Transaction, which SqlClient requires while a local
                ' transaction is open on the connection.
                mTransa = con.BeginTransaction()

                Select Case _tf
                    Case "A"
                        StoredProcedure = "Articulos_CRUD"
                        MyPropietario = "BC"
                        myTable = "Articulos"
                    Case "T"
                        StoredProcedure = "Tarifas_CRUD"
                        MyPropietario = "BC"
                        myTable = "Tarifas"
                    Case "O"
                        StoredProcedure = "Ofertas_CRUD"
                        MyPropietario = "BC"
                        myTable = "Ofertas"
                    Case "P"
                        StoredProcedure = "Promociones_CRUD"
                        MyPropietario = "BC"
                        myTable = "Promociones"
                    Case "C"
                        StoredProcedure = "Clientes_CRUD"
                        MyPropietario = "BC"
                        myTable = "Clientes"
                End Select

                ' With _borraranteriores set, the procedure is called once for the whole campaign
                ' with @Accion BC and, for clients, the current shared list. Its @Result text is
                ' then logged.
                If _borraranteriores Then
                    Dim cmd As New SqlCommand(StoredProcedure, con)
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.Parameters.AddWithValue("@Usuario", "SVCIMP")
                    cmd.Parameters.AddWithValue("@Campana", _campana)
                    If _tf = "C" Then
                        cmd.Parameters.AddWithValue("@Lista", _DefaultLista)
                    End If
                    cmd.Parameters.AddWithValue("@Accion", MyPropietario)
                    cmd.Parameters.Add("@Result", SqlDbType.NVarChar, 2000)
                    cmd.Parameters("@Result").Direction = ParameterDirection.Output
                    cmd.Transaction = mTransa
                    cmd.ExecuteNonQuery()
                    ' The @Result text is only logged and does not affect whether the import
                    ' continues.
                    resultado = cmd.Parameters("@Result").Value.ToString
                    GrabarLogAUT(_lb, "I", "ImportadorAUT", "TeleventaImportAUT.BorrarInsertar", resultado)
                End If


                accion = "I"            'Se guarda el cambio
                Select Case _tf
                    Case "A"
                        accion = "U"    'GUARDAMOS EL CAMPO ALMACEN PARA QUE GUARDE EL CONTENIDO ACTUAL
                        GrabarLogAUT(_lb, "I", "ImportadorAUT", "TeleventaImportAUT", String.Format("Borrado de ARTÍCULOS de la campama ({0})", _campana))
                    Case "T"
                        accion = "I"    'Se guarda el cambio
                        GrabarLogAUT(_lb, "I", "ImportadorAUT", "TeleventaImportAUT", String.Format("Borrado de TARIFAS de la campama ({0})", _campana))
                    Case "O"
                        accion = "I"    'Se guarda el cambio
                        GrabarLogAUT(_lb, "I", "ImportadorAUT", "TeleventaImportAUT", String.Format("Borrado de OFERTAS de la campama ({0})", _campana))
                    Case "P"
                        accion = "U"    'GUARDAMOS EL CAMPO DTOR PARA QUE GUARDE EL CONTENIDO ACTUAL
                        GrabarLogAUT(_lb, "I", "ImportadorAUT", "TeleventaImportAUT", String.Format("Borrado de PROMOCIONES de la campama ({0})", _campana))
                    Case "C"
                        accion = "U"    'GUARDAMOS TODOS LOS CAMPOS ORIGINALES DEL CLIENTE REGISTRADO ANTES
                        If InStr(_vvvArgServiceImport.ToUpper, "/BGR") <> 0 Then
                            accion = "U"
                            ' In BGR client imports this logs the campaign-wide call's result
                            ' again. The text is empty when that call did not run.
                            GrabarLogAUT(_lb, "I", "ImportadorAUT", "TeleventaImportAUT", resultado)
                        End If
                End Select

                '-----------------------------------------------------------------------
                For x As Integer = _tb.Rows.Count - 1 To 0 Step -1
                    ' Rows with an empty first cell are dropped. The loop runs backwards so
                    ' RemoveAt does not shift rows not yet visited. When both /BGR and /GALVOVEL
                    ' are set, the second import receives the already pruned table.
                    If NoNulos(_tb.Rows(x)(0)) = "" Then
                        _tb.Rows.RemoveAt(x)
                    End If
                Next
                ' count drives the progress display, and the total shown is the row count after
                ' pruning.
                For Each r As DataRow In _tb.Rows
                    count += 1
                    Progreso.Ver(String.Format("Importando ({0}) {1} de {2}", myTable, count, _tb.Rows.Count), 0, _tb.Rows.Count, count)

                    ' A new command is created per row, and its parameters are named after the
                    ' sheet columns.
                    Dim cmd As New SqlCommand(StoredProcedure, con)
                    cmd.Parameters.Clear()
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.Parameters.AddWithValue("@Usuario", "SVCIMP")
                    cmd.Parameters.AddWithValue("@Accion", accion)
                    For i As Integer = 0 To _tb.Columns.Count - 1
                        ' Each column name with its first letter upper-cased becomes the parameter
                        ' name, so codigo gives @Codigo and ContactoDia stays @ContactoDia. Every
                        ' accepted column must therefore match a parameter of the procedure.
                        Param1 = "@" + _tb.Columns(i).ToString.Substring(0, 1).ToUpper + _tb.Columns(i).ToString.Substring(1)
                        ' In GALVOVEL mode the file's own Colaborador is not sent. For client files the
                        ' agent is added further down from _DefaultAgente.
                        If Param1.ToUpper = "@COLABORADOR" And InStr(_vvvArgServiceImport.ToUpper, "/GALVOVEL") <> 0 Then
                            'para relacion campana no coge el colaborador
                            Continue For
                        Else
                            ' A cell whose text is NULL in any letter case is sent as DBNull. Any
                            ' other value is sent as read.
                            If r.ItemArray(i).ToString.ToUpper = "NULL" Then
                                cmd.Parameters.AddWithValue(Param1, System.DBNull.Value)
                            Else
                                cmd.Parameters.AddWithValue(Param1, r.ItemArray(i))
                            End If
                        End If
                    Next
                    ' @Campana is added after the column parameters for every type. In GALVOVEL
                    ' mode it holds the configured default campaign, not the file suffix.
                    cmd.Parameters.AddWithValue("@Campana", _campana)
                    If _tf = "C" Then
                        ' Client rows also get the last campaign and list. Under BGR all three are
                        ' the suffix, so CLIENTES_C12 sends C12 as @Campana, @UltimaC, @UltimaL
                        ' and @Lista. Under GALVOVEL they come from the shared defaults, and
                        ' @Colaborador is the agent suffix stored at the start. Because of the
                        ' ElseIf, the BGR branch wins when both switches are given.
                        If InStr(_vvvArgServiceImport.ToUpper, "/BGR") <> 0 Then
                            cmd.Parameters.AddWithValue("@UltimaC", _campana)
                            cmd.Parameters.AddWithValue("@UltimaL", _campana)
                            cmd.Parameters.AddWithValue("@Lista", _campana)
                        ElseIf InStr(_vvvArgServiceImport.ToUpper, "/GALVOVEL") <> 0 Then
                            cmd.Parameters.AddWithValue("@UltimaC", _DefaultCampana)
                            cmd.Parameters.AddWithValue("@UltimaL", _DefaultLista)
                            cmd.Parameters.AddWithValue("@Lista", _DefaultLista)
                            cmd.Parameters.AddWithValue("@Colaborador", _DefaultAgente)
                        End If
                    End If
                    If _tf = "A" Then 'BorrarLogicoArticulos
                        ' Every article row carries @CampanaUpdate as a Byte, which AddWithValue
                        ' sends as a tinyint.
                        cmd.Parameters.AddWithValue("@CampanaUpdate", Convert.ToByte(1))
                    End If

                    ' @Result is declared as an output parameter on each row call but is not read
                    ' afterwards.
                    cmd.Parameters.Add("@Result", SqlDbType.NVarChar, 2000)
                    cmd.Parameters("@Result").Direction = ParameterDirection.Output

                    cmd.Transaction = mTransa
                    cmd.ExecuteNonQuery()
                    cmd.Dispose()
                Next
                ' Commit runs only after every row has succeeded. The first failing row throws to
                ' the Catch, which also rolls back the campaign-wide call.
                mTransa.Commit()

                Progreso.Ocultar()
                con.Close()
                con.Dispose()
            End Using

        Catch ex As Exception
            GrabarLogAUT(_lb, "C", "ImportadorAUT", "TeleventaImportAUT.BorrarInsertar", ex.Message)
            ' Rollback is attempted only while the transaction still has a connection, which is no
            ' longer the case once it has been committed or rolled back.
            If mTransa IsNot Nothing AndAlso mTransa.Connection IsNot Nothing Then mTransa.Rollback()
            Progreso.Ocultar()
            ' This is the only path that assigns a result. Success falls through to the default 0.
            BorrarInsertar = -1
        End Try


    End Function

    ''' <summary>
    ''' Rebuilds the BGR work list for one campaign. It reads clients whose UltimaC is _campana and
    ''' turns each day in their ContactoDia, paired with the matching ContactoOrden, into a
    ''' candidate. Candidates are sorted by day and then order, replace the campaign's ListaTrabajo
    ''' rows, and then receive contact details copied from Clientes. The campaign code is used as
    ''' campaign, list and operator. Returns the count EjecutaBD reports for the final update, or -1
    ''' after logging an error.
    ''' </summary>
    Public Shared Function Planificador_BGR(_campana As String, _lb As ListBox, ByRef _vvvArgServiceImport As String) As Integer
        Dim SQL As String, lista As String
        Dim dt As DataTable
        Dim deleted As Long
        Dim d_Ins_Upd As DTOBGROrdenLista
        Dim lista_Dats_A_Insert As New List(Of DTOBGROrdenLista)

        Try
            Dim currentCulture As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture
            ' Days are numbered 1 for Monday through 7 for Sunday, the numbering that ContactoDia
            ' values are compared against.
            Dim currentDiaW As DayOfWeek = currentCulture.Calendar.GetDayOfWeek(Now())
            Dim currentDia As Integer
            'VERIFICAR EL DIA DE LA SEMANA
            Select Case currentDiaW
                Case DayOfWeek.Sunday
                    currentDia = 7
                Case DayOfWeek.Monday
                    currentDia = 1
                Case DayOfWeek.Tuesday
                    currentDia = 2
                Case DayOfWeek.Wednesday
                    currentDia = 3
                Case DayOfWeek.Thursday
                    currentDia = 4
                Case DayOfWeek.Friday
                    currentDia = 5
                Case DayOfWeek.Saturday
                    currentDia = 6
            End Select
            '-------------------------------

            Dim contac_Dia As String
            Dim contact_Orden As String
            Dim posClient As Integer
            Dim posOrden As Integer

            'Obtener los Clientes de la Lista de Campaña.
            Dim i_Dias() As String
            Dim i_Orden() As String
            Dim numCliRead As Long = 0
            ' Quotes are doubled for the hand-built SELECT, DELETE and UPDATE. The INSERT passes
            ' _campana through preTexto instead.
            Dim campanaSql As String = Replace(_campana, "'", "''")

            ' Only clients whose last campaign is this one are read. The isnull test also excludes
            ' NULL values.
            SQL = "select id,ContactoDia,ContactoOrden from Clientes where isnull(UltimaC,'')<>'' and UltimaC='" + campanaSql + "'"
            dt = ObtenerDatos(SQL)
            If dt.Rows.Count > 0 Then
                GrabarLogAUT(_lb, "I", "ImportadorAUT", "INICIO: Planificador_BGR", String.Format("Selección de candidatos entre [{0}] clientes", dt.Rows.Count))
                For Each row In dt.Rows
                    numCliRead += 1
                    contac_Dia = NoNulos(row("ContactoDia"))
                    contact_Orden = NoNulos(row("ContactoOrden"))
                    ' An empty ContactoDia produces no candidate for the client.
                    If contac_Dia.Length > 0 Then
                        i_Dias = Split(contac_Dia, ",")
                        i_Orden = Split(contact_Orden, ",")
                        If i_Dias.Count > 0 Then
                            ' Each listed day becomes one candidate, placed relative to today so
                            ' the list starts today and wraps around. On a Wednesday (3), day 3
                            ' gives 3, day 5 gives 5 and day 1 gives 8. A day of 0 or less is
                            ' skipped. A non-numeric day makes CDbl throw, and the method ends
                            ' through the Catch with -1.
                            For c As Long = 0 To i_Dias.Count - 1
                                'crear el día
                                If CDbl(i_Dias(c)) > 0 Then
                                    If CDbl(i_Dias(c)) = currentDia Then
                                        posClient = currentDia
                                    ElseIf CDbl(i_Dias(c)) > currentDia Then
                                        posClient = i_Dias(c)
                                    Else
                                        posClient = i_Dias(c) + 7
                                    End If
                                Else
                                    Continue For
                                End If

                                ' Orders pair with days by position, and an unparsable order
                                ' becomes 0. A day with no order at its position gets the number
                                ' of candidates so far plus one. For ContactoDia 1,4 and
                                ' ContactoOrden 10 with two candidates already listed, day 1 gets
                                ' 10 and day 4 gets 4.
                                If i_Orden.Count - 1 >= c Then
                                    lista = i_Orden(c)
                                    Long.TryParse(lista, posOrden)
                                Else
                                    ' Split of an empty ContactoOrden returns one empty element.
                                    ' The first day therefore still takes the branch above and
                                    ' gets 0, and only later days reach this fallback.
                                    posOrden = lista_Dats_A_Insert.Count + 1
                                End If

                                d_Ins_Upd = New DTOBGROrdenLista
                                ' A candidate carries only ID, relative day and order, and a
                                ' client appears once per listed day.
                                d_Ins_Upd.ID = NoNulosN(row("ID"))
                                d_Ins_Upd.Dia = posClient
                                d_Ins_Upd.Orden = posOrden

                                lista_Dats_A_Insert.Add(d_Ins_Upd)
                            Next
                        End If
                    End If
                Next
                ' numCliRead counts clients read, not candidates created.
                GrabarLogAUT(_lb, "I", "ImportadorAUT", "FINAL: Planificador_BGR", String.Format("Seleccionados [{0}] clientes candidatos", numCliRead))
            End If

            ' Candidates are sorted by relative day and then order, and they are inserted in that
            ' sequence.
            Dim qlista = lista_Dats_A_Insert.OrderBy(Function(p) p.Dia).ThenBy(Function(c) c.Orden).ToList()

            'BORRAR REGISTROS EXISTENTES EN LA LISTA
            If qlista.Count <> 0 Then
                ' The old list is cleared only when there is at least one candidate. With none,
                ' the campaign's existing ListaTrabajo rows stay. Rows whose operator is * or the
                ' campaign code are removed.
                SQL = String.Format("delete from ListaTrabajo where campana='{0}' and lista='{1}' and (operador='*' or operador='{2}')",
                        campanaSql, campanaSql, campanaSql)
                ' The value EjecutaBD returns is logged as the number of rows deleted.
                deleted = EjecutaBD(SQL, False)
                GrabarLogAUT(_lb, "I", "ImportadorAUT", "Planificador_BGR", String.Format("Borrados {0} registros de la lista {1}",
                            deleted, _campana))
            End If

            GrabarLogAUT(_lb, "I", "ImportadorAUT", "INICIO: Planificador_BGR", String.Format("Creación Lista de Trabajo para [{0}] clientes candidatos", qlista.Count))
            ' GRABAR LISTADO EN LISTA
            numCliRead = 0
            For Each candidato In qlista
                ' Candidates whose ID is not positive are not inserted.
                If NoNulosN(candidato.ID) > 0 Then
                    SQL = "INSERT INTO ListaTrabajo "
                    SQL = SQL + "([Campana]"
                    SQL = SQL + ",[Lista]"
                    SQL = SQL + ",[Operador]"
                    SQL = SQL + ",[ContactoID]"
                    SQL = SQL + ",[Dia],[Orden],[ContactoTipo]) "
                    ' Campaign, list and operator all receive the campaign code. ContactoTipo C is
                    ' what the update below joins on.
                    SQL = SQL + " values (" + preTexto(_campana)
                    SQL = SQL + "," + preTexto(_campana)
                    SQL = SQL + "," + preTexto(_campana)
                    SQL = SQL + "," + candidato.ID.ToString
                    SQL = SQL + "," + candidato.Dia.ToString
                    SQL = SQL + "," + candidato.Orden.ToString
                    SQL = SQL + ",'C')"
                    deleted = EjecutaBD(SQL, False)
                    numCliRead += 1
                End If
            Next
            GrabarLogAUT(_lb, "I", "ImportadorAUT", "FINAL: Planificador_BGR", String.Format("Creada Lista de Trabajo para [{0}] clientes candidatos", numCliRead))

            'ACTUALIZAR LOS CAMPOS RELEVANTES EN LISTATRABAJO
            SQL = "UPDATE ListaTrabajo SET "
            ' The join copies contact details from Clientes into the rows just written. It does so
            ' only for rows whose client still has this campaign as both UltimaC and UltimaL, and
            ' all other rows keep no copied details.
            SQL = SQL + " [Nombre]=c.[Nombre]"
            SQL = SQL + ",[Direccion]=c.[Direccion]"
            SQL = SQL + ",[DireccionL1]=c.[DireccionL1]"
            SQL = SQL + ",[CP]=c.[CP]"
            SQL = SQL + ",[Poblacion]=c.[Poblacion]"
            SQL = SQL + ",[Provincia]=c.[Provincia]"
            SQL = SQL + ",[Telefono1]=c.[Telefono1]"
            SQL = SQL + ",[Telefono2]=c.[Telefono2]"
            SQL = SQL + ",[Movil]=c.[Movil]"
            SQL = SQL + ",[Fax]=c.[Fax]"
            SQL = SQL + ",[CIF]=c.[CIF]"
            SQL = SQL + ",[Email]=c.[Email]"
            SQL = SQL + ",[Codigo]=c.[Codigo]"
            SQL = SQL + " from ListaTrabajo l left join Clientes c ON l.ContactoID=c.ID and l.ContactoTipo='C' "
            SQL = SQL + String.Format(" where l.campana='{0}' and l.Lista='{1}' and c.ultimac='{0}' and c.ultimal='{1}'", campanaSql, campanaSql)
            Dim upd As Long = EjecutaBD(SQL, False)
            GrabarLogAUT(_lb, "I", "ImportadorAUT", "Planificador_BGR",
                        String.Format("Actualizados datos de [{0}] clientes en lista de trabajo", upd))

            ' The result is the update's count, not the number of rows inserted.
            Planificador_BGR = upd
        Catch ex As Exception
            GrabarLogAUT(_lb, "C", "ImportadorAUT", "Planificador_BGR", ex.Message)
            Planificador_BGR = -1
        Finally

        End Try
    End Function

    ''' <summary>
    ''' Creates today's GALVOVEL call actions. It returns a message early on Saturday or Sunday, on
    ''' a general holiday today (an Inhabiles row for today with an empty CP), or when no contacts
    ''' are due. Otherwise it takes clients due today, minus those in postal areas on holiday today.
    ''' When the next working day has Inhabiles rows, it adds clients due that day, brought forward
    ''' to today. Both sets go to CreaAcciones. The shared defaults should be loaded first, as
    ''' CompruebaFicheros does with LoadDefaults.
    ''' </summary>
    Public Shared Function Planificador_GALVOVEL(_lb As ListBox, ByRef _vvvArgServiceImport As String) As String
        Dim SQL As String
        Dim dt As DataTable
        Dim currentDia As Integer
        Dim cp_Dia As Boolean = False

        Try
            Dim currentCulture As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture
            Dim currentDiaW As DayOfWeek = currentCulture.Calendar.GetDayOfWeek(Now())

            'VERIFICAR EL DIA DE LA SEMANA
            Select Case Now.DayOfWeek
                Case DayOfWeek.Sunday
                    currentDia = 7
                Case DayOfWeek.Monday
                    currentDia = 1
                Case DayOfWeek.Tuesday
                    currentDia = 2
                Case DayOfWeek.Wednesday
                    currentDia = 3
                Case DayOfWeek.Thursday
                    currentDia = 4
                Case DayOfWeek.Friday
                    currentDia = 5
                Case DayOfWeek.Saturday
                    currentDia = 6
            End Select

            ' Days use the same 1-7 numbering as Planificador_BGR. Weekends return at once without
            ' creating anything.
            If currentDia = 6 Then 'dia de la semana sabado
                Return "Hoy es sábado "
            ElseIf currentDia = 7 Then
                Return "Hoy es domingo "
            Else
                Dim auxDia As Integer
                ' auxDia is the gap in days to the next working day: 3 on Friday (to Monday) and 1
                ' from Monday to Thursday.
                If currentDia = 5 Then 'dia de la semana viernes
                    auxDia = 3
                ElseIf currentDia = 6 Then 'sábado
                    auxDia = 2
                Else
                    auxDia = 1
                End If

                'CAPTURO LOS FESTIVOS DE HOY PARA VER SI HOY TRABAJO O NO.
                Dim ListaFestivos_Cp As New List(Of DTOInhabil)
                Dim ListaFestivos_Cp_Mas_A As New List(Of DTOInhabil)

                'RECOJO LOS FESTIVOS DE HOY POR SI LOS HAY
                SQL = String.Format(Globalization.CultureInfo.InvariantCulture, "select ID,CP from Inhabiles where fecha='{0:dd/MM/yyyy}'", Date.Today)
                dt = ObtenerDatos(SQL)
                ' Today's rows are kept for the postal-code filter further down.
                If dt.Rows.Count > 0 Then
                    For Each r As DataRow In dt.Rows
                        Dim festivo As New DTOInhabil
                        festivo.ID = NoNulosN(r("ID"))
                        festivo.CP = NoNulos(r("CP"))
                        ' A holiday row with an empty CP applies everywhere and cancels the whole
                        ' day. A row with a CP applies only to postal codes starting with it.
                        If NoNulos(r("CP")) = "" Then
                            cp_Dia = True
                        End If
                        ListaFestivos_Cp.Add(festivo)
                    Next
                End If
                If cp_Dia = True Then
                    ' A general holiday today stops all planning, including contacts that would be
                    ' brought forward from the next day.
                    Planificador_GALVOVEL = "Hoy es un día inhábil "
                    Exit Function
                End If


                'RECOJO LOS FESTIVOS DEL DIA QUE VIENE A VER SI MAÑANA HAY FESTIVOS GENERALES
                Dim Festivo_CPNulo_A As Boolean = False
                ' Looks up holidays on the next working day, auxDia days ahead, which on a Friday
                ' is the coming Monday.
                SQL = String.Format(Globalization.CultureInfo.InvariantCulture, "select * from Inhabiles where fecha='{0:dd/MM/yyyy}'",
                                    DateAdd("d", auxDia, Date.Today))
                dt = ObtenerDatos(SQL)
                If dt.Rows.Count > 0 Then
                    For Each r As DataRow In dt.Rows
                        Dim festivo As New DTOInhabil
                        festivo.ID = NoNulosN(r("ID"))
                        festivo.CP = NoNulos(r("CP"))
                        ' An empty CP here marks a general holiday on the next working day. In
                        ' that case every contact due that day is brought forward, not only those
                        ' in listed postal areas.
                        If NoNulos(r("CP")) = "" Then
                            Festivo_CPNulo_A = True
                        End If
                        ListaFestivos_Cp_Mas_A.Add(festivo)
                    Next
                End If


                'LISTAS DEL DIA DE HOY
                Dim ContactosDia As New List(Of DTORLCOrdenAccion)
                Dim ContactosDia_A As New List(Of DTORLCOrdenAccion)

                'leo los Contactos que tienen día de hoy
                ContactosDia = ContactosDia_GALVOVEL(currentDia)
                ' Next-day contacts are loaded only when the next working day has any Inhabiles
                ' rows. The weekday passed is currentDia + 1, or 1 on Friday, matching the Monday
                ' found above.
                If ListaFestivos_Cp_Mas_A.Count > 0 Then
                    If currentDia = 5 Then
                        auxDia = 1
                    ElseIf currentDia = 6 Then
                        auxDia = 1
                    ElseIf currentDia = 7 Then
                        auxDia = 1
                    Else
                        auxDia = currentDia + 1
                    End If
                    ContactosDia_A = ContactosDia_GALVOVEL(auxDia)
                End If

                ' Returns a message when neither list has entries, before any holiday filtering.
                If ContactosDia.Count <= 0 And ContactosDia_A.Count <= 0 Then
                    Return "No se encuentran registros"
                End If

                'BORRAR TODOS LOS QUE TIENEN FESTIVOS
                'AQUI LA LISTA ES PARA HOY
                If ListaFestivos_Cp.Count > 0 Then
                    ' Today's list drops each contact whose CP starts with a holiday code. A
                    ' holiday for 28 removes CP 28001 and 28500 but keeps 08001.
                    For Each listaCPinhabiles As DTOInhabil In ListaFestivos_Cp
                        If NoNulos(listaCPinhabiles.CP) <> "" Then
                            Dim posFestivo As Integer = listaCPinhabiles.CP.Length
                            If posFestivo > 0 Then
                                ContactosDia.RemoveAll(Function(p) p.CP.StartsWith(listaCPinhabiles.CP))
                            End If
                        End If
                    Next
                End If


                'AQUI LA LISTA ES PARA EL DIA SIGUIENTE
                If Festivo_CPNulo_A = False Then
                    ' For the next day the filter is inverted: only contacts inside a holiday
                    ' postal area stay, because only they lose their contact day. On a Friday with
                    ' Monday a holiday for 28, a client due Monday with CP 28001 gets an action
                    ' today, and one with CP 08001 is removed from this list.
                    If ListaFestivos_Cp_Mas_A.Count > 0 Then
                        For Each listaCPinhabiles As DTOInhabil In ListaFestivos_Cp_Mas_A
                            If NoNulos(listaCPinhabiles.CP) <> "" Then
                                Dim posFestivo As Integer = listaCPinhabiles.CP.Length
                                If posFestivo > 0 Then
                                    ContactosDia_A.RemoveAll(Function(p) Not p.CP.StartsWith(listaCPinhabiles.CP))
                                End If
                            End If
                        Next
                    End If
                End If

                If ContactosDia.Count > 0 Then
                    GrabarLogAUT(_lb, "I", "ImportadorAUT", "Planificador_GALVOVEL", String.Format("Va a crear [{0}] Acciones del día de hoy ", ContactosDia.Count))
                    ' CreaAcciones dates every action today, so brought-forward contacts are
                    ' booked for today as well.
                    CreaAcciones(_lb, ContactosDia)
                End If

                If ContactosDia_A.Count > 0 Then
                    GrabarLogAUT(_lb, "I", "ImportadorAUT", "Planificador_GALVOVEL", String.Format("Va a crear [{0}] Acciones para hoy, de mañana por festivo ", ContactosDia_A.Count))
                    CreaAcciones(_lb, ContactosDia_A)
                End If

            End If

        Catch ex As Exception
            ' Errors are logged and the progress display is hidden. The function then returns
            ' Nothing, the String default.
            GrabarLogAUT(_lb, "C", "ImportadorAUT", "Planificador_GALVOVEL", ex.Message)
            Progreso.Ocultar()
        End Try
    End Function

    ''' <summary>
    ''' Imports one table for BGR mode. A Nothing or empty table counts as success (0) and leaves
    ''' the database untouched. Otherwise the result of BorrarInsertar decides between 0 and -1.
    ''' Exit Try leaves the block with the result already set.
    ''' </summary>
    Public Shared Function ImportAUT_BGR(_tb As DataTable, _campana As String, _borraranteriores As Boolean,
                                     _tf As String,
                                     _lb As ListBox,
                                     ByRef _vvvArgServiceImport As String) As Integer
        Try
            If IsNothing(_tb) Then
                ImportAUT_BGR = 0
                Exit Try
            Else
                If _tb.Rows.Count = 0 Then
                    ImportAUT_BGR = 0
                    Exit Try
                End If
            End If

            If BorrarInsertar(_tb, _campana, _borraranteriores, _tf, _lb, _vvvArgServiceImport) <> 0 Then
                ImportAUT_BGR = -1
                Exit Try
            End If

            ImportAUT_BGR = 0
        Catch ex As Exception
            GrabarLogAUT(_lb, "C", "ImportadorAUT", "TeleventaImportAUT", ex.Message)
            ImportAUT_BGR = -1
        Finally

        End Try
    End Function

    ''' <summary>
    ''' Follows the same steps as ImportAUT_BGR. The GALVOVEL-specific handling happens inside
    ''' BorrarInsertar, which reads the switches from _vvvArgServiceImport.
    ''' </summary>
    Public Shared Function ImportAUT_GALVOVEL(_tb As DataTable, _campana As String, _borraranteriores As Boolean,
                                     _tf As String,
                                     _lb As ListBox,
                                     ByRef _vvvArgServiceImport As String) As Integer
        Try
            If IsNothing(_tb) Then
                ImportAUT_GALVOVEL = 0
                Exit Try
            Else
                If _tb.Rows.Count = 0 Then
                    ImportAUT_GALVOVEL = 0
                    Exit Try
                End If
            End If

            If BorrarInsertar(_tb, _campana, _borraranteriores, _tf, _lb, _vvvArgServiceImport) <> 0 Then
                ImportAUT_GALVOVEL = -1
                Exit Try
            End If

            ImportAUT_GALVOVEL = 0
        Catch ex As Exception
            GrabarLogAUT(_lb, "C", "ImportadorAUT", "TeleventaImportAUT.ImportAUT_GALVOVEL", ex.Message)
            ImportAUT_GALVOVEL = -1
        Finally

        End Try
    End Function

    '----------------------
    ' PROCEDIMIENTOS E FUNCIONES INTERNAS
    '----------------------
    Private Shared Function ContactosDia_GALVOVEL(ByRef _dia As Long) As List(Of DTORLCOrdenAccion)
        ' Returns one entry per occurrence of _dia in each client's ContactoDia, so a client
        ' listing the day twice gets two entries. LIKE only narrows the rows. The exact test is
        ' the numeric comparison below, so "2,3" is read for day 2 and day 3 but "23" for neither.
        Try
            Dim sSql As String
            Dim dt As DataTable
            Dim ContactosDia As New List(Of DTORLCOrdenAccion)

            'selecciono los registros con dia de hoy, orden y accion
            sSql = String.Format("select c.id,ContactoDia,
                    ContactoOrden,UltimaC,UltimaL,UltimoO,
                    C.CP,Prioridad,c.colaborador,
                    Categoria, o.Inspector, o.Extension 
                    from Clientes c 
                    left join Colaboradores o on c.ultimoo=o.codigo
                    where ContactoDia LIKE '%{0}%' ", _dia.ToString)

            dt = ObtenerDatos(sSql)
            If dt.Rows.Count > 0 Then
                Dim accionCli As String = "", contactoDia As String
                Dim posicionDia As Integer = 0
                Dim contactoOrden As String, contList_Orden() As String

                'pasamos los datos a la estructura
                For Each itm In dt.Rows
                    accionCli = ""
                    contactoDia = NoNulos(itm("ContactoDia"))
                    contactoOrden = NoNulos(itm("ContactoOrden"))
                    If contactoDia.Length > 0 Then
                        Dim itm_contactoDia() As String = Split(contactoDia, ",")
                        contList_Orden = Split(contactoOrden, ",")

                        For x As Long = 0 To itm_contactoDia.Count - 1
                            Dim diaLeido As Double
                            If Double.TryParse(itm_contactoDia(x), diaLeido) AndAlso diaLeido = _dia Then
                                ' Orders pair with days by position. A missing order leaves an
                                ' empty string, which ValidarFormatoHora later turns into 23:59.
                                If contList_Orden.Count - 1 >= x Then
                                    accionCli = contList_Orden(x)
                                Else
                                    accionCli = ""
                                End If

                                Dim dato As New DTORLCOrdenAccion
                                dato.ID = NoNulosN(itm("ID"))
                                ' Dia is set to today's date for every entry, including contacts
                                ' read for the next working day.
                                dato.Dia = Date.Today
                                dato.Orden = accionCli
                                dato.Prioridad = NoNulos(itm("Prioridad"))
                                dato.Categoria = NoNulos(itm("Categoria"))
                                dato.CP = NoNulos(itm("CP"))
                                dato.Campana = _DefaultCampana
                                dato.Lista = _DefaultLista
                                ' The operator falls back to 01 when the client has no
                                ' collaborator. Supervisor and extension come from the
                                ' Colaboradores row matched on UltimoO, which need not be the
                                ' operator's code, or from the shared defaults when blank.
                                ' Campaign and list are the shared defaults for every entry.
                                dato.Operador = IIf(NoNulos(itm("colaborador")) = "", "01", NoNulos(itm("colaborador")))
                                dato.Supervisor = IIf(NoNulos(itm("Inspector")) = "", _DefaultSupervisor, NoNulos(itm("Inspector")))
                                dato.Extension = IIf(NoNulos(itm("Extension")) = "", _DefaultExtension, NoNulos(itm("Extension")))
                                ContactosDia.Add(dato)
                            End If
                        Next
                    End If
                Next
            End If
            ContactosDia_GALVOVEL = ContactosDia
        Catch ex As Exception
            ' On error a message box is shown and the function returns Nothing instead of a list.
            MsgBox(ex.Message, , "ContactosDia_GALVOVEL")
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Turns ContactoOrden text into an HH:mm time for the action, padding each part to two digits.
    ''' One or two characters are read as whole hours: 9 gives 09:00 and 14 gives 14:00, while 0,
    ''' 25, empty or non-numeric text give 23:59. Longer text must match H:mm or HH:mm, so 9:30
    ''' gives 09:30 and 14:05 stays 14:05. Anything else gives 23:59.
    ''' </summary>
    Private Shared Function ValidarFormatoHora(value As String) As String
        Dim a As Byte = 0
        Dim m As Byte = 0
        If value.Length <= 2 Then 'SOLO LAS HORAS
            Byte.TryParse(value, a)
            If a = 0 Or a > 24 Then
                a = 23 : m = 59
                ValidarFormatoHora = "23:59"
            Else
                ValidarFormatoHora = Format(a, "00") + ":00"
            End If
        Else
            If value Like "#:##" And value.Length = 4 Then
                Byte.TryParse(value.Substring(0, 1), a)
                Byte.TryParse(value.Substring(2, 2), m)
            ElseIf value Like "##:##" And value.Length = 5 Then
                Byte.TryParse(value.Substring(0, 2), a)
                Byte.TryParse(value.Substring(3, 2), m)
            Else
                a = 23 : m = 59
                Return "23:59"
            End If
            ValidarFormatoHora = Format(a, "00") + ":" + Format(m, "00")
        End If
    End Function

    ''' <summary>
    ''' Turns each planned contact into an action through BCAcciones.Acciones_CRUD_IA in mode IA.
    ''' Each action has type TA, contact type C, and the entry's campaign, list, operator,
    ''' extension, priority and category. The method logs each outcome and then the total.
    ''' </summary>
    Private Shared Sub CreaAcciones(_lb As ListBox, ByRef _tt As List(Of DTORLCOrdenAccion))
        Dim trazaCreaAcciones As String
        Dim addAccion As DTOAccion
        Dim hFecha As String
        Dim hHora As String
        Dim num As Long = 0
        Dim resultado As String
        Dim Tipo As String
        For Each r As DTORLCOrdenAccion In _tt
            ' MotivoUnico is read once from the first entry's campaign and used for all entries.
            ' Entries from Planificador_GALVOVEL all carry _DefaultCampana.
            If num = 0 Then Tipo = LeeCampo("codigo=" + preTexto(r.Campana), "Campanas", "MotivoUnico")
            num += 1
            ' The progress display shows the position and total of the list being processed.
            Progreso.Ver(String.Format("Planificando Acción ({0}) de ({1})", num, _tt.Count), 0, _tt.Count, num)
            hHora = ValidarFormatoHora(r.Orden)
            ' The times are zero-padded HH:mm text, so a text comparison orders them as times.
            ' 06:30 sorts before 07:00 and becomes 23:59, while 07:00 and later times are kept.
            If hHora < "07:00" Then hHora = "23:59"
            ' The date part is today's date as CStr formats it, so the text follows the current
            ' regional settings.
            hFecha = CStr(Date.Today) + " " + hHora
            trazaCreaAcciones = String.Format("Fecha:'{5}' Prioridad:'{9}' Categoria:'{10}' ContactoTipo:'{7}' ContactoID:'{8}' Campana:'{0}' Lista:'{1} Operador:'{2}' Supervisor:'{3}' Extension:'{4}'  Accion:'{6}' ",
                                     r.Campana, r.Lista, r.Operador, r.Supervisor, r.Extension,
                                     hFecha, "TA", "C", r.ID, r.Prioridad, r.Categoria)
            addAccion = New DTOAccion
            addAccion.Campana = r.Campana 'PARA CONTROLAR SOBRE UNA CAMPANA ESPECIFICA EL DEFAULT
            addAccion.Lista = r.Lista 'PARA CONTROLAR SOBRE UNA LISTA ESPECIFICA EL DEFAULT
            addAccion.Operador = r.Operador 'PARA CONTROLAR EL AGENTE
            ' The supervisor is looked up again by operator code, so the value prepared in
            ' ContactosDia_GALVOVEL appears only in the trace text.
            addAccion.Supervisor = LeeCampo(String.Format("Codigo='{0}'", Replace(r.Operador, "'", "''")), "Colaboradores", "Inspector")
            addAccion.Extension = r.Extension
            addAccion.Fecha = hFecha
            addAccion.Accion = "TA" 'Selecciono accion por defecto
            addAccion.ContactoTipo = "C" 'TipoAccion: C cliente, P potencial, V perdido      
            addAccion.ContactoID = r.ID
            addAccion.Prioridad = r.Prioridad
            addAccion.Categoria = r.Categoria
            ' The campaign's MotivoUnico value is stored in the action's Articulo field.
            addAccion.Articulo = Tipo

            resultado = BCAcciones.Acciones_CRUD_IA(addAccion, "IA")
            ' A result starting with OK is logged with the result text. Anything else is logged as
            ' KO. In both cases the loop continues.
            If Mid(resultado, 1, 2) = "OK" Then
                GrabarLogAUT(_lb, "I", "ImportadorAUT.CreaAcciones", resultado, trazaCreaAcciones)
            Else
                GrabarLogAUT(_lb, "I", "ImportadorAUT.CreaAcciones", "KO", trazaCreaAcciones)
            End If
        Next
        ' num counts the entries processed, including those that returned KO.
        GrabarLogAUT(_lb, "I", "ImportadorAUT", "Planificador_GALVOVEL", String.Format("Creadas [{0}] Acciones ", num))
        Progreso.Ocultar()
    End Sub

    ''' <summary>
    ''' Calls Articulos_DELETEALLCAMPANA for the campaign on its own connection, outside any
    ''' transaction. Returns 0, or -1 after logging the error.
    ''' </summary>
    Public Shared Function ArticulosDeleteAllCampanaAUT(_campana As String, _usuario As String, ByRef _lb As ListBox) As Integer
        Try
            Using con As New SqlConnection(strConexion)
                Dim cmd As New SqlCommand("Articulos_DELETEALLCAMPANA", con)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Parameters.AddWithValue("@Usuario", _usuario)
                cmd.Parameters.AddWithValue("@Campana", _campana)
                con.Open()
                cmd.ExecuteNonQuery()
                con.Close()
            End Using
            ArticulosDeleteAllCampanaAUT = 0
        Catch ex As Exception
            GrabarLogAUT(_lb, "C", "ImportadorAUT", "ArticulosDeleteAllCampana", ex.Message)
            ArticulosDeleteAllCampanaAUT = -1
        End Try
    End Function

    Public Shared Function PromosDeleteAllCampanaAUT(_campana As String, ByRef _lb As ListBox) As Integer
        Dim sqlComm As SqlCommand
        Try
            Using con As New SqlConnection(strConexion)
                sqlComm = New SqlCommand("Promociones_DELETEALLCAMPANA", con)
                sqlComm.CommandType = CommandType.StoredProcedure
                sqlComm.Parameters.Clear()
                sqlComm.Parameters.AddWithValue("@Campana", Convert.ToString(_campana))
                If con.State = ConnectionState.Open Then con.Close()
                con.Open()
                sqlComm.ExecuteNonQuery()
                con.Close()
            End Using
            PromosDeleteAllCampanaAUT = 0
        Catch ex As Exception
            GrabarLogAUT(_lb, "C", "ImportadorAUT", "PromosDeleteAllCampana", ex.Message)
            PromosDeleteAllCampanaAUT = -1
        End Try
    End Function

    ''' <summary>
    ''' Follows the same pattern for tariffs, passing both user and campaign.
    ''' </summary>
    Public Shared Function TarifasDeleteAllCampanaAUT(_campana As String, _usuario As String, ByRef _lb As ListBox) As Integer
        Try
            Using con As New SqlConnection(strConexion)
                Dim cmd As New SqlCommand("Tarifas_DELETEALLCAMPANA", con)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Parameters.AddWithValue("@Usuario", _usuario)
                cmd.Parameters.AddWithValue("@Campana", _campana)
                con.Open()
                cmd.ExecuteNonQuery()
                con.Close()
            End Using
            TarifasDeleteAllCampanaAUT = 0
        Catch ex As Exception
            GrabarLogAUT(_lb, "C", "ImportadorAUT", "TarifasDeleteAllCampana", ex.Message)
            TarifasDeleteAllCampanaAUT = -1
        End Try
    End Function

    ''' <summary>
    ''' Returns descriptions of the required columns missing for _tipofichero, each followed by a
    ''' space. It returns an empty string when all are present or the type is unknown. Column names
    ''' are joined as A|B|C| and searched as substrings, so a column named CODIGOCLIENTE also
    ''' satisfies CODIGO. Only TIPO is matched as a whole name, so a promotions file with TIPOUNI
    ''' but no TIPO returns the Tipo entry.
    ''' </summary>
    Public Shared Function ControlCamposClaveAUT(ByRef rc As DataTable, ByRef _tipofichero As String) As String
        Dim i As Integer
        Dim campos As String = ""
        Dim SalidaCampos = ""
        For i = 0 To rc.Columns.Count - 1
            campos = campos + rc.Columns(i).ColumnName.ToUpper + "|"
        Next

        'VALIDAR LOS CAMPOS CLAVES
        Select Case _tipofichero
            Case "A"
                If InStr(campos, "CODIGO") = 0 Then SalidaCampos += "Codigo (Código artículo) "
                Return SalidaCampos
            Case "T"
                If InStr(campos, "CLIENTE") = 0 Then SalidaCampos += "Cliente (Código cliente) "
                If InStr(campos, "ARTICULO") = 0 Then SalidaCampos += "Articulo (Código artículo) "
                Return SalidaCampos
            Case "O"
                If InStr(campos, "CLIENTE") = 0 Then SalidaCampos += "Cliente (Código cliente) "
                If InStr(campos, "ARTICULO") = 0 Then SalidaCampos += "Articulo (Código artículo) "
                Return SalidaCampos
            Case "P"
                If InStr(campos, "MODULO") = 0 Then SalidaCampos += "Modulo (Código promoción) "
                If InStr(campos, "ARTICULO") = 0 Then SalidaCampos += "Articulo (Código artículo) "
                If InStr(campos, "LOTE") = 0 Then SalidaCampos += "Lote (A1,B1 ...) "
                If InStr("|" + campos, "|TIPO|") = 0 Then SalidaCampos += "Tipo (F Facturable R Regalo) "
                Return SalidaCampos
            Case "C"
                If InStr(campos, "CODIGO") = 0 Then SalidaCampos += "Codigo (Código cliente) "
                Return SalidaCampos
            Case Else
                ' Unknown types report nothing missing.
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Holds the whitelist of accepted column names for each type letter, compared
    ''' case-insensitively by upper-casing both sides. A letter outside A, T, O, P and C falls out
    ''' of the Select and returns False, the Boolean default, so every column of such a file is
    ''' reported as wrong. An accepted column is sent as a parameter of the same name, so any name
    ''' added here must also exist in the matching procedure.
    ''' </summary>
    Public Shared Function ValidaCampoAUT(_f As String, _c As String) As Boolean
        Select Case _f
            Case "A" 'ARTICULO
                If _c.ToUpper = "ID".ToUpper Then Return True
                If _c.ToUpper = "Codigo".ToUpper Then Return True
                If _c.ToUpper = "Descripcion".ToUpper Then Return True
                If _c.ToUpper = "Coste".ToUpper Then Return True
                If _c.ToUpper = "Venta".ToUpper Then Return True
                If _c.ToUpper = "TipoIVA".ToUpper Then Return True
                If _c.ToUpper = "COpeV".ToUpper Then Return True
                If _c.ToUpper = "COpeL".ToUpper Then Return True
                If _c.ToUpper = "CSupV".ToUpper Then Return True
                If _c.ToUpper = "CSupL".ToUpper Then Return True
                If _c.ToUpper = "Porcien".ToUpper Then Return True
                If _c.ToUpper = "Orden".ToUpper Then Return True
                If _c.ToUpper = "Argumentario".ToUpper Then Return True
                If _c.ToUpper = "Minutos".ToUpper Then Return True
                If _c.ToUpper = "TipoCargo".ToUpper Then Return True
                If _c.ToUpper = "VentaMinima".ToUpper Then Return True
                If _c.ToUpper = "Descuento".ToUpper Then Return True
                If _c.ToUpper = "Promo".ToUpper Then Return True
                If _c.ToUpper = "TipoUni".ToUpper Then Return True
                If _c.ToUpper = "UniCaja".ToUpper Then Return True
                If _c.ToUpper = "IPV".ToUpper Then Return True
                If _c.ToUpper = "IBA".ToUpper Then Return True
                If _c.ToUpper = "stock".ToUpper Then Return True
                If _c.ToUpper = "DTOMAX".ToUpper Then Return True
                Return False
            Case "T" ' TARIFAS
                If _c.ToUpper = "ID".ToUpper Then Return True
                If _c.ToUpper = "Cliente".ToUpper Then Return True
                If _c.ToUpper = "Articulo".ToUpper Then Return True
                If _c.ToUpper = "Precio".ToUpper Then Return True
                If _c.ToUpper = "Descuento".ToUpper Then Return True
                If _c.ToUpper = "Promo".ToUpper Then Return True
                If _c.ToUpper = "Desde".ToUpper Then Return True
                If _c.ToUpper = "Hasta".ToUpper Then Return True
                If _c.ToUpper = "Activa".ToUpper Then Return True
                If _c.ToUpper = "TIPO".ToUpper Then Return True
                Return False
            ' Offers accept the same columns as tariffs.
            Case "O" ' OFERTAS
                If _c.ToUpper = "ID".ToUpper Then Return True
                If _c.ToUpper = "Cliente".ToUpper Then Return True
                If _c.ToUpper = "Articulo".ToUpper Then Return True
                If _c.ToUpper = "Precio".ToUpper Then Return True
                If _c.ToUpper = "Descuento".ToUpper Then Return True
                If _c.ToUpper = "Promo".ToUpper Then Return True
                If _c.ToUpper = "Desde".ToUpper Then Return True
                If _c.ToUpper = "Hasta".ToUpper Then Return True
                If _c.ToUpper = "Activa".ToUpper Then Return True
                If _c.ToUpper = "TIPO".ToUpper Then Return True
                Return False
            ' Unlike the other types, promotions have no ID column.
            Case "P" ' PROMOCIONES
                If _c.ToUpper = "Modulo".ToUpper Then Return True
                If _c.ToUpper = "Lote".ToUpper Then Return True
                If _c.ToUpper = "Tipo".ToUpper Then Return True
                If _c.ToUpper = "TipoUni".ToUpper Then Return True
                If _c.ToUpper = "Articulo".ToUpper Then Return True
                If _c.ToUpper = "Cantidad".ToUpper Then Return True
                If _c.ToUpper = "Precio".ToUpper Then Return True
                If _c.ToUpper = "Descuento".ToUpper Then Return True
                If _c.ToUpper = "Desde".ToUpper Then Return True
                If _c.ToUpper = "Hasta".ToUpper Then Return True
                If _c.ToUpper = "Activa".ToUpper Then Return True
                Return False
            Case "C" 'CLIENTE
                If _c.ToUpper = "ID".ToUpper Then Return True
                If _c.ToUpper = "Tipo".ToUpper Then Return True
                If _c.ToUpper = "TipoID".ToUpper Then Return True
                If _c.ToUpper = "CIF".ToUpper Then Return True
                If _c.ToUpper = "Nombre".ToUpper Then Return True
                If _c.ToUpper = "Contacto".ToUpper Then Return True
                If _c.ToUpper = "Telefono1".ToUpper Then Return True
                If _c.ToUpper = "Telefono2".ToUpper Then Return True
                If _c.ToUpper = "Movil".ToUpper Then Return True
                If _c.ToUpper = "Fax".ToUpper Then Return True
                If _c.ToUpper = "TipoVia".ToUpper Then Return True
                If _c.ToUpper = "Direccion".ToUpper Then Return True
                If _c.ToUpper = "DireccionL1".ToUpper Then Return True
                If _c.ToUpper = "Poblacion".ToUpper Then Return True
                If _c.ToUpper = "CP".ToUpper Then Return True
                If _c.ToUpper = "Provincia".ToUpper Then Return True
                If _c.ToUpper = "Actividad".ToUpper Then Return True
                If _c.ToUpper = "Origen".ToUpper Then Return True
                If _c.ToUpper = "TipoClte".ToUpper Then Return True
                If _c.ToUpper = "Zona".ToUpper Then Return True
                If _c.ToUpper = "Email".ToUpper Then Return True
                If _c.ToUpper = "Web".ToUpper Then Return True
                If _c.ToUpper = "Facebook".ToUpper Then Return True
                If _c.ToUpper = "Twitter".ToUpper Then Return True
                If _c.ToUpper = "Skype".ToUpper Then Return True
                If _c.ToUpper = "Talk".ToUpper Then Return True
                If _c.ToUpper = "LOPD".ToUpper Then Return True
                If _c.ToUpper = "Correspondencia".ToUpper Then Return True
                If _c.ToUpper = "SMS".ToUpper Then Return True
                If _c.ToUpper = "Emails".ToUpper Then Return True
                If _c.ToUpper = "FP".ToUpper Then Return True
                If _c.ToUpper = "Nota".ToUpper Then Return True
                If _c.ToUpper = "Alta".ToUpper Then Return True
                If _c.ToUpper = "Oficina".ToUpper Then Return True
                If _c.ToUpper = "Tarjeta".ToUpper Then Return True
                If _c.ToUpper = "Validez".ToUpper Then Return True
                If _c.ToUpper = "ENIF".ToUpper Then Return True
                ' This column is accepted in every mode, so a GALVOVEL client file may carry it
                ' even though its values are not sent.
                If _c.ToUpper = "Colaborador".ToUpper Then Return True
                If _c.ToUpper = "Nacimiento".ToUpper Then Return True
                If _c.ToUpper = "Edad".ToUpper Then Return True
                If _c.ToUpper = "Robinson".ToUpper Then Return True
                If _c.ToUpper = "Desde".ToUpper Then Return True
                If _c.ToUpper = "Hasta".ToUpper Then Return True
                If _c.ToUpper = "ContactoCargo".ToUpper Then Return True
                If _c.ToUpper = "ContactoTel1".ToUpper Then Return True
                If _c.ToUpper = "ContactoTel2".ToUpper Then Return True
                If _c.ToUpper = "ContactoMovil".ToUpper Then Return True
                If _c.ToUpper = "ContactoExt".ToUpper Then Return True
                If _c.ToUpper = "ContactoEmail".ToUpper Then Return True
                If _c.ToUpper = "CarneC".ToUpper Then Return True
                If _c.ToUpper = "CarneM".ToUpper Then Return True
                If _c.ToUpper = "FechaC".ToUpper Then Return True
                If _c.ToUpper = "FechaM".ToUpper Then Return True
                If _c.ToUpper = "Sexo".ToUpper Then Return True
                If _c.ToUpper = "ECivil".ToUpper Then Return True
                If _c.ToUpper = "Alias".ToUpper Then Return True
                If _c.ToUpper = "Pais".ToUpper Then Return True
                If _c.ToUpper = "EdadA".ToUpper Then Return True
                If _c.ToUpper = "Codigo".ToUpper Then Return True
                If _c.ToUpper = "Descripcion".ToUpper Then Return True
                If _c.ToUpper = "Orden".ToUpper Then Return True
                If _c.ToUpper = "Saldo".ToUpper Then Return True
                If _c.ToUpper = "DatosAno".ToUpper Then Return True
                If _c.ToUpper = "Facturacion".ToUpper Then Return True
                If _c.ToUpper = "Empleados".ToUpper Then Return True
                If _c.ToUpper = "Capital".ToUpper Then Return True
                If _c.ToUpper = "Ebitda".ToUpper Then Return True
                If _c.ToUpper = "Resultado".ToUpper Then Return True
                If _c.ToUpper = "PatrimonioNeto".ToUpper Then Return True
                If _c.ToUpper = "VA".ToUpper Then Return True
                If _c.ToUpper = "SPS".ToUpper Then Return True
                If _c.ToUpper = "CNAE".ToUpper Then Return True
                If _c.ToUpper = "IBAN1".ToUpper Then Return True
                If _c.ToUpper = "IBAN2".ToUpper Then Return True
                If _c.ToUpper = "IBAN3".ToUpper Then Return True
                If _c.ToUpper = "IBAN4".ToUpper Then Return True
                If _c.ToUpper = "IBAN5".ToUpper Then Return True
                If _c.ToUpper = "IBAN6".ToUpper Then Return True
                If _c.ToUpper = "AceptaFax".ToUpper Then Return True
                If _c.ToUpper = "Tratamiento".ToUpper Then Return True
                If _c.ToUpper = "NombrePropio".ToUpper Then Return True
                If _c.ToUpper = "FecUFra".ToUpper Then Return True
                If _c.ToUpper = "Adeudo".ToUpper Then Return True
                If _c.ToUpper = "FecMandato".ToUpper Then Return True
                If _c.ToUpper = "Deudor".ToUpper Then Return True
                If _c.ToUpper = "FMandato".ToUpper Then Return True
                If _c.ToUpper = "DiaP".ToUpper Then Return True
                If _c.ToUpper = "UltimaA".ToUpper Then Return True
                If _c.ToUpper = "UltimoR".ToUpper Then Return True
                If _c.ToUpper = "UltimaC".ToUpper Then Return True
                If _c.ToUpper = "UltimaL".ToUpper Then Return True
                If _c.ToUpper = "UltimaF".ToUpper Then Return True
                If _c.ToUpper = "UltimaN".ToUpper Then Return True
                If _c.ToUpper = "UltimoO".ToUpper Then Return True
                If _c.ToUpper = "Bloqueo".ToUpper Then Return True
                If _c.ToUpper = "BloqueoM".ToUpper Then Return True
                If _c.ToUpper = "BloqueoF".ToUpper Then Return True
                If _c.ToUpper = "Latitud".ToUpper Then Return True
                If _c.ToUpper = "Longitud".ToUpper Then Return True
                If _c.ToUpper = "UltimaFR".ToUpper Then Return True
                If _c.ToUpper = "Desde2".ToUpper Then Return True
                If _c.ToUpper = "Hasta2".ToUpper Then Return True
                If _c.ToUpper = "BloqueoU".ToUpper Then Return True
                If _c.ToUpper = "IDRelacion".ToUpper Then Return True
                If _c.ToUpper = "TipoRelacion".ToUpper Then Return True
                If _c.ToUpper = "TipoRE".ToUpper Then Return True
                If _c.ToUpper = "pDto1".ToUpper Then Return True
                If _c.ToUpper = "pDto2".ToUpper Then Return True
                If _c.ToUpper = "Portes".ToUpper Then Return True
                If _c.ToUpper = "CCC".ToUpper Then Return True
                If _c.ToUpper = "Periodicidad".ToUpper Then Return True
                ' These are the comma lists both planners read. Days run 1 to 7 from Monday, and
                ' the order values are read by position, as times in GALVOVEL.
                If _c.ToUpper = "ContactoDia".ToUpper Then Return True
                If _c.ToUpper = "ContactoOrden".ToUpper Then Return True
                If _c.ToUpper = "EnvioDia".ToUpper Then Return True
                If _c.ToUpper = "FecVacDesde".ToUpper Then Return True
                If _c.ToUpper = "FecVacHasta".ToUpper Then Return True
                If _c.ToUpper = "Ruta".ToUpper Then Return True
                Return False
        End Select
    End Function


End Class
End Namespace

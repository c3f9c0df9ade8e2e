Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports NorviNor.CRM.DTO
Imports NorviNor.CRM.BC
Imports System.IO
Namespace DAO
    ''' <summary>
    ''' Data-access helpers for the ACCIONES table and the tables around it. Writes run either
    ''' through stored procedures with typed parameters or through SQL text that is built here and
    ''' sent to EjecutaBD. Reads build SQL text for ObtenerDatos, or fill a DataTable from a stored
    ''' procedure. Every member is Shared, so the class keeps no state between calls. The only
    ''' shared values it reads are the module-level connection string, the timeout and the
    ''' vvv-prefixed user, campaign, list and environment values.
    ''' </summary>
    Public Class DAOAcciones

#Region "Acciones"

        ''' <summary>
        ''' Moves or clears pending actions through sp_Acciones_ArchivaryBorrarPdtes. The O
        ''' parameters pick the source campaign, list and operator, and the D parameters pick the
        ''' target ones. Every argument, flags included, is sent to the procedure as a string with
        ''' no checking here. Returns the procedure's scalar converted to an integer, or -1 after
        ''' the exception has been written to the log.
        ''' </summary>
        Public Shared Function Acciones_ArchivaryBorrarPdtes(cboCampanaO As String, cboListaO As String, cboOperadorO As String, cboCampanaD As String, cboListaD As String, cboOperadorD As String, Desde As String, Hasta As String, Vencidas As String, CrearListaNueva As String, BorrarAcciones As String) As Long
            Try
                Using cnn As New SqlConnection(strConexion)
                    Dim cmd As SqlCommand = cnn.CreateCommand
                    Dim adapter As New SqlDataAdapter

                    cmd.CommandText = "sp_Acciones_ArchivaryBorrarPdtes"
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.CommandTimeout = vvvBDTimeOut
                    cmd.Parameters.Add(New SqlParameter("@CampanaO", cboCampanaO))
                    cmd.Parameters.Add(New SqlParameter("@ListaO", cboListaO))
                    cmd.Parameters.Add(New SqlParameter("@OperadorO", cboOperadorO))
                    cmd.Parameters.Add(New SqlParameter("@CampanaD", cboCampanaD))
                    cmd.Parameters.Add(New SqlParameter("@ListaD", cboListaD))
                    cmd.Parameters.Add(New SqlParameter("@OperadorD", cboOperadorD))
                    cmd.Parameters.Add(New SqlParameter("@Desde", Desde))
                    cmd.Parameters.Add(New SqlParameter("@Hasta", Hasta))
                    cmd.Parameters.Add(New SqlParameter("@Vencidas", Vencidas))
                    cmd.Parameters.Add(New SqlParameter("@CreaLista", CrearListaNueva))
                    cmd.Parameters.Add(New SqlParameter("@Borrar", BorrarAcciones))

                    ' A connection that was just created is Closed, so it is always opened here
                    ' before the command runs.
                    If cnn.State = ConnectionState.Closed Then
                        cnn.Open()
                    End If

                    ' ExecuteScalar reads only the first column of the first row. Convert.ToInt32
                    ' turns a Nothing scalar into 0, so a procedure that selects nothing is
                    ' reported as 0 rather than as an error.
                    Dim objResult As Integer = Convert.ToInt32(cmd.ExecuteScalar)
                    Return objResult
                End Using

            Catch ex As Exception
                GrabarLog("DAOAcciones", "Acciones_ArchivaryBorrarPtes", ex.Message)
                Return -1
            Finally

            End Try
        End Function

        ''' <summary>
        ''' Writes the result fields of an existing action back to ACCIONES with one UPDATE built as
        ''' text. Venta is always set to 1. A DTO with no positive Id is rejected before any SQL is
        ''' built: an Id of 0 gives back "KO|0". Any other exception is logged and gives back a bare
        ''' "KO|". Otherwise the caller gets whatever EjecutaBD returns.
        ''' </summary>
        Public Shared Function Acciones_UpdateResultado(accion As DTOAccionesFullContact) As String
            Try

                With accion

                    If NoNulosN(.Id) <= 0 Then
                        Return "KO|" & NoNulosN(.Id).ToString
                    End If

                    Dim strsql As String
                    ' Placeholder {6} is the Id used in the WHERE clause, so it sits after Nota in
                    ' the argument list, and {7} to {16} follow it. Each optional field that is
                    ' Nothing becomes the SQL literal null, which clears the column. Status1 and
                    ' inShop are written as integers. IDMail is inserted as it is, and the other
                    ' text fields pass through preTexto.
                    strsql = String.Format("UPDATE ACCIONES SET Venta=1,
                                    Fecha={0},
                                    Accion={1},
                                    Operador={2},
                                    Articulo={3},
                                    Resultado={4},
                                    Nota={5},
                                    Status1={7},
                                    inShop={8},
                                    Oficina={9},
                                    Adjuntos={10},
                                    IdMail={11},
                                    Localizador={12},
                                    UUIDMSG={13},
                                    Modelo={14},
                                    Estado={15},
                                    Cuota={16}

                    
                    WHERE ID={6}", FecHoraSqldmyhms(.Fecha), preTexto(.Accion), preTexto(.Operador), preTexto(.Articulo), preTexto(.Resultado), preTexto(.Nota),
                   .Id,
                   IIf(Not IsNothing(.Status1), Convert.ToInt32(.Status1), "null"),
                   IIf(Not IsNothing(.inShop), Convert.ToInt32(.inShop), "null"),
                   IIf(Not IsNothing(.Oficina), preTexto(.Oficina), "null"),
                   IIf(Not IsNothing(.Adjuntos), preTexto(.Adjuntos), "null"),
                   IIf(Not IsNothing(.IDMail), .IDMail, "null"),
                   IIf(Not IsNothing(.Localizador), preTexto(.Localizador), "null"),
                   IIf(Not IsNothing(.UUIDMSG), preTexto(.UUIDMSG), "null"),
                   IIf(Not IsNothing(.Modelo), preTexto(.Modelo), "null"),
                   IIf(Not IsNothing(.Estado), preTexto(.Estado), "null"),
                   IIf(Not IsNothing(.Cuota), preTexto(.Cuota), "null")
                                                     )

                    Return EjecutaBD(strsql, False)

                End With

            Catch ex As Exception
                GrabarLog("DAOAcciones", "Acciones_UpdateResultado", ex.Message)
                Return "KO|"
            End Try
        End Function

        ''' <summary>
        ''' Replaces the ADJUNTOS value of one action. The new value passes through preTexto, and
        ''' the result of EjecutaBD is returned as it is.
        ''' </summary>
        Public Shared Function Acciones_UpdateAdjunto(idaccion As Long, adjunto As String) As String
            Dim strsql As String = String.Format("UPDATE ACCIONES SET ADJUNTOS={0} WHERE ID={1}", preTexto(adjunto), idaccion)
            Return EjecutaBD(strsql, False)
        End Function

        ''' <summary>
        ''' Links an action to a list entry and a contact, then copies the contact onto the matching
        ''' LLAMADAS row. Always returns an empty string, whether or not the updates hit any row.
        ''' </summary>
        Public Shared Function Acciones_UpdateContactoInbound(idaccion As Long, idlista As Long, contactotipo As String, contactoid As Long, idllamada As Long) As String
            Dim strsql As String = ""
            Dim c As New DTOContactoTelefono

            ' The contact is looked up before either update so that its name is ready for the
            ' LLAMADAS row.
            c = DAOContactos.GetByTypeAndID(contactoid, contactotipo)

            strsql = String.Format("UPDATE ACCIONES SET idlista={0},contactotipo={1},contactoid={2} WHERE ID={3}", idlista, preTexto(contactotipo), contactoid, idaccion)
            EjecutaBD(strsql, False)

            ' LLAMADAS is updated only when the contact lookup returned something. The ACCIONES
            ' update above has already run whatever happens here.
            If Not IsNothing(c) Then
                strsql = String.Format("UPDATE LLAMADAS SET nombre={0},contactotipo={1},contactoid={2} WHERE ID={3}", preTexto(c.ContactoNombre), preTexto(contactotipo), contactoid, idllamada)
                EjecutaBD(strsql, False)
            End If
            Return ""
        End Function

        ''' <summary>
        ''' Rewrites the contact and list of one action. Note the placeholder order: {2} is the
        ''' action id in the WHERE clause and {3} is IDLISTA, because the arguments are passed in a
        ''' different order from the columns.
        ''' </summary>
        Public Shared Function Acciones_UPDATEContacto(idaccion As Long, contactoid As Long, contactotipo As String, IDLISTA As Long)
            Dim sql As String = String.Format("UPDATE ACCIONES SET contactoid={0}, contactotipo='{1}', IDLista={3} WHERE ID={2}", contactoid, Replace(contactotipo, "'", "''"), idaccion, IDLISTA)
            Return EjecutaBD(sql, False)
        End Function

        ''' <summary>
        ''' Creates a new action for a qualify call out of the list entry it came from. The action
        ''' type and result come from that entry, the operator is the literal "Q", and the note
        ''' holds the dialled number. Returns the new id taken from the procedure's output. Returns
        ''' 0 when the list entry is missing or the output cannot be read.
        ''' </summary>
        Public Shared Function AccionesInsertQualify(c As CallOut, campana As String, lista As String) As Long

            Dim a As New DTOAccion
            Dim l As New ListaTrabajo

            ' Without a list entry there is no action type or contact to copy, so the method
            ' returns 0 before touching the database.
            l = DAOListasTrabajo.GetAccionAndResultadoByIDLista(c.IdLista)
            If IsNothing(l) Then Return 0
            a.Accion = NoNulos(l.TA)
            a.ContactoTipo = l.ContactoTipo
            a.ContactoID = l.ContactoID
            a.Campana = campana
            a.Lista = lista
            a.Operador = "Q"
            a.Fecha = c.TimeStart
            a.Resultado = NoNulos(l.Resultado)
            a.IdLista = c.IdLista
            a.Nota = "Llamada al " & c.Numero

            ' The "I" operation is sent to Acciones_CRUD. Acciones_INSERT returns Nothing after an
            ' exception, and that case also maps to 0.
            Dim v As String = Acciones_INSERT(a, "I")
            If IsNothing(v) Then Return 0
            ' Only an output with exactly one separator and a numeric second part counts. For
            ' example, "X|57" splits into two parts and returns 57. A text with no separator, or
            ' with a non-numeric tail, falls through to 0.
            Dim arr() As String = v.Split("|")
            If arr.Length = 2 Then
                If IsNumeric(arr(1)) Then
                    Return CLng(arr(1))
                End If
            End If
            Return 0
        End Function

        ''' <summary>
        ''' Records the outcome of a qualify call on its action, its list entry and its
        ''' QUALIFY_CALLS row. Returns -1 when no call is given and -2 when the call has no action
        ''' id. Otherwise it returns the sum of what the UPDATE statements executed here return.
        ''' When there is no list entry, only the action is updated and 0 is returned.
        ''' </summary>
        Public Shared Function AccionesQualifyUpdateResultado(c As CallOut, campana As String, lista As String) As Int64
            If IsNothing(c) Then Return -1
            If NoNulos(c.IdAccion) = 0 Then Return -2

            Dim r As String = NoNulos(c.Resultado)
            Dim sql As String
            ' QR and QC are the outcomes that keep the recording. They mark the action with LED=1,
            ' store the file path in ADJUNTOS, and copy the list entry to the target campaign and
            ' list. Any other outcome only stores the result and duration, and deletes the
            ' recording file if it exists.
            If r = "QR" Or r = "QC" Then
                ' DURACION is the number of whole seconds from the call's TimeStart to now. A call
                ' that started 90 seconds ago is stored as 90.
                sql = String.Format("UPDATE ACCIONES SET LED=1,RESULTADO='{0}',ADJUNTOS='{2}',DURACION={3} WHERE ID={1}", Replace(r, "'", "''"), c.IdAccion, Replace(c.Fichero, "'", "''"), DateDiff(DateInterval.Second, c.TimeStart, Now))
                DAOListasTrabajo.InsertCopyFromListaTrabajoToNewCampanaLista(c, campana, lista)
            Else
                sql = String.Format("UPDATE ACCIONES SET RESULTADO='{0}',DURACION={2} WHERE ID={1}", Replace(r, "'", "''"), c.IdAccion, DateDiff(DateInterval.Second, c.TimeStart, Now))

                If compruebaFichero(NoNulos(c.Fichero)) Then
                    File.Delete(c.Fichero)
                End If

            End If

            ' The action row is updated first and on every path that gets this far, before the
            ' list entry id is checked.
            Dim n As Integer = EjecutaBD(sql, False)

            ' Without a list entry there is neither a LISTATRABAJO row nor a QUALIFY_CALLS row to
            ' touch, so the method stops here and returns 0, not n.
            If NoNulosN(c.IdLista) = 0 Then
                Return 0L
            End If

            ' para acciones
            Select Case r
                ' Within these cases r can only be one of the literal codes named, so it goes into
                ' the SQL without doubling quotes. Result codes not listed leave LISTATRABAJO
                ' unchanged, because the statement is left empty.
                Case "QR", "QC"
                    sql = String.Format("UPDATE LISTATRABAJO SET sinrespuesta=0,QueueIn=1,CERRADO=1,RESULTADO='{0}' WHERE ID={1}", r, c.IdLista)
                ' QE and the numeric codes 603, 604, 606 and 607 all mark the entry closed with a
                ' number error. QF flags a fax error without closing the entry. QA sets
                ' sinrespuesta=1 and QueueAbandon, and also leaves the entry open.
                Case "QE", "603", "604", "606", "607"
                    sql = String.Format("UPDATE LISTATRABAJO SET sinrespuesta=0,ErrorNumero=1,CERRADO=1,RESULTADO='{0}' WHERE ID={1}", r, c.IdLista)
                Case "QF"
                    sql = String.Format("UPDATE LISTATRABAJO SET sinrespuesta=0,ErrorFax=1,RESULTADO='{0}' WHERE ID={1}", r, c.IdLista)
                Case "QA"
                    sql = String.Format("UPDATE LISTATRABAJO SET sinrespuesta=1,QueueAbandon=1,RESULTADO='{0}' WHERE ID={1}", r, c.IdLista)
                Case Else
                    sql = ""
            End Select

            ' The statement is skipped when no case matched, so n only adds statements that
            ' actually ran.
            If sql <> "" Then n = n + EjecutaBD(sql, False)

            ' para qualify
            sql = String.Format("UPDATE [QUALIFY_CALLS] SET RESULTADOS=ISNULL(RESULTADOS,'')+'{0}|' WHERE IDLISTA={1}", Replace(r, "'", "''"), c.IdLista)
            ' Every result is appended with a trailing separator, so the column builds up a
            ' history. If RESULTADOS holds "QA|" and r is "QR", the column becomes "QA|QR|".
            ' ISNULL makes the first append work on a null column.
            n = n + EjecutaBD(sql, False)

            Return n
        End Function

        Public Shared Function Acciones_INSERT(a As DTOAccion, _op As String) As String
            Dim AdptAdapter As New SqlDataAdapter
            Dim DTData As New DataTable
            Dim ObjCommand As SqlClient.SqlCommand
            Dim SQLConsulta As String
            Dim Result As String

            Try
                SQLConsulta = "Acciones_CRUD"
                Using cnn As New SqlConnection(strConexion)

                    ' A freshly created connection is Closed, so this condition holds and the
                    ' connection is opened.
                    If cnn.State <> ConnectionState.Connecting Then
                        cnn.Open()
                    End If

                    ObjCommand = New SqlCommand(SQLConsulta, cnn)

                    ObjCommand.Parameters.Clear()

                    ObjCommand.CommandType = CommandType.StoredProcedure
                    ObjCommand.Parameters.AddWithValue("@Usuario", a.Operador)
                    ObjCommand.Parameters.AddWithValue("@Supervisor", a.Supervisor)

                    ObjCommand.Parameters.AddWithValue("@Operacion", _op)

                    ObjCommand.Parameters.AddWithValue("@IDLista", a.IdLista)
                    ObjCommand.Parameters.AddWithValue("@Campana", a.Campana)
                    ObjCommand.Parameters.AddWithValue("@Lista", a.Lista)
                    ObjCommand.Parameters.AddWithValue("@Colaborador", a.Operador)
                    ObjCommand.Parameters.AddWithValue("@Accion", a.Accion)
                    ' Optional fields that are Nothing are sent as DBNull so the procedure
                    ' receives SQL NULL. The remaining fields are passed as they are.
                    ObjCommand.Parameters.AddWithValue("@Resultado", IIf(Not IsNothing(a.Resultado), a.Resultado, DBNull.Value))
                    ObjCommand.Parameters.AddWithValue("@Fecha", a.Fecha)
                    ObjCommand.Parameters.AddWithValue("@ContactoID", a.ContactoID)
                    ObjCommand.Parameters.AddWithValue("@ContactoTipo", a.ContactoTipo)
                    ObjCommand.Parameters.AddWithValue("@Extension", a.Extension)
                    ObjCommand.Parameters.AddWithValue("@Categoria", a.Categoria)
                    ObjCommand.Parameters.AddWithValue("@Prioridad", a.Prioridad)
                    ObjCommand.Parameters.AddWithValue("@Etiqueta", a.Etiqueta)
                    ObjCommand.Parameters.AddWithValue("@Articulo", a.Articulo)
                    ObjCommand.Parameters.AddWithValue("@Nota", a.Nota)
                    ObjCommand.Parameters.AddWithValue("@Adjuntos", IIf(Not IsNothing(a.Adjuntos), a.Adjuntos, DBNull.Value))
                    ObjCommand.Parameters.AddWithValue("@Localizador", IIf(Not IsNothing(a.Localizador), a.Localizador, DBNull.Value))
                    ObjCommand.Parameters.AddWithValue("@Oficina", IIf(Not IsNothing(a.Oficina), a.Oficina, DBNull.Value))
                    ObjCommand.Parameters.AddWithValue("@Venta", IIf(Not IsNothing(a.Venta), a.Venta, DBNull.Value))
                    ObjCommand.Parameters.AddWithValue("@Status1", IIf(Not IsNothing(a.Status1), a.Status1, DBNull.Value))
                    ObjCommand.Parameters.AddWithValue("@inShop", IIf(Not IsNothing(a.inShop), a.inShop, DBNull.Value))
                    ObjCommand.Parameters.AddWithValue("@IdMail", IIf(Not IsNothing(a.IDMail), a.IDMail, DBNull.Value))
                    ObjCommand.Parameters.AddWithValue("@UUIDMSG", IIf(Not IsNothing(a.UUIDMSG), a.UUIDMSG, DBNull.Value))
                    ObjCommand.Parameters.AddWithValue("@Modelo", IIf(Not IsNothing(a.Modelo), a.Modelo, DBNull.Value))
                    ObjCommand.Parameters.AddWithValue("@Estado", IIf(Not IsNothing(a.Estado), a.Estado, DBNull.Value))
                    ObjCommand.Parameters.AddWithValue("@Cuota", IIf(Not IsNothing(a.Cuota), a.Cuota, DBNull.Value))

                    ' @Result is declared with a size of 2000, because the size of an nvarchar
                    ' output parameter has to be set for the value to come back.
                    ObjCommand.Parameters.Add("@Result", SqlDbType.NVarChar, 2000)
                    ObjCommand.Parameters("@Result").Direction = ParameterDirection.Output


                    AdptAdapter.SelectCommand = ObjCommand
                    ' Fill is used to execute the procedure, and any result set it returns lands
                    ' in DTData, which is never read. Output parameters are filled in only once
                    ' the command has finished, so @Result is read after this call.
                    AdptAdapter.Fill(DTData)

                    ObjCommand.Dispose()

                    ' ToString turns a DBNull output into an empty string rather than Nothing.
                    Result = ObjCommand.Parameters("@Result").Value.ToString

                    Return Result

                End Using


            Catch ex As Exception
                Avisos.Exclamacion(ex.Message, "Acciones_INSERT: ")
                Return Nothing

            Finally

                ' The adapter and table are disposed in Finally, so they are released after the
                ' Return as well as after an exception.
                If Not IsNothing(AdptAdapter) Then AdptAdapter.Dispose()
                If Not IsNothing(DTData) Then DTData.Dispose()

            End Try

        End Function

        ''' <summary>
        ''' Deletes one action by id. Gives back "OK|" followed by the result of EjecutaBD, or "KO|"
        ''' if an exception is thrown.
        ''' </summary>
        Public Shared Function Delete(idAccion As Long) As String
            Try
                Dim sql As String
                sql = String.Format("DELETE FROM ACCIONES WHERE ID={0}", idAccion)
                Return "OK|" & EjecutaBD(sql, False)
            Catch ex As Exception
                Return "KO|"
            End Try

        End Function

        Public Shared Function Acciones_UPDATE(a As DTOAccion) As String
            Try
                Dim SQLConsulta As String = "Acciones_CRUD"
                Dim AdptAdapter As New SqlDataAdapter
                Dim DTData As New DataTable
                Dim ObjCommand As SqlClient.SqlCommand
                Dim Result As String

                Using cnn As New SqlConnection(strConexion)

                    If cnn.State <> ConnectionState.Connecting Then
                        cnn.Open()
                    End If

                    ObjCommand = New SqlCommand(SQLConsulta, cnn)

                    ObjCommand.Parameters.Clear()

                    ObjCommand.CommandType = CommandType.StoredProcedure
                    ObjCommand.CommandTimeout = vvvBDTimeOut
                    ObjCommand.Parameters.AddWithValue("@Usuario", vvvUsu)
                    ObjCommand.Parameters.AddWithValue("@Supervisor", vvvUsuSupervisor)

                    ObjCommand.Parameters.AddWithValue("@Operacion", "AA")

                    ObjCommand.Parameters.AddWithValue("@IDLista", a.IdLista)
                    ObjCommand.Parameters.AddWithValue("@Campana", a.Campana)
                    ObjCommand.Parameters.AddWithValue("@Lista", a.Lista)
                    ObjCommand.Parameters.AddWithValue("@Colaborador", a.Operador)
                    ObjCommand.Parameters.AddWithValue("@Accion", a.Accion)
                    ObjCommand.Parameters.AddWithValue("@Resultado", a.Resultado)

                    ObjCommand.Parameters.AddWithValue("@Fecha", a.Fecha)
                    ' A date whose year is 1 is the default, unset DateTime value, so it is sent
                    ' as NULL. The same test is used for FechaNA below.
                    ObjCommand.Parameters.AddWithValue("@FechaEnvio", IIf(a.FechaEnvio.Date.Year = 1, DBNull.Value, a.FechaEnvio))

                    ObjCommand.Parameters.AddWithValue("@ContactoID", a.ContactoID)
                    ObjCommand.Parameters.AddWithValue("@ContactoTipo", a.ContactoTipo)
                    ObjCommand.Parameters.AddWithValue("@SR", a.PedidoSr)
                    ObjCommand.Parameters.AddWithValue("@Nr", a.PedidoNr)
                    ObjCommand.Parameters.AddWithValue("@IDAccion", a.id)
                    ObjCommand.Parameters.AddWithValue("@Articulo", a.Articulo)
                    ObjCommand.Parameters.AddWithValue("@Cuestionario", a.Cuestionario)
                    ObjCommand.Parameters.AddWithValue("@Localizador", a.Localizador)
                    ObjCommand.Parameters.AddWithValue("@Adjuntos", a.Adjuntos)
                    ObjCommand.Parameters.AddWithValue("@Duracion", a.Duracion)
                    ObjCommand.Parameters.AddWithValue("@Venta", a.Venta)
                    ObjCommand.Parameters.AddWithValue("@Lead", a.LED)

                    ObjCommand.Parameters.AddWithValue("@Nota", a.Nota)

                    ObjCommand.Parameters.AddWithValue("@Extension", a.Extension)
                    ObjCommand.Parameters.AddWithValue("@Categoria", a.Categoria)
                    ObjCommand.Parameters.AddWithValue("@Prioridad", a.Prioridad)
                    ObjCommand.Parameters.AddWithValue("@Etiqueta", a.Etiqueta)
                    ObjCommand.Parameters.AddWithValue("@Oficina", IIf(IsNothing(a.Oficina), DBNull.Value, a.Oficina))
                    ' The follow-up action is sent as NULL both when it is Nothing and when it is
                    ' an empty string, so the procedure only sees a real code or NULL.
                    ObjCommand.Parameters.AddWithValue("@NuevaAccion", IIf(IsNothing(a.AccionNueva) Or a.AccionNueva = "", DBNull.Value, a.AccionNueva))
                    ObjCommand.Parameters.AddWithValue("@NuevaAccionFH", IIf(a.FechaNA.Year = 1, DBNull.Value, a.FechaNA))
                    ObjCommand.Parameters.AddWithValue("@NuevaAccionCol", IIf(IsNothing(a.OperadorNA), DBNull.Value, a.OperadorNA))


                    ObjCommand.Parameters.Add("@Result", SqlDbType.NVarChar, 2000)
                    ObjCommand.Parameters("@Result").Direction = ParameterDirection.Output

                    AdptAdapter.SelectCommand = ObjCommand
                    AdptAdapter.Fill(DTData)

                    ObjCommand.Dispose()

                    ' The output value is assigned directly to the String, so a DBNull output
                    ' relies on VB conversion here instead of ToString.
                    Result = ObjCommand.Parameters("@Result").Value
                    AdptAdapter.Dispose()
                    DTData.Dispose()
                    cnn.Close()
                    cnn.Dispose()

                End Using

                Return Result

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Acciones_UPDATE:")
                Return Nothing
            End Try

        End Function

        ''' <summary>
        ''' Returns the full set of pending actions from the Acciones_GetPendientes_Todas procedure,
        ''' while a progress indicator is shown. On an exception it shows a warning and returns
        ''' Nothing.
        ''' </summary>
        Public Shared Function Acciones_GetPendientes_Todas() As DataTable
            Dim sqlstr As String = ""
            Dim adapter As New SqlDataAdapter
            Dim dtDatos As New DataTable

            Try

                sqlstr = "Acciones_GetPendientes_Todas"
                Progreso.Ver("Obteniendo Acciones Vencidas ...", 0, 0, 0)
                Using cnn As New SqlConnection(strConexion)
                    If cnn.State <> ConnectionState.Connecting Then
                        cnn.Open()
                    End If
                    Dim ObjCommand As New SqlCommand(sqlstr, cnn)
                    ObjCommand.Parameters.Clear()
                    ObjCommand.CommandTimeout = vvvBDTimeOut
                    ObjCommand.CommandType = CommandType.StoredProcedure
                    adapter.SelectCommand = ObjCommand

                    adapter.Fill(dtDatos)
                    ObjCommand.Dispose()

                    ' The function name is used as the return variable, and it holds the same
                    ' DataTable that is returned below.
                    Acciones_GetPendientes_Todas = dtDatos

                    adapter.Dispose()
                    dtDatos.Dispose()
                    cnn.Close()
                    cnn.Dispose()
                End Using

                Return Acciones_GetPendientes_Todas

            Catch ex As Exception
                Avisos.Exclamacion(ex.Message, "Acciones_GetPendientes_Todas:")
                Return Nothing
            Finally
                ' The progress indicator is hidden in Finally, so it disappears on success and on
                ' failure alike.
                Progreso.Ocultar()
            End Try
        End Function

        ''' <summary>
        ''' Counts the operator's pending actions: those with an empty result whose action type is
        ''' neither Email nor SMS. Actions whose contact has the Robinson flag set in Clientes,
        ''' Potenciales or Contactos are left out. When _Todas is False, only actions due by now are
        ''' counted. Returns the count, or 0 when there are no rows.
        ''' </summary>
        Public Shared Function ComprobarAcciones(_Operador As String, _Todas As Boolean) As Long
            Dim strsql As String = ""
            Dim dtDatos As New DataTable

            Try
                strsql = strsql & " SELECT count(T0.ID) as n "
                strsql = strsql & " From (((((Acciones as t0 left join ListasT as tl ON t0.Lista=tl.Codigo)"
                strsql = strsql & " left join Campanas as t1 on t0.Campana=t1.codigo)"
                strsql = strsql & " left join AccionesTipo as ta on t0.Accion=ta.codigo)"
                ' Each contact table is joined only when ContactoTipo matches its letter (C, P or
                ' T). The other two tables give NULL columns, which ISNULL below turns into 0, so
                ' only the matching table's Robinson flag can exclude a row.
                strsql = strsql & " left join Clientes as tc on t0.contactoid=tc.ID and t0.ContactoTipo='C') "
                strsql = strsql & " left join Potenciales as tp on t0.contactoid=tp.ID and t0.ContactoTipo='P')"
                strsql = strsql & " left join Contactos as tt on t0.contactoid=tt.ID and t0.ContactoTipo='T'"
                strsql = strsql & " WHERE  "
                strsql = strsql & " t0.Operador = " & preTexto(_Operador)
                strsql = strsql & " and isnull(t0.resultado,'')='' "
                strsql = strsql & " and isnull(ta.Email,0)=0 "
                strsql = strsql & " and isnull(ta.SMS,0)=0 "
                strsql = strsql & " and (isnull(tc.Robinson,0)=0 and isnull(tp.Robinson,0)=0 and isnull(tt.Robinson,0)=0) "

                ' Without this condition, future-dated pending actions are counted too.
                If Not _Todas Then
                    strsql = strsql & " and t0.Fecha <= " & FecHoraSql(Now)
                End If

                dtDatos = ObtenerDatos(strsql)
                Dim n As Long = 0

                If dtDatos.Rows.Count > 0 Then
                    ' The column is aliased as n in the SELECT, and the DataRow lookup by "N"
                    ' ignores case, so it finds it.
                    n = NoNulosN(dtDatos.Rows(0)("N"))
                End If
                dtDatos.Dispose()

                If n > 0 Then
                    Return n
                Else
                    Return 0
                End If

            Catch ex As Exception

            Finally
                dtDatos.Dispose()

            End Try
        End Function

        ''' <summary>
        ''' Same count and filters as ComprobarAcciones, but an exception gives back 0, and the
        ''' table is disposed only in Finally.
        ''' </summary>
        Public Shared Function ComprobarAccionesNumero(_Operador As String, _Todas As Boolean) As Long
            Dim strsql As String = ""
            Dim dtDatos As New DataTable
            Dim n As Long = 0
            Try

                strsql = strsql & " SELECT count(T0.ID) as n "
                strsql = strsql & " From (((((Acciones as t0 left join ListasT as tl ON t0.Lista=tl.Codigo)"
                strsql = strsql & " left join Campanas as t1 on t0.Campana=t1.codigo)"
                strsql = strsql & " left join AccionesTipo as ta on t0.Accion=ta.codigo)"
                strsql = strsql & " left join Clientes as tc on t0.contactoid=tc.ID and t0.ContactoTipo='C') "
                strsql = strsql & " left join Potenciales as tp on t0.contactoid=tp.ID and t0.ContactoTipo='P')"
                strsql = strsql & " left join Contactos as tt on t0.contactoid=tt.ID and t0.ContactoTipo='T'"
                strsql = strsql & " WHERE  "
                strsql = strsql & " t0.Operador = " & preTexto(_Operador)
                strsql = strsql & " and isnull(t0.resultado,'')='' "
                strsql = strsql & " and isnull(ta.Email,0)=0 "
                strsql = strsql & " and isnull(ta.SMS,0)=0 "
                strsql = strsql & " and (isnull(tc.Robinson,0)=0 and isnull(tp.Robinson,0)=0 and isnull(tt.Robinson,0)=0) "

                If Not _Todas Then
                    strsql = strsql & " and t0.Fecha <= " & FecHoraSql(Now)
                End If

                dtDatos = ObtenerDatos(strsql)

                If dtDatos.Rows.Count > 0 Then
                    n = NoNulosN(dtDatos.Rows(0)("N"))
                End If

                Return n

            Catch ex As Exception
                Return 0
            Finally
                dtDatos.Dispose()

            End Try
        End Function

        ''' <summary>
        ''' Builds the pending-actions grid for the user in vvvUsu from the state of the passed form
        ''' controls, which are only read. The base filters match ComprobarAcciones. The label,
        ''' priority, date, free-text and sale/visit filters are added on top, and the sort order is
        ''' chosen by the radio buttons. The query runs through ObtenerDatos, and its table is
        ''' returned.
        ''' </summary>
        Public Shared Function AccionesPendientes(ByRef cboetiqueta As ComboBox, ByRef cboprioridad As ComboBox, ByRef chkTodo As CheckBox, ByRef txtfiltro As TextBox,
                                                  ByRef chkAmbas As CheckBox, ByRef chkVentas As CheckBox, ByRef chkVisitas As CheckBox, ByRef opcOrdenET As RadioButton, ByRef opcOrdenPr As RadioButton) As DataTable

            Dim strsql As String = ""
            Dim dtDatos As New DataTable

            strsql = strsql & " SELECT T0.ContactoID,"
            strsql = strsql & " T0.ContactoTipo,"
            strsql = strsql & " t0.Id,"

            strsql = strsql & " t0.Fecha as [Agenda], "
            strsql = strsql & " te.Descripcion as [Etiqueta], te.Color as [ColorEt],"
            strsql = strsql & " pr.Descripcion as [Prioridad], pr.Color as [ColorPr],"

            strsql = strsql & " t1.Descripcion as [Campaña], "
            strsql = strsql & " tl.Descripcion as [Lista],"
            strsql = strsql & " ta.Descripcion as [Acción], "
            strsql = strsql & " case "
            ' The phone column joins three numbers into one text using the contact table picked by
            ' ContactoTipo. For example, a potential with only Telefono1 set shows its number
            ' after [1] and empty slots after [2] and [M], because ISNULL turns missing values
            ' into empty strings.
            strsql = strsql & " when t0.contactotipo='P' then '[1] ' + isnull(tp.telefono1,'') + ' [2] ' + isnull(tp.telefono2,'') + ' [M] ' + isnull(tp.Movil,'') "
            strsql = strsql & " when t0.contactotipo='T' then '[1] ' + isnull(tt.telefono1,'') + ' [2] ' + isnull(tt.telefono2,'') + ' [M] ' + isnull(tt.Movil,'') "
            strsql = strsql & " when t0.contactotipo='C' then '[1] ' + isnull(tc.telefono1,'') + ' [2] ' + isnull(tc.telefono2,'') + ' [M] ' + isnull(tc.Movil,'') "
            strsql = strsql & " end AS [Teléfonos],"
            strsql = strsql & " case "
            strsql = strsql & " when t0.contactotipo='P' then 'Potencial'"
            strsql = strsql & " when t0.contactotipo='T' then 'Contacto'"
            strsql = strsql & " when t0.contactotipo='C' then 'Cliente'"
            strsql = strsql & " end AS Tipo,"
            strsql = strsql & " case "
            strsql = strsql & " when t0.contactotipo='P' then tp.Codigo "
            strsql = strsql & " when t0.contactotipo='T' then tt.Codigo "
            strsql = strsql & " when t0.contactotipo='C' then tc.Codigo "
            strsql = strsql & " end AS Nemónico,"
            strsql = strsql & " case "
            strsql = strsql & " when t0.contactotipo='P' then tp.Nombre "
            strsql = strsql & " when t0.contactotipo='T' then tt.Nombre "
            strsql = strsql & " when t0.contactotipo='C' then tc.Nombre "
            strsql = strsql & " end AS Contacto,"
            strsql = strsql & " case "
            strsql = strsql & " when t0.contactotipo='P' then tp.Alias "
            strsql = strsql & " when t0.contactotipo='T' then tt.Alias "
            strsql = strsql & " when t0.contactotipo='C' then tc.Alias "
            strsql = strsql & " end AS Alias,"
            strsql = strsql & " t0.Nota,"
            ' The two correlated subqueries count earlier actions for the same campaign, list and
            ' contact that are flagged as a sale or as a LED visit. Because COUNT always returns
            ' one row, TOP 1 just yields that count, and a contact with none shows 0.
            strsql = strsql & "(SELECT TOP 1 COUNT(re.VENTA) AS [HayVenta] from Acciones tta "
            strsql = strsql & " inner join Resultados Re "
            strsql = strsql & " on tta.Resultado=Re.Codigo "
            strsql = strsql & " where "
            strsql = strsql & " t0.campana=tta.campana "
            strsql = strsql & " AND T0.LISTA=TTA.LISTA"
            strsql = strsql & " AND T0.ContactoID=TTA.ContactoID"
            strsql = strsql & " AND T0.ContactoTipo=TTA.ContactoTipo"
            strsql = strsql & " AND tta.venta=1  AND ContactoID=T0.ContactoID AND CONTACTOTIPO=T0.ContactoTipo) AS [Nº Ventas], "
            strsql = strsql & "(SELECT TOP 1 COUNT(re.Led) AS [HayVisita] from Acciones tta "
            strsql = strsql & " inner join Resultados Re "
            strsql = strsql & " on tta.Resultado=Re.Codigo "
            strsql = strsql & " where  "
            strsql = strsql & " t0.campana=tta.campana "
            strsql = strsql & " AND T0.LISTA=TTA.LISTA"
            strsql = strsql & " AND T0.ContactoID=TTA.ContactoID"
            strsql = strsql & " AND T0.ContactoTipo=TTA.ContactoTipo"
            strsql = strsql & " AND tta.led=1  AND ContactoID=T0.ContactoID AND CONTACTOTIPO=T0.ContactoTipo) AS [Nº Visitas] "

            strsql = strsql & " From (((((Acciones as t0 left join ListasT as tl ON t0.Lista=tl.Codigo)"
            strsql = strsql & " left join Campanas as t1 on t0.Campana=t1.codigo)"
            strsql = strsql & " left join AccionesTipo as ta on t0.Accion=ta.codigo)"
            strsql = strsql & " left join Clientes as tc on t0.contactoid=tc.ID and t0.ContactoTipo='C') "
            strsql = strsql & " left join Potenciales as tp on t0.contactoid=tp.ID and t0.ContactoTipo='P')"
            strsql = strsql & " left join Etiquetas as te on t0.Etiqueta=te.Codigo "
            strsql = strsql & " left join Prioridades as pr on t0.Prioridad=pr.Codigo "
            strsql = strsql & " left join Contactos as tt on t0.contactoid=tt.ID and t0.ContactoTipo='T'"

            strsql = strsql & " WHERE  "
            strsql = strsql & " t0.Operador = " & preTexto(vvvUsu)
            strsql = strsql & " and isnull(t0.resultado,'')='' "
            strsql = strsql & " and isnull(ta.Email,0)=0 "
            strsql = strsql & " and isnull(ta.SMS,0)=0 "
            strsql = strsql & " and (isnull(tc.Robinson,0)=0 and isnull(tp.Robinson,0)=0 and isnull(tt.Robinson,0)=0) "

            ' "_" is the combo value that means no filter. A combo with nothing selected also adds
            ' no condition.
            If cboetiqueta.SelectedValue <> "_" And cboetiqueta.SelectedIndex >= 0 Then
                strsql = strsql & " and isnull(t0.Etiqueta,'')= " & preTexto(cboetiqueta.SelectedValue)
            End If

            If cboprioridad.SelectedValue <> "_" And cboprioridad.SelectedIndex >= 0 Then
                strsql = strsql & " and isnull(t0.Prioridad,'')= " & preTexto(cboprioridad.SelectedValue)
            End If


            ' When "all" is not ticked, only actions dated up to now are listed.
            If Not chkTodo.Checked Then
                strsql = strsql & " and t0.Fecha <= " & FecHoraSql(Now)
            End If

            ' The search text is trimmed, upper-cased and has its quotes doubled. Codes, phones,
            ' fax, CIF and email must start with it, while name and alias may contain it anywhere,
            ' in any of the three contact tables. Typing "ab'c" searches for AB''C in the SQL
            ' text.
            If txtfiltro.TextLength > 0 Then
                Dim _filtro As String = txtfiltro.Text.Trim.ToUpper.Replace("'", "''")
                Dim _where As String = " AND "
                _where = _where & " (upper(tc.Codigo) like '" & _filtro & "%' OR "
                _where = _where & " upper(tc.NOMBRE) like '%" & _filtro & "%' OR "
                _where = _where & " upper(tc.Alias) like '%" & _filtro & "%' OR "
                _where = _where & " upper(tc.telefono1) like '" & _filtro & "%' OR "
                _where = _where & " upper(tc.telefono2) like '" & _filtro & "%' OR "
                _where = _where & " upper(tc.movil) like '" & _filtro & "%' OR "
                _where = _where & " upper(tc.fax) like '" & _filtro & "%' OR "
                _where = _where & " upper(tc.CIF) like '" & _filtro & "%' OR "
                _where = _where & " upper(tc.email) like '" & _filtro & "%' OR "

                _where = _where & " upper(TP.Codigo) like '" & _filtro & "%' OR "
                _where = _where & " upper(TP.NOMBRE) like '%" & _filtro & "%' OR "
                _where = _where & " upper(TP.Alias) like '%" & _filtro & "%' OR "
                _where = _where & " upper(TP.telefono1) like '" & _filtro & "%' OR "
                _where = _where & " upper(TP.telefono2) like '" & _filtro & "%' OR "
                _where = _where & " upper(tP.movil) like '" & _filtro & "%' OR "
                _where = _where & " upper(tP.fax) like '" & _filtro & "%' OR "
                _where = _where & " upper(tP.CIF) like '" & _filtro & "%' OR "
                _where = _where & " upper(tP.email) like '" & _filtro & "%' OR "

                _where = _where & " upper(tT.Codigo) like '" & _filtro & "%' OR "
                _where = _where & " upper(tT.NOMBRE) like '%" & _filtro & "%' OR "
                _where = _where & " upper(tT.Alias) like '%" & _filtro & "%' OR "
                _where = _where & " upper(tT.telefono1) like '" & _filtro & "%' OR "
                _where = _where & " upper(tT.telefono2) like '" & _filtro & "%' OR "
                _where = _where & " upper(tT.movil) like '" & _filtro & "%' OR "
                _where = _where & " upper(tT.fax) like '" & _filtro & "%' OR "
                _where = _where & " upper(tT.CIF) like '" & _filtro & "%' OR "
                _where = _where & " upper(tT.email) like '" & _filtro & "%') "
                strsql = strsql & _where
            End If

            ' The campaign and operator values are written into the subqueries with their quotes
            ' doubled.
            Dim _campanaUsu As String = Replace(vvvUsuCampana, "'", "''")
            Dim _operadorUsu As String = Replace(vvvUsu, "'", "''")

            ' "Both" keeps rows whose contact has either a sale or a visit, joined by OR, in the
            ' user's own campaign for that operator. Note that this sale branch, unlike the visit
            ' branch, does not match on the action's list or operator.
            If chkAmbas.Checked Then
                'venta
                strsql = strsql & " and ((SELECT TOP 1 COUNT(re.VENTA) AS [HayVenta] from Acciones tta  inner join Resultados Re  on tta.Resultado=Re.Codigo  "
                strsql = strsql & " where "
                strsql = strsql & " t0.campana=tta.campana and tta.Campana='" & _campanaUsu & "' and tta.operador='" & _operadorUsu & "' and "

                strsql = strsql & " tta.venta=1  AND ContactoID=T0.ContactoID AND CONTACTOTIPO=T0.ContactoTipo)>0 "
                strsql = strsql & " or (SELECT TOP 1 COUNT(re.Led) AS [HayVisita] "
                strsql = strsql & " from Acciones tta  inner join Resultados Re  on tta.Resultado=Re.Codigo  where  "
                strsql = strsql & " t0.campana=tta.campana "
                strsql = strsql & " AND T0.LISTA=TTA.LISTA"
                strsql = strsql & " AND T0.Operador=TTA.Operador"
                strsql = strsql & " AND T0.ContactoID=TTA.ContactoID"
                strsql = strsql & " AND T0.ContactoTipo=TTA.ContactoTipo"
                strsql = strsql & " and tta.Campana='" & _campanaUsu & "' and tta.operador='" & _operadorUsu & "' and "

                strsql = strsql & " tta.led=1  AND ContactoID=T0.ContactoID AND CONTACTOTIPO=T0.ContactoTipo)>0) "
            Else
                ' Without "both", the sale and visit filters are each added with AND. Ticking both
                ' boxes therefore requires a sale and a visit. The chkAmbas test inside the visit
                ' condition can never be true on this branch.
                If chkVentas.Checked Then
                    strsql = strsql & " and (SELECT TOP 1 COUNT(re.VENTA) AS [HayVenta] from Acciones tta  inner join Resultados Re  on tta.Resultado=Re.Codigo  "
                    strsql = strsql & " where "
                    strsql = strsql & " t0.campana=tta.campana "
                    strsql = strsql & " AND T0.LISTA=TTA.LISTA"
                    strsql = strsql & " AND T0.Operador=TTA.Operador"
                    strsql = strsql & " AND T0.ContactoID=TTA.ContactoID"
                    strsql = strsql & " AND T0.ContactoTipo=TTA.ContactoTipo"
                    strsql = strsql & " and tta.Campana='" & _campanaUsu & "' and tta.operador='" & _operadorUsu & "' and "
                    strsql = strsql & " tta.venta=1  AND ContactoID=T0.ContactoID AND CONTACTOTIPO=T0.ContactoTipo)>0 "
                End If

                If chkVisitas.Checked Or chkAmbas.Checked Then
                    strsql = strsql & " and (SELECT TOP 1 COUNT(re.Led) AS [HayVisita] "
                    strsql = strsql & " from Acciones tta  inner join Resultados Re  on tta.Resultado=Re.Codigo  where  "
                    strsql = strsql & " t0.campana=tta.campana "
                    strsql = strsql & " AND T0.LISTA=TTA.LISTA"
                    strsql = strsql & " AND T0.Operador=TTA.Operador"
                    strsql = strsql & " AND T0.ContactoID=TTA.ContactoID"
                    strsql = strsql & " AND T0.ContactoTipo=TTA.ContactoTipo"
                    strsql = strsql & " and tta.Campana='" & _campanaUsu & "' and tta.operador='" & _operadorUsu & "' and "
                    strsql = strsql & " tta.led=1  AND ContactoID=T0.ContactoID AND CONTACTOTIPO=T0.ContactoTipo)>0 "
                End If

            End If

            ' Ordering by label puts the highest label orden first, and ordering by priority does
            ' the same with pr.orden. Actions inside each group, and the default list, run from
            ' oldest to newest date.
            If opcOrdenET.Checked Then
                strsql = strsql & " ORDER BY te.orden desc,t0.Fecha "
            Else
                If opcOrdenPr.Checked Then
                    strsql = strsql & " ORDER BY pr.orden desc,t0.Fecha "
                Else
                    strsql = strsql & " ORDER BY t0.Fecha "
                End If
            End If

            dtDatos = ObtenerDatos(strsql)
            Return dtDatos

        End Function

        ''' <summary>
        ''' Finds the route that replaces _ruta for a contact on a given date. A weekday exception
        ''' for that route and client wins first. After that, a date-specific change to the route
        ''' applies. An empty string means no replacement, and is also returned for a text that is
        ''' not a date or after any exception.
        ''' </summary>
        Public Shared Function CompruebaCambioRuta(_fecha As String, _ruta As String, _contactoID As Long) As String

            If Not IsDate(_fecha) Then Return ""
            Dim miRuta As String = ""


            Dim strsql As String = ""
            Dim dtDatos As DataTable = New DataTable
            Dim n As Long = 0

            Dim weekday As Byte = 0
            Dim miFecha As Date = _fecha

            Try

                'comprobar si hay alguna ruta 
                '   1. cogemos el día de la semana, de esa fecha y ruta   día 1 -7
                '   2. comprobamos si hay alguna excepción con ese día, ruta y cliente RUTASEXCEPCIONES (Ruta,ClienteID,Dia)
                '   3. si lo hay nos vale la alternativa ( que se usará a futuro)
                ' chequear el día de la semana de la fecha de la acción [ 1 = lun - 7 = dom]
                weekday = miFecha.DayOfWeek
                ' DayOfWeek counts Sunday as 0 and Monday as 1. Remapping 0 to 7 gives the 1 to 7,
                ' Monday-first scale kept in RutasExcepciones, so a Sunday is looked up as day 7.
                If weekday = 0 Then weekday = 7

                ' Only the first matching exception row is used, and the date-based lookup below
                ' is then skipped.
                strsql = String.Format("select Alternativa from RutasExcepciones where dia={0} and Ruta='{1}' and ClienteID={2}", weekday, Replace(_ruta, "'", "''"), _contactoID)
                dtDatos = ObtenerDatos(strsql)
                If dtDatos.Rows.Count > 0 Then
                    Return NoNulos(dtDatos.Rows(0)("Alternativa"))
                End If

                ' Both sides are converted to style 102 text (yyyy.mm.dd), so the time of day in
                ' the Fecha column is ignored. SQL Server parses the date text through a cast.
                strsql = String.Format("select Alternativa from RutasModificadas where convert(nvarchar(10),Fecha,102)=convert(nvarchar(10),cast('{0}' as date),102) and Ruta='{1}' ", Replace(_fecha, "'", "''"), Replace(_ruta, "'", "''"))
                dtDatos = ObtenerDatos(strsql)
                If dtDatos.Rows.Count > 0 Then
                    Return NoNulos(dtDatos.Rows(0)("Alternativa"))
                End If

                Return ""

            Catch ex As Exception
                Return ""
            Finally
                If Not IsNothing(dtDatos) Then dtDatos.Dispose()
            End Try

        End Function

        ''' <summary>
        ''' Builds a sales summary from the ventas table for the panel: order count, gross,
        ''' discounts, discount percentage, net sales, taxes and totals. The rows are grouped by the
        ''' codes in _Agrupacion and sorted by net sales in descending order. On an exception it
        ''' logs the error and returns Nothing.
        ''' </summary>
        Public Shared Function AccionesGetForPanelDirect(ByRef Desde As DateTimePicker, ByRef Hasta As DateTimePicker, _Agrupacion As String, ByRef cboCampana As ComboBox, ByRef cboLista As ComboBox, ByRef cboOperador As ComboBox, _tipoInforme As String, comerciales As String) As DataTable
            Dim strsql As String = ""

            Try
                Dim fechaini As Date
                Dim fechafin As Date
                Dim i_campana As String
                Dim i_lista As String
                Dim i_operador As String
                Dim s_where As String

                Dim s_grupo1 As String = ""
                Dim s_grupo2 As String = ""

                'Agrupaciones
                If _Agrupacion.IndexOf("O") >= 0 Or _Agrupacion = "" Then
                    ' An empty grouping falls back to grouping by operator. Each SELECT fragment
                    ' ends with a comma, because the aggregate columns follow it directly in the
                    ' query.
                    s_grupo1 = "O.nombre AS COLABORADOR,"
                    s_grupo2 = "group by O.nombre "
                End If

                ' Campaign grouping adds onto operator grouping when O is also present. For "OC",
                ' the result is "group by O.nombre ,C.Descripcion " with both name columns
                ' selected. For "C" alone, it replaces the clause with a GROUP BY on the campaign
                ' only.
                If _Agrupacion.IndexOf("C") >= 0 Or _Agrupacion = "OC" Or _Agrupacion = "CF" Then
                    s_grupo1 = s_grupo1 & "C.Descripcion AS [Campaña],"
                    If _Agrupacion.IndexOf("O") >= 0 Then
                        s_grupo2 = s_grupo2 & ",C.Descripcion "
                    Else
                        s_grupo2 = "group by C.Descripcion "
                    End If
                End If

                ' The list column is appended, and a GROUP BY is opened when none exists yet. "L"
                ' alone gives " GROUP BY L.Descripcion ".
                If _Agrupacion.IndexOf("L") >= 0 Then
                    s_grupo1 = s_grupo1 & IIf(s_grupo1.Length > 0, "", "")
                    s_grupo1 = s_grupo1 & "L.Descripcion AS [Lista],"
                    s_grupo2 = s_grupo2 & IIf(s_grupo2.Length > 0, ",", " GROUP BY ")
                    s_grupo2 = s_grupo2 & "L.Descripcion "
                End If

                ' Only the exact code "F" groups by day. It replaces anything set above, and a
                ' combined code such as "CF" never reaches this branch.
                If _Agrupacion = "F" Then
                    s_grupo1 = "convert(nvarchar(10),PedidoFe,102) AS FECHA,"
                    s_grupo2 = "group by convert(nvarchar(10),PedidoFe,102) "
                End If
                'Fechas
                If Desde.Checked Then
                    ' An unchecked picker means no limit, so very early and very late bounds stand
                    ' in for open ends.
                    fechaini = Desde.Value
                Else
                    fechaini = CDate("01/01/1900")
                End If

                If Hasta.Checked Then
                    fechafin = Hasta.Value
                Else
                    fechafin = CDate("31/12/2999")
                End If

                If cboCampana.SelectedIndex >= 0 Then
                    i_campana = cboCampana.SelectedValue.ToString
                Else
                    i_campana = "%"
                End If

                If cboLista.SelectedIndex >= 0 Then
                    i_lista = cboLista.SelectedValue.ToString
                Else
                    i_lista = "%"
                End If

                If cboOperador.SelectedIndex >= 0 Then
                    i_operador = cboOperador.SelectedValue.ToString
                Else
                    i_operador = "%"
                End If

                ' Both the order date and the bounds are year-first, zero-padded text. Text
                ' comparison therefore follows date order, and the bounds count whole days, with
                ' both ends included.
                s_where = " WHERE CONVERT(NVARCHAR(10),PEDIDOFE,102)>='" & Format(fechaini, "yyyy.MM.dd") & "'"
                s_where = s_where & " AND  CONVERT(NVARCHAR(10),PEDIDOFE,102)<='" & Format(fechafin, "yyyy.MM.dd") & "'"
                ' "%" marks a combo with nothing selected, and in that case the filter is left out
                ' rather than used as a LIKE pattern.
                If i_campana <> "%" Then
                    s_where = s_where & String.Format(" AND Campana='{0}'", Replace(i_campana, "'", "''"))
                End If

                If i_lista <> "%" Then
                    s_where = s_where & String.Format(" AND Lista='{0}'", Replace(i_lista, "'", "''"))
                End If

                If i_operador <> "%" Then
                    s_where = s_where & String.Format(" AND pOperador='{0}'", Replace(i_operador, "'", "''"))
                End If


                ' With "S" the result keeps every operator. Any other value leaves out operators
                ' whose profile has Comercial set to 1.
                If comerciales = "S" Then

                Else
                    s_where = s_where & String.Format("and isnull(p.Comercial,0)<>1 ", New Object() {})

                End If

                ' The discount percentage is (Bruto minus Base) times 100 divided by Bruto,
                ' rounded to two places. For Bruto 200 and Base 150 that gives 25.00. NULLIF stops
                ' a division by zero, and COALESCE turns the NULL it yields into 0.
                strsql = String.Format("
                    Select 
                        {0}
                        count(v.id) as [Nº PEDIDOS],
                        sum(Bruto) as [BRUTO],
                        sum(Bruto-Base) as [DESCUENTOS],
						round(coalesce(nullIF(sum(Bruto-Base)*100,0)/NULLIF(sum(Bruto),0),0),2) as [% DTO],
                        sum(Base) as [VENTAS] ,
                        sum(IvaI + RecI) as IMPUESTOS,
                        sum(Importe) as TOTALES 
                        
                        from    ventas v 
                                left join Colaboradores O on v.Colaborador=O.Codigo
                                left join ListasT L on v.lista=l.codigo
                                left join Campanas C on v.Campana=C.Codigo
                                left join Perfiles p on O.perfil=p.codigo
                        
                        {1}
                        {2}
                        order by 
                        sum(Base) desc
                       ", New Object() {s_grupo1, s_where, s_grupo2})
                Dim dtDatos As DataTable = ObtenerDatos(strsql)
                Return dtDatos
            Catch ex As Exception
                GrabarLog("DAOAcciones", "Acciones_Get_for_PanelDirect", ex.Message)
                Return Nothing
            Finally
            End Try
        End Function

        ''' <summary>
        ''' Returns the grand totals for the same date, campaign, list and operator filters as
        ''' AccionesGetForPanelDirect, as a single row of aggregates with no grouping. Unlike that
        ''' method, it has no Comerciales filter.
        ''' </summary>
        Public Shared Function AccionesGetForPanelDirectTotal(ByRef Desde As DateTimePicker, ByRef Hasta As DateTimePicker, _Agrupacion As String, ByRef cboCampana As ComboBox, ByRef cboLista As ComboBox, ByRef cboOperador As ComboBox, _tipoInforme As String) As DataTable
            Dim strsql As String = ""

            Try
                Dim fechaini As Date
                Dim fechafin As Date
                Dim i_campana As String
                Dim i_lista As String
                Dim i_operador As String
                Dim s_where As String

                Dim s_grupo1 As String = ""
                Dim s_grupo2 As String = ""

                'Agrupaciones
                If _Agrupacion = "O" Then
                    s_grupo1 = "O.nombre AS COLABORADOR"
                    s_grupo2 = "O.nombre "
                End If

                If _Agrupacion = "F" Then
                    s_grupo1 = "convert(nvarchar(10),PedidoFe,102) AS FECHA"
                    s_grupo2 = "convert(nvarchar(10),PedidoFe,102) "
                End If
                'Fechas
                If Desde.Checked Then
                    fechaini = Desde.Value
                Else
                    fechaini = CDate("01/01/1900")
                End If

                If Hasta.Checked Then
                    fechafin = Hasta.Value
                Else
                    fechafin = CDate("31/12/2999")
                End If

                If cboCampana.SelectedIndex >= 0 Then
                    i_campana = cboCampana.SelectedValue.ToString
                Else
                    i_campana = "%"
                End If

                If cboLista.SelectedIndex >= 0 Then
                    i_lista = cboLista.SelectedValue.ToString
                Else
                    i_lista = "%"
                End If

                If cboOperador.SelectedIndex >= 0 Then
                    i_operador = cboOperador.SelectedValue.ToString
                Else
                    i_operador = "%"
                End If

                s_where = " WHERE CONVERT(NVARCHAR(10),PEDIDOFE,102)>='" & Format(fechaini, "yyyy.MM.dd") & "'"
                s_where = s_where & " AND  CONVERT(NVARCHAR(10),PEDIDOFE,102)<='" & Format(fechafin, "yyyy.MM.dd") & "'"
                If i_campana <> "%" Then
                    s_where = s_where & String.Format(" AND Campana='{0}'", Replace(i_campana, "'", "''"))
                End If

                If i_lista <> "%" Then
                    s_where = s_where & String.Format(" AND Lista='{0}'", Replace(i_lista, "'", "''"))
                End If

                If i_operador <> "%" Then
                    s_where = s_where & String.Format(" AND pOperador='{0}'", Replace(i_operador, "'", "''"))
                End If


                ' Only the WHERE text goes into this query. Perfiles, ListasT and Campanas are not
                ' joined, so the filters are applied to the columns of ventas.
                strsql = String.Format("
                    Select
                        count(v.id) as [Nº PEDIDOS],
                        sum(Bruto) as [BRUTO],
                        sum(Bruto-Base) as [DESCUENTOS],
						round(coalesce(nullIF(sum(Bruto-Base)*100,0)/NULLIF(sum(Bruto),0),0),2) as [% DTO],
                        sum(Base) as [VENTAS] ,
                        sum(IvaI + RecI) as IMPUESTOS,
                        sum(Importe) as TOTALES 
                        
                        from    ventas v 
                                left join Colaboradores O on v.Colaborador=O.Codigo
                        {0} ", New Object() {s_where})
                Return ObtenerDatos(strsql)
            Catch ex As Exception
                GrabarLog("DAOAcciones", "Acciones_Get_for_PanelDirectTotal", ex.Message)
                Return Nothing
            Finally
            End Try
        End Function

        ''' <summary>
        ''' Fills the activity panel from the DameDatosActividadFCLO procedure, using typed
        ''' parameters built from the form controls. "%" is sent for a campaign, list or operator
        ''' combo with nothing selected. A wait message is shown during the fill. On an exception it
        ''' logs the error and returns Nothing.
        ''' </summary>
        Public Shared Function Acciones_Get_for_Panel(ByRef Desde As DateTimePicker, ByRef Hasta As DateTimePicker, _Agrupacion As Integer, ByRef cboCampana As ComboBox, ByRef cboLista As ComboBox, ByRef cboOperador As ComboBox, _tipoInforme As String, comerciales As String) As DataTable
            Dim dtDatos = New DataTable
            Dim adapter As New SqlDataAdapter

            Try

                Using cnn As New SqlConnection(strConexion)

                    Dim cmd As SqlCommand = cnn.CreateCommand
                    cmd.CommandText = "DameDatosActividadFCLO"
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.CommandTimeout = 1500
                    cmd.CommandType = CommandType.StoredProcedure

                    ' The procedure's return value is captured in RetValue but is not read
                    ' afterwards.
                    Dim returnValue As SqlParameter = cmd.Parameters.Add("RetValue", SqlDbType.Int)

                    returnValue.Direction = ParameterDirection.ReturnValue

                    Dim fechaI As SqlParameter = cmd.Parameters.Add("@FechaI", SqlDbType.Date)
                    fechaI.Direction = ParameterDirection.Input

                    Dim fechaF As SqlParameter = cmd.Parameters.Add("@FechaF", SqlDbType.Date)
                    fechaF.Direction = ParameterDirection.Input

                    Dim Campana As SqlParameter = cmd.Parameters.Add("@Campana", SqlDbType.VarChar, 10)
                    Campana.Direction = ParameterDirection.Input

                    Dim Lista As SqlParameter = cmd.Parameters.Add("@Lista", SqlDbType.VarChar, 10)
                    Lista.Direction = ParameterDirection.Input

                    Dim Operador As SqlParameter = cmd.Parameters.Add("@Operador", SqlDbType.VarChar, 10)
                    Operador.Direction = ParameterDirection.Input

                    cmd.Parameters.AddWithValue("@Agrupacion", _Agrupacion.ToString)
                    cmd.Parameters.AddWithValue("@TipoPanel", _tipoInforme)

                    Dim _Comerciales As SqlParameter = cmd.Parameters.Add("@Comerciales", SqlDbType.VarChar, 1)
                    _Comerciales.Direction = ParameterDirection.Input

                    ' Unchecked pickers are replaced with wide default dates so that the procedure
                    ' always gets both bounds.
                    If Desde.Checked Then
                        fechaI.Value = Desde.Value
                    Else
                        fechaI.Value = CDate("01/01/1900")
                    End If

                    If Hasta.Checked Then
                        fechaF.Value = Hasta.Value
                    Else
                        fechaF.Value = CDate("01/01/2999")
                    End If

                    If cboCampana.SelectedIndex >= 0 Then
                        Campana.Value = cboCampana.SelectedValue.ToString
                    Else
                        Campana.Value = "%"
                    End If

                    If cboLista.SelectedIndex >= 0 Then
                        Lista.Value = cboLista.SelectedValue.ToString
                    Else
                        Lista.Value = "%"
                    End If

                    If cboOperador.SelectedIndex >= 0 Then
                        Operador.Value = cboOperador.SelectedValue.ToString
                    Else
                        Operador.Value = "%"
                    End If

                    _Comerciales.Value = comerciales

                    If cnn.State = ConnectionState.Closed Then cnn.Open()
                    ' The wait message is cleared with an empty string only after a successful
                    ' Fill. If Fill throws, it is not cleared here.
                    AvisoEspera("Obteniendo datos ...")
                    adapter.SelectCommand = cmd
                    adapter.Fill(dtDatos)
                    AvisoEspera("")

                    Return dtDatos

                End Using

            Catch ex As Exception
                GrabarLog("DAOAcciones", "Acciones_Get_for_Panel", ex.Message)
                Return Nothing
            Finally
                ' Finally runs after the Return above, and this includes disposing dtDatos, the
                ' table handed back to the caller.
                adapter.Dispose()
                dtDatos.Dispose()
            End Try
        End Function

        ''' <summary>
        ''' Loads one action with its contact, operator and description columns from
        ''' Acciones_GetFullByID into a DTOAccionesFullContact. Returns Nothing when the procedure
        ''' gives no row, and after logging any exception.
        ''' </summary>
        Public Shared Function Acciones_Get_ByID(_accionID As Long) As DTOAccionesFullContact
            Dim adapter As New SqlDataAdapter
            Dim dtDatos As New DataTable
            Dim _acc As New DTOAccionesFullContact

            Try

                Using cnn As New SqlConnection(strConexion)
                    Dim ObjCommand As SqlCommand = cnn.CreateCommand
                    ObjCommand.CommandText = "[Acciones_GetFullByID]"
                    ObjCommand.CommandType = CommandType.StoredProcedure
                    ObjCommand.CommandTimeout = vvvBDTimeOut
                    ObjCommand.Parameters.AddWithValue("@AccionID", _accionID)

                    adapter.SelectCommand = ObjCommand

                    ' The connection is never opened here. Fill opens it for the duration of the
                    ' call and closes it again.
                    adapter.Fill(dtDatos)
                    adapter.Dispose()

                    ' Only the first row is mapped. Nulls become empty strings or zeros through
                    ' NoNulos and NoNulosN. The Fecha column, however, must hold a date, or CDate
                    ' throws and the method returns Nothing.
                    If dtDatos.Rows.Count > 0 Then
                        _acc.Id = NoNulosN(dtDatos.Rows(0)("Id"))
                        _acc.Fecha = CDate(NoNulos(dtDatos.Rows(0)("Fecha")))
                        _acc.Campana = NoNulos(dtDatos.Rows(0)("Campana"))
                        _acc.Lista = NoNulos(dtDatos.Rows(0)("Lista"))
                        _acc.Oficina = NoNulos(dtDatos.Rows(0)("Oficina"))
                        _acc.Operador = NoNulos(dtDatos.Rows(0)("Operador"))
                        _acc.Supervisor = NoNulos(dtDatos.Rows(0)("Supervisor"))
                        _acc.Extension = NoNulos(dtDatos.Rows(0)("Extension"))
                        _acc.Accion = NoNulos(dtDatos.Rows(0)("Accion"))
                        _acc.Duracion = NoNulosN(dtDatos.Rows(0)("Duracion"))
                        _acc.Tipo = NoNulos(dtDatos.Rows(0)("Tipo"))
                        _acc.ContactoID = NoNulosN(dtDatos.Rows(0)("ContactoID"))
                        _acc.ContactoTipo = NoNulos(dtDatos.Rows(0)("ContactoTipo"))
                        _acc.Resultado = NoNulos(dtDatos.Rows(0)("Resultado"))
                        _acc.Situacion = NoNulos(dtDatos.Rows(0)("Situacion"))
                        _acc.IdLista = NoNulosN(dtDatos.Rows(0)("IdLista"))
                        _acc.Articulo = NoNulos(dtDatos.Rows(0)("Articulo"))
                        _acc.Cuestionario = NoNulos(dtDatos.Rows(0)("Cuestionario"))
                        _acc.Venta = NoNulos(dtDatos.Rows(0)("Venta"))
                        _acc.LED = NoNulos(dtDatos.Rows(0)("LED"))
                        _acc.Nota = NoNulos(dtDatos.Rows(0)("Nota"))
                        _acc.PedidoSr = NoNulos(dtDatos.Rows(0)("PedidoSr"))
                        _acc.PedidoNr = NoNulosN(dtDatos.Rows(0)("PedidoNr"))

                        _acc.Localizador = NoNulos(dtDatos.Rows(0)("Localizador"))
                        _acc.Adjuntos = NoNulos(dtDatos.Rows(0)("Adjuntos"))

                        _acc.Origen = NoNulos(dtDatos.Rows(0)("Origen"))
                        _acc.IDMail = NoNulosN(dtDatos.Rows(0)("IDMail"))

                        _acc.Liqs = NoNulos(dtDatos.Rows(0)("Liqs"))
                        _acc.LiqO = NoNulos(dtDatos.Rows(0)("LiqO"))
                        _acc.LiqsSr = NoNulos(dtDatos.Rows(0)("LiqsSr"))
                        _acc.LiqOSr = NoNulos(dtDatos.Rows(0)("LiqOSr"))
                        _acc.LiqSNr = NoNulosN(dtDatos.Rows(0)("LiqSNr"))
                        _acc.LiqONr = NoNulosN(dtDatos.Rows(0)("LiqONr"))

                        _acc.Categoria = NoNulos(dtDatos.Rows(0)("Categoria"))
                        _acc.Prioridad = NoNulos(dtDatos.Rows(0)("Prioridad"))
                        _acc.Etiqueta = NoNulos(dtDatos.Rows(0)("Etiqueta"))
                        _acc.CalendarID = NoNulos(dtDatos.Rows(0)("CalendarID"))
                        _acc.EventID = NoNulos(dtDatos.Rows(0)("EventID"))

                        'cliente / potencial
                        _acc.NOMBRE = NoNulos(dtDatos.Rows(0)("NOMBRE"))
                        _acc.DIRECCION = NoNulos(dtDatos.Rows(0)("DIRECCION"))
                        _acc.DIRECCIONL1 = NoNulos(dtDatos.Rows(0)("DIRECCIONL1"))
                        _acc.POBLACION = NoNulos(dtDatos.Rows(0)("POBLACION"))
                        _acc.PROVINCIA = NoNulos(dtDatos.Rows(0)("PROVINCIA"))
                        _acc.CP = NoNulos(dtDatos.Rows(0)("CP"))
                        _acc.Telefono1 = NoNulos(dtDatos.Rows(0)("Telefono1"))
                        _acc.Telefono2 = NoNulos(dtDatos.Rows(0)("Telefono2"))
                        _acc.MOVIL = NoNulos(dtDatos.Rows(0)("MOVIL"))
                        _acc.Email = NoNulos(dtDatos.Rows(0)("Email"))
                        _acc.ContactoCargo = NoNulos(dtDatos.Rows(0)("ContactoCargo"))
                        _acc.Contacto = NoNulos(dtDatos.Rows(0)("Contacto"))
                        'colaborador
                        _acc.COLABORADORNOMBRE = NoNulos(dtDatos.Rows(0)("COLABORADORNOMBRE"))
                        _acc.COLABORADORTEL1 = NoNulos(dtDatos.Rows(0)("COLABORADORTEL1"))
                        _acc.COLABORADORTEL2 = NoNulos(dtDatos.Rows(0)("COLABORADORTEL2"))
                        _acc.COLABORADOREMAIL = NoNulos(dtDatos.Rows(0)("COLABORADOREMAIL"))
                        _acc.COLABORADORIDEMAIL = NoNulos(dtDatos.Rows(0)("COLABORADORIDEMAIL"))
                        'combos
                        _acc.CAMPANANOMBRE = NoNulos(dtDatos.Rows(0)("CAMPANANOMBRE"))
                        _acc.LISTANOMBRE = NoNulos(dtDatos.Rows(0)("LISTANOMBRE"))
                        _acc.ARTICULODES = NoNulos(dtDatos.Rows(0)("ARTICULODES"))
                        _acc.ACCIONDES = NoNulos(dtDatos.Rows(0)("ACCIONDES"))
                        _acc.ACCIONRES = NoNulos(dtDatos.Rows(0)("ACCIONRES"))
                        ' Cuestionario is assigned a second time from the CUESTIONARIO column, and
                        ' this later value is the one kept.
                        _acc.Cuestionario = NoNulos(dtDatos.Rows(0)("CUESTIONARIO"))
                        _acc.CategoriaDes = NoNulos(dtDatos.Rows(0)("CATEGORIADES"))
                        _acc.PrioridadDes = NoNulos(dtDatos.Rows(0)("PRIORIDADDES"))
                        _acc.EtiquetaDes = NoNulos(dtDatos.Rows(0)("ETIQUETADES"))
                    Else
                        _acc = Nothing
                    End If

                    Return _acc

                End Using

            Catch ex As Exception
                GrabarLog("DAOAcciones", "Acciones_Get_ByID", ex.Message)
                Return Nothing
            Finally
                If Not IsNothing(adapter) Then adapter.Dispose()
                If Not IsNothing(dtDatos) Then dtDatos.Dispose()
            End Try
        End Function

        ''' <summary>
        ''' Lists lead actions (LED=1) between two dates, with optional campaign, list and operator
        ''' filters. An empty or "*" filter is dropped. Returns ID, Fecha and ContactoID in date
        ''' order, or Nothing on an exception.
        ''' </summary>
        Public Shared Function GetLeadsByFechaCampanaListaOperador(desde As Date, hasta As Date, campana As String, lista As String, operador As String) As DataTable
            Dim strsql As String = ""
            Dim dtDatos As DataTable

            ' The parameters are reused to hold the SQL fragments, so each one becomes either an
            ' AND clause with its quotes doubled or an empty string.
            If NoNulos(campana) <> "" And NoNulos(campana) <> "*" Then
                campana = " and campana='" & Replace(campana, "'", "''") & "' "
            Else
                campana = ""
            End If

            If NoNulos(lista) <> "" And NoNulos(lista) <> "*" Then
                lista = " and lista='" & Replace(lista, "'", "''") & "' "
            Else
                lista = ""
            End If

            If NoNulos(operador) <> "" And NoNulos(operador) <> "*" Then
                operador = " and operador='" & Replace(operador, "'", "''") & "' "
            Else
                operador = ""
            End If

            Dim fechaD As String
            Dim fechaH As String
            ' The date text follows vvvEntorno: environments "1" and "2" get day-first dates, and
            ' all others get year-first. The start is midnight of desde and the end is the last
            ' second of hasta, and BETWEEN includes both ends.
            Select Case vvvEntorno
                Case "1", "2"
                    fechaD = desde.ToString("dd-MM-yyyy") & " 00:00:00.000"
                    fechaH = hasta.ToString("dd-MM-yyyy") & " 23:59:59:000"
                Case Else
                    fechaD = desde.ToString("yyyy-MM-dd") & " 00:00:00.000"
                    fechaH = hasta.ToString("yyyy-MM-dd") & " 23:59:59:000"
            End Select

            Try

                strsql = String.Format("SELECT ID,Fecha,ContactoID FROM ACCIONES 
                                    WHERE LED=1
                                    AND FECHA BETWEEN '{0}' AND '{1}'  {2} {3} {4} ORDER BY FECHA", fechaD, fechaH, campana, lista, operador)

                dtDatos = ObtenerDatos(strsql)

                Return dtDatos

            Catch ex As Exception
                Return Nothing
            Finally
            End Try

        End Function

        ''' <summary>
        ''' Looks up the id of an action that matches exactly on date, action type, contact,
        ''' operator and article. All text values pass through preTexto. Returns the first matching
        ''' id, or -1 when there is none or an exception occurs.
        ''' </summary>
        Public Shared Function FindByFechaTaContacto(fecha As String, ta As String, contactotipo As String, contactoid As Long, operador As String, articulo As String) As Long
            Dim strsql As String = ""
            Dim dtDatos As New DataTable

            Try
                strsql = String.Format("SELECT ID FROM ACCIONES 
                                    WHERE FECHA={0} AND Accion={1} 
                                    and contactotipo={2} 
                                    and CONTACTOID={3}
                                    and Operador={4}
                                    and Articulo={5}", preTexto(fecha), preTexto(ta), preTexto(contactotipo), contactoid, preTexto(operador), preTexto(articulo))

                dtDatos = ObtenerDatos(strsql)

                If dtDatos.Rows.Count > 0 Then
                    Return NoNulosN(dtDatos.Rows(0)("ID"))
                Else
                    Return -1
                End If


            Catch ex As Exception
                Return -1
            Finally
                If Not IsNothing(dtDatos) Then dtDatos.Dispose()

            End Try


        End Function

        ''' <summary>
        ''' Finds the open follow-up of a contact's latest lead. First it picks the newest action
        ''' whose result has led set and whose Status1 is still 0, and returns its id through
        ''' IdLead. Then it looks for a pending action at or after that id whose type is the
        ''' result's NUEVA action. The full action is returned, or Nothing.
        ''' </summary>
        Public Shared Function FindLastLeadContacto(contactotipo As String, contactoid As Long, ByRef IdLead As Long) As DTOAccionesFullContact
            Dim strsql As String = ""
            Dim dtDatos As New DataTable
            Dim ta As String = ""

            Try
                ' The join with RESULTADOS means an action with no result never counts as a lead.
                ' Ordering by id in descending order picks the most recent one.
                strsql = String.Format("SELECT TOP 1 a.ID,Fecha,R.NUEVA,Status1 FROM ACCIONES A INNER JOIN RESULTADOS R ON A.RESULTADO=R.CODIGO   
                                    WHERE isnull(R.led,0)=1 and isnull(Status1,0)=0 
                                    and contactotipo={0} 
                                    and CONTACTOID={1}
                                    order by a.id desc", preTexto(contactotipo), contactoid)

                dtDatos = ObtenerDatos(strsql)

                If dtDatos.Rows.Count > 0 Then
                    IdLead = NoNulosN(dtDatos.Rows(0)("Id"))
                    ta = NoNulos(dtDatos.Rows(0)("Nueva"))
                Else
                    ' IdLead is set to -1 only on this path. When the second lookup fails, IdLead
                    ' keeps the lead id found and the method returns Nothing.
                    IdLead = -1
                    Return Nothing
                End If


                ' The id>= condition limits the search to actions created no earlier than the
                ' lead. The action type must match the NUEVA code read from the lead's result.
                strsql = String.Format("SELECT TOP 1 ID   FROM ACCIONES 
                                    WHERE id>={3} and isnull(Resultado,'')='' 
                                    and contactotipo={0} 
                                    and CONTACTOID={1}
                                    and Accion={2}", preTexto(contactotipo), contactoid, preTexto(ta), IdLead)

                dtDatos = ObtenerDatos(strsql)

                If dtDatos.Rows.Count > 0 Then
                    Dim IdAccion As Long = NoNulosN(dtDatos.Rows(0)("Id"))
                    If IdAccion > 0 Then
                        ' The full action is reloaded through the stored procedure, so the caller
                        ' gets the same shape as Acciones_Get_ByID.
                        Return Acciones_Get_ByID(IdAccion)
                    Else
                        Return Nothing
                    End If
                Else
                    Return Nothing
                End If


            Catch ex As Exception
                Return Nothing
            Finally
                If Not IsNothing(dtDatos) Then dtDatos.Dispose()

            End Try


        End Function

        ''' <summary>
        ''' Marks one action with both STATUS1=1 and inShop=1 in a single UPDATE. Returns the result
        ''' of EjecutaBD, or -1 after an exception.
        ''' </summary>
        Public Shared Function UpdateStatus1(IdAccion As Long) As Long
            Dim strsql As String = ""
            Dim dtDatos As New DataTable

            Try
                strsql = String.Format("UPDATE ACCIONES SET STATUS1=1,inShop=1   WHERE ID={0}", IdAccion)
                Return EjecutaBD(strsql, False)


            Catch ex As Exception
                Return -1
            Finally

            End Try


        End Function

        ''' <summary>
        ''' Finds the newest sale action for a contact and article that has not been marked yet,
        ''' within the shared vvvUsuCampana and vvvUsuList campaign and list, and marks it with
        ''' Status1=1. Returns that id, 0 when there is none, or -1 on an exception.
        ''' </summary>
        Public Shared Function FindLastVentaContacto(contactotipo As String, contactoid As Long, fechaventa As String, articulo As String) As Long
            Dim strsql As String = ""
            Dim dtDatos As New DataTable

            Try
                Dim iddef As Long = 0

                Dim actFecha As String = ""
                ' The action's FECHA is overwritten with the sale date only when fechaventa parses
                ' as a date. Otherwise the fragment stays empty, and the UPDATE sets only Status1.
                If IsDate(fechaventa) Then actFecha = "FECHA='" & Replace(fechaventa, "'", "''") & "',"

                strsql = String.Format("SELECT TOP 1 ID,Status1 FROM ACCIONES  
                                    WHERE isnull(Venta,0)=1 and isnull(Status1,0)=0 
                                    and contactotipo={0} 
                                    and CONTACTOID={1}
                                    and Campana={2}
                                    and Lista={3}
                                    and Articulo={4}
                                    order by id desc", preTexto(contactotipo), contactoid, preTexto(vvvUsuCampana), preTexto(vvvUsuLista), preTexto(articulo))

                dtDatos = ObtenerDatos(strsql)

                If dtDatos.Rows.Count > 0 Then
                    iddef = NoNulosN(dtDatos.Rows(0)("Id"))
                    If iddef > 0 Then
                        ' An empty actFecha yields "SET Status1=1". A date yields "SET
                        ' FECHA='…',Status1=1", because the fragment carries its own trailing
                        ' comma.
                        strsql = String.Format("UPDATE ACCIONES SET {0}Status1=1 where ID={1}", actFecha, iddef)
                        EjecutaBD(strsql, False)
                    End If
                    Return iddef
                Else
                    Return 0
                End If


            Catch ex As Exception
                Return -1
            Finally

            End Try


        End Function

        ''' <summary>
        ''' Returns the id of the first action linked to a mail id, or -1 when there is none or on
        ''' an exception.
        ''' </summary>
        Public Shared Function FindIdAccionByIdMail(idMail As Long) As Long
            Dim strsql As String = ""
            Dim dtDatos As New DataTable

            Try
                strsql = String.Format("SELECT ID as N FROM ACCIONES 
                                    WHERE idmail={0}", idMail)
                dtDatos = ObtenerDatos(strsql)

                If dtDatos.Rows.Count > 0 Then
                    Return NoNulosN(dtDatos.Rows(0)("N"))
                Else
                    Return -1
                End If


            Catch ex As Exception
                Return -1
            Finally
                If Not IsNothing(dtDatos) Then dtDatos.Dispose()

            End Try


        End Function

        ''' <summary>
        ''' Lists one operator's actions for the predictive panel, with phone, contact type and name
        ''' taken from the linked list entry. The tipo code chooses the rows. An unknown tipo adds
        ''' no filter and no ORDER BY, so every action of the operator is returned.
        ''' </summary>
        Public Shared Function FindAccionesForPredictiva(fecha As Date, operador As String, tipo As String) As DataTable
            Dim sqlstr As String
            Dim _where As String = ""
            Dim _orden As String = ""
            Dim select_resultado As String = ""

            select_resultado = String.Format("
	                            l.Telefono1 as [Teléfono],
	                            case 
		                            WHEN A.CONTACTOTIPO='P' THEN 'Potencial'
		                            WHEN A.CONTACTOTIPO='T' THEN 'Contacto'
		                            WHEN A.CONTACTOTIPO='C' THEN 'Cliente'
		                            else '-' 
	                            end as Tipo,
                                l.Nombre as Contacto
                                ")

            ' The select_resultado fragment fills the last slot of the SELECT list ({3}), which is
            ' why the query can add a Resultado column only for completed actions.
            Select Case tipo
                ' C covers actions on the same calendar day as fecha that already have a result,
                ' newest first. The date is compared as style 102 text, so the time of day is
                ' ignored.
                Case "C" ' cumplidas
                    _where = String.Format("AND convert(char(10),a.fecha,102)='{0}' and isnull(a.resultado,'')<>''", fecha.ToString("yyyy.MM.dd"))
                    _orden = "order by a.id DESC"

                    select_resultado = String.Format("
	                            l.Telefono1 as [Teléfono],
	                            case 
		                            WHEN A.CONTACTOTIPO='P' THEN 'Potencial'
		                            WHEN A.CONTACTOTIPO='T' THEN 'Contacto'
		                            WHEN A.CONTACTOTIPO='C' THEN 'Cliente'
		                            else '-' 
	                            end as Tipo,  l.Nombre as Contacto,r.Descripcion as Resultado")

                ' V covers overdue work: actions with no result, whose type is neither Email nor
                ' SMS, dated up to fecha, oldest first.
                Case "V"
                    _where = String.Format("
                            and isnull(a.resultado,'')=''
                            and isnull(ta.Email,0)=0
                            and isnull(ta.SMS,0)=0 
                            AND a.Fecha <={0}", FecHoraSql(fecha))
                    _orden = "order by a.Fecha "
                ' P is the mirror of V: pending actions dated from fecha onwards, oldest first.
                Case "P"
                    _where = String.Format("
                            and isnull(a.resultado,'')=''
                            and isnull(ta.Email,0)=0
                            and isnull(ta.SMS,0)=0 
                            AND a.Fecha >={0}", FecHoraSql(fecha))
                    _orden = "order by a.Fecha "
            End Select

            Dim dtDatos As DataTable

            Try

                ' The list entry, result and action type are left-joined so that actions missing
                ' any of them are still listed, with NULL in those columns.
                sqlstr = String.Format("select 
	a.ID as IDAccion,A.Operador,
	l.ID as IDLista,
	a.ContactoTipo as ContactoTipo,
	a.ContactoID as ContactoID,
    a.fecha as [Fecha hora],
	CONVERT(CHAR(10),a.fecha,108) AS Hora,
   {3}
	
from 
	Acciones a 
	left join ListaTrabajo l on a.IdLista=l.id
	left join Resultados r on a.Resultado=r.codigo
    left join AccionesTipo ta on a.Accion=ta.codigo
where 
	A.OPERADOR='{0}'
	{1}
    {2}", Replace(operador, "'", "''"), _where, _orden, select_resultado)
                Return ObtenerDatos(sqlstr)

            Catch ex As Exception
                Return Nothing
            Finally
                If Not IsNothing(dtDatos) Then dtDatos.Dispose()
            End Try

        End Function

        ''' <summary>
        ''' Lists the operator's overdue actions using the same filter as tipo "V" above. It also
        ''' leaves out contacts whose Robinson flag is set in any of the three contact tables. No
        ''' ORDER BY is added, because _orden stays empty.
        ''' </summary>
        Public Shared Function FindAccionesVencidadasForPredictiva(fecha As Date, operador As String, tipo As String) As DataTable
            Dim sqlstr As String
            Dim _where As String = ""
            Dim _orden As String = ""
            Dim select_resultado As String = ""

            select_resultado = String.Format("
	                            l.Telefono1 as [Teléfono],
	                           
	                            case 
		                            WHEN A.CONTACTOTIPO='P' THEN 'Potencial'
		                            WHEN A.CONTACTOTIPO='T' THEN 'Contacto'
		                            WHEN A.CONTACTOTIPO='C' THEN 'Cliente'
		                            else '-' 
	                            end as Tipo,
                                l.Nombre as Contacto
                                ")


            ' The filter is fixed regardless of the tipo argument, so every call returns pending,
            ' non-Email, non-SMS actions dated up to fecha.
            _where = String.Format("
                            and isnull(a.resultado,'')=''
                            and isnull(ta.Email,0)=0
                            and isnull(ta.SMS,0)=0 
                            AND a.Fecha <={0}", FecHoraSql(fecha))

            Dim dtDatos As DataTable

            Try

                sqlstr = String.Format("select 
	a.ID as IDAccion,A.Operador,
	l.ID as IDLista,
	a.ContactoTipo as ContactoTipo,
	a.ContactoID as ContactoID,
    a.fecha as [Fecha hora],
	CONVERT(CHAR(10),a.fecha,108) AS Hora,
   {3}
	
from 
	Acciones a 
	left join ListaTrabajo l on a.IdLista=l.id
	left join Resultados r on a.Resultado=r.codigo
    left join AccionesTipo ta on a.Accion=ta.codigo
    LEFT JOIN CLIENTES C ON A.CONTACTOID=C.ID AND A.CONTACTOTIPO='C'
    LEFT JOIN POTENCIALES P ON A.CONTACTOID=P.ID AND A.CONTACTOTIPO='P'
    LEFT JOIN CONTACTOS T ON A.CONTACTOID=T.ID AND A.CONTACTOTIPO='T'

where 
	A.OPERADOR='{0}'
    and (isnull(C.Robinson,0)=0 and isnull(T.Robinson,0)=0 and isnull(P.Robinson,0)=0)
	{1}
    {2}", Replace(operador, "'", "''"), _where, _orden, select_resultado)
                Return ObtenerDatos(sqlstr)

            Catch ex As Exception
                Return Nothing
            Finally
                If Not IsNothing(dtDatos) Then dtDatos.Dispose()
            End Try

        End Function

        ''' <summary>
        ''' Counts the rows that FindAccionesForPredictiva would list for the same tipo. The count
        ''' is taken through EjecutaBDEscalar, and 0 is returned on an exception.
        ''' </summary>
        Public Shared Function FindCountsForPredictiva(fecha As Date, operador As String, tipo As String) As Long
            Dim sqlstr As String
            Dim _where As String = ""
            Dim _orden As String = ""
            Dim from_left As String = ""

            Select Case tipo
                Case "C" ' cumplidas
                    _where = String.Format("AND convert(char(10),a.fecha,102)='{0}'  and isnull(a.resultado,'')<>''", fecha.ToString("yyyy.MM.dd"))
                    _orden = ""

                ' Only the V count leaves out contacts flagged Robinson. It therefore matches
                ' FindAccionesVencidadasForPredictiva rather than the V case of
                ' FindAccionesForPredictiva, which does not join the contact tables.
                Case "V"
                    _where = String.Format("
                            and (isnull(C.Robinson,0)=0 and isnull(T.Robinson,0)=0 and isnull(P.Robinson,0)=0)
                            and isnull(a.resultado,'')=''
                            and isnull(ta.Email,0)=0
                            and isnull(ta.SMS,0)=0 
                            AND a.Fecha <={0}", FecHoraSql(fecha))
                    _orden = " "
                    ' The contact joins are added only for V, because the Robinson condition above
                    ' refers to the C, P and T aliases. Without these joins that query would fail.
                    from_left = String.Format("
LEFT JOIN CLIENTES C ON A.CONTACTOID=C.ID AND A.CONTACTOTIPO='C'
    LEFT JOIN POTENCIALES P ON A.CONTACTOID=P.ID AND A.CONTACTOTIPO='P'
    LEFT JOIN CONTACTOS T ON A.CONTACTOID=T.ID AND A.CONTACTOTIPO='T'", New Object() {})
                Case "P"
                    _where = String.Format("
                            and isnull(a.resultado,'')=''
                            and isnull(ta.Email,0)=0
                            and isnull(ta.SMS,0)=0 
                            AND a.Fecha >={0}", FecHoraSql(fecha))
                    _orden = " "
            End Select

            Try

                sqlstr = String.Format("select count(a.id) as n

	
from 
	Acciones a 
	left join ListaTrabajo l on a.IdLista=l.id
	left join Resultados r on a.Resultado=r.codigo
    left join AccionesTipo ta on a.Accion=ta.codigo
    {3}
where 
	A.OPERADOR='{0}'
	{1}
    {2}", Replace(operador, "'", "''"), _where, _orden, from_left)
                ' The scalar from EjecutaBDEscalar is returned as the Long count. An unknown tipo
                ' counts every action of the operator, because no filter is added.
                Return EjecutaBDEscalar(sqlstr)

            Catch ex As Exception
                Return 0
            Finally
            End Try

        End Function

#End Region

    End Class
End Namespace

Namespace DAO
    Public Class DAOPredictivaLista
        ''' <summary>
        ''' Saves one row and reports the outcome as a string: "OK|" followed by the text of the
        ''' database helper's result, or "KO|" followed by the exception message. A PRE_LISTAS_ID of
        ''' 0 marks a new row, which is inserted; any other value updates the row with that key. The
        ''' declaration has no return type, so callers receive an Object.
        ''' </summary>
        Public Shared Function InsertUpdate(r As PREDICTIVA_LISTAS)
            ' A Nothing record returns Nothing rather than a "KO|" string, so callers must handle
            ' both outcomes.
            If IsNothing(r) Then
                Return Nothing
            End If
            Try

                ' In both statements DESDE and HASTA go through preTexto only when IsDate accepts
                ' them; anything else, including an empty value, is written as an unquoted SQL
                ' null. VIEW_STATE passes through Convert.ToInt16, so a Boolean True is stored as
                ' 1 and False as 0.
                Dim sql As String
                ' Zero is the only value treated as new; any other key, even a negative one, takes
                ' the UPDATE path, which changes no row when no key matches.
                If r.PRE_LISTAS_ID = 0 Then
                    ' Placeholders follow the argument order, not the column order: RONDA is the
                    ' seventh column but its value is argument 24, appended after T_MEDIO_LLAMADA,
                    ' and MAX_CALL_PARALLEL and VIEW_STATE are 25 and 26. Adding a column means
                    ' changing the column list, the VALUES list and the argument list together, or
                    ' values land in the wrong columns or String.Format throws for an index beyond
                    ' the arguments.
                    sql = String.Format("INSERT INTO PREDICTIVA_LISTAS (
                            [ID_LISTA]
                            ,[CAMPANA]
                            ,[LISTA]
                            ,[DESDE]
                            ,[HASTA]
                            ,[INTENTOS],[RONDA]
                            ,[T1_DESDE]
                            ,[T1_HASTA]
                            ,[T1_EXTENS]
                            ,[T2_DESDE]
                            ,[T2_HASTA]
                            ,[T2_EXTENS]
                            ,[T3_DESDE]
                            ,[T3_HASTA]
                            ,[T3_EXTENS]
                            ,[T4_DESDE]
                            ,[T4_HASTA]
                            ,[T4_EXTENS]
                            ,[MAX_CALLS_COLA]
                            ,[MAX_TIEMPO_ESPERA]
                            ,[CONTACTOS]
                            ,[T_MEDIO_ENTRE_LLAMADAS]
                            ,[T_MEDIO_ESPERA]
                            ,[T_MEDIO_LLAMADA],[MAX_CALL_PARALLEL],[VIEW_STATE]) VALUES ({0},{1},{2},{3},{4},{5},{24},{6},{7},{8},{9},{10},
{11},{12},{13},{14},{15},{16},{17},{18},{19},{20},
{21},{22},{23},{25},{26})",
                        r.ID_LISTA, modFunciones.preTexto(r.CAMPANA), modFunciones.preTexto(r.LISTA) _
                        , IIf(IsDate(r.DESDE), modFunciones.preTexto(r.DESDE), "null"),
                         IIf(IsDate(r.HASTA), modFunciones.preTexto(r.HASTA), "null"),
                         r.INTENTOS, modFunciones.preTexto(r.T1_DESDE) _
                        , modFunciones.preTexto(r.T1_HASTA), modFunciones.preTexto(r.T1_EXTENS) _
                       , modFunciones.preTexto(r.T2_DESDE), modFunciones.preTexto(r.T2_HASTA), modFunciones.preTexto(r.T2_EXTENS) _
                       , modFunciones.preTexto(r.T3_DESDE), modFunciones.preTexto(r.T3_HASTA), modFunciones.preTexto(r.T3_EXTENS) _
                       , modFunciones.preTexto(r.T4_DESDE), modFunciones.preTexto(r.T4_HASTA), modFunciones.preTexto(r.T4_EXTENS) _
                         , r.MAX_CALLS_COLA, r.MAX_TIEMPO_ESPERA, r.CONTACTOS, r.T_MEDIO_ENTRE_LLAMADAS, r.T_MEDIO_ESPERA, r.T_MEDIO_LLAMADA,
                        r.RONDA, r.MAX_CALL_PARALLEL, Convert.ToInt16(r.VIEW_STATE))

                    ' Only the INSERT path uses InsertaBD; its result is appended as text after
                    ' "OK|", and the method returns without reaching the UPDATE.
                    Return "OK|" & InsertaBD(sql).ToString()
                End If

                ' The UPDATE placeholders are shifted by one compared with the INSERT because
                ' argument 0 is PRE_LISTAS_ID for the WHERE clause; RONDA is 25, MAX_CALL_PARALLEL
                ' 26 and VIEW_STATE 27. The statistic columns that Mapping reads, such as
                ' CONTACTADOS or VENTAS, are not in the SET list, so saving a record leaves them
                ' as the database holds them.
                sql = String.Format("UPDATE PREDICTIVA_LISTAS SET
                            [ID_LISTA]={1}
                            ,[CAMPANA]={2}
                            ,[LISTA]={3}
                            ,[DESDE]={4}
                            ,[HASTA]={5}
                            ,[INTENTOS]={6}
                            ,[RONDA]={25}
                            ,[T1_DESDE]={7}
                            ,[T1_HASTA]={8}
                            ,[T1_EXTENS]={9}
                            ,[T2_DESDE]={10}
                            ,[T2_HASTA]={11}
                            ,[T2_EXTENS]={12}
                            ,[T3_DESDE]={13}
                            ,[T3_HASTA]={14}
                            ,[T3_EXTENS]={15}
                            ,[T4_DESDE]={16}
                            ,[T4_HASTA]={17}
                            ,[T4_EXTENS]={18}
                            ,[MAX_CALLS_COLA]={19}
                            ,[MAX_TIEMPO_ESPERA]={20}
                            ,[CONTACTOS]={21}
                            ,[T_MEDIO_ENTRE_LLAMADAS]={22}
                            ,[T_MEDIO_ESPERA]={23}
                            ,[T_MEDIO_LLAMADA]={24}
                            ,[MAX_CALL_PARALLEL]={26}
                            ,[VIEW_STATE]={27}

                            WHERE PRE_LISTAS_ID={0}",
                        r.PRE_LISTAS_ID, r.ID_LISTA, modFunciones.preTexto(r.CAMPANA), modFunciones.preTexto(r.LISTA) _
                       , IIf(IsDate(r.DESDE), modFunciones.preTexto(r.DESDE), "null"),
                         IIf(IsDate(r.HASTA), modFunciones.preTexto(r.HASTA), "null"),
                      r.INTENTOS, modFunciones.preTexto(r.T1_DESDE) _
                       , modFunciones.preTexto(r.T1_HASTA), modFunciones.preTexto(r.T1_EXTENS) _
                       , modFunciones.preTexto(r.T2_DESDE), modFunciones.preTexto(r.T2_HASTA), modFunciones.preTexto(r.T2_EXTENS) _
                       , modFunciones.preTexto(r.T3_DESDE), modFunciones.preTexto(r.T3_HASTA), modFunciones.preTexto(r.T3_EXTENS) _
                       , modFunciones.preTexto(r.T4_DESDE), modFunciones.preTexto(r.T4_HASTA), modFunciones.preTexto(r.T4_EXTENS) _
                       , r.MAX_CALLS_COLA, r.MAX_TIEMPO_ESPERA, r.CONTACTOS, r.T_MEDIO_ENTRE_LLAMADAS, r.T_MEDIO_ESPERA, r.T_MEDIO_LLAMADA _
                       , r.RONDA, r.MAX_CALL_PARALLEL, Convert.ToInt16(r.VIEW_STATE))

                ' EjecutaBD gets False as its second argument, as in the other updates in these
                ' files; its result becomes the text after "OK|".
                Return "OK|" & EjecutaBD(sql, False).ToString()
            Catch ex As Exception
                ' Any exception from building the statement, such as Convert.ToInt16 failing, or
                ' from the database is turned into "KO|" plus its message instead of propagating
                ' to the caller.
                Return "KO|" & ex.Message
            End Try

        End Function

        ''' <summary>
        ''' Loads the row with this key; when no row matches, Mapping returns a new
        ''' PREDICTIVA_LISTAS with its default values rather than Nothing.
        ''' </summary>
        Public Shared Function GetByID(id As Long) As PREDICTIVA_LISTAS
            Dim sql As String
            sql = MakeSelect() & String.Format(" WHERE [PRE_LISTAS_ID]={0}", id)

            Return Mapping(ObtenerDatos(sql))
        End Function

        ''' <summary>
        ''' Copies only the first row of the table into a new record, using NoNulosN for numeric
        ''' columns, NoNulos for text and date columns and NoNulosBool for VIEW_STATE. Every column
        ''' read here must be in MakeSelect's list, or the DataRow lookup throws; RONDA is written
        ''' by InsertUpdate but neither selected nor mapped, so loaded records keep its default.
        ''' </summary>
        Public Shared Function Mapping(rc As DataTable) As PREDICTIVA_LISTAS

            Dim r As New PREDICTIVA_LISTAS
            ' Extra rows are ignored, so a query matching several rows yields only the first the
            ' database returns; an empty table yields an unfilled record.
            If rc.Rows.Count > 0 Then
                r.PRE_LISTAS_ID = NoNulosN(rc.Rows(0)("PRE_LISTAS_ID"))
                r.ID_LISTA = NoNulosN(rc.Rows(0)("ID_LISTA"))
                r.CAMPANA = (NoNulos(rc.Rows(0)("CAMPANA")))
                r.LISTA = (NoNulos(rc.Rows(0)("LISTA")))
                r.DESDE = NoNulos(rc.Rows(0)("DESDE"))
                r.HASTA = NoNulos(rc.Rows(0)("HASTA"))
                r.INTENTOS = NoNulosN(rc.Rows(0)("INTENTOS"))
                r.T1_DESDE = NoNulos(rc.Rows(0)("T1_DESDE"))
                r.T1_HASTA = NoNulos(rc.Rows(0)("T1_HASTA"))
                r.T1_EXTENS = NoNulos(rc.Rows(0)("T1_EXTENS"))
                r.T2_DESDE = NoNulos(rc.Rows(0)("T2_DESDE"))
                r.T2_HASTA = NoNulos(rc.Rows(0)("T2_HASTA"))
                r.T2_EXTENS = NoNulos(rc.Rows(0)("T2_EXTENS"))
                r.T3_DESDE = NoNulos(rc.Rows(0)("T3_DESDE"))
                r.T3_HASTA = NoNulos(rc.Rows(0)("T3_HASTA"))
                r.T3_EXTENS = NoNulos(rc.Rows(0)("T3_EXTENS"))
                r.T4_DESDE = NoNulos(rc.Rows(0)("T4_DESDE"))
                r.T4_HASTA = NoNulos(rc.Rows(0)("T4_HASTA"))
                r.T4_EXTENS = NoNulos(rc.Rows(0)("T4_EXTENS"))
                r.MAX_CALLS_COLA = NoNulosN(rc.Rows(0)("MAX_CALLS_COLA"))
                r.MAX_CALL_PARALLEL = NoNulosN(rc.Rows(0)("MAX_CALL_PARALLEL"))
                r.MAX_TIEMPO_ESPERA = NoNulosN(rc.Rows(0)("MAX_TIEMPO_ESPERA"))
                r.CONTACTOS = NoNulosN(rc.Rows(0)("CONTACTOS"))
                r.CONTACTADOS = NoNulosN(rc.Rows(0)("CONTACTADOS"))
                r.SR = NoNulosN(rc.Rows(0)("SR"))
                r.ATENDIDOS_SIN_ESPERA = NoNulosN(rc.Rows(0)("ATENDIDOS_SIN_ESPERA"))
                r.EN_COLA = NoNulosN(rc.Rows(0)("EN_COLA"))
                r.ABANDONOS_COLA = NoNulosN(rc.Rows(0)("ABANDONOS_COLA"))
                r.ATENDIDOS_COLA = NoNulosN(rc.Rows(0)("ATENDIDOS_COLA"))
                r.ATENDIDOS_TOTALES = NoNulosN(rc.Rows(0)("ATENDIDOS_TOTALES"))
                r.VENTAS = NoNulosN(rc.Rows(0)("VENTAS"))
                r.LEADS = NoNulosN(rc.Rows(0)("LEADS"))
                r.AGENDADOS_SR = NoNulosN(rc.Rows(0)("AGENDADOS_SR"))
                r.AGENDADOS_ABANDONOS = NoNulosN(rc.Rows(0)("AGENDADOS_ABANDONOS"))
                r.AGENDADOS_OCUPADO = NoNulosN(rc.Rows(0)("AGENDADOS_OCUPADO"))
                r.NO_INTERESA = NoNulosN(rc.Rows(0)("NO_INTERESA"))
                r.ERROR_NUMERO = NoNulosN(rc.Rows(0)("ERROR_NUMERO"))
                r.ERROR_FAX = NoNulosN(rc.Rows(0)("ERROR_FAX"))
                r.ROBINSON = NoNulosN(rc.Rows(0)("ROBINSON"))
                r.T_MEDIO_ENTRE_LLAMADAS = NoNulosN(rc.Rows(0)("T_MEDIO_ENTRE_LLAMADAS"))
                r.T_MEDIO_ESPERA = NoNulosN(rc.Rows(0)("T_MEDIO_ESPERA"))
                r.T_MEDIO_LLAMADA = NoNulosN(rc.Rows(0)("T_MEDIO_LLAMADA"))
                r.T_MEDIO_VENTA = NoNulosN(rc.Rows(0)("T_MEDIO_VENTA"))
                r.T_MEDIO_LEAD = NoNulosN(rc.Rows(0)("T_MEDIO_LEAD"))
                r.T_MEDIO_VOLVER_LLAMAR = NoNulosN(rc.Rows(0)("T_MEDIO_VOLVER_LLAMAR"))
                r.T_MEDIO_NO = NoNulosN(rc.Rows(0)("T_MEDIO_NO"))
                r.VIEW_STATE = NoNulosBool(rc.Rows(0)("VIEW_STATE"))
            End If
            Return r
        End Function


        ''' <summary>
        ''' Builds the shared column list that callers extend by appending a clause that starts with
        ''' a space, such as " WHERE ...". The text has no placeholders, so String.Format returns it
        ''' unchanged. A new field has to be added both here and in Mapping.
        ''' </summary>
        Public Shared Function MakeSelect() As String
            Dim sql =
                String.Format("select 
                                [PRE_LISTAS_ID]
                              ,[ID_LISTA]
                              ,[CAMPANA]
                              ,[LISTA]
                              ,[DESDE]
                              ,[HASTA]
                              ,[INTENTOS]
                              ,[T1_DESDE]
                              ,[T1_HASTA]
                              ,[T1_EXTENS]
                              ,[T2_DESDE]
                              ,[T2_HASTA]
                              ,[T2_EXTENS]
                              ,[T3_DESDE]
                              ,[T3_HASTA]
                              ,[T3_EXTENS]
                              ,[T4_DESDE]
                              ,[T4_HASTA]
                              ,[T4_EXTENS]
                              ,[MAX_CALLS_COLA]
                              ,[MAX_TIEMPO_ESPERA]
                              ,[CONTACTOS]
                              ,[CONTACTADOS]
                              ,[SR]
                              ,[ATENDIDOS_SIN_ESPERA]
                              ,[EN_COLA]
                              ,[ABANDONOS_COLA]
                              ,[ATENDIDOS_COLA]
                              ,[ATENDIDOS_TOTALES]
                              ,[VENTAS]
                              ,[LEADS]
                              ,[AGENDADOS_SR]
                              ,[AGENDADOS_ABANDONOS]
                              ,[AGENDADOS_OCUPADO]
                              ,[NO_INTERESA]
                              ,[ERROR_NUMERO]
                              ,[ERROR_FAX]
                              ,[ROBINSON]
                              ,[T_MEDIO_ENTRE_LLAMADAS]
                              ,[T_MEDIO_ESPERA]
                              ,[T_MEDIO_LLAMADA]
                              ,[T_MEDIO_VENTA]
                              ,[T_MEDIO_LEAD]
                              ,[T_MEDIO_VOLVER_LLAMAR]
                              ,[MAX_CALL_PARALLEL]
                              ,[VIEW_STATE]
                              ,[T_MEDIO_NO] FROM [PREDICTIVA_LISTAS]")
            Return sql
        End Function
        ''' <summary>
        ''' Looks up by campaign and list name; single quotes in either name are doubled, so a list
        ''' called l'x is sent as 'l''x' and still matches literally. If several rows share the
        ''' pair, Mapping keeps the first.
        ''' </summary>
        Public Shared Function GetByCampanaLista(campana As String, lista As String) As PREDICTIVA_LISTAS
            Dim r As New PREDICTIVA_LISTAS
            Dim sql = MakeSelect() & String.Format(" WHERE campana='{0}' and lista='{1}'", Replace(campana, "'", "''"), Replace(lista, "'", "''"))
            Return Mapping(ObtenerDatos(sql))

        End Function
        ''' <summary>
        ''' Same lookup limited to rows whose ID_LISTA is -100; the Boolean only selects this
        ''' overload, and its value never enters the query.
        ''' </summary>
        Public Shared Function GetByCampanaLista(campana As String, lista As String, quaylify As Boolean) As PREDICTIVA_LISTAS
            Dim r As New PREDICTIVA_LISTAS
            Dim sql = MakeSelect() & String.Format(" WHERE id_lista=-100 and campana='{0}' and lista='{1}'", Replace(campana, "'", "''"), Replace(lista, "'", "''"))
            Return Mapping(ObtenerDatos(sql))

        End Function

        ''' <summary>
        ''' Sets RONDA on every row matching the campaign and list, not just one, and reports "OK|"
        ''' plus EjecutaBD's result or "KO|" plus the error message.
        ''' </summary>
        Public Shared Function UpdateRonda(campana As String, lista As String, ronda As Short) As String
            Try
                Dim sql As String
                sql = String.Format("UPDATE [PREDICTIVA_LISTAS] SET RONDA={2} WHERE campana='{0}' and lista='{1}' ",
                                   Replace(campana, "'", "''"), Replace(lista, "'", "''"), ronda)
                Return "OK|" & EjecutaBD(sql, False).ToString()
            Catch ex As Exception
                Return "KO|" & ex.Message
            End Try

        End Function


        ''' <summary>
        ''' The increment happens inside the SQL statement rather than as a read and then a write in
        ''' this code; ISNULL makes a NULL count start from 0, so the first call stores 1.
        ''' </summary>
        Public Shared Function UpdateContactado(idPredictiva As Long) As String
            Try
                Dim sql As String
                sql = String.Format("UPDATE [PREDICTIVA_LISTAS] SET CONTACTADOS=ISNULL(CONTACTADOS,0)+1 WHERE PRE_LISTAS_ID={0}",
                                    idPredictiva)
                Return "OK|" & EjecutaBD(sql, False).ToString()
            Catch ex As Exception
                Return "KO|" & ex.Message
            End Try

        End Function
    End Class

End Namespace

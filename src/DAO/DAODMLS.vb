Namespace DAO


    ''' <summary>
    ''' Runs each pending update script once per database and records the outcome in DMLS_LOG, so
    ''' the script is not picked up again for that database.
    ''' </summary>
    Public Class DAODMLS
        ''' <summary>
        ''' Ejecuta sentencia SELECT INSERT UPDATE DELETE
        ''' </summary>
        ''' <returns>OK o KO</returns>
        Private Shared Function ExecuteQuery(dmlid As Long, ByVal query As String) As String

            '09-02-2021 No seguimos comparando por la BD Maestra $
            Dim sql As String = String.Format("{1} ", vvvBD, query)
            Dim valorEjecucion As Long = EjecutaBD(sql, True)

            ' Only a result greater than zero is reported as OK; zero or a negative value becomes
            ' KO.
            If valorEjecucion > 0 Then
                Return "OK" 'EJECUCION SIN PREOBLEMAS
            Else

                Return "KO"
            End If

        End Function
        ''' <summary>
        ''' Pasa por todas las DMLs pendientes de ejecutar en la BD que toque, la ejecuta así como los ALTER y los inserta
        ''' en DMLS_LOG para no volver a pasar por allí.
        ''' </summary>
        Public Shared Sub CheckAndUpdatePendingUpdates()
            ' A script counts as pending only while it has no log row for the current database
            ' name. Quotes are doubled so the name stays a single literal.
            Dim consulta As String = String.Format("SELECT * FROM DMLS WHERE DML_ID Not IN (SELECT DML_ID FROM DMLS_LOG WHERE [DML_LOG_BD]='{0}')", Replace(vvvBD, "'", "''"))
            Dim dt = ObtenerDatosBDCD(consulta)
            If Not IsNothing(dt) Then
                If dt.Rows.Count > 0 Then
                    For f As Integer = 0 To dt.Rows.Count - 1
                        consulta = NoNulos(dt.Rows(f)("DML_SCRIPT"))
                        If NoNulos(consulta) <> "" Then
                            ' A script rejected here gets no log row, so it is checked again on
                            ' every later pass.
                            If VerificaValidezActualizacion(consulta) Then
                                EjecutaDML(NoNulosN(dt.Rows(f)("DML_ID")), consulta)
                            End If
                        End If

                    Next
                End If
                dt.Dispose()
            End If
        End Sub
        ''' <summary>
        ''' Ejecuta una DML y inserta el resultado en DMLS_LOG
        ''' </summary>
        Public Shared Sub EjecutaDML(ByVal idDml As Long, ByVal sql As String)
            ' KO outcomes are logged too and so are never retried. If running or logging throws,
            ' no row is written and the script comes back on the next pass.
            Try
                'EJECUTARLO
                Dim resultado As String = ExecuteQuery(idDml, sql)

                'INSERTAR EN LOG
                InsertInDmlLog(idDml, resultado)
            Catch ex As Exception

            End Try
        End Sub

        ''' <summary>
        ''' Inserta el ing de proceso en DMLS_LOG
        ''' </summary>
        Private Shared Sub InsertInDmlLog(dmlid As Long, ByVal resultado As String)
            ' The OK/KO outcome is stored in the EXECUTION_USER column.
            Dim sql As String = String.Format("INSERT INTO DMLS_LOG (
                       [DML_ID]
                      ,[DML_LOG_SERVER]
                      ,[DML_LOG_BD]
                      ,[DML_LOG_APP_VERSION]
                      ,[DML_LOG_DISPOSITIVO]
                      ,[DML_LOG_IP]
                      ,[DML_LOG_EXECUTION_DATE]
                      ,[EXECUTION_USER]) VALUES (
                      {0},{1},{2},{3},{4},{5},GETDATE(),{6})", dmlid, preTexto(vvvServidor), preTexto(vvvBD), preTexto(Application.ProductVersion), preTexto(Environment.MachineName), preTexto(vvvIPPublica), preTexto(resultado))
            ObtenerDatosBDCD(sql)
        End Sub

    End Class
End Namespace

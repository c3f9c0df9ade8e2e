' Writes user session events to the SESIONES table and reads them back for one collaborator over a
' date range. Insert builds an INSERT statement from a SESION and reports the outcome as a
' pipe-separated status string. The two stored-procedure readers fill a DataTable through a
' SqlDataAdapter on a new connection. GetByColaboradorAndFecha builds its own query that pairs
' each Logout with the Login before it. Exceptions are caught inside each method and come back as
' Nothing or a KO status.
Imports NorviNor.CRM.BC
Imports System.Data.SqlClient
Namespace DAO
Public Class DAOSesiones

    ''' <summary>
    ''' The result is "OK|" followed by the text of what EjecutaBD returns, "KO|-1" when no session
    ''' is given, or "KO|0" when building or running the statement throws, so callers split on the
    ''' pipe to tell these cases apart.
    ''' </summary>
    Public Shared Function Insert(ByVal s As SESION) As String
        If IsNothing(s) Then Return "KO|-1"
        Try
            ' A missing field is written as the SQL literal null, except FECHA, which falls back
            ' to getdate() so the server clock stamps the row; CITI_VERSION always gets the
            ' running application's ProductVersion in quotes.
            Dim SQL As String = String.Format("INSERT INTO SESIONES ([USER_CODE]
                              ,[USER_IP]
                              ,[USER_DISPOSITIVO]
                              ,[FECHA]
                              ,[ACTION],[CAMPANA],[LISTA],[CITI_VERSION]) VALUES ({0},{1},{2},{3},{4},{5},{6},'{7}')",
                                              IIf(IsNothing(s.USER_CODE), "null", preTexto(s.USER_CODE)),
                                                IIf(IsNothing(s.USER_IP), "null", preTexto(s.USER_IP)),
                                                IIf(IsNothing(s.USER_DISPOSITIVO), "null", preTexto(s.USER_DISPOSITIVO)),
                                                IIf(IsNothing(s.FECHA), "getdate()", FecHoraSql(s.FECHA)),
                                                IIf(IsNothing(s.ACTION), "null", preTexto(s.ACTION)),
                                                IIf(IsNothing(s.CAMPANA), "null", preTexto(s.CAMPANA)),
                                                IIf(IsNothing(s.LISTA), "null", preTexto(s.LISTA)), Application.ProductVersion)

            Return "OK|" & EjecutaBD(SQL, False).ToString
        Catch ex As Exception
            Return "KO|0"
        End Try
    End Function

    ''' <summary>
    ''' Runs Tiempos_ByColaborador with the collaborator code and both bounds passed as strings,
    ''' allowing up to 600 seconds; on error the message is shown through Avisos.Exclamacion and
    ''' Nothing is returned.
    ''' </summary>
    Public Shared Function GetTiemposByColaboradorAndFechas(ByVal c As String, ByVal desde As String, ByVal hasta As String) As DataTable
        Dim da As New SqlDataAdapter

        Dim dt As New DataTable

        Try
            Dim Sql As String = "Tiempos_ByColaborador"
            Using nConn = New SqlConnection(strConexion)
                If Not (nConn.State = ConnectionState.Connecting) Then
                    nConn.Open()
                End If
                'Prepara el comando
                Dim cSQL As New SqlCommand(Sql, nConn)
                cSQL.Parameters.Clear()
                cSQL.CommandType = CommandType.StoredProcedure
                cSQL.Parameters.AddWithValue("@Colaborador", c)
                cSQL.Parameters.AddWithValue("@Desde", desde)
                cSQL.Parameters.AddWithValue("@Hasta", hasta)
                cSQL.CommandTimeout = 600

                da.SelectCommand = cSQL

                da.Fill(dt)
                cSQL.Dispose()
                Return dt
            End Using

        Catch ex As Exception
            Avisos.Exclamacion(ex.Message, "Tiempos_ByColaborador: ")
            Return Nothing
        Finally
            If Not IsNothing(da) Then da.Dispose()
            If Not IsNothing(dt) Then dt.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Follows the same steps as GetTiemposByColaboradorAndFechas but calls
    ''' TiemposPausas_ByColaborador, and AddWithValue sends the bounds as date values rather than
    ''' text.
    ''' </summary>
    Public Shared Function GetPausasByColaboradorAndFechas(ByVal c As String, ByVal desde As Date, ByVal hasta As Date) As DataTable
        Dim da As New SqlDataAdapter

        Dim dt As New DataTable

        Try
            Dim Sql As String = "TiemposPausas_ByColaborador"
            Using nConn = New SqlConnection(strConexion)
                If Not (nConn.State = ConnectionState.Connecting) Then
                    nConn.Open()
                End If
                'Prepara el comando
                Dim cSQL As New SqlCommand(Sql, nConn)
                cSQL.Parameters.Clear()
                cSQL.CommandType = CommandType.StoredProcedure
                cSQL.Parameters.AddWithValue("@Colaborador", c)
                cSQL.Parameters.AddWithValue("@Desde", desde)
                cSQL.Parameters.AddWithValue("@Hasta", hasta)
                cSQL.CommandTimeout = 600

                da.SelectCommand = cSQL

                da.Fill(dt)
                cSQL.Dispose()
                Return dt
            End Using

        Catch ex As Exception
            Avisos.Exclamacion(ex.Message, "Tiempos_ByColaborador: ")
            Return Nothing
        Finally
            If Not IsNothing(da) Then da.Dispose()
            If Not IsNothing(dt) Then dt.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Lists each session event of one collaborator between the two bounds, oldest first, with the
    ''' collaborator, campaign and work-list names joined in; LEFT JOINs keep events whose codes
    ''' have no match and leave those names null.
    ''' </summary>
    Public Shared Function GetByColaboradorAndFecha(ByVal c As String, ByVal desde As String, ByVal hasta As String) As DataTable
        ' Stops unless both bounds are dates, so the query only runs with a full range.
        If Not IsDate(desde) Or Not IsDate(hasta) Then Return Nothing
        ' An empty or missing collaborator code also returns Nothing without querying.
        If String.IsNullOrEmpty(c) Then Return Nothing
        Dim SQL As String
        Dim dt As New DataTable
        Try
            ' On a Logout row, TIEMPO is the number of seconds since the latest earlier Login of
            ' the same user, shown as hh:mm:ss by style 108; for example, Login 09:00:00 and
            ' Logout 17:30:15 give 30615 seconds, which shows as 08:30:15. Other actions get null
            ' REGISTRO and TIEMPO, and single quotes in the inputs are doubled so they stay inside
            ' the literals.
            SQL = String.Format("SELECT O.NOMBRE,
  C.Descripcion AS [CAMPAÑA],
  L.Descripcion AS [LISTA DE TRABAJO],
  CASE 
  WHEN S.ACTION='Login' THEN 'Entrada'
  WHEN S.ACTION='Logout' THEN 'Salida'
  END AS REGISTRO,
  CASE 
  WHEN S.ACTION='Login' THEN S.FECHA
  END AS [ENTRADA],
  CASE 
  WHEN S.ACTION='Logout' THEN S.FECHA
  END AS [SALIDA],
  

   CASE 
  WHEN S.ACTION='Logout' THEN 
  (SELECT TOP 1 convert(varchar(10),DATEADD(second, cast((DATEDIFF(SECOND,S1.FECHA,S.FECHA))  as int), CAST('00:00:00' AS TIME)),108) FROM SESIONES S1 WHERE S1.USER_CODE='{0}' AND S1.ACTION='Login'  AND S.FECHA BETWEEN '{1}' AND '{2}' AND S1.FECHA<S.FECHA ORDER BY S1.FECHA DESC)
  END AS [TIEMPO]
  
  FROM SESIONES S 

  LEFT JOIN COLABORADORES O ON S.USER_CODE=O.Codigo  
  LEFT JOIN CAMPANAS C ON S.CAMPANA=C.Codigo
  LEFT JOIN ListasT L ON S.LISTA=L.CODIGO
  WHERE S.USER_CODE='{0}'  AND S.FECHA BETWEEN '{1}' AND '{2}'  
  ORDER BY S.FECHA", c.Replace("'", "''"), If(desde, "").Replace("'", "''"), If(hasta, "").Replace("'", "''"))

            dt = ObtenerDatos(SQL)
            Return dt
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

End Class
End Namespace

' The data-access piece of modFunciones: runs the program's SQL on strConexion through
' System.Data.SqlClient, as ObtenerDatosBD, ActualizaBD and InsertaBD do.
Partial Module modFunciones

    Public Function ObtenerDatos(ByVal vSql As String) As DataTable
        Dim dta As New DataTable()
        ' Any error is reported through Base.MostrarError and an empty table is returned. Callers
        ' therefore cannot tell a failure from a query with no rows.
        Try
            Using conn As New SqlClient.SqlConnection(strConexion)
                Using sqlDa As New SqlClient.SqlDataAdapter(vSql, conn)
                    ' vvvBDTimeOut is in seconds, as CommandTimeout takes it.
                    sqlDa.SelectCommand.CommandTimeout = vvvBDTimeOut
                    sqlDa.Fill(dta)
                End Using
            End Using
        Catch ex As Exception
            Base.MostrarError(ex.Message, vSql, "ObtenerDatos", "BD")
        End Try
        Return dta
    End Function

    Public Function ObtenerDatosBDCD(ByVal vSql As String) As DataTable
        Return ObtenerDatos(vSql)
    End Function

    ''' <summary>Runs a statement and returns the rows it touched, 0 when it fails.</summary>
    Public Function EjecutaBD(ByVal vSql As String, Optional ByVal vMostrarError As Boolean = True) As Long
        Try
            Using conn As New SqlClient.SqlConnection(strConexion)
                Dim comm As SqlClient.SqlCommand = conn.CreateCommand()
                comm.CommandText = vSql
                comm.CommandTimeout = vvvBDTimeOut
                conn.Open()
                ' ExecuteNonQuery gives -1 for statements that touch no rows by count, such as
                ' DDL.
                Return comm.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            ' Passing vMostrarError False silences the message. The failure then returns 0, the
            ' same as a statement that changed nothing.
            If vMostrarError Then Base.MostrarError(ex.Message, vSql, "EjecutaBD", "BD")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' There is no Try here, so connection or SQL errors reach the caller, unlike in ObtenerDatos
    ''' and EjecutaBD. A null or DBNull result becomes 0 through NoNulosN.
    ''' </summary>
    Public Function EjecutaBDEscalar(ByVal vSql As String) As Long
        Using conn As New SqlClient.SqlConnection(strConexion)
            Dim comm As SqlClient.SqlCommand = conn.CreateCommand()
            comm.CommandText = vSql
            comm.CommandTimeout = vvvBDTimeOut
            conn.Open()
            Return NoNulosN(comm.ExecuteScalar())
        End Using
    End Function

    Public Sub CursorEspera()
        ' CursorDefecto restores the cursor. Cursor.Current reverts anyway once the application
        ' processes messages again.
        Cursor.Current = Cursors.WaitCursor
    End Sub

    Public Sub CursorDefecto()
        Cursor.Current = Cursors.Default
    End Sub
End Module

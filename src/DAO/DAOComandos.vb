Imports System.Data.SqlClient
Namespace DAO
    ''' <summary>Runs the DAO classes' SQL on strConexion with its values as SqlParameters.</summary>
    Friend Module DAOComandos
        Friend Function Prm(nombre As String, valor As Object) As SqlParameter
            ' Nothing becomes DBNull, so the parameter is sent as SQL NULL, with its type taken
            ' from the value.
            Return New SqlParameter(nombre, If(valor, DBNull.Value))
        End Function
        Private Function Comando(cnn As SqlConnection, sql As String, prms As SqlParameter()) As SqlCommand
            Dim cmd As New SqlCommand(sql, cnn)
            ' vvvBDTimeOut is the timeout in seconds for every statement run here.
            cmd.CommandTimeout = vvvBDTimeOut
            If prms IsNot Nothing Then cmd.Parameters.AddRange(prms)
            Return cmd
        End Function
        Friend Function SqlTabla(sql As String, ParamArray prms As SqlParameter()) As DataTable
            Dim dt As New DataTable
            Using cnn As New SqlConnection(strConexion)
                Using da As New SqlDataAdapter(Comando(cnn, sql, prms))
                    ' Fill opens and closes the connection on its own.
                    da.Fill(dt)
                End Using
            End Using
            Return dt
        End Function
        Friend Function SqlEjecuta(sql As String, ParamArray prms As SqlParameter()) As Long
            Using cnn As New SqlConnection(strConexion)
                cnn.Open()
                ' Returning inside Using still disposes the connection once the count has been
                ' read.
                Return Comando(cnn, sql, prms).ExecuteNonQuery()
            End Using
        End Function
        Friend Function SqlEscalar(sql As String, ParamArray prms As SqlParameter()) As Object
            Using cnn As New SqlConnection(strConexion)
                cnn.Open()
                ' ExecuteScalar gives the first column of the first row: Nothing when there are no
                ' rows, and DBNull for a NULL such as MAX over no rows.
                Return Comando(cnn, sql, prms).ExecuteScalar()
            End Using
        End Function
        ''' <summary>An entity from a row: every property whose column the row has.</summary>
        Friend Function Entidad(Of T As New)(r As DataRow) As T
            Dim e As New T
            For Each pi In GetType(T).GetProperties()
                If r.Table.Columns.Contains(pi.Name) AndAlso Not IsDBNull(r(pi.Name)) Then
                    ' A missing or NULL column leaves the property at its default; ChangeType
                    ' targets the underlying type of a Nullable property because it cannot convert
                    ' to Nullable itself.
                    pi.SetValue(e, Convert.ChangeType(r(pi.Name), If(Nullable.GetUnderlyingType(pi.PropertyType), pi.PropertyType)))
                End If
            Next
            Return e
        End Function
        Friend Function Primera(Of T As New)(sql As String, ParamArray prms As SqlParameter()) As T
            Dim dt = SqlTabla(sql, prms)
            ' With no row the result is Nothing, so callers must check for it.
            If dt.Rows.Count = 0 Then Return Nothing
            Return Entidad(Of T)(dt.Rows(0))
        End Function
        ''' <summary>INSERT of every property but the key; returns the new key.</summary>
        Friend Function SqlInsert(tabla As String, e As Object, clave As String) As Long
            ' Every public property becomes a column, so each must exist in the table;
            ' SCOPE_IDENTITY returns the identity created by this insert.
            Dim campos = e.GetType().GetProperties().Where(Function(x) x.Name <> clave).ToList()
            Dim sql = String.Format("INSERT INTO {0} ({1}) VALUES ({2}); SELECT SCOPE_IDENTITY()", tabla,
                                    String.Join(",", campos.Select(Function(x) "[" & x.Name & "]")), String.Join(",", campos.Select(Function(x) "@" & x.Name)))
            Return NoNulosN(SqlEscalar(sql, campos.Select(Function(x) Prm("@" & x.Name, x.GetValue(e))).ToArray()))
        End Function
        ''' <summary>UPDATE of every property but the key, by the key or by the columns in donde ("A,B"); returns the rows touched.</summary>
        Friend Function SqlUpdate(tabla As String, e As Object, clave As String, Optional donde As String = Nothing) As Long
            Dim props = e.GetType().GetProperties()
            Dim sql = String.Format("UPDATE {0} SET {1} WHERE {2}", tabla,
                                    String.Join(",", props.Where(Function(x) x.Name <> clave).Select(Function(x) "[" & x.Name & "]=@" & x.Name)),
                                    String.Join(" AND ", If(donde, clave).Split(","c).Select(Function(c) "[" & c & "]=@" & c)))
            ' Parameters cover all properties, the key included, so a WHERE on the key finds its
            ' value; callers insert instead when the count returned is 0.
            Return SqlEjecuta(sql, props.Select(Function(x) Prm("@" & x.Name, x.GetValue(e))).ToArray())
        End Function
    End Module
End Namespace

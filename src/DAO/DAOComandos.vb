Imports System.Data.SqlClient
Namespace DAO
    ''' <summary>Runs the DAO classes' SQL on strConexion with its values as SqlParameters.</summary>
    Friend Module DAOComandos
        Friend Function Prm(nombre As String, valor As Object) As SqlParameter
            Return New SqlParameter(nombre, If(valor, DBNull.Value))
        End Function
        Private Function Comando(cnn As SqlConnection, sql As String, prms As SqlParameter()) As SqlCommand
            Dim cmd As New SqlCommand(sql, cnn)
            cmd.CommandTimeout = vvvBDTimeOut
            If prms IsNot Nothing Then cmd.Parameters.AddRange(prms)
            Return cmd
        End Function
        Friend Function SqlTabla(sql As String, ParamArray prms As SqlParameter()) As DataTable
            Dim dt As New DataTable
            Using cnn As New SqlConnection(strConexion)
                Using da As New SqlDataAdapter(Comando(cnn, sql, prms))
                    da.Fill(dt)
                End Using
            End Using
            Return dt
        End Function
        Friend Function SqlEjecuta(sql As String, ParamArray prms As SqlParameter()) As Long
            Using cnn As New SqlConnection(strConexion)
                cnn.Open()
                Return Comando(cnn, sql, prms).ExecuteNonQuery()
            End Using
        End Function
        Friend Function SqlEscalar(sql As String, ParamArray prms As SqlParameter()) As Object
            Using cnn As New SqlConnection(strConexion)
                cnn.Open()
                Return Comando(cnn, sql, prms).ExecuteScalar()
            End Using
        End Function
    End Module
End Namespace

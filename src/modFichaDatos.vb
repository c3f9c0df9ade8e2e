Imports System.Data.SqlClient
' Parameterised reads and writes (@p0, @p1, ...) for the card's data: new SQL takes its values as parameters.
Friend Module modFichaDatos
    Friend Function TablaP(sql As String, ParamArray valores() As Object) As DataTable
        Using cn As New SqlConnection(strConexion)
            Dim dt As New DataTable
            Call New SqlDataAdapter(ComandoP(cn, sql, valores)).Fill(dt)
            Return dt
        End Using
    End Function

    Friend Function EjecutaP(sql As String, ParamArray valores() As Object) As Object
        Using cn As New SqlConnection(strConexion)
            cn.Open()
            Return ComandoP(cn, sql, valores).ExecuteScalar()
        End Using
    End Function

    Private Function ComandoP(cn As SqlConnection, sql As String, valores() As Object) As SqlCommand
        Dim cmd As New SqlCommand(sql, cn)
        For i As Integer = 0 To valores.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, If(valores(i), DBNull.Value))
        Next
        Return cmd
    End Function
End Module

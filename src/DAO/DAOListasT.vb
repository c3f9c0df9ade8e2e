Imports System.Data.SqlClient

Namespace DAO
Public Class DAOListasT
    ''' <summary>Sets the sort order of the work list with this code.</summary>
    Public Shared Sub UpdateOrden(listaT As String, orden As String)
        Using cn As New SqlConnection(strConexion), cmd As New SqlCommand("update ListasT set Orden=@o where Codigo=@c", cn)
            cmd.Parameters.AddWithValue("@o", NoNulos(orden))
            cmd.Parameters.AddWithValue("@c", NoNulos(listaT))
            cn.Open() : cmd.ExecuteNonQuery()
        End Using
    End Sub
End Class
End Namespace

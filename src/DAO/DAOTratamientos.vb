' Decides whether a treatment code counts as a company by reading its Condicion from TRATAMIENTOS.
Imports System.Data.SqlClient

Namespace DAO
Public Class DAOTratamientos

    Public Shared Function EsEmpresa(ByVal codigo As String) As Boolean
        Dim SQL As String = String.Format("SELECT Condicion FROM TRATAMIENTOS where codigo='{0}'", If(codigo, "").Replace("'", "''"))
        Dim dt As New DataTable
        Try
            dt = ObtenerDatos(SQL)

            If IsNothing(dt) Then Return False
            ' Only the first row's Condicion is checked: "N" or "E" gives True, while no rows, a
            ' null table or any exception give False.
            If NoNulosN(dt.Rows.Count) > 0 Then
                Select Case NoNulos(dt.Rows(0)("Condicion"))
                    Case "N", "E" : Return True
                End Select
            End If
            Return False

        Catch ex As Exception
            Return False
        Finally
            If Not IsNothing(dt) Then dt.Dispose()
        End Try
    End Function

End Class
End Namespace

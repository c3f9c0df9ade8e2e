' Looks up one office row by its code and fills an Oficinas object with its code, name and email,
' each passed through NoNulos.
Imports System.Data.SqlClient

Namespace DAO
Public Class DAOTiendas

    Public Shared Function GetShopByCodigo(ByVal Codigo As String) As Oficinas
        Dim dt As DataTable
        Dim Rdo As New Oficinas
        Dim sSql As String

        Try
            ' Single quotes in Codigo are doubled, so O'BRIEN becomes O''BRIEN inside the quoted
            ' literal.
            sSql = String.Format("SELECT CODIGO, NOMBRE,EMAIL FROM OFICINAS WHERE CODIGO='{0}'", Replace(Codigo, "'", "''"))

            dt = ObtenerDatos(sSql)

            ' With no matching row, the empty Oficinas created above is returned; only an
            ' exception yields Nothing.
            If dt.Rows.Count > 0 Then
                With Rdo
                    .Codigo = NoNulos(dt.Rows(0)("CODIGO"))
                    .Nombre = NoNulos(dt.Rows(0)("NOMBRE"))
                    .Email = NoNulos(dt.Rows(0)("EMAIL"))
                End With
            End If


            Return Rdo

        Catch ex As Exception
            Return Nothing

        Finally
            If Not IsNothing(dt) Then
                dt.Dispose()
            End If
        End Try


    End Function
End Class
End Namespace

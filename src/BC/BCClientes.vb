' Business-layer pass-throughs to DAOClientes for customer lookups by route day, history and
' history line. ControlDeuda shows a customer's debt rows from BCContactos in a grid.
Imports NorviNor.CRM.DAO

Namespace BC
Public Class BCClientes

    Public Shared Function FindByDayAndItinerary(_dia As String, _ruta As String, _filtro As String) As DataTable
        Return DAOClientes.FindByDayAndItinerary(_dia, _ruta, _filtro)

    End Function

    Public Shared Function GetHistorico(ByVal _c As String) As DataTable
        Return DAOClientes.GetHistorico(_c)
    End Function

    Public Shared Function GetHistoricoDetail(ByVal _Fecha As DateTime, ByVal _Serie As String, ByVal _Numero As Long, ByVal _cliente As String) As DataTable
        Return DAOClientes.GetHistoricoDetail(_Fecha, _Serie, _Numero, _cliente)
    End Function


    ''' <summary>
    ''' The grid is hidden and unbound first and shown only when rows come back. Its Tag is "."
    ''' while loading and "" afterwards, reset in Finally even on error. Exceptions are swallowed,
    ''' so a failed lookup just leaves the grid hidden.
    ''' </summary>
    Public Shared Sub ControlDeuda(formulario As String, cliente As String, ByRef GV As DataGridView)
        Dim DT As New DataTable
        Try
            GV.Visible = False
            GV.DataSource = Nothing
            GV.Tag = "."
            DT = BCContactos.ControlDeuda(cliente)

            If Not IsNothing(DT) Then
                If DT.Rows.Count > 0 Then
                    GV.DataSource = DT
                    GV.Visible = True
                    Formaters.AccionesGVDeuda(GV, formulario)
                End If
            End If
        Catch ex As Exception

        Finally
            If Not IsNothing(DT) Then DT.Dispose()
            GV.Tag = ""
        End Try
    End Sub

End Class
End Namespace

' Passes day and route to GetExcepcionesList, returning its table unchanged.
Namespace BC
Public Class BCRutas
    Public Shared Function GetExcepcionesList(ByVal _dia As String, ByVal _ruta As String) As DataTable
        Return DAO.DAORutas.GetExcepcionesList(_dia, _ruta)
    End Function
End Class
End Namespace

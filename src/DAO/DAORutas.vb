Namespace DAO
    ''' <summary>Route exceptions (table RutasExcepciones): customers moved to another route on a day.</summary>
    Public Class DAORutas
        Public Shared Function GetExcepcionesList(dia As String, ruta As String) As DataTable
            Return SqlTabla("SELECT e.ID_RUTA_CHANGE, e.Dia, e.Ruta, e.Alternativa, e.CLienteID, c.Nombre FROM RutasExcepciones e LEFT JOIN Clientes c ON c.ID=e.CLienteID WHERE e.Dia=@d AND e.Ruta=@r ORDER BY c.Nombre",
                            Prm("@d", dia), Prm("@r", ruta))
        End Function
    End Class
End Namespace

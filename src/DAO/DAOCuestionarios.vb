Namespace DAO
    ''' <summary>Questionnaires (Cuestionarios, with Serie/Numero as locator counter), answers (CuestionariosC/R) and their combos.</summary>
    Public Class DAOCuestionarios
        Private Shared Sub Llenar(cbo As ComboBox, dt As DataTable)
            cbo.DisplayMember = "Descripcion" : cbo.ValueMember = "Codigo" : cbo.DataSource = dt
        End Sub
        ''' <summary>Questions and answers of the questionnaire with that locator (PREGUNTA, RESPUESTA, Nota).</summary>
        Public Shared Function GetAnswersByLocator(locator As String) As DataTable
            Return SqlTabla("SELECT l.Pregunta AS PREGUNTA, r.Respuesta AS RESPUESTA, c.Nota FROM CuestionariosC c JOIN CuestionariosR r ON r.IDCabecera=c.Id LEFT JOIN CuestionariosLineas l ON l.Id=r.IDLinea WHERE c.Localizador=@loc ORDER BY l.Orden, r.Id",
                            Prm("@loc", locator))
        End Function
        Public Shared Sub GetSituacionesCuestionario(grupo As String, ByRef cboSituaciones As ComboBox)
            Llenar(cboSituaciones, SqlTabla("SELECT Codigo, Descripcion FROM Situaciones WHERE Grupo=@g ORDER BY Orden", Prm("@g", grupo)))
        End Sub
        Public Shared Sub GetCuestionariosCampana(campana As String, cbo As ComboBox)
            Llenar(cbo, SqlTabla("SELECT q.Codigo, q.Descripcion FROM CampanasCu c JOIN Cuestionarios q ON q.Codigo=c.Cuestionario WHERE c.Campana=@c ORDER BY q.Orden", Prm("@c", campana)))
        End Sub
        ''' <summary>The next locator of a questionnaire: its Serie and the number after Numero (UpdateCounter then takes it).</summary>
        Public Shared Function GetLocatorFromCounter(cuestionario As String) As String
            Dim dt = SqlTabla("SELECT Serie, Numero FROM Cuestionarios WHERE Codigo=@q", Prm("@q", cuestionario))
            If dt.Rows.Count = 0 Then Return ""
            Return NoNulos(dt.Rows(0)("Serie")) & (NoNulosN(dt.Rows(0)("Numero")) + 1).ToString
        End Function
        Public Shared Function UpdateCounter(cuestionario As String) As String
            Return SqlEjecuta("UPDATE Cuestionarios SET Numero=ISNULL(Numero,0)+1 WHERE Codigo=@q", Prm("@q", cuestionario)).ToString
        End Function
    End Class
End Namespace

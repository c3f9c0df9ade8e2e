Imports System.Data.SqlClient

Namespace DAO
''' <summary>Questionnaires of a campaign, their answers by locator, situations and the locator counter (tables Cuestionarios, CampanasCU, CuestionariosC/R/Lineas, Situaciones).</summary>
Public Class DAOCuestionarios

    Friend Shared Function Datos(sql As String, ParamArray v() As Object) As DataTable
        Dim dt As New DataTable
        Using cn As New SqlConnection(strConexion), da As New SqlDataAdapter(sql, cn)
            For i As Integer = 0 To v.Length - 1
                da.SelectCommand.Parameters.AddWithValue("@p" & i, If(v(i), DBNull.Value))
            Next
            da.Fill(dt)
        End Using
        Return dt
    End Function

    Public Shared Sub GetCuestionariosCampana(campana As String, ByRef cbo As ComboBox)
        cbo.DisplayMember = "Descripcion" : cbo.ValueMember = "Codigo"
        cbo.DataSource = Datos("select t1.Codigo, t1.Descripcion from CampanasCU as t0 inner join Cuestionarios as t1 on t0.Cuestionario=t1.Codigo where t0.Campana=@p0 order by t1.Orden", campana)
    End Sub

    Public Shared Function GetAnswersByLocator(localizador As String) As DataTable
        Return Datos("select l.Id as IDLinea, l.Pregunta, l.Tipo, r.Respuesta, c.Nota, c.Id as IDCabecera from (CuestionariosC as c inner join CuestionariosLineas as l on l.Codigo=c.Cuestionario) " &
                     "left join CuestionariosR as r on r.IDCabecera=c.Id and r.IDLinea=l.Id where c.Localizador=@p0 order by l.Orden, l.Id", localizador)
    End Function

    Public Shared Sub GetSituacionesCuestionario(grupo As String, ByRef cbo As ComboBox)
        cbo.DisplayMember = "Descripcion" : cbo.ValueMember = "Codigo"
        cbo.DataSource = Datos("select Codigo, Descripcion from Situaciones where isnull(@p0,'')='' or Grupo=@p0 order by Orden", grupo)
    End Sub

    ''' <summary>The next locator of a questionnaire: its series followed by its counter plus one.</summary>
    Public Shared Function GetLocatorFromCounter(cuestionario As String) As String
        Dim dt As DataTable = Datos("select Serie, Numero from Cuestionarios where Codigo=@p0", cuestionario)
        If dt.Rows.Count = 0 Then Return ""
        Return NoNulos(dt.Rows(0)("Serie")) & Format(NoNulosN(dt.Rows(0)("Numero")) + 1, "000000")
    End Function

    Public Shared Function UpdateCounter(cuestionario As String) As String
        Datos("update Cuestionarios set Numero=isnull(Numero,0)+1 where Codigo=@p0", cuestionario)
        Return "OK"
    End Function
End Class
End Namespace

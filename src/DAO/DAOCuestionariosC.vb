Imports System.Data.SqlClient

Namespace DAO
Public Class DAOCuestionariosC

#Region "Insert"
    ''' <summary>
    ''' Builds a single batch holding the INSERT into CUESTIONARIOSC and a SELECT of SCOPE_IDENTITY,
    ''' runs it through EjecutaBDEscalar, and returns the new row's identity, or 0 if anything
    ''' throws.
    ''' </summary>
    Public Shared Function Insert(cuestionarioc As CuestionariosC) As Long
        Dim idCuestionario As Long
        Try
            Dim sSQL As String
            ' Optional fields write the bare word null when the property is Nothing. Otherwise
            ' text is escaped by SqlTexto and quoted, and dates go through FecHoraSqlymshms.
            ' Numbers are formatted with InvariantCulture, so an Importe of 12.5 is written as
            ' 12.5 even under a comma-decimal culture.
            sSQL = String.Format("INSERT INTO CUESTIONARIOSC ([IdLista]
      ,[Localizador]
      ,[Cuestionario]
      ,[ContactoID]
      ,[ContactoTipo]
      ,[Campana]
      ,[Lista]
      ,[Operador]
      ,[Ordenante]
      ,[Creacion]
      ,[Desde]
      ,[Hasta]
      ,[Situacion]
      ,[FecSituacion]
      ,[Importe]
      ,[Nota]
      ,[Archivo]
      ,[Prevision]
      ,[Recurrente]) VALUES (
       {0}
      ,'{1}'
      ,'{2}'
      ,{3}
      ,'{4}'
      ,'{5}'
      ,'{6}'
      ,'{7}'
      ,{8}
      ,{9}
      ,{10}
      ,{11}
      ,{12}
      ,{13}
      ,{14}
      ,{15}
      ,{16}
      ,{17}
      ,{18}); SELECT isnull(SCOPE_IDENTITY(),0) AS [SCOPE_IDENTITY];", cuestionarioc.IdLista, SqlTexto(cuestionarioc.Localizador), SqlTexto(cuestionarioc.Cuestionario), cuestionarioc.ContactoID, SqlTexto(cuestionarioc.ContactoTipo), SqlTexto(cuestionarioc.Campana),
                SqlTexto(cuestionarioc.Lista), SqlTexto(cuestionarioc.Operador),
                IIf(IsNothing(cuestionarioc.Ordenante), "null", "'" & SqlTexto(cuestionarioc.Ordenante) & "'"),
                IIf(IsNothing(cuestionarioc.Creacion), "null", FecHoraSqlymshms(cuestionarioc.Creacion)),
                IIf(IsNothing(cuestionarioc.Desde), "null", FecHoraSqlymshms(cuestionarioc.Desde)),
                IIf(IsNothing(cuestionarioc.Hasta), "null", FecHoraSqlymshms(cuestionarioc.Hasta)),
                IIf(IsNothing(cuestionarioc.Situacion), "null", "'" & SqlTexto(cuestionarioc.Situacion) & "'"),
                IIf(IsNothing(cuestionarioc.FecSituacion), "null", FecHoraSqlymshms(cuestionarioc.FecSituacion)),
                IIf(IsNothing(cuestionarioc.Importe), "null", Convert.ToString(cuestionarioc.Importe, System.Globalization.CultureInfo.InvariantCulture)),
                IIf(IsNothing(cuestionarioc.Nota), "null", "'" & SqlTexto(cuestionarioc.Nota) & "'"),
                IIf(IsNothing(cuestionarioc.Archivo), "null", "'" & SqlTexto(cuestionarioc.Archivo) & "'"),
                IIf(IsNothing(cuestionarioc.Prevision), "null", FecHoraSqlymshms(cuestionarioc.Prevision)),
                IIf(IsNothing(cuestionarioc.Recurrente), "null", Convert.ToString(cuestionarioc.Recurrente, System.Globalization.CultureInfo.InvariantCulture)))

            ' The scalar comes from the trailing SELECT, and ISNULL turns a missing identity into
            ' 0.
            idCuestionario = EjecutaBDEscalar(sSQL)
        Catch ex As Exception
            ' Every exception is swallowed here, whether it comes from building the text or from
            ' running it, so callers can only detect failure by the 0 result.
            idCuestionario = 0
        End Try
        Return idCuestionario
    End Function

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a SQL string literal, for example
    ''' O'Brien becomes O''Brien.
    ''' </summary>
    Private Shared Function SqlTexto(valor As Object) As String
        ' Nothing becomes an empty string rather than SQL null; nullable columns are handled by
        ' the caller's IIf checks instead.
        If IsNothing(valor) Then Return ""
        Return CStr(valor).Replace("'", "''")
    End Function
#End Region

End Class
End Namespace

' Reads and writes rows of the KNOWLEDGE table and maps each row to a DTOKnowlEdge object.
' FindByText builds a case-insensitive LIKE search over the short description, the long
' description and the tags, and can optionally include soft-deleted rows. InsertUpdate inserts
' when the id is zero and updates otherwise, while Delete only stamps the deletion date and user;
' FindByText's DELETE_DATE filter depends on that stamp. Write methods return a status string of
' the form prefix, pipe, value, or an empty string on null input or error. Errors are logged
' through GrabarLog instead of being thrown.
Namespace DAO
    Public Class DAOKnowledge
        ''' <summary>
        ''' Devuelve una lista de conocimientos recuperados en base a un filtro
        ''' </summary>
        ''' <param name="filtro">Texto de filtrado</param>
        ''' <returns>Listado de Conocimientos coincidentes con el filtro</returns>
        Public Shared Function FindByText(ByVal filtro As String, ByVal isDeleted As Boolean) As List(Of NorviNor.CRM.DTO.DTOKnowlEdge)

            Dim sql As String
            Dim pu As New DataTable
            Dim resultado As New List(Of NorviNor.CRM.DTO.DTOKnowlEdge)
            ' The trailing AND lets this clause sit directly before the parenthesised LIKE group.
            ' When deleted rows are wanted it becomes empty, so WHERE is followed straight by the
            ' group.
            Dim condicionBorrado As String = "[DELETE_DATE] IS NULL AND"

            If isDeleted Then
                condicionBorrado = ""
            End If

            Try
                ' Both the filter and the columns are uppercased, so matching ignores case, and
                ' apostrophes in the filter are doubled. For example, a filter of "o'neil" becomes
                ' '%O''NEIL%' in each of the three LIKE tests.
                sql = String.Format("SELECT 
                        [KNOWLEDGE_ID]
                        ,CASE WHEN [DELETE_DATE] IS NOT NULL then cast(1 as bit) ELSE cast(0 as bit) END AS BORRADO
                        ,[DESCRIPTION_SMALL]
                        ,[DESCRIPTION_LARGE]
                        ,[TAGS]                    
                FROM [KNOWLEDGE]
                WHERE {1}
                    (UPPER([DESCRIPTION_SMALL]) like '%{0}%'
                    OR UPPER([DESCRIPTION_LARGE]) like '%{0}%'
                    OR UPPER([TAGS]) like '%{0}%')", Replace(filtro.ToUpper, "'", "''"), condicionBorrado)

                pu = ObtenerDatos(sql)

                If pu.Rows.Count > 0 Then

                    For Each row As DataRow In pu.Rows

                        Dim nt As New NorviNor.CRM.DTO.DTOKnowlEdge
                        nt.KnowledgeId = NoNulosN(row("KNOWLEDGE_ID"))
                        nt.DescriptionSmall = NoNulos(row("DESCRIPTION_SMALL"))
                        nt.DescriptionLarge = NoNulos(row("DESCRIPTION_LARGE"))
                        nt.Tags = NoNulos(row("TAGS"))
                        If isDeleted Then
                            ' BORRADO is read only when deleted rows were requested. Otherwise
                            ' Deleted is left unassigned, because every returned row already has a
                            ' null DELETE_DATE.
                            nt.Deleted = NoNulosBool(row("BORRADO"))
                        End If

                        resultado.Add(nt)
                    Next row

                    Return resultado

                Else
                    ' No matches give Nothing rather than an empty list, which is the same value
                    ' the error path returns. Callers must therefore handle Nothing for both
                    ' cases.
                    Return Nothing
                End If
            Catch ex As Exception
                GrabarLog("DAOKnowledge", "Catch: FindByText", ex.Message)
                Return Nothing
            Finally
                ' This runs on every path, including after the Return statements above, so the
                ' table is always released.
                If Not IsNothing(pu) Then pu.Dispose()
            End Try
        End Function
        ''' <summary>
        ''' Efectua actualizacion/insercion de conocimiento
        ''' </summary>
        Public Shared Function InsertUpdate(ByVal conocimiento As NorviNor.CRM.DTO.DTOKnowlEdge) As String
            ' An empty string here is the same value as the error result. Success can be
            ' recognised only by the OKI or OKU prefix.
            If IsNothing(conocimiento) Then Return ""

            Dim dt As DataTable
            Dim sql As String
            Try

                ' An id of zero is treated as a new record. Any other value updates the row with
                ' that KNOWLEDGE_ID.
                If conocimiento.KnowledgeId = 0 Then
                    '-----------------------------------------------------------------------------------------------------
                    'INSERT
                    '-----------------------------------------------------------------------------------------------------

                    sql = String.Format("INSERT INTO [KNOWLEDGE]
                        ([DESCRIPTION_SMALL]
                        ,[DESCRIPTION_LARGE]
                        ,[TAGS]
                        ,[INSERT_DATE]
                        ,[INSERT_USER])                    
                        VALUES 
                        (
                        {0}
                        ,{2}
                        ,{3},getdate(),'{1}'); 
                        SELECT SCOPE_IDENTITY();", preTexto(conocimiento.DescriptionSmall), Replace(vvvUsu, "'", "''"), preTexto(conocimiento.DescriptionLarge), preTexto(conocimiento.Tags))


                    ' Every value is filled in one String.Format call, so text inside one value is
                    ' never read as a slot for another.

                    dt = ObtenerDatos(sql)
                    Dim it As Long = 0
                    If dt.Rows.Count > 0 Then
                        ' The batch ends with SELECT SCOPE_IDENTITY(), so the first cell holds the
                        ' id generated by this insert. If no row comes back, the result is
                        ' "OKI|0".
                        it = NoNulosN(dt.Rows(0).Item(0))
                    End If
                    Return "OKI|" & it.ToString

                Else

                    '-----------------------------------------------------------------------------------------------------
                    'UPDATE
                    '-----------------------------------------------------------------------------------------------------

                    sql = String.Format("UPDATE [KNOWLEDGE] SET
                        [DESCRIPTION_SMALL] = {0}
                        ,[DESCRIPTION_LARGE] = {3}
                        ,[TAGS]={4}                  
                        ,[UPDATE_DATE]=getdate()                   
                        ,[UPDATE_USER]='{2}'                   
                        WHERE [KNOWLEDGE_ID]={1}", preTexto(conocimiento.DescriptionSmall), conocimiento.KnowledgeId, Replace(vvvUsu, "'", "''"), preTexto(conocimiento.DescriptionLarge), preTexto(conocimiento.Tags))


                    ' The value from EjecutaBD is converted to text and stored back into sql. It
                    ' is then returned after "OKU|".
                    sql = EjecutaBD(sql, False)

                    Return "OKU|" & sql

                End If
            Catch ex As Exception
                GrabarLog("DAOKnowledge", "Catch: InsertUpdate", ex.Message)
                Return ""
            Finally
                ' On the update path dt is never assigned and stays Nothing, so this guard skips
                ' the Dispose call.
                If Not IsNothing(dt) Then dt.Dispose()
            End Try
        End Function
        ''' <summary>
        ''' Borrar conocimiento
        ''' </summary>
        Public Shared Function Delete(ByVal conocimiento As NorviNor.CRM.DTO.DTOKnowlEdge) As String
            Dim sql As String
            If IsNothing(conocimiento) Then Return ""

            Try


                ' This is a soft delete that leaves the row in place. FindByText still returns it
                ' when isDeleted is True, with Deleted read from BORRADO.
                sql = String.Format("UPDATE [KNOWLEDGE] SET
                                       
                        [DELETE_DATE]=getdate()                   
                        ,[DELETE_USER]='{1}'                   
                        WHERE [KNOWLEDGE_ID]={0}", conocimiento.KnowledgeId, Replace(vvvUsu, "'", "''"))


                sql = EjecutaBD(sql, False)

                ' As with updates, the value from EjecutaBD is returned as text after the "OKD|"
                ' prefix.
                Return "OKD|" & sql

            Catch ex As Exception
                GrabarLog("DAOKnowledge", "Catch: Delete", ex.Message)
                Return ""
            Finally
            End Try
        End Function

    End Class
End Namespace

Namespace DAO
    Public Class DaoPredictivaQueues
        ''' <summary>
        ''' The existence check and the insert run in one batch, so a queue name gets at most one
        ''' row from here; COUNT is left to the table's default. Call this before the updates below,
        ''' which change no row for an unknown queue.
        ''' </summary>
        Public Shared Sub InsertIfNotExists(queue As String)
            Dim sql = String.Format("  if not exists(select [QUEUE] from [PREDICTIVA_QUEUES] where queue='{0}') 
  BEGIN
  INSERT INTO [PREDICTIVA_QUEUES] ([QUEUE]) VALUES ('{0}')
  END ", Replace(queue, "'", "''"))
            EjecutaBD(sql, False)
        End Sub
        Public Shared Sub UpdateCount(queue As String, count As Integer)
            Dim sql = String.Format("UPDATE [PREDICTIVA_QUEUES] SET [COUNT] ={1} WHERE [QUEUE]='{0}'", Replace(queue, "'", "''"), count)
            EjecutaBD(sql, False)
        End Sub

        Public Shared Sub UpdateExitFromQueue(queue As String)
            ' Subtracts one with no lower bound, so repeated exits can drive COUNT below zero; a
            ' NULL COUNT stays NULL.
            Dim sql = String.Format("UPDATE [PREDICTIVA_QUEUES] SET [COUNT] =[COUNT]-1 WHERE [QUEUE]='{0}'", Replace(queue, "'", "''"))
            EjecutaBD(sql, False)
        End Sub
        Public Shared Sub UpdateCountToCero(queue As String)
            Dim sql = String.Format("UPDATE [PREDICTIVA_QUEUES] SET [COUNT] =0 WHERE [QUEUE]='{0}'", Replace(queue, "'", "''"))
            EjecutaBD(sql, False)
        End Sub
        ''' <summary>
        ''' The scalar from EjecutaBDEscalar is returned as an Integer.
        ''' </summary>
        Public Shared Function GetCount(queue As String) As Integer
            Dim sql = String.Format("select [COUNT] FROM [PREDICTIVA_QUEUES] WHERE [QUEUE]='{0}'", Replace(queue, "'", "''"))
            Return EjecutaBDEscalar(sql)
        End Function

    End Class
End Namespace

Imports System.Data.SqlClient
Namespace DAO
    ''' <summary>The dialer's AMI events on a call (table PREDICTIVA_CALLS, by UNIQUEID) and their mark on the call's ListaTrabajo row.</summary>
    Public Class DaoPredictivaCalls
        ''' <summary>Writes the event's set fields on the call's row; inserts the row first unless soloActualizar.</summary>
        Private Shared Sub Guardar(o As PREDICTIVA_CALLS, Optional soloActualizar As Boolean = False)
            Dim existe = NoNulosN(SqlEscalar("SELECT COUNT(*) FROM PREDICTIVA_CALLS WHERE UNIQUEID=@id", Prm("@id", o.UNIQUEID))) > 0
            If Not existe Then
                If Not soloActualizar Then SqlInsert("PREDICTIVA_CALLS", o, "PREDICTIVA_CALLS_ID")
                Return
            End If
            Dim campos = o.GetType().GetProperties().Where(Function(p) p.Name <> "PREDICTIVA_CALLS_ID" AndAlso p.Name <> "UNIQUEID" AndAlso p.GetValue(o) IsNot Nothing).ToList()
            If campos.Count = 0 Then Return
            Dim ps As New List(Of SqlParameter)(campos.Select(Function(p) Prm("@" & p.Name, p.GetValue(o))))
            ps.Add(Prm("@id", o.UNIQUEID))
            SqlEjecuta("UPDATE PREDICTIVA_CALLS SET " & String.Join(",", campos.Select(Function(p) "[" & p.Name & "]=@" & p.Name)) & " WHERE UNIQUEID=@id", ps.ToArray())
        End Sub
        ''' <summary>Marks the ListaTrabajo row of the call (by its ID_LISTA) with the given SET list.</summary>
        Private Shared Sub MarcarLista(o As PREDICTIVA_CALLS, marca As String, ParamArray ps As SqlParameter())
            SqlEjecuta("UPDATE ListaTrabajo SET " & marca & " WHERE Id=(SELECT MAX(ID_LISTA) FROM PREDICTIVA_CALLS WHERE UNIQUEID=@uid)", ps.Concat({Prm("@uid", o.UNIQUEID)}).ToArray())
        End Sub
        Public Shared Sub UpdateDialBeginEvent(o As PREDICTIVA_CALLS, soloActualizar As Boolean)
            Guardar(o, soloActualizar)
        End Sub
        Public Shared Sub UpdateDialEndEvent(o As PREDICTIVA_CALLS, soloActualizar As Boolean)
            Guardar(o, soloActualizar)
        End Sub
        Public Shared Sub UpdateQueueCallerJoinEvent(o As PREDICTIVA_CALLS)
            Guardar(o, True)
            MarcarLista(o, "QueueJoin=1")
        End Sub
        Public Shared Sub UpdateQueueCallerLeaveEvent(o As PREDICTIVA_CALLS)
            Guardar(o, True)
        End Sub
        Public Shared Sub UpdateAgentConnectEvent(o As PREDICTIVA_CALLS)
            Guardar(o, True)
            MarcarLista(o, "AgentIn=1,QueueIn=1")
        End Sub
        ''' <summary>q is the round ("I3"), kept as the call's result.</summary>
        Public Shared Sub UpdateAgentCompletetEvent(o As PREDICTIVA_CALLS, q As String, extensiones As String(), ultimoAsignado As String)
            o.Resultados = q
            Guardar(o, True)
            MarcarLista(o, "AgentComplete=1,AgentExt=@ext,AgentReason=@r", Prm("@ext", o.AgentExt), Prm("@r", o.Reason))
        End Sub
        Public Shared Sub UpdateQueueCallerAbandonEvent(o As PREDICTIVA_CALLS, q As String, extensiones As String(), ultimoAsignado As String)
            o.Resultados = q
            Guardar(o, True)
            MarcarLista(o, "QueueAbandon=1,SinRespuesta=1")
        End Sub
    End Class
End Namespace

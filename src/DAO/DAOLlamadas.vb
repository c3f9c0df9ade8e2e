Imports NorviNor.CRM.DTO
Namespace DAO
    ''' <summary>Call log (table Llamadas); the black list of numbers is the Robinson table.</summary>
    Public Class DAOLlamadas
        ''' <summary>
        ''' Wraps the number, reason and operator in a Robinson row and passes it to
        ''' DAORobinson.InsertIfNotExists, handing its result back untyped.
        ''' </summary>
        Public Shared Function AddNumberAtBlackList(number As String, motivo As String, user As String) As Object
            Return DAORobinson.InsertIfNotExists(New Robinson With {.TELEFONO1 = number, .Motivo = motivo, .Operador = user})
        End Function
        ''' <summary>
        ''' Delegates to DAORobinson.IsTelefonoRobinson with "*" as its second argument.
        ''' </summary>
        Public Shared Function CheckIfNumberInBlackList(number As String) As Boolean
            Return DAORobinson.IsTelefonoRobinson(number, "*")
        End Function
        ''' <summary>"NC" logs a new call and returns its ID in IDLLamadaNueva; any other code closes the last call of the number with it as status.</summary>
        Public Shared Function CRUD_UpdateCall(funcion As String, telefono As String, direccion As String, status As String, contactoID As Long, contactoTipo As String, nombre As String,
                                               campana As String, lista As String, operador As String, accion As String, resultado As String) As DTOResult
            Dim r As New DTOResult
            ' The INSERT and SELECT SCOPE_IDENTITY() run as one batch, so the scalar read back is
            ' the ID of the row just inserted; Ring and Inicio both take the server's current
            ' time.
            If funcion = "NC" Then
                r.IDLLamadaNueva = NoNulosN(SqlEscalar("INSERT INTO Llamadas (Direccion,Status,Telefono,Nombre,ContactoID,ContactoTipo,Ring,Inicio,Campana,Lista,Operador,Accion,Resultado) " &
                                                       "VALUES (@d,@s,@t,@n,@cid,@ct,GETDATE(),GETDATE(),@c,@l,@o,@a,@r); SELECT SCOPE_IDENTITY()",
                                                       Prm("@d", direccion), Prm("@s", status), Prm("@t", telefono), Prm("@n", nombre), Prm("@cid", contactoID), Prm("@ct", contactoTipo),
                                                       Prm("@c", campana), Prm("@l", lista), Prm("@o", operador), Prm("@a", accion), Prm("@r", resultado)))
            Else
                ' Targets the highest ID logged for this phone, so when several calls of the
                ' number are open only the newest is closed; on this path Status takes the
                ' function code, and the status argument is not written.
                r.IDLLamadaNueva = NoNulosN(SqlEscalar("SELECT MAX(ID) FROM Llamadas WHERE Telefono=@t", Prm("@t", telefono)))
                ' ISNULL keeps the stored Accion and Resultado whenever NULL reaches @a or @r, so
                ' a close can set the status without erasing them.
                SqlEjecuta("UPDATE Llamadas SET Status=@s,Final=GETDATE(),Accion=ISNULL(@a,Accion),Resultado=ISNULL(@r,Resultado) WHERE ID=@id",
                           Prm("@s", funcion), Prm("@a", accion), Prm("@r", resultado), Prm("@id", r.IDLLamadaNueva))
            End If
            ' The result only reflects whether an ID above zero was obtained; the UPDATE's
            ' affected row count is not checked.
            r.Result = If(r.IDLLamadaNueva > 0, "OK", "KO")
            Return r
        End Function
        ''' <summary>The action of an answered call, from its Llamadas row (campaign, list, operator, action, result, contact); returns its ID.</summary>
        Public Shared Function NuevaAccion(idLlamada As Long, idLista As Long) As Long
            ' The INSERT ... SELECT copies campaign, list, operator, action, result and contact
            ' from the call, so they must already be on the Llamadas row before the action is
            ' created.
            Dim id As Long = NoNulosN(SqlEscalar("INSERT INTO Acciones (Fecha,Campana,Lista,Operador,Accion,Resultado,ContactoID,ContactoTipo,IdLista) " &
                                                "SELECT GETDATE(),Campana,Lista,Operador,Accion,Resultado,ContactoID,ContactoTipo,@l FROM Llamadas WHERE ID=@id; SELECT SCOPE_IDENTITY()", Prm("@l", idLista), Prm("@id", idLlamada)))
            ' Links the call back to its new action and work-list entry.
            SqlEjecuta("UPDATE Llamadas SET IDAccion=@a,IDLista=@l WHERE ID=@id", Prm("@a", id), Prm("@l", idLista), Prm("@id", idLlamada))
            Return id
        End Function
        Public Shared Function Llamadas_UpdateStatus(llamada As DTOLlamada) As DTOResult
            ' The DTO's operacion becomes the new status; the result is OK only when a row with
            ' that ID was updated.
            Dim n = SqlEjecuta("UPDATE Llamadas SET Status=@s WHERE ID=@id", Prm("@s", llamada.operacion), Prm("@id", llamada.idllamada))
            Return New DTOResult With {.IDLLamadaNueva = llamada.idllamada, .Result = If(n > 0, "OK", "KO")}
        End Function
    End Class
End Namespace

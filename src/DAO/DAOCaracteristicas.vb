Namespace DAO
    ''' <summary>Characteristics (Caracteristicas), those of each contact (CARACTERISTICAS_CONTACTOS) and their summary (CARACTERISTICAS_CONTACTOS_LIT).</summary>
    Public Class DAOCaracteristicas
        ''' <summary>orden names the column to sort by (Codigo, Descripcion or Orden; else Orden).</summary>
        Private Shared Function Por(orden As String) As String
            ' The check ignores case but returns the name as passed, so "descripcion" sorts by
            ' Descripcion; anything else, Nothing included, gives Orden, so only these three names
            ' are joined into the SQL.
            Return If({"CODIGO", "DESCRIPCION"}.Contains(NoNulos(orden).ToUpper), orden, "Orden")
        End Function
        Public Shared Function GetAllCaracteristicasTable(orden As String) As DataTable
            Return SqlTabla("SELECT * FROM Caracteristicas ORDER BY " & Por(orden))
        End Function
        Public Shared Function GetAllCaracteristicas(orden As String) As List(Of Caracteristicas)
            ' Entidad fills each property from the column of the same name.
            Return GetAllCaracteristicasTable(orden).Rows.Cast(Of DataRow).Select(Function(r) Entidad(Of Caracteristicas)(r)).ToList()
        End Function
        ''' <summary>Every characteristic with Marcado = 1 for those the contact has.</summary>
        Public Shared Function GetAllCaracteristicasByContacts(orden As String, contactoTipo As String, contactoId As Long) As DataTable
            ' EXISTS gives one row per characteristic with Marcado 0 or 1, even when a contact has
            ' the same code stored more than once.
            Return SqlTabla("SELECT c.Codigo, c.Descripcion, c.Orden, CASE WHEN EXISTS (SELECT 1 FROM CARACTERISTICAS_CONTACTOS x WHERE x.CONTACTO_TIPO=@t AND x.CONTACTO_ID=@id AND x.CARACTERISTICA_CODIGO=c.Codigo) THEN 1 ELSE 0 END AS Marcado FROM Caracteristicas c ORDER BY c." & Por(orden),
                            Prm("@t", contactoTipo), Prm("@id", contactoId))
        End Function
        Public Shared Sub InsertCaracteristicasByContac(contactoTipo As String, contactoId As Long, codigo As String)
            ' Deleting first makes the insert repeatable: calling it twice for the same code
            ' leaves a single row.
            DeleteCaracteristicasbyContac(contactoTipo, contactoId, codigo)
            SqlEjecuta("INSERT INTO CARACTERISTICAS_CONTACTOS (CONTACTO_TIPO,CONTACTO_ID,CARACTERISTICA_CODIGO) VALUES (@t,@id,@c)", Prm("@t", contactoTipo), Prm("@id", contactoId), Prm("@c", codigo))
        End Sub
        Public Shared Sub DeleteCaracteristicasbyContac(contactoTipo As String, contactoId As Long, codigo As String)
            ' Removes only that code for that contact and leaves the summary row to
            ' UpdateCaracteristicasInContac.
            SqlEjecuta("DELETE FROM CARACTERISTICAS_CONTACTOS WHERE CONTACTO_TIPO=@t AND CONTACTO_ID=@id AND CARACTERISTICA_CODIGO=@c", Prm("@t", contactoTipo), Prm("@id", contactoId), Prm("@c", codigo))
        End Sub
        ''' <summary>Keeps the contact's one summary row of codes and names.</summary>
        Public Shared Sub UpdateCaracteristicasInContac(contactoTipo As String, contactoId As Long, codigos As String, nombres As String)
            Dim l As New CARACTERISTICAS_CONTACTOS_LIT With {.CONTACTO_TIPO = contactoTipo, .CONTACTO_ID = contactoId, .CARACTERISTICAS_CODIGOS = codigos, .CARACTERISTICAS_NOMBRES = nombres}
            ' SqlUpdate matches on CONTACTO_TIPO and CONTACTO_ID and returns the rows changed; 0
            ' means the contact has no summary yet, so one is inserted, and later calls update it.
            If SqlUpdate("CARACTERISTICAS_CONTACTOS_LIT", l, "CARACTERISTICAS_CONTACTOS_LIT_ID", "CONTACTO_TIPO,CONTACTO_ID") = 0 Then
                SqlInsert("CARACTERISTICAS_CONTACTOS_LIT", l, "CARACTERISTICAS_CONTACTOS_LIT_ID")
            End If
        End Sub
    End Class
End Namespace

' Shows the current operator's overdue scheduled calls in a new modal window, replacing any open
' copy. This happens only when FlagMostrarVencidas is set and at least one pending action matches.
Namespace Acciones
Public Class LlamadasAgendadas
    Public Shared Sub Comprobar(ByRef vAplicacion As String)
        Dim vSQL As String
        Dim rs As DataTable
        If Not FlagMostrarVencidas Then
            Exit Sub ' Si no se ha especificado que es obligatorio, no se muestra nada
        End If
        vSQL = "select T0.ID  "
        vSQL = vSQL & " From (((((Acciones as t0 left join ListasT as tl ON t0.Lista=tl.Codigo)"
        vSQL = vSQL & " left join Campanas as t1 on t0.Campana=t1.codigo)"
        vSQL = vSQL & " left join AccionesTipo as ta on t0.Accion=ta.codigo)"
        ' Each contact join also tests ContactoTipo, so a C, P or T action joins at most one of
        ' the three tables. The isnull(...,0) tests count the unjoined ones as not Robinson.
        vSQL = vSQL & " left join Clientes as tc on t0.contactoid=tc.ID and t0.ContactoTipo='C') "
        vSQL = vSQL & " left join Potenciales as tp on t0.contactoid=tp.ID and t0.ContactoTipo='P')"
        vSQL = vSQL & " left join Contactos as tt on t0.contactoid=tt.ID and t0.ContactoTipo='T'"
        vSQL = vSQL & " WHERE  "
        vSQL = vSQL & " t0.Operador = " & preTexto(vvvUsu)
        vSQL = vSQL & " and isnull(t0.resultado,'')='' "
        vSQL = vSQL & " and isnull(ta.Email,0)=0 "
        vSQL = vSQL & " and isnull(ta.SMS,0)=0 "
        vSQL = vSQL & " and (isnull(tc.Robinson,0)=0 and isnull(tp.Robinson,0)=0 and isnull(tt.Robinson,0)=0) "
        vSQL = vSQL & " and t0.Fecha <= " & FecHoraSql(Now)
        rs = ObtenerDatos(vSQL)
        If rs.Rows.Count > 0 Then
            ' ToList takes a copy first, since closing a form while iterating OpenForms itself
            ' would change the collection mid-loop.
            For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
                If frm.Name = "frmLlamadasAgendadas" Then
                    frm.Close()
                End If
            Next
            rs.Dispose()
            Dim f As New frmLlamadasAgendadas
            f.Operador = vvvUsu
            f.ShowDialog()
            f.Dispose()
        Else
            rs.Dispose()
        End If

    End Sub
End Class
End Namespace

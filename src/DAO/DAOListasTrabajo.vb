Imports System.Data.SqlClient
Namespace DAO
    ''' <summary>Work lists (table ListaTrabajo) and the qualify dialer's per-hour calls (QUALIFY_CALLS).</summary>
    Public Class DAOListasTrabajo
        ''' <summary>
        ''' An "open" row is one not closed, not Robinson and not a wrong number, with NULL flags
        ''' read as 0. The text starts with " AND" and uses alias t, so it is appended after
        ''' DeLista's WHERE.
        ''' </summary>
        Private Const Abiertos As String = " AND ISNULL(t.Cerrado,0)=0 AND ISNULL(t.Robinson,0)=0 AND ISNULL(t.ErrorNumero,0)=0"
        Private Const DeLista As String = " FROM ListaTrabajo t LEFT JOIN QUALIFY_CALLS q ON q.IDLISTA=t.Id WHERE t.Campana=@c AND t.Lista=@l AND (@o='*' OR t.Operador=@o OR t.Operador='*')"
        Private Const Joins As String = " FROM ListaTrabajo t0 left join Clientes tc on t0.contactotipo='C' and t0.Contactoid=tc.id left join Contactos tt on t0.contactotipo='T' and t0.Contactoid=tt.id left join Potenciales tp on t0.contactotipo='P' and t0.Contactoid=tp.id WHERE t0.Campana=@c AND t0.Lista=@l AND (t0.Operador=@u OR t0.Operador='*') "

        ''' <summary>
        ''' Reads columns by name, so every query it serves must return all of these, which it does
        ''' as t.* or *. A missing column throws.
        ''' </summary>
        Private Shared Function Leer(r As DataRow) As ListaTrabajo
            Dim l As New ListaTrabajo
            l.Id = NoNulosN(r("Id")) : l.Campana = NoNulos(r("Campana")) : l.Lista = NoNulos(r("Lista")) : l.Operador = NoNulos(r("Operador"))
            l.ContactoID = NoNulosN(r("ContactoID")) : l.ContactoTipo = NoNulos(r("ContactoTipo")) : l.Nombre = NoNulos(r("Nombre"))
            l.Telefono1 = NoNulos(r("Telefono1")) : l.Telefono2 = NoNulos(r("Telefono2")) : l.Movil = NoNulos(r("Movil")) : l.Fax = NoNulos(r("Fax"))
            l.CIF = NoNulos(r("CIF")) : l.Email = NoNulos(r("Email")) : l.TA = NoNulos(r("TA")) : l.Resultado = NoNulos(r("Resultado"))
            l.Intentos = NoNulosN(r("Intentos")) : l.Robinson = NoNulosBool(r("Robinson"))
            Return l
        End Function
        Private Shared Function Prms(c As String, o As String, l As String) As SqlParameter()
            Return {Prm("@c", c), Prm("@o", o), Prm("@l", l)}
        End Function
        Private Shared Function Mas(a As SqlParameter(), ParamArray b As SqlParameter()) As SqlParameter()
            Return a.Concat(b).ToArray()
        End Function

        Public Shared Function GetByIDLista(idlista As Long) As ListaTrabajo
            Dim dt = SqlTabla("SELECT * FROM ListaTrabajo WHERE Id=@id", Prm("@id", idlista))
            If dt.Rows.Count = 0 Then Return Nothing
            Return Leer(dt.Rows(0))
        End Function
        ''' <summary>
        ''' Returns the whole row, exactly as GetByIDLista does.
        ''' </summary>
        Public Shared Function GetAccionAndResultadoByIDLista(idlista As Long) As ListaTrabajo
            Return GetByIDLista(idlista)
        End Function
        Public Shared Function GetIDListaByCampanaListaTelefono(campana As String, lista As String, telefono As String) As Long
            ' The number may sit in any of the four phone columns; the lowest Id wins.
            Return NoNulosN(SqlEscalar("SELECT TOP 1 Id FROM ListaTrabajo WHERE Campana=@c AND Lista=@l AND (Telefono1=@t OR Telefono2=@t OR Movil=@t OR Fax=@t) ORDER BY Id",
                                       Prm("@c", campana), Prm("@l", lista), Prm("@t", telefono)))
        End Function
        Public Shared Function ExistContactoAtCampanaLista(campana As String, lista As String, contactoTipo As String, contactoId As Long) As Long
            Return NoNulosN(SqlEscalar("SELECT TOP 1 Id FROM ListaTrabajo WHERE Campana=@c AND Lista=@l AND ContactoTipo=@tipo AND ContactoID=@id",
                                       Prm("@c", campana), Prm("@l", lista), Prm("@tipo", contactoTipo), Prm("@id", contactoId)))
        End Function
        ''' <summary>
        ''' Copies name, address and phones from the contact's own table for that type. An unknown
        ''' type returns 0 with nothing inserted, and a missing contact ID makes the INSERT...SELECT
        ''' add no row.
        ''' </summary>
        Public Shared Function InsertNewContactoFromContactoIdAndContactoTipo(contactoTipo As String, contactoId As Long, campana As String, lista As String, operador As String, ta As String, resultado As String, nota As String) As Long
            Dim tabla As String = BC.BCContactos.ReturnTableByContactType(contactoTipo)
            If tabla Is Nothing Then Return 0
            Return SqlEjecuta("INSERT INTO ListaTrabajo (Campana,Lista,Operador,ContactoID,ContactoTipo,Nombre,Direccion,DireccionL1,CP,Poblacion,Provincia,Telefono1,Telefono2,Movil,Fax,CIF,Email,TA,Resultado,Nota,Alta) " &
                              "SELECT @c,@l,@o,ID,@tipo,Nombre,Direccion,DireccionL1,CP,Poblacion,Provincia,Telefono1,Telefono2,Movil,Fax,CIF,Email,@ta,@r,@n,GETDATE() FROM " & tabla & " WHERE ID=@id",
                              Prm("@c", campana), Prm("@l", lista), Prm("@o", operador), Prm("@tipo", contactoTipo), Prm("@ta", ta), Prm("@r", resultado), Prm("@n", nota), Prm("@id", contactoId))
        End Function
        Public Shared Function InsertCopyFromListaTrabajoToNewCampanaLista(c As CallOut, campana As String, lista As String) As Long
            ' The copy is opened to every operator ("*") with a fresh Alta. Columns not listed,
            ' such as Intentos and the flags, are not carried over.
            Return SqlEjecuta("INSERT INTO ListaTrabajo (Campana,Lista,Operador,ContactoID,ContactoTipo,Nombre,Direccion,DireccionL1,CP,Poblacion,Provincia,Telefono1,Telefono2,Movil,Fax,CIF,Email,TA,Resultado,Alta) " &
                              "SELECT @c,@l,'*',ContactoID,ContactoTipo,Nombre,Direccion,DireccionL1,CP,Poblacion,Provincia,Telefono1,Telefono2,Movil,Fax,CIF,Email,TA,Resultado,GETDATE() FROM ListaTrabajo WHERE Id=@id",
                              Prm("@c", campana), Prm("@l", lista), Prm("@id", c.IdLista))
        End Function
        Public Shared Function Lista_NewContact(Campana As String, Lista As String, Operador As String, Contacto As String) As Long
            ' SCOPE_IDENTITY in the same batch returns the Id of this row only, not one from
            ' another session's insert.
            Return NoNulosN(SqlEscalar("INSERT INTO ListaTrabajo (Campana,Lista,Operador,Nombre,Alta) VALUES (@c,@l,@o,@n,GETDATE()); SELECT SCOPE_IDENTITY()",
                                       Prm("@c", Campana), Prm("@l", Lista), Prm("@o", Operador), Prm("@n", Contacto)))
        End Function

        Public Shared Function UpdateContactByIdLista(ContactoTipo As String, ContactoID As Long, IDLista As Long) As Long
            Return SqlEjecuta("UPDATE ListaTrabajo SET ContactoTipo=@tipo, ContactoID=@cid WHERE Id=@id", Prm("@tipo", ContactoTipo), Prm("@cid", ContactoID), Prm("@id", IDLista))
        End Function
        Public Shared Function UpdateRobinsonInListaByIdLista(IDLista As Long) As Long
            Return SqlEjecuta("UPDATE ListaTrabajo SET Robinson=1 WHERE Id=@id", Prm("@id", IDLista))
        End Function
        Public Shared Function UpdateNumErroneoInListaByIdLista(IDLista As Long) As Long
            Return SqlEjecuta("UPDATE ListaTrabajo SET ErrorNumero=1 WHERE Id=@id", Prm("@id", IDLista))
        End Function
        ''' <summary>Outcome of a mailing reply: D bounced, R opted out, O answered (as frmMailMasivo's buttons mark them).</summary>
        Public Shared Function UpdateResultadoEmailByIdLista(idlista As Long, resultado As String, tipo As String) As Long
            ' D flags a wrong number and appends [DEV] to Email (a NULL Email stays NULL), R marks
            ' Robinson and O sets Agenda. Any other tipo only writes Contactado and Resultado.
            Dim marca As String = ""
            Select Case tipo
                Case "D" : marca = ",ErrorNumero=1,Email=Email+'[DEV]'"
                Case "R" : marca = ",Robinson=1"
                Case "O" : marca = ",Agenda=1"
            End Select
            Return SqlEjecuta("UPDATE ListaTrabajo SET Contactado=1" & marca & ",Resultado=@r WHERE Id=@id", Prm("@r", resultado), Prm("@id", idlista))
        End Function

        ''' <summary>
        ''' The caller's SQL runs as given; nothing here adds parameters or filters.
        ''' </summary>
        Public Shared Function Lista_GetRowsCountBySQL(sql As String) As Long
            Return EjecutaBDEscalar(sql)
        End Function
        Public Shared Function Lista_GetCandidatos(sql As String) As DataTable
            Return ObtenerDatos(sql)
        End Function
        Public Shared Function Lista_GetRowsCountByCampana(vCa As String, vO As String, vL As String, Optional soloRobinson As Boolean = False) As Long
            Return NoNulosN(SqlEscalar("SELECT COUNT(*)" & DeLista & If(soloRobinson, " AND t.Robinson=1", ""), Prms(vCa, vO, vL)))
        End Function
        ''' <summary>
        ''' Pages start at 1. For example, pgNo 3 with rows 50 gives OFFSET 100 and FETCH 50, which
        ''' is rows 101–150 in Id order. A pgNo of 0 makes a negative OFFSET, which SQL Server
        ''' rejects.
        ''' </summary>
        Private Shared Function Pagina(campos As String, filtro As String, pgNo As Long, rows As Long, ps As SqlParameter()) As DataTable
            Return SqlTabla("SELECT " & campos & DeLista & filtro & " ORDER BY t.Id OFFSET @desde ROWS FETCH NEXT @filas ROWS ONLY",
                            Mas(ps, Prm("@desde", (pgNo - 1) * rows), Prm("@filas", rows)))
        End Function
        Public Shared Function Lista_GetByCampanaPager(vCa As String, vO As String, vL As String, pgNo As Long, RowsPage As Long, soloRobinson As Boolean) As DataTable
            Return Pagina("t.Id AS ID,t.ContactoTipo,t.ContactoID,t.Nombre,t.CIF,t.Telefono1,t.Telefono2,t.Movil,t.Fax,t.Email,t.Robinson,t.LRDate,t.LRFirma,t.Resultado",
                          If(soloRobinson, " AND t.Robinson=1", ""), pgNo, RowsPage, Prms(vCa, vO, vL))
        End Function
        ''' <summary>
        ''' With pendientes, only open rows (Abiertos) are listed.
        ''' </summary>
        Public Shared Function Lista_GetByCampanaPagerRedux(vCa As String, vO As String, vL As String, pgNo As Long, RowsPage As Long, pendientes As Boolean) As DataTable
            Return Pagina("t.Id AS ID,t.ContactoTipo,t.ContactoID,t.Nombre,t.Telefono1,t.Movil,t.Resultado,t.Intentos,t.Contactado AS C,t.SinRespuesta AS SR,t.Cerrado",
                          If(pendientes, Abiertos, ""), pgNo, RowsPage, Prms(vCa, vO, vL))
        End Function
        ''' <summary>The qualify grid: calls per hour slot from QUALIFY_CALLS and the row's flags; pending rows keep the row in call.</summary>
        Public Shared Function Lista_GetByCampanaPagerReduxQualify(vCa As String, vO As String, vL As String, pgNo As Long, RowsPage As Long, pendientes As Boolean, idlista As Long) As DataTable
            ' Builds twelve slot columns, q.H9 to q.H20, titled "9-10" through "20-21".
            Dim horas As String = ""
            For h As Integer = 9 To 20
                horas &= String.Format(",q.H{0} AS [{0}-{1}]", h, h + 1)
            Next
            Return Pagina("t.Id AS ID,t.ContactoTipo,t.ContactoID AS ContactoId,t.Nombre,t.Telefono1,t.CP AS [C POSTAL],t.Intentos AS llamadas" & horas &
                          ",t.Contactado AS C,t.SinRespuesta AS SR,t.Robinson AS R,t.ErrorFax AS EF,t.ErrorNumero AS EN,t.QueueIn AS OK,t.QueueAbandon AS KO,t.Cerrado AS [√],t.Resultado,q.LLAMADAS AS Rondas,q.RESULTADOS AS Resultados",
                          FiltroQualify(pendientes), pgNo, RowsPage, Mas(Prms(vCa, vO, vL), Prm("@id", idlista)))
        End Function
        Private Shared Function FiltroQualify(pendientes As Boolean) As String
            Return If(pendientes, " AND ((1=1" & Abiertos & ") OR t.Id=@id)", "")
        End Function
        ''' <summary>
        ''' Uses the same filter as the grid, so the page count matches the rows shown.
        ''' </summary>
        Public Shared Function Lista_TotalesByCampanaPagerQualify(vCa As String, vO As String, vL As String, pgNo As Long, RowsPage As Long, pendientes As Boolean, idlista As Long) As Long
            Return NoNulosN(SqlEscalar("SELECT COUNT(*)" & DeLista & FiltroQualify(pendientes), Mas(Prms(vCa, vO, vL), Prm("@id", idlista))))
        End Function

        ''' <summary>
        ''' Next row to dial in round ronda at hour slot hora ("H9".."H20"): an open row called fewer than ronda times and not yet
        ''' at this hour. Id -1: no open rows left; -9: the round's rows left were all called at this hour; -99: bad hour.
        ''' When every open row has had ronda calls, ronda goes up by one.
        ''' </summary>
        Public Shared Function GetNextContactoToQualifyCall(ByRef ronda As Short, campana As String, lista As String, hora As String) As ListaTrabajo
            Dim h As Integer
            ' hora must be "H" followed by an integer from 9 to 21; "H14" gives h = 14, and
            ' anything else returns -99.
            If hora Is Nothing OrElse Not hora.StartsWith("H") OrElse Not Integer.TryParse(hora.Substring(1), h) OrElse h < 9 OrElse h > 21 Then Return New ListaTrabajo With {.Id = -99}
            Dim p = Prms(campana, "*", lista)
            ' Answering -1 up front also bounds the loop below: with at least one open row,
            ' raising ronda past its Intentos always ends in a row or in -9.
            If NoNulosN(SqlEscalar("SELECT COUNT(*)" & DeLista & Abiertos, p)) = 0 Then Return New ListaTrabajo With {.Id = -1}
            Do
                Dim pr = Mas(Prms(campana, "*", lista), Prm("@r", ronda))
                ' Fewest attempts first, then lowest Id. Because h is a checked integer, only
                ' digits go into the column name.
                Dim dt = SqlTabla("SELECT TOP 1 t.*" & DeLista & Abiertos & " AND ISNULL(t.Intentos,0)<@r AND ISNULL(q.H" & h & ",0)=0 ORDER BY ISNULL(t.Intentos,0),t.Id", pr)
                If dt.Rows.Count > 0 Then Return Leer(dt.Rows(0))
                ' For example, with ronda 1 and one open row at Intentos 0 already called in H14,
                ' no row is picked but one still counts, so -9 comes back. If every open row were
                ' at Intentos 1, ronda would rise to 2 and the search would repeat.
                If NoNulosN(SqlEscalar("SELECT COUNT(*)" & DeLista & Abiertos & " AND ISNULL(t.Intentos,0)<@r", Mas(Prms(campana, "*", lista), Prm("@r", ronda)))) > 0 Then
                    Return New ListaTrabajo With {.Id = -9}
                End If
                ' ronda is ByRef, so the caller keeps the raised round for its next call.
                ronda += 1S
            Loop
        End Function
        ''' <summary>Counts a qualify call: the row's Intentos and Resultado, and the hour slot (rondac "Q09".."Q20") in QUALIFY_CALLS.</summary>
        Public Shared Function UpdateQualifyLaunchCall(rondac As String, resultado As String, idlista As Long, hora As String, campana As String, lista As String) As Long
            ' For example, "Q09" gives Substring "09", which is 9, so column H9 is updated. A
            ' non-numeric rest makes CInt throw.
            Dim h As Integer = CInt(rondac.Substring(1))
            ' Creates the QUALIFY_CALLS row only when the list row has none, keeping one per list
            ' row so DeLista's join never doubles a row.
            If NoNulosN(SqlEscalar("SELECT COUNT(*) FROM QUALIFY_CALLS WHERE IDLISTA=@id", Prm("@id", idlista))) = 0 Then
                SqlEjecuta("INSERT INTO QUALIFY_CALLS (IDLISTA,CAMPANA,LISTA) VALUES (@id,@c,@l)", Prm("@id", idlista), Prm("@c", campana), Prm("@l", lista))
            End If
            ' Adds one to the slot's counter and appends hora followed by "|" to the LLAMADAS
            ' history.
            SqlEjecuta(String.Format("UPDATE QUALIFY_CALLS SET H{0}=ISNULL(H{0},0)+1,LLAMADAS=ISNULL(LLAMADAS,'')+@h+'|' WHERE IDLISTA=@id", h), Prm("@h", hora), Prm("@id", idlista))
            ' The returned count comes from this ListaTrabajo update, which also stamps Fecha.
            Return SqlEjecuta("UPDATE ListaTrabajo SET Contactado=1,Intentos=ISNULL(Intentos,0)+1,Resultado=@r,Fecha=GETDATE() WHERE Id=@id", Prm("@r", resultado), Prm("@id", idlista))
        End Function
        ''' <summary>Clears what the qualify dialer wrote on a list so it can be dialled again (Robinson marks stay).</summary>
        Public Shared Function LimpiarListaTrabajo(campana As String, lista As String) As Long
            ' Deleting the QUALIFY_CALLS rows first resets every hour counter and call history, so
            ' the next rounds see no prior calls. Resultado becomes "" rather than NULL.
            SqlEjecuta("DELETE FROM QUALIFY_CALLS WHERE CAMPANA=@c AND LISTA=@l", Prm("@c", campana), Prm("@l", lista))
            Return SqlEjecuta("UPDATE ListaTrabajo SET Contactado=0,SinRespuesta=0,Cerrado=0,ErrorNumero=0,ErrorFax=0,QueueIn=0,QueueAbandon=0,Intentos=0,Resultado='' WHERE Campana=@c AND Lista=@l",
                              Prm("@c", campana), Prm("@l", lista))
        End Function

        Public Shared Function GetByCampanaListaParaLR(campana As String, lista As String) As DataTable
            Return SqlTabla("SELECT Id AS ID,ContactoTipo,ContactoID,CIF AS [id fiscal],Email,Telefono1,Telefono2,Movil,Fax AS Telefono3 FROM ListaTrabajo WHERE Campana=@c AND Lista=@l ORDER BY Id",
                            Prm("@c", campana), Prm("@l", lista))
        End Function
        ''' <summary>Answer of the official Robinson list for one number of a row: a positive answer marks the row Robinson.</summary>
        Public Shared Function UpdateConsultaLRTelefono(idlista As Long, telefono As String, positivo As String, firma As String) As Long
            ' Only these answers count as positive, after trimming and uppercasing. Anything else,
            ' empty included, records the date and firma but never clears an earlier Robinson
            ' mark.
            Dim si As Boolean = {"1", "S", "SI", "TRUE", "YES", "Y"}.Contains(NoNulos(positivo).Trim.ToUpper)
            Return SqlEjecuta("UPDATE ListaTrabajo SET LRDate=GETDATE(),LRFirma=@f" & If(si, ",Robinson=1", "") & " WHERE Id=@id", Prm("@f", firma), Prm("@id", idlista))
        End Function

        ''' <summary>
        ''' Takes the first row's ID and marks it Contactado and no longer SinRespuesta, so the same
        ''' query won't offer it again. Returns 0 when no row qualifies.
        ''' </summary>
        Private Shared Function Coger(sql As String, ps As SqlParameter()) As Long
            Dim dt = SqlTabla(sql, ps)
            If dt.Rows.Count = 0 Then Return 0
            Dim id As Long = NoNulosN(dt.Rows(0)("ID"))
            SqlEjecuta("UPDATE ListaTrabajo SET Contactado=1,SinRespuesta=0 WHERE Id=@id", Prm("@id", id))
            Return id
        End Function
        ''' <summary>With an "alta" filter: the newest row not yet contacted.</summary>
        Public Shared Function GetSiguienteAccionSinContactar(filtro As String, campana As String, lista As String, usu As String) As Long
            ' filtro follows the WHERE in Joins, so it must be empty or begin with " AND". Rows
            ' with Duracion -1 are skipped. The newest Alta comes first, with Id breaking ties.
            Return Coger("SELECT TOP 1 t0.ID" & Joins & filtro & " AND isnull(t0.Contactado,0)=0 AND isnull(t0.Cerrado,0)=0 AND isnull(t0.Robinson,0)=0 AND isnull(t0.Agenda,0)=0 AND isnull(t0.Duracion,0)<>-1 ORDER BY t0.Alta DESC,t0.ID",
                         {Prm("@c", campana), Prm("@l", lista), Prm("@u", usu)})
        End Function
        ''' <summary>A row left without answer (SinRespuesta) at least vvvMinutosSR minutes ago, within vvvIntentos.</summary>
        Public Shared Function GetSiguienteSR(filtro As String, campana As String, lista As String, usu As String) As Long
            ' @hasta is now minus vvvMinutosSR; with 30 minutes at 12:00, only rows whose Fecha is
            ' at or before 11:30 qualify. A NULL Fecha reads as 2000-01-01, so it always does. The
            ' oldest Fecha comes first.
            Return Coger("SELECT TOP 1 t0.ID" & Joins & filtro & " AND isnull(t0.SinRespuesta,0)=1 AND isnull(t0.Cerrado,0)=0 AND isnull(t0.Robinson,0)=0 AND isnull(t0.Agenda,0)=0 AND isnull(t0.ErrorNumero,0)=0 AND isnull(t0.Duracion,0)<>-1" &
                         " AND ISNULL(t0.Intentos,0)<@i AND ISNULL(t0.Fecha,'2000-01-01')<=@hasta ORDER BY t0.Fecha,t0.ID",
                         {Prm("@c", campana), Prm("@l", lista), Prm("@u", usu), Prm("@i", vvvIntentos), Prm("@hasta", Now.AddMinutes(-vvvMinutosSR))})
        End Function
        ''' <summary>New round: rows left without answer go back to the queue with one more attempt, while that stays under intentos. Returns the rows reopened.</summary>
        Public Shared Function Lista_UpdateSR(campana As String, lista As String, usu As String, intentos As Long) As Long
            ' A row is reopened only if one more attempt stays under intentos. With intentos 3, a
            ' row at Intentos 1 moves to 2, while one at 2 stays put because 3 < 3 is false.
            ' Operator is matched as in Joins, not as a wildcard.
            Return SqlEjecuta("UPDATE ListaTrabajo SET Contactado=0,SinRespuesta=0,Intentos=ISNULL(Intentos,0)+1 WHERE Campana=@c AND Lista=@l AND (Operador=@u OR Operador='*')" &
                              " AND ISNULL(SinRespuesta,0)=1 AND ISNULL(Cerrado,0)=0 AND ISNULL(Robinson,0)=0 AND ISNULL(Intentos,0)+1<@i",
                              Prm("@c", campana), Prm("@l", lista), Prm("@u", usu), Prm("@i", intentos))
        End Function
    End Class
End Namespace

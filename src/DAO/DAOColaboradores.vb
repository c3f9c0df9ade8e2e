' Reads and updates rows of Colaboradores. It stores each user's current campaign, list, state and
' active flag, creates and deletes users, and lists users by campaign, profile or active status.
' Several methods use the shared values vvvUsu, vvvUsuCampana, vvvUsuLista and vvvIPPublica
' instead of parameters. CompruebaCampanaListaActualUSU compares the stored ACampana and ALista
' with vvvUsuCampana and vvvUsuLista, so it reports a change when those values differ from what
' UpdateCampanaListaActual or UpdateEstadoFull last wrote. Error handling differs by method: some
' show an Avisos message, some log through GrabarLog, and some return Nothing, "" or 0.
Imports NorviNor.CRM.BC
Imports NorviNor.CRM.Utils

Namespace DAO
    Public Class DAOColaboradores

        Public Shared Sub UpdateCampanaListaActual(ByRef vvvusucampana As String, vvvusulista As String, vvvusu As String)
            Try
                ' Single quotes in each value are doubled so the text stays inside its quoted SQL
                ' literal.
                Dim SQL As String = $"update Colaboradores set ACampana='{Replace(vvvusucampana, "'", "''")}',ALista='{Replace(vvvusulista, "'", "''")}' where Codigo='{Replace(vvvusu, "'", "''")}'"

                EjecutaBD(SQL, False)

            Catch EX As Exception
                Avisos.Exclamacion(EX.Message, "ERROR: UpdateCampanaListaActual")
            End Try

        End Sub
        ''' <summary>
        ''' Fills only Codigo, the two e-mail credentials, EmailCalendario, Email and Nombre. When
        ''' no row matches, an empty Colaboradores object is returned. Nothing is returned only
        ''' after an exception.
        ''' </summary>
        Public Shared Function GetColaboradorAgenda(vColaborador As String) As Colaboradores

            Dim strsql As String = "select * from Colaboradores where codigo='" & Replace(vColaborador, "'", "''") & "'"

            Dim dt As New DataTable
            Dim microrow As New Colaboradores

            Try
                dt = ObtenerDatos(strsql)

                If dt.Rows.Count > 0 Then

                    microrow.Codigo = dt.Rows(0)("Codigo")
                    ' The account and password columns are stored encrypted and are decrypted
                    ' through CriptoUtil.Desencriptar before they reach the object.
                    microrow.EmailCta = CriptoUtil.Desencriptar(dt.Rows(0)("EmailCta"))
                    microrow.EmailPwd = CriptoUtil.Desencriptar(dt.Rows(0)("EmailPWD"))
                    microrow.EmailCalendario = dt.Rows(0)("EmailCalendario")
                    microrow.Email = dt.Rows(0)("Email")
                    microrow.Nombre = dt.Rows(0)("Nombre")


                End If

                Return microrow

            Catch ex As Exception
                Return Nothing
            Finally
                If IsNothing(dt) = False Then dt.Dispose()
            End Try

        End Function

        ''' <summary>
        ''' Returns "" both when the code is not found and when the query throws, so callers cannot
        ''' tell these cases apart.
        ''' </summary>
        Public Shared Function GetColaboradorNombre(vColaborador As String) As String

            Dim strsql As String = "select Nombre from Colaboradores where codigo='" & Replace(vColaborador, "'", "''") & "'"
            Dim dtbase As New DataTable

            Try
                dtbase = ObtenerDatos(strsql)

                If dtbase.Rows.Count > 0 Then
                    Return NoNulos(dtbase.Rows(0)("Nombre"))
                Else
                    Return ""
                End If
            Catch ex As Exception
                Return ""
            Finally
                If IsNothing(dtbase) = False Then dtbase.Dispose()
            End Try

        End Function

        Public Shared Sub Delete(ContactoID As Long)
            Try
                ' The condition codigo different from vvvUsu stops the current user from deleting
                ' their own row. In that case no row is affected.
                Dim SqlIns As String = "delete from Colaboradores where ID=" & ContactoID & " and codigo<>" & preTexto(vvvUsu)
                Dim ret As Long = EjecutaBD(SqlIns, False)

                ' A result of 0 is taken to mean nothing was deleted.
                If ret = 0 Then Avisos.Exclamacion("Compruebe que no está intentando borrarse a si mismo", "NO SE HA PODIDO BORRAR EL COLABORADOR")

                EjecutaBD(SqlIns, False)

            Catch ex As Exception
                Avisos.Exclamacion(ex.Message, "ERROR Catch in Colaboradores.Delete")
            End Try

        End Sub

        ''' <summary>
        ''' Returns the new ID, or 0 when the insert reports 0 or throws, so callers treat 0 as
        ''' failure.
        ''' </summary>
        Public Shared Function Insert(colaborador As Colaboradores) As Long
            Try
                Dim sql As String

                Dim dt As New DataTable
                sql = "select max(ID) as NCli from Colaboradores "
                dt = ObtenerDatos(sql)

                Dim idError As Long

                Dim nuevo As Long
                If dt.Rows.Count > 0 Then
                    ' The new ID is the current maximum plus one. For example, with a maximum of
                    ' 41 the new row gets 42.
                    nuevo = Format$(NoNulosN(dt.Rows(0)("NCLI").ToString) + 1, "#####0")
                Else
                    nuevo = "1"
                End If
                dt.Dispose()

                ' Only ID, Codigo and the Alta timestamp are written here.
                sql = $"INSERT INTO Colaboradores (ID,Codigo,Alta) Values ({nuevo},{preTexto(colaborador.Codigo)},{FecSql(Date.Now)})"

                idError = EjecutaBD(sql, False)

                If idError = 0 Then
                    Avisos.Exclamacion("Problema al crear nuevo Colaboradores", "NO SE HA DADO DE ALTA EL COLABORADOR")

                    Return 0
                End If

                Return nuevo
            Catch EX As Exception
                Avisos.Exclamacion(EX.Message, "ERROR Cath: Colaboradores.Insert")
                Return 0
            End Try

        End Function

        ''' <summary>
        ''' Builds one message with a line for each of the campaign and the list that differs, and
        ''' shows it only if something changed. A missing user row gets an exclamation instead.
        ''' </summary>
        Public Shared Sub CompruebaCampanaListaActualUSU()
            Try
                Dim mens As String = ""
                Dim sql As String = $"select ACampana, Alista from Colaboradores where Codigo='{Replace(vvvUsu, "'", "''")}'"

                Dim dt As DataTable = ObtenerDatos(sql)

                If dt.Rows.Count > 0 Then

                    If NoNulos(dt.Rows(0)("ACampana")) <> vvvUsuCampana Then mens = mens & $"Ha cambiado de la campaña {NoNulos(dt.Rows(0)("ACampana"))} a la {vvvUsuCampana}{vbNewLine} "
                    If NoNulos(dt.Rows(0)("ALista")) <> vvvUsuLista Then mens = mens & $"Ha cambiado de la lista {NoNulos(dt.Rows(0)("ALista"))} a la {vvvUsuLista}{vbNewLine} "

                    If mens <> "" Then Avisos.Info(mens, "CAMBIO DE LISTA DE TRABAJO")
                Else
                    mens = $"No se encuentran datos del Colaborador {vvvUsu}"
                    Avisos.Exclamacion(mens, "Uppss !!! que raro")
                End If


                dt.Dispose()

            Catch ex As Exception
                Avisos.Exclamacion(ex.Message, "ERROR: CompruebaCampanaListaActualUSU")
            End Try

        End Sub

        Public Shared Function GetComercialesCampana(_campana As String) As DataTable
            Try
                Dim sql As String

                ' Because of the LEFT JOIN with ISNULL, a user whose profile is missing or lacks
                ' the Comercial flag gets 0 and is left out.
                sql = $"select co.codigo, nombre  
from CampanasOpe caop 
inner join colaboradores co on caop.Operador=co.codigo
left join perfiles pe on co.Perfil=pe.Codigo
where
 caop.campana='{Replace(_campana, "'", "''")}'
 and isnull(pe.Comercial,0)=1 order by co.nombre "


                Return ObtenerDatos(sql)

            Catch ex As Exception
                GrabarLog("DAOColaboradores", "GetComercialesCampana", ex.Message)
                Return Nothing
            End Try
        End Function

        Public Shared Function GetColaboradoresCampana(_campana As String, Optional _todos As Boolean = True) As DataTable
            Try
                Dim sql As String
                Dim wtodos As String = ""
                ' With _todos False, the user whose code is '*' is dropped from the list.
                If _todos = False Then wtodos = " and co.codigo <>'*'"

                sql = $"select co.codigo, nombre  
                        from CampanasOpe caop 
                        inner join colaboradores co on caop.Operador=co.codigo
                    where
                        caop.campana='{Replace(_campana, "'", "''")}' {wtodos}
                        order by co.nombre "


                Return ObtenerDatos(sql)

            Catch ex As Exception
                GrabarLog("DAOColaboradores", "GetColaboradoresCampana", ex.Message)
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Unlike its siblings this method has no Try, so any exception from the query reaches the
        ''' caller.
        ''' </summary>
        Public Shared Function GetAllColaboradores() As DataTable

            Dim strsql As String

            strsql = "SELECT DISTINCT CODIGO, NOMBRE FROM COLABORADORES "
            strsql = strsql & " ORDER BY NOMBRE "

            Dim dtcolaborador As DataTable


            dtcolaborador = ObtenerDatos(strsql)
            Return dtcolaborador

        End Function

        ''' <summary>
        ''' Changes only Estado. UpdateEstado also stamps Desde and Activo.
        ''' </summary>
        Public Shared Sub UpdateOnlyEstado(vvvusu As String, estado As String)

            Try
                Dim SQL As String = $"update Colaboradores set Estado='{Replace(estado, "'", "''")}' where Codigo='{Replace(vvvusu, "'", "''")}'"

                EjecutaBD(SQL, False)

            Catch EX As Exception
                Avisos.Exclamacion(EX.Message, "ERROR: UpdateOnlyEstado")
            End Try

        End Sub

        Public Shared Sub UpdateEstado(vvvusu As String, estado As String, activo As Boolean)

            Try
                ' Convert.ToByte writes the Boolean as 1 or 0, and Desde records the moment of the
                ' change.
                Dim SQL As String = $"update Colaboradores set Estado='{Replace(estado, "'", "''")}',Desde={FecHoraSql(Now())},Activo={Convert.ToByte(activo)} where Codigo='{Replace(vvvusu, "'", "''")}'"

                EjecutaBD(SQL, False)

            Catch EX As Exception
                Avisos.Exclamacion(EX.Message, "ERROR: UpdateEstado")
            End Try

        End Sub

        ''' <summary>
        ''' Writes the user's whole session state in one UPDATE. Besides campaign, list and state,
        ''' it records this machine's name and vvvIPPublica.
        ''' </summary>
        Public Shared Function UpdateEstadoFull(_campana As String, _lista As String, _recordar As Boolean,
                                                _state As String, _user As String, _active As Boolean,
                                                Optional _isLogin As Boolean = False) As String

            Try
                Dim SQL As String = "update Colaboradores set "
                SQL += " Acampana=" & preTexto(_campana)
                SQL += ",ALista=" & preTexto(_lista)
                ' Recordar is written only during login, so later state changes leave the stored
                ' preference untouched.
                If _isLogin = True Then SQL += ",Recordar=" & Convert.ToByte(_recordar).ToString
                SQL += ",Dispositivo=" & preTexto(Environment.MachineName)
                SQL += ",ip=" & preTexto(vvvIPPublica)
                SQL += ",Activo=" & Convert.ToByte(_active).ToString
                SQL += ",Estado=" & preTexto(_state)
                SQL += ",Desde=" & FecHoraSql(Now())

                SQL += " WHERE Codigo=" & preTexto(_user)
                Dim ret As Long
                ret = EjecutaBD(SQL, False)

                ' On success the result looks like "OK|1", where the part after the bar is the
                ' EjecutaBD result. After an exception it is "KO".
                Return "OK|" & ret.ToString
            Catch EX As Exception
                Avisos.Exclamacion(EX.Message, "ERROR: DAOColaboradores.UpdateEstadoFull")
                Return "KO"
            End Try

        End Function

        ''' <summary>
        ''' Counts active users by profile type.
        ''' </summary>
        Public Shared Function GetColaboradorActivosPorPerfilesCount() As UsuariosActivos

            Dim dta As DataTable
            Dim result As New UsuariosActivos


            ' Every counter starts at 0, so profile types with no active users report 0 instead of
            ' staying unset.
            With result

                .Empresas = 0
                .Supervisores = 0
                .Posiciones = 0
                .Recepcion = 0
                .DirComercial = 0
                .DirTecnico = 0
                .Comerciales = 0
                .Tecnicos = 0
                .AdministrativosFacturacion = 0
                .AdministrativosTecnicos = 0
                .PredictivaAdmin = 0
                .PredictivaAgente = 0

            End With

            Try

                Dim sql As String

                ' The CASE picks the first flag that matches, so a profile marked both Supervisor
                ' and Comercial counts only as 'S'. Users with no profile or no matching flag fall
                ' into '-', which no counter receives. The GROUP BY repeats the whole CASE because
                ' SQL Server does not allow grouping by the column alias.
                sql = $"select 
CASE 
WHEN p.Empresa=1 THEN 'E'
WHEN p.Supervisor=1 THEN 'S'
WHEN p.DirectorComercial=1 THEN 'D'
WHEN p.DirectorTecnico=1 THEN 'DT'
WHEN p.Operador=1 THEN 'P'
WHEN p.Comercial=1 THEN 'C'
WHEN p.Tecnico=1 THEN 'T'
WHEN p.Centralita=1 THEN 'R'
WHEN p.PredictivaAdmin=1 THEN 'PS'
WHEN p.PredictivaAgent=1 THEN 'PA'
WHEN p.Citifac=1 THEN 'CF'
WHEN p.Codigo='CS' THEN 'CS'
ELSE
'-'
END AS PERFIL
,count(c.id) as ACTIVOS from colaboradores c left join Perfiles p on c.Perfil=p.codigo where isnull(activo,0)=1
group by 
CASE 
WHEN p.Empresa=1 THEN 'E'
WHEN p.Supervisor=1 THEN 'S'
WHEN p.DirectorComercial=1 THEN 'D'
WHEN p.DirectorTecnico=1 THEN 'DT'
WHEN p.Operador=1 THEN 'P'
WHEN p.Comercial=1 THEN 'C'
WHEN p.Tecnico=1 THEN 'T'
WHEN p.Centralita=1 THEN 'R'
WHEN p.PredictivaAdmin=1 THEN 'PS'
WHEN p.PredictivaAgent=1 THEN 'PA'
WHEN p.Citifac=1 THEN 'CF'
WHEN p.Codigo='CS' THEN 'CS'
ELSE
'-'
END
"

                Dim ammount As Integer

                dta = ObtenerDatos(sql)

                If dta.Rows.Count > 0 Then

                    For i As Integer = 0 To dta.Rows.Count - 1

                        ammount = NoNulosN(dta.Rows(i)("ACTIVOS"))

                        ' Codes map to counters whose names differ from the profile flags: 'P'
                        ' goes to Posiciones, 'R' to Recepcion, 'CF' to AdministrativosFacturacion
                        ' and 'CS' to AdministrativosTecnicos.
                        Select Case NoNulos(dta.Rows(i)("PERFIL"))

                            Case "E"

                                result.Empresas = ammount

                            Case "S"

                                result.Supervisores = ammount

                            Case "D"

                                result.DirComercial = ammount

                            Case "DT"

                                result.DirTecnico = ammount

                            Case "P"

                                result.Posiciones = ammount

                            Case "C"

                                result.Comerciales = ammount

                            Case "T"

                                result.Tecnicos = ammount

                            Case "R"

                                result.Recepcion = ammount

                            Case "PS"

                                result.PredictivaAdmin = ammount

                            Case "PA"

                                result.PredictivaAgente = ammount

                            Case "CF"

                                result.AdministrativosFacturacion = ammount

                            Case "CS"

                                result.AdministrativosTecnicos = ammount


                        End Select

                    Next

                End If

                Return result

            Catch ex As Exception
                ' After an exception the caller gets Nothing rather than the partly filled
                ' counters.
                Return Nothing
            Finally
                If IsNothing(dta) = False Then dta.Dispose()
            End Try

        End Function

        Public Shared Function GetColaboradoresActivosList() As DataTable
            Dim sql As String

            ' Users with no profile still appear, with an empty Perfil column. A null activo does
            ' not satisfy activo=1, so those users are excluded.
            sql = "select t0.codigo as [Código],t1.descripcion as [Perfil], t0.Nombre as [Colaborador] from Colaboradores as t0 left join Perfiles as t1 on t0.perfil=t1.codigo where activo=1 order by t0.codigo "

            Return ObtenerDatos(sql)
        End Function
    End Class
End Namespace

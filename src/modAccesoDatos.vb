''' <summary>
''' Central data-access module: nearly every function builds a SQL statement as text, runs it
''' through ObtenerDatos and either returns the DataTable or reads the first row to return one
''' description, count, flag or code. When nothing matches, those single-value reads fall back to
''' "", 0 or False. Optional filters are appended after a fixed anchor such as WHERE 1=1 or id=id,
''' so each condition can start with and; "" and, in several functions, "*" mean no filter. Several
''' functions read module-wide state set elsewhere (vvvTrue, vvvEntorno, vvvUsuPerfil, vvvUsu), and
''' some write it: CargarPerfiles fills the vvvPerfil* codes that the counters and list filters
''' compare against, while NombreCampana and CargarCampanaListaColaborador set campaign and user
''' globals. Text values enter the SQL either through preTexto or between single quotes after
''' EscaparSql.
''' </summary>
Module modAccesoDatos
    Public tblHCWS As DataTable

    ''' <summary>
    ''' Returns the profiles flagged for any role in the list, ordered by Orden; unlike
    ''' PerfilesColaboradores, Empresa is not among the flags. Each flag is compared straight to 1,
    ''' so a profile whose flags are all NULL or 0 is left out.
    ''' </summary>
    Public Function PerfilesSinEmpresa() As DataTable
        Dim vSql As String

        vSql = "select Codigo,Descripcion, codigo & ' ' & Descripcion as NDescripcion from Perfiles "
        vSql = vSql & " WHERE Supervisor=1 or Operador=1 or Comercial=1 or Centralita=1 or Mayorista=1 or DirectorComercial=1 or PredictivaAdmin=1 or PredictivaAgent=1 or CitiFac=1"
        vSql = vSql & " order By Orden"
        PerfilesSinEmpresa = ObtenerDatos(vSql)
    End Function

    ''' <summary>
    ''' Same columns and order as PerfilesSinEmpresa, but the Empresa flag is also accepted and
    ''' every flag is read through ISNULL(...,0), so a NULL flag counts as 0. String.Format gets no
    ''' arguments, so the text passes through unchanged; a literal brace added to this SQL would
    ''' make Format throw.
    ''' </summary>
    Public Function PerfilesColaboradores() As DataTable
        Dim vSql As String

        vSql = String.Format("select Codigo,Descripcion, 
                codigo & ' ' & Descripcion as NDescripcion 
            from Perfiles  
            WHERE 
                ISNULL(Empresa,0)=1 
                OR ISNULL(Supervisor,0)=1 
                or ISNULL(Operador,0)=1 
                or ISNULL(Comercial,0)=1 
                or ISNULL(Centralita,0)=1 
                or ISNULL(Mayorista,0)=1
                OR iSNULL(PredictivaAdmin,0)=1
                OR iSNULL(PredictivaAgent,0)=1
                OR iSNULL(DirectorComercial,0)=1
                OR iSNULL(CitiFac,0)=1
             order By Orden")

        Return ObtenerDatos(vSql)
    End Function


    ''' <summary>
    ''' Returns the campaign description, or "" for an unknown code. As a side effect it loads three
    ''' globals from the same row: vvvAutoClick from VerArtCampanaC2, plus vvvAutoClickEscalados and
    ''' vvvCampanaSector. Code that reads those globals depends on this having run for the current
    ''' campaign.
    ''' </summary>
    Public Function NombreCampana(vCampana As String) As String

        Dim vvSql As String = "SELECT VerArtCampanaC2,Descripcion,AutoClickEscalados,Sector  from Campanas WHERE Codigo='" & EscaparSql(vCampana) & "'"
        Dim vvtbl2 As DataTable = modFunciones.ObtenerDatos(vvSql)

        ' The globals are cleared before the lookup, so an unknown campaign leaves them False and
        ' "" instead of keeping the values of the previously loaded campaign.
        vvvAutoClick = False
        vvvAutoClickEscalados = False
        vvvCampanaSector = ""
        If vvtbl2.Rows.Count > 0 Then
            vvvAutoClick = modFunciones.NoNulosBool(vvtbl2.Rows(0)("VerArtCampanaC2"))
            vvvAutoClickEscalados = modFunciones.NoNulosBool(vvtbl2.Rows(0)("AutoClickEscalados"))
            vvvCampanaSector = modFunciones.NoNulos(vvtbl2.Rows(0)("Sector"))
            Return modFunciones.NoNulos(vvtbl2.Rows(0)("Descripcion"))
        Else
            Return ""
        End If

    End Function


    ''' <summary>
    ''' Description of a work list from ListasT, or "" when the code does not exist.
    ''' </summary>
    Public Function NombreLista(vLista As String) As String

        Dim vvSql As String = "SELECT Descripcion  from ListasT WHERE Codigo='" & EscaparSql(vLista) & "'"
        Dim vvtbl2 As DataTable = modFunciones.ObtenerDatos(vvSql)

        If vvtbl2.Rows.Count > 0 Then
            Return modFunciones.NoNulos(vvtbl2.Rows(0)("Descripcion"))
        Else
            Return ""
        End If

    End Function


    ''' <summary>
    ''' Counts the actions that are calls (their AccionesTipo row has llamada equal to vvvTrue) for
    ''' one operator, campaign, list and day; the ByRef parameters are only read. Because the
    ''' llamada test is on the left-joined table, actions whose Accion has no AccionesTipo row drop
    ''' out of the count.
    ''' </summary>
    Public Function ObtenerLLamadasDia(ByRef vFecha As Date, ByRef vCampana As String, ByRef vLista As String, ByRef vUsu As String) As Long

        Dim vSql As String

        vSql = "select count(t0.id) as Llamadas from acciones as t0 "
        vSql = vSql & " left join AccionesTipo as t1 on t0.Accion=t1.codigo "
        vSql = vSql & " WHERE "
        vSql = vSql & " t0.Campana = " & preTexto(vCampana)
        ' Entorno "0" filters with the from/to range built by FecSqlDesde and FecSqlHasta. Any
        ' other value converts Fecha with style 103 (dd/mm/yyyy) and compares it as text, so
        ' fmtFecha has to produce that same layout for rows to match.
        If vvvEntorno = "0" Then
            vSql = vSql & " and t0.Fecha between " & FecSqlDesde(vFecha) & " and " & FecSqlHasta(vFecha)
        Else
            vSql = vSql & " and convert(varchar(10),t0.Fecha,103)='" & fmtFecha(vFecha) & "' "
        End If
        vSql = vSql & " and t0.Lista=" & preTexto(vLista)
        vSql = vSql & " and t0.Operador = " & preTexto(vUsu)
        vSql = vSql & " AND t1.llamada=" & vvvTrue

        Dim vtbl As DataTable = ObtenerDatos(vSql)

        ' COUNT without GROUP BY returns a single row, holding 0 when no action matches.
        If vtbl.Rows.Count > 0 Then
            ObtenerLLamadasDia = NoNulosN(vtbl.Rows(0)("LLamadas"))
        Else
            ObtenerLLamadasDia = 0
        End If

        vtbl.Dispose()
    End Function


    ''' <summary>
    ''' Builds a one-line activity summary for a contact within one campaign and list, from three
    ''' queries that share the same WHERE: call times, visit timestamps and sale timestamps. Each
    ''' section is added only when its query returns rows, so the result is "" when there is no
    ''' activity. It starts with a space when there are visits or sales but no calls.
    ''' </summary>
    Public Function MostrarAcciones(ByRef vContactoID As Long,
                                ByRef vContactoT As String, ByRef _Campana As String,
                                _Lista As String) As String

        Dim vSql As String
        Dim vtbl As DataTable
        Dim vFila As Integer = 0
        Dim vWhere As String

        MostrarAcciones = ""
        ' Actions with an empty or NULL resultado are excluded from all three sections, because
        ' vWhere is reused by each query.
        vWhere = " WHERE isnull(t0.resultado,'')<>'' "
        vWhere = vWhere & " and t0.ContactoID=" & fsqEntero(vContactoID) & " and t0.ContactoTipo=" & preTexto(vContactoT)

        vWhere = vWhere & " and Campana='" & EscaparSql(_Campana) & "' and Lista='" & EscaparSql(_Lista) & "' "

        ' TODAS LAS ACCIONES CONTACTADAS SUELTAS
        vSql = "select CONVERT(NVARCHAR(8),fecha,108) as Llamada from acciones as t0 "
        ' Calls are actions whose type has llamada equal to vvvTrue. Style 108 turns fecha into
        ' hh:mi:ss text, and sorting that text orders the calls by time of day regardless of their
        ' date.
        vSql = vSql & " left join AccionesTipo as t1 on t0.Accion=t1.codigo "
        vSql = vSql & vWhere
        vSql = vSql & " AND t1.llamada=" & vvvTrue
        vSql = vSql & " ORDER BY CONVERT(NVARCHAR(8),fecha,108)"

        vtbl = ObtenerDatos(vSql)
        If vtbl.Rows.Count > 0 Then
            ' The count is the number of returned rows rather than a COUNT query, so it always
            ' equals the number of times listed after it.
            MostrarAcciones = fsqEntero(vtbl.Rows.Count) & " Llamadas "
            For vFila = 0 To vtbl.Rows.Count - 1
                ' Mid keeps the first five characters, hours and minutes. For example, calls at
                ' 09:15:30 and 11:02:10 are appended as " 09:15 11:02".
                MostrarAcciones = MostrarAcciones & " " & Mid(NoNulos(vtbl.Rows(vFila)("Llamada")), 1, 5)
            Next
        End If

        'SELECCIONA DIAS CON CONTACTO
        vSql = "select distinct fecha as Llamada from acciones as t0 "
        ' Visits come from the action type's Visita flag, with NULL read as 0. DISTINCT on fecha
        ' means two visit actions with the same timestamp are listed and counted once.
        vSql = vSql & " left join AccionesTipo as t1 on t0.Accion=t1.codigo "
        vSql = vSql & vWhere
        vSql = vSql & " AND isnull(t1.Visita,0)=" & vvvTrue

        vtbl = ObtenerDatos(vSql)

        If vtbl.Rows.Count > 0 Then
            MostrarAcciones = MostrarAcciones & " " & fsqEntero(vtbl.Rows.Count) & " Visitas "
            For vFila = 0 To vtbl.Rows.Count - 1
                ' Visit and sale times are shown as day-month and 24-hour time, without the year.
                MostrarAcciones = MostrarAcciones & " " & Format(vtbl.Rows(vFila)("Llamada"), "dd-MM HH:mm")
            Next
        End If


        'SELECCIONA VENTAS
        vSql = "select distinct fecha as Llamada from acciones as t0 "
        ' Sales are decided by the result, not the action type: the join goes to Resultados and
        ' keeps actions whose result has Venta equal to vvvTrue, again distinct by timestamp.
        vSql = vSql & " left join Resultados as t1 on t0.Resultado=t1.codigo "
        vSql = vSql & vWhere
        vSql = vSql & " and isnull(fecha,'')<>'' AND t1.Venta=" & vvvTrue

        vtbl = ObtenerDatos(vSql)

        If vtbl.Rows.Count > 0 Then
            MostrarAcciones = MostrarAcciones & " " & fsqEntero(vtbl.Rows.Count) & " Ventas "
            For vFila = 0 To vtbl.Rows.Count - 1
                MostrarAcciones = MostrarAcciones & " " & Format(vtbl.Rows(vFila)("Llamada"), "dd-MM HH:mm")
            Next
        End If
        vtbl.Dispose()

    End Function


    ''' <summary>
    ''' Returns the operators assigned to a campaign in CampanasOPE, with name and profile
    ''' description. The left joins keep an operator code even when it has no Colaboradores or
    ''' Perfiles row; that row then has a NULL name or profile. A campaign of "" or "*" lists the
    ''' operators of all campaigns, each listed once because of DISTINCT.
    ''' </summary>
    Public Function OperadoresconN(vCampana As String, Optional todos As Boolean = True) As DataTable

        Dim vSql As String
        vSql = "select distinct t0.Operador as codigo , t2.Descripcion as NPerfil, "
        vSql = vSql & " t1.Nombre as [Nombre]  from (CampanasOPE as t0 left join Colaboradores as t1 ON t0.Operador=t1.codigo) "
        vSql = vSql & " left join Perfiles as t2 ON t1.perfil=t2.codigo "
        vSql = vSql & " WHERE 1=1 "
        If vCampana <> "" And vCampana <> "*" Then
            vSql = vSql & " and t0.Campana = " & preTexto(vCampana)
        End If
        If Not todos Then
            vSql = vSql & " and t0.Operador <> '*' "
        End If
        vSql = vSql & " order by t0.Operador "
        OperadoresconN = ObtenerDatos(vSql)
    End Function


    ''' <summary>
    ''' Work-list grid filtered by campaign, operator and list, each filter skipped when "" or "*".
    ''' For example, ("C1", "*", "") returns every record of campaign C1 in id order. Outcome flags
    ''' come back as stored, under the short captions C, SR, NO, R, A, V, L, EF and EN.
    ''' </summary>
    Public Function TablaListaTrabajo(vCa As String, vO As String, vL As String) As DataTable

        Dim vSql As String

        vSql = "select t0.ID,"
        vSql = vSql & "t0.Nombre, "
        ' Each phone goes through ISNULL before joining with +, because one NULL operand would
        ' otherwise make the whole Teléfonos value NULL.
        vSql = vSql & "isnull(t0.Telefono1,'') + ' ' + isnull(t0.telefono2,'') + ' ' + isnull(movil,'') as [Teléfonos], "
        vSql = vSql & "t0.Email as [Email], "
        vSql = vSql & "t0.Direccion as [Dirección],"
        vSql = vSql & "t0.cp as [C Postal], "
        vSql = vSql & "Poblacion as [Población],"
        vSql = vSql & "t0.Provincia ,t1.Descripcion as [Resultado], "
        vSql = vSql & "t0.Intentos as [Llamadas],"
        'Resultados facilitados por el operador
        vSql = vSql & "t0.Contactado as [C],t0.SinRespuesta as [SR],t0.NoInteresa as [NO],t0.Robinson as [R], "
        vSql = vSql & "t0.Agenda as [A],t0.Venta as [V], t0.Led as [L], "
        'Resultado de las llamadas: atomáticos por sistema y desde el operador
        vSql = vSql & "t0.ErrorFax as [EF], t0.ErrorNumero as [EN],"
        vSql = vSql & "t0.Cerrado as [Cerrada] "

        vSql = vSql & " from ListaTrabajo as t0 left join Resultados as T1 on t0.resultado=t1.codigo "
        vSql = vSql & "  WHERE 1=1 "
        If vCa <> "*" And vCa <> "" Then
            vSql = vSql & " and Campana='" & EscaparSql(vCa) & "' "
        End If
        If vO <> "*" And vO <> "" Then
            vSql = vSql & " and Operador='" & EscaparSql(vO) & "' "
        End If
        If vL <> "*" And vL <> "" Then
            vSql = vSql & " and Lista='" & EscaparSql(vL) & "'"
        End If
        vSql = vSql & "  ORDER by t0.id"

        TablaListaTrabajo = ObtenerDatos(vSql)
    End Function

    ''' <summary>
    ''' All work lists with a "code description" column, ordered by Orden.
    ''' </summary>
    Public Function TablaListasT() As DataTable
        Dim vSql As String

        vSql = "select Codigo, Descripcion, codigo + ' ' + Descripcion as NDescripcion from ListasT "
        vSql = vSql & " order by Orden "
        TablaListasT = ObtenerDatos(vSql)
    End Function
    ''' <summary>
    ''' Lists that occur in the campaign's ListaTrabajo rows, described from ListasT. Returns
    ''' Nothing, not an empty table, when vV is "", so callers have to check for it.
    ''' </summary>
    Public Function ListasCampana(vV As String, Optional _operador As String = "") As DataTable

        Dim vSql As String
        If vV = "" Then Return Nothing

        vSql = String.Format(
            "select distinct codigo, descripcion from ListasT l where codigo in (
select distinct lista from listatrabajo 
where campana='{0}'", EscaparSql(vV))
        ' Only users whose profile is neither the supervisor code, the empresa code nor "0" are
        ' narrowed to an operator, and only when one is passed. A list stays if it has rows
        ' assigned to that operator or to '*', with NULL read as ''. The vvvPerfil* values
        ' compared here hold configured codes only once CargarPerfiles has run.
        If vvvUsuPerfil <> vvvPerfilSupervisor And vvvUsuPerfil <> vvvPerfilEmpresa And vvvUsuPerfil <> "0" Then
            If _operador <> "" Then
                vSql += String.Format(" And (isnull(operador,'')='*' or isnull(operador,'')='{0}')", EscaparSql(_operador))
            End If
        End If
        ' This closes the IN subquery opened in the format string, so any extra condition on
        ' listatrabajo has to be appended before this line.
        vSql += ") order by Codigo "
        ListasCampana = ObtenerDatos(vSql)

    End Function
    ''' <summary>
    ''' Returns Nothing for an empty campaign. With an operator it hands over to ListasCampana,
    ''' which reads lists from the campaign's work-list rows. Without one it takes the lists
    ''' assigned to the campaign in campanaslt, so the two paths can return different sets for the
    ''' same campaign.
    ''' </summary>
    Public Function GetListasCampana(campana As String, Optional _operador As String = "") As DataTable

        Dim vSql As String
        If campana = "" Then Return Nothing

        If NoNulos(_operador) <> "" Then Return ListasCampana(campana, _operador)

        vSql = String.Format(
            "select distinct codigo, descripcion from ListasT l where codigo in (
select distinct listaT from campanaslt 
where campana='{0}'", EscaparSql(campana))

        vSql += ") order by Codigo "
        GetListasCampana = ObtenerDatos(vSql)
    End Function
    ''' <summary>
    ''' Insurance types ordered by description, filtered by Ramo only when one is given.
    ''' </summary>
    Public Function TablaTiposSeguros(vRamo As String) As DataTable
        Dim vSql As String = ""

        vSql = "select Codigo, Descripcion from TiposSeguros "
        If vRamo <> "" Then
            vSql = vSql & " WHERE Ramo='" & EscaparSql(vRamo) & "' "
        End If
        vSql = vSql & " order by Descripcion"
        Dim vtbl As New DataTable
        vtbl = ObtenerDatos(vSql)
        TablaTiposSeguros = vtbl
    End Function

    ''' <summary>
    ''' Campaigns with a "code description" column, optionally filtered by profile; id=id is an
    ''' always-true anchor for the appended ANDs. With vCerrada False, closed campaigns are dropped.
    ''' Under standard SQL comparison a NULL Cerrada also fails the &lt;&gt; test, so those rows are
    ''' dropped too.
    ''' </summary>
    Public Function TablaCampana(vPerfil As String, vCerrada As Boolean) As DataTable

        Dim vSql As String

        vSql = "select Codigo,Descripcion, codigo + ' ' + Descripcion as NDescripcion from Campanas where id=id"
        If vPerfil <> "" Then
            vSql = vSql & " and  Perfil='" & EscaparSql(vPerfil) & "' "
        End If
        If Not vCerrada Then
            vSql = vSql & " and Cerrada<>" & vvvTrue
        End If

        vSql = vSql & " order By Orden"

        TablaCampana = ObtenerDatos(vSql)

    End Function

    ''' <summary>
    ''' Every column of Campanas, newest Desde first, with the same open/closed rule as
    ''' TablaCampana.
    ''' </summary>
    Public Function TablaCampanas(vCerrada As Boolean) As DataTable

        Dim vSql As String

        vSql = "select Campanas.* from Campanas WHERE ID=ID "
        If Not vCerrada Then
            vSql = vSql & " and Cerrada<>" & vvvTrue
        End If

        vSql = vSql & " order By Desde DESC"

        TablaCampanas = ObtenerDatos(vSql)

    End Function

    ''' <summary>
    ''' Commission types in descending Orden.
    ''' </summary>
    Public Function TablaTiposComision() As DataTable

        Dim vSql As String

        vSql = "select Codigo, Descripcion from TiposComision "
        vSql = vSql & " order By Orden  DESC"

        TablaTiposComision = ObtenerDatos(vSql)
    End Function

    ''' <summary>
    ''' Daily call target per position: llD divided by posiciones. The posiciones&lt;&gt;0 condition
    ''' keeps zero out of the divisor; such a campaign, like an unknown one, returns no row and so
    ''' gives 0.
    ''' </summary>
    Public Function LlamadasObjetivoDia(vCampana As String) As Long
        'Calculamos el objetivo en funcion de posiciones y tiempo medio por posicion 
        Dim vvSql As String
        vvSql = "select llD/posiciones As Objetivo from Campanas where Codigo=" & preTexto(vCampana) & " and posiciones<>0"
        Dim vvtbl2 As DataTable = ObtenerDatos(vvSql)
        If vvtbl2.Rows.Count > 0 Then
            LlamadasObjetivoDia = NoNulosN(vvtbl2.Rows(0)("Objetivo"))
        Else
            LlamadasObjetivoDia = 0
        End If
    End Function

    ''' <summary>
    ''' Number of work-list records, narrowed by campaign and list when given. Here "*" is not a
    ''' wildcard; it is searched as a literal code. COUNT without GROUP BY returns exactly one row,
    ''' which is why Rows(0) is read directly.
    ''' </summary>
    Public Function RegistrosLista(vCampana As String, vLista As String) As Long

        Dim vvSql As String
        vvSql = "select count(id) as Nr from ListaTrabajo where id=id "
        If vCampana <> "" Then
            vvSql = vvSql & " and Campana=" & preTexto(vCampana)
        End If
        If vLista <> "" Then
            vvSql = vvSql & " and Lista=" & preTexto(vLista)
        End If

        Dim vvtbl2 As DataTable = ObtenerDatos(vvSql)
        RegistrosLista = vvtbl2.Rows(0)("Nr")

    End Function


    ''' <summary>
    ''' Counts distinct work-list records that are closed and have at least one action, starting
    ''' from Acciones. DISTINCT is needed because a record with three actions would otherwise be
    ''' counted three times. Campaign and list are matched on the action's columns.
    ''' </summary>
    Public Function RegistrosCerrados(vCampana As String, vLista As String) As Long

        Dim vvSql As String

        vvSql = "select COUNT(DISTINCT(T1.id)) as Nr from ACCIONES T0 LEFT JOIN ListaTrabajo T1 ON T0.IDLISTA=T1.ID where "
        ' Entorno "0" stores the closed flag as -1; the other setting stores 1 and may hold NULL,
        ' which ISNULL turns into 0.
        If vvvEntorno = "0" Then
            vvSql = vvSql & " T1.Cerrado=-1 "
        Else
            vvSql = vvSql & " isnull(T1.Cerrado,0)=1 "
        End If
        If vCampana <> "" Then
            vvSql = vvSql & " and T0.Campana=" & preTexto(vCampana)
        End If
        If vLista <> "" Then
            vvSql = vvSql & " and T0.Lista=" & preTexto(vLista)
        End If
        ' FecSqlDesde(Now) and FecSqlHasta(Now) bound the current day, so the operator profile
        ' counts only the current user's work from today, while other profiles count every date.
        If vvvUsuPerfil = vvvPerfilOperador Then
            vvSql = vvSql & " and T0.Operador = " & preTexto(vvvUsu)
            vvSql = vvSql & " and T0.fecha between " & FecSqlDesde(Now) & " and " & FecSqlHasta(Now)
        End If

        Dim vvtbl2 As DataTable = ObtenerDatos(vvSql)
        RegistrosCerrados = vvtbl2.Rows(0)("Nr")
    End Function

    ''' <summary>
    ''' Counts work-list records with a positive outcome. In entorno "0" that means any of
    ''' NoInteresa, Robinson, Agenda, Venta or Led equal to -1; otherwise any of those or Contactado
    ''' equal to 1, with NULL read as 0. Campaign, list and the operator/today narrowing work as in
    ''' RegistrosCerrados, but on ListaTrabajo's own Operador and fecha.
    ''' </summary>
    Public Function RegistrosContactados(vCampana As String, vLista As String) As Long

        Dim vvSql As String
        vvSql = "select count(id) as Nr from ListaTrabajo where "
        If vvvEntorno = "0" Then
            vvSql = vvSql & " (NoInteresa=-1 or Robinson=-1 or Agenda=-1 or Venta=-1 or Led=-1) "
        Else
            vvSql = vvSql & " (isnull(Contactado,0)=1 or isnull(NoInteresa,0)=1 or isnull(Robinson,0)=1 or isnull(Agenda,0)=1 or isnull(Venta,0)=1 or isnull(Led,0)=1) "
        End If
        If vCampana <> "" Then
            vvSql = vvSql & " and Campana=" & preTexto(vCampana)
        End If
        If vLista <> "" Then
            vvSql = vvSql & " and Lista=" & preTexto(vLista)
        End If
        If vvvUsuPerfil = vvvPerfilOperador Then
            vvSql = vvSql & " and Operador = " & preTexto(vvvUsu)
            vvSql = vvSql & " and fecha between " & FecSqlDesde(Now) & " and " & FecSqlHasta(Now)
        End If
        Dim vvtbl2 As DataTable = ObtenerDatos(vvSql)
        RegistrosContactados = vvtbl2.Rows(0)("Nr")
    End Function

    ''' <summary>
    ''' Counts records with Agenda set, using the -1 or 1 convention chosen by vvvEntorno, with the
    ''' same campaign, list and operator/today narrowing as the other counters.
    ''' </summary>
    Public Function RegistrosAgenda(vCampana As String, vLista As String) As Long

        Dim vvSql As String
        vvSql = "select count(id) as Nr from ListaTrabajo where "
        If vvvEntorno = "0" Then
            vvSql = vvSql & " Agenda=-1 "
        Else
            vvSql = vvSql & " isnull(Agenda,0)=1 "
        End If
        If vCampana <> "" Then
            vvSql = vvSql & " and Campana=" & preTexto(vCampana)
        End If
        If vLista <> "" Then
            vvSql = vvSql & " and Lista=" & preTexto(vLista)
        End If
        If vvvUsuPerfil = vvvPerfilOperador Then
            vvSql = vvSql & " and Operador = " & preTexto(vvvUsu)
            vvSql = vvSql & " and fecha between " & FecSqlDesde(Now) & " and " & FecSqlHasta(Now)
        End If
        Dim vvtbl2 As DataTable = ObtenerDatos(vvSql)
        RegistrosAgenda = vvtbl2.Rows(0)("Nr")

    End Function

    ''' <summary>
    ''' Counts records with Venta set; same structure and filters as RegistrosAgenda.
    ''' </summary>
    Public Function RegistrosVenta(vCampana As String, vLista As String) As Long

        Dim vvSql As String
        vvSql = "select count(id) as Nr from ListaTrabajo where "
        If vvvEntorno = "0" Then
            vvSql = vvSql & " Venta=-1 "
        Else
            vvSql = vvSql & " isnull(Venta,0)=1 "
        End If
        If vCampana <> "" Then
            vvSql = vvSql & " and Campana=" & preTexto(vCampana)
        End If
        If vLista <> "" Then
            vvSql = vvSql & " and Lista=" & preTexto(vLista)
        End If
        If vvvUsuPerfil = vvvPerfilOperador Then
            vvSql = vvSql & " and Operador = " & preTexto(vvvUsu)
            vvSql = vvSql & " and fecha between " & FecSqlDesde(Now) & " and " & FecSqlHasta(Now)
        End If
        Dim vvtbl2 As DataTable = ObtenerDatos(vvSql)
        RegistrosVenta = vvtbl2.Rows(0)("Nr")
    End Function

    ''' <summary>
    ''' Counts records with Led set; same structure and filters as RegistrosAgenda.
    ''' </summary>
    Public Function RegistrosLeds(vCampana As String, vLista As String) As Long

        Dim vvSql As String
        vvSql = "select count(id) as Nr from ListaTrabajo where "
        If vvvEntorno = "0" Then
            vvSql = vvSql & " Led=-1 "
        Else
            vvSql = vvSql & " isnull(Led,0)=1 "
        End If
        If vCampana <> "" Then
            vvSql = vvSql & " and Campana=" & preTexto(vCampana)
        End If
        If vLista <> "" Then
            vvSql = vvSql & " and Lista=" & preTexto(vLista)
        End If
        If vvvUsuPerfil = vvvPerfilOperador Then
            vvSql = vvSql & " and Operador = " & preTexto(vvvUsu)
            vvSql = vvSql & " and fecha between " & FecSqlDesde(Now) & " and " & FecSqlHasta(Now)
        End If
        Dim vvtbl2 As DataTable = ObtenerDatos(vvSql)
        RegistrosLeds = vvtbl2.Rows(0)("Nr")
    End Function

    ''' <summary>
    ''' Counts records where any of SinRespuesta, ErrorFax or ErrorNumero equals vvvTrue, with NULL
    ''' read as 0. It has no vvvEntorno branch and relies on vvvTrue for the stored value.
    ''' </summary>
    Public Function RegistrosSIN(vCampana As String, vLista As String) As Long

        Dim vvSql As String
        vvSql = "select count(id) as Nr from ListaTrabajo where "
        vvSql = vvSql & " (isnull(SinRespuesta,0)=" & vvvTrue & " or "
        vvSql = vvSql & "  isnull(ErrorFax,0)=" & vvvTrue & " or "
        vvSql = vvSql & "  isnull(ErrorNumero,0)=" & vvvTrue & ")  "
        If vCampana <> "" Then
            vvSql = vvSql & " and Campana=" & preTexto(vCampana)
        End If
        If vLista <> "" Then
            vvSql = vvSql & " and Lista=" & preTexto(vLista)
        End If
        If vvvUsuPerfil = vvvPerfilOperador Then
            vvSql = vvSql & " and Operador = " & preTexto(vvvUsu)
            vvSql = vvSql & " and fecha between " & FecSqlDesde(Now) & " and " & FecSqlHasta(Now)
        End If
        Dim vvtbl2 As DataTable = ObtenerDatos(vvSql)
        RegistrosSIN = vvtbl2.Rows(0)("Nr")
    End Function

    ''' <summary>
    ''' Counts records whose NoInteresa equals vvvTrue, with the same narrowing as the other
    ''' counters.
    ''' </summary>
    Public Function RegistrosNO(vCampana As String, vLista As String) As Long

        Dim vvSql As String
        vvSql = "select count(id) as Nr from ListaTrabajo where "
        vvSql = vvSql & " isnull(NoInteresa,0)=" & vvvTrue
        If vCampana <> "" Then
            vvSql = vvSql & " and Campana=" & preTexto(vCampana)
        End If
        If vLista <> "" Then
            vvSql = vvSql & " and Lista=" & preTexto(vLista)
        End If
        If vvvUsuPerfil = vvvPerfilOperador Then
            vvSql = vvSql & " and Operador = " & preTexto(vvvUsu)
            vvSql = vvSql & " and fecha between " & FecSqlDesde(Now) & " and " & FecSqlHasta(Now)
        End If
        Dim vvtbl2 As DataTable = ObtenerDatos(vvSql)
        RegistrosNO = vvtbl2.Rows(0)("Nr")
    End Function

    ''' <summary>
    ''' Counts records whose Robinson equals vvvTrue, with the same narrowing as the other counters.
    ''' </summary>
    Public Function RegistrosRobinson(vCampana As String, vLista As String) As Long

        Dim vvSql As String
        vvSql = "select count(id) as Nr from ListaTrabajo where "
        vvSql = vvSql & " isnull(Robinson,0)= " & vvvTrue
        If vCampana <> "" Then
            vvSql = vvSql & " and Campana=" & preTexto(vCampana)
        End If
        If vLista <> "" Then
            vvSql = vvSql & " and Lista=" & preTexto(vLista)
        End If
        If vvvUsuPerfil = vvvPerfilOperador Then
            vvSql = vvSql & " and Operador = " & preTexto(vvvUsu)
            vvSql = vvSql & " and fecha between " & FecSqlDesde(Now) & " and " & FecSqlHasta(Now)
        End If
        Dim vvtbl2 As DataTable = ObtenerDatos(vvSql)
        RegistrosRobinson = vvtbl2.Rows(0)("Nr")
    End Function

    ''' <summary>
    ''' One row per distinct fecha, campaign and list among the operator's actions. Each column is a
    ''' correlated subquery counting actions that share that fecha, campaign and list and whose
    ''' result carries the given flag; Llamadas counts them all. The subqueries do not match on
    ''' operator. Since fecha holds a time of day (MostrarAcciones prints it), the rows are per
    ''' timestamp, not per day.
    ''' </summary>
    Public Function ProductividadColaborador(vCol As String) As DataTable

        Dim vSql As String
        vSql = "select t0.Fecha,t0.Campana,t0.Lista,"
        vSql = vSql & " (select count(ta.id) from acciones as ta left join resultados tr on ta.resultado=tr.codigo where t0.campana=ta.campana and t0.fecha=ta.fecha and t0.lista=ta.lista ) as Llamadas, "
        vSql = vSql & " (select count(ta.id) from acciones as ta left join resultados tr on ta.resultado=tr.codigo where tr.venta=" & vvvTrue & " and t0.campana=ta.campana and t0.fecha=ta.fecha and t0.lista=ta.lista ) as Ventas, "
        vSql = vSql & " (select count(ta.id) from acciones as ta left join resultados tr on ta.resultado=tr.codigo where tr.led=" & vvvTrue & " and t0.campana=ta.campana and t0.fecha=ta.fecha and t0.lista=ta.lista ) as Leds, "
        vSql = vSql & " (select count(ta.id) from acciones as ta left join resultados tr on ta.resultado=tr.codigo where tr.SinRespuesta=" & vvvTrue & " and t0.campana=ta.campana and t0.fecha=ta.fecha and t0.lista=ta.lista ) as [NO Responde], "
        vSql = vSql & " (select count(ta.id) from acciones as ta left join resultados tr on ta.resultado=tr.codigo where tr.NoInteresa=" & vvvTrue & " and t0.campana=ta.campana and t0.fecha=ta.fecha and t0.lista=ta.lista ) as [No Interesa], "
        vSql = vSql & " (select count(ta.id) from acciones as ta left join resultados tr on ta.resultado=tr.codigo where tr.Robinson=" & vvvTrue & " and t0.campana=ta.campana and t0.fecha=ta.fecha and t0.lista=ta.lista ) as Robinson, "
        vSql = vSql & " (select count(ta.id) from acciones as ta left join resultados tr on ta.resultado=tr.codigo where tr.Agenda=" & vvvTrue & " and t0.campana=ta.campana and t0.fecha=ta.fecha and t0.lista=ta.lista ) as Agenda "
        vSql = vSql & " from acciones as t0 "

        vSql = vSql & " WHERE t0.Operador=" & preTexto(vCol)

        vSql = vSql & " group by fecha,campana,lista"

        ProductividadColaborador = ObtenerDatos(vSql)
    End Function


    ''' <summary>
    ''' Same counts as ProductividadColaborador, also grouped by operator; every flag column matches
    ''' the operator too, while Llamadas does not. Campaign, list and operator filters are skipped
    ''' when "" or "*".
    ''' </summary>
    Public Function Productividad(vCampana As String, vLista As String, vOperador As String, vDesde As Date, vHasta As Date) As DataTable

        Dim vSql As String

        vSql = "select t0.Fecha,t0.Campana,t0.Lista,"
        vSql = vSql & " (select count(ta.id) from acciones as ta left join resultados tr on ta.resultado=tr.codigo where t0.campana=ta.campana and t0.fecha=ta.fecha and t0.lista=ta.lista ) as Llamadas, "
        vSql = vSql & " (select count(ta.id) from acciones as ta left join resultados tr on ta.resultado=tr.codigo where tr.venta=" & vvvTrue & " and t0.campana=ta.campana and t0.fecha=ta.fecha and t0.lista=ta.lista and t0.operador=ta.operador ) as Ventas, "
        vSql = vSql & " (select count(ta.id) from acciones as ta left join resultados tr on ta.resultado=tr.codigo where tr.led=" & vvvTrue & " and t0.campana=ta.campana and t0.fecha=ta.fecha and t0.lista=ta.lista and t0.operador=ta.operador) as Leds, "
        vSql = vSql & " (select count(ta.id) from acciones as ta left join resultados tr on ta.resultado=tr.codigo where tr.SinRespuesta=" & vvvTrue & " and t0.campana=ta.campana and t0.fecha=ta.fecha and t0.lista=ta.lista and t0.operador=ta.operador) as [NO Responde], "
        vSql = vSql & " (select count(ta.id) from acciones as ta left join resultados tr on ta.resultado=tr.codigo where tr.NoInteresa=" & vvvTrue & " and t0.campana=ta.campana and t0.fecha=ta.fecha and t0.lista=ta.lista and t0.operador=ta.operador) as [No Interesa], "
        vSql = vSql & " (select count(ta.id) from acciones as ta left join resultados tr on ta.resultado=tr.codigo where tr.Robinson=" & vvvTrue & " and t0.campana=ta.campana and t0.fecha=ta.fecha and t0.lista=ta.lista and t0.operador=ta.operador) as Robinson, "
        vSql = vSql & " (select count(ta.id) from acciones as ta left join resultados tr on ta.resultado=tr.codigo where tr.Agenda=" & vvvTrue & " and t0.campana=ta.campana and t0.fecha=ta.fecha and t0.lista=ta.lista and t0.operador=ta.operador) as Agenda "
        vSql = vSql & " from acciones as t0 "
        vSql = vSql & " WHERE true "
        vSql = vSql & " "
        If vCampana <> "" And vCampana <> "*" Then
            vSql = vSql & "and t0.campana=" & preTexto(vCampana)
        End If
        If vLista <> "" And vLista <> "*" Then
            vSql = vSql & "and t0.Lista=" & preTexto(vLista)
        End If
        If vOperador <> "" And vOperador <> "*" Then
            vSql = vSql & "and t0.Operador=" & preTexto(vOperador)
        End If
        ' IsDate on a Date argument is always True, so only the order test decides. The range is
        ' applied when vHasta is on or after vDesde; when vDesde is later, no date filter is used
        ' at all.
        If IsDate(vDesde) And IsDate(vHasta) Then
            If vHasta >= vDesde Then
                vSql = vSql & " and fecha between " & FecSqlDesde(vDesde) & " and " & FecSqlHasta(vHasta)
            End If
        End If
        vSql = vSql & " group by fecha,campana,lista,operador"

        Productividad = ObtenerDatos(vSql)
    End Function


    ''' <summary>
    ''' Campaigns assigned to an operator in CampanasOpe, with descriptions. An empty operator lists
    ''' the assignments of every operator, so a campaign can repeat. Because of the empty Then
    ''' branch, closed campaigns are kept only when vCerradas is True.
    ''' </summary>
    Public Function CampanasColaboradores(vOperador As String, vCerradas As Boolean) As DataTable

        Dim vSql As String

        vSql = "select t0.Campana as Codigo,t2.Descripcion as Descripcion, t0.Campana + ' ' + t2.Descripcion as NDescripcion "
        vSql = vSql & "from (CampanasOpe as t0 left join Colaboradores as t1 on t0.Operador=t1.codigo) "
        vSql = vSql & " left join Campanas as t2 ON t0.Campana=t2.Codigo "
        vSql = vSql & " where t0.id=t0.id "
        If vOperador <> "" Then
            vSql = vSql & " and t0.Operador=" & preTexto(vOperador)
        End If
        If vCerradas = True Then
        Else
            vSql = vSql & " and t2.Cerrada<>" & vvvTrue
        End If
        vSql = vSql & " order By Orden"
        CampanasColaboradores = ObtenerDatos(vSql)
    End Function


    ''' <summary>
    ''' Opportunities linked to the campaign in CampanasOp, in the link's Orden. With "", the links
    ''' of all campaigns are returned, so a code can appear more than once.
    ''' </summary>
    Public Function CampanasOportunidades(vCampana As String) As DataTable

        Dim vSql As String

        vSql = "select t0.Oportunidad as Codigo,t1.Descripcion, t0.Oportunidad + ' ' + t1.Descripcion as NDescripcion "
        vSql = vSql & "from CampanasOp as t0 left join Oportunidades as t1 on t0.Oportunidad=t1.codigo "
        If vCampana <> "" Then
            vSql = vSql & " where t0.Campana=" & preTexto(vCampana)
        End If
        vSql = vSql & " order By t0.Orden"

        CampanasOportunidades = ObtenerDatos(vSql)

    End Function

    ''' <summary>
    ''' Results linked to the campaign in CampanasRe; same pattern as CampanasOportunidades.
    ''' </summary>
    Public Function CampanasResultados(vCampana As String) As DataTable

        Dim vSql As String

        vSql = "select t0.ResultadoT as Codigo,t1.Descripcion, t0.ResultadoT + ' ' + t1.Descripcion as NDescripcion "
        vSql = vSql & "from CampanasRe as t0 left join Resultados as t1 on t0.ResultadoT=t1.codigo "
        If vCampana <> "" Then
            vSql = vSql & " where t0.Campana=" & preTexto(vCampana)
        End If
        vSql = vSql & " order By Orden"

        CampanasResultados = ObtenerDatos(vSql)

    End Function

    ''' <summary>
    ''' Number of attempts configured on the campaign, or 0 for an unknown code.
    ''' </summary>
    Public Function CampanasIntentos(vCampana As String) As Integer

        Dim vSql As String


        vSql = "select Intentos  "
        vSql = vSql & "from Campanas "
        vSql = vSql & " where Codigo=" & preTexto(vCampana)
        Dim vtbl As DataTable = ObtenerDatos(vSql)

        If vtbl.Rows.Count > 0 Then
            vtbl.Dispose()
            Return NoNulosN(vtbl.Rows(0)("Intentos"))
        Else
            vtbl.Dispose()
            Return 0
        End If

    End Function


    ''' <summary>
    ''' Action types linked to a campaign in CampanasAC. With "" or "*", the links of all campaigns
    ''' are merged with DISTINCT and no ORDER BY; with a code, they are filtered and sorted by
    ''' Orden. NDescripcion places vAnd between the code and ' '.
    ''' </summary>
    Public Function AccionesCampana(vCampana As String) As DataTable

        Dim vSql As String
        vSql = "select "
        If vCampana = "" Or vCampana = "*" Then
            vSql = vSql & " distinct "
        End If
        vSql = vSql & " t0.Acciont as Codigo,t1.Descripcion, t0.AccionT " & vAnd & " ' ' + t1.Descripcion as NDescripcion "
        vSql = vSql & "from CampanasAC as t0 left join AccionesTipo as t1 on t0.acciont=t1.codigo "
        If vCampana <> "" And vCampana <> "*" Then
            vSql = vSql & " where t0.Campana=" & preTexto(vCampana)
            vSql = vSql & " order By Orden"
        End If

        AccionesCampana = ObtenerDatos(vSql)

    End Function

    ''' <summary>
    ''' Campaigns by Orden; vTodas False hides the '*' campaign and vCerradas False hides closed
    ''' ones.
    ''' </summary>
    Public Function CampanasconN(vCerradas As Boolean, vTodas As Boolean) As DataTable

        Dim vSql As String
        vSql = "select  t0.Codigo, Descripcion"

        vSql = vSql & " from Campanas as t0  where t0.id=t0.id "
        If vTodas = False Then
            vSql = vSql & " and codigo<>'*' "
        End If
        If vCerradas = False Then
            vSql = vSql & " and cerrada<>" & vvvTrue
        End If

        vSql = vSql & " order by t0.Orden "

        CampanasconN = ObtenerDatos(vSql)

    End Function

    ''' <summary>
    ''' When a campaign code is given, only that campaign is returned and vTodas is not looked at.
    ''' It still passes the closed filter, so a closed campaign with vCerradas False yields an empty
    ''' table.
    ''' </summary>
    Public Function CampanasconN(vCerradas As Boolean, vTodas As Boolean, vCampana As String) As DataTable

        Dim vSql As String
        vSql = "select  t0.Codigo, "
        vSql = vSql & " t0.descripcion as [Descripcion] "
        vSql = vSql & " from Campanas as t0  where t0.id=t0.id "
        If vCampana <> "" Then
            vSql = vSql & " and codigo='" & EscaparSql(vCampana) & "' "
        Else
            If vTodas = False Then
                vSql = vSql & " and codigo<>'*' "
            End If
        End If
        If vCerradas = False Then
            vSql = vSql & " and cerrada<>" & vvvTrue
        End If

        vSql = vSql & " order by t0.Orden "

        CampanasconN = ObtenerDatos(vSql)

    End Function

    ''' <summary>
    ''' Loads the user's ACampana and ALista into vvvUsuCampana and vvvUsuLista; an unknown user
    ''' clears both to "".
    ''' </summary>
    Public Sub CargarCampanaListaColaborador(_Usuario As String)

        Dim vSql As String = String.Format("select  ACampana,ALista from Colaboradores where Codigo='{0}'", EscaparSql(_Usuario))
        Dim vvtbl As DataTable = modFunciones.ObtenerDatos(vSql)

        If vvtbl.Rows.Count > 0 Then
            vvvUsuCampana = modFunciones.NoNulos(vvtbl.Rows(0)("ACampana"))
            vvvUsuLista = modFunciones.NoNulos(vvtbl.Rows(0)("ALista"))
        Else
            vvvUsuCampana = ""
            vvvUsuLista = ""
        End If
        vvtbl.Dispose()

    End Sub
    ''' <summary>
    ''' Lists assigned to the campaign in CampanasLT, sorted by the list's own Orden. The INNER JOIN
    ''' drops assignments whose code has no ListasT row. "" or "*" lists the assignments of all
    ''' campaigns, and todas False removes the '*' list.
    ''' </summary>
    Public Function ListasconN(vCampana As String, Optional todas As Boolean = False) As DataTable
        Dim vSql As String
        vSql = String.Format(
            "SELECT  T0.LISTAT AS CODIGO,T1.DESCRIPCION AS [DESCRIPCION]  
FROM CAMPANASLT T0 	INNER JOIN LISTAST T1  ON T0.LISTAT=T1.CODIGO", preTexto(vCampana))

        vSql = vSql & " WHERE 1=1 "

        If vCampana <> "" And vCampana <> "*" Then
            vSql = vSql & " AND t0.Campana = " & preTexto(vCampana)
        End If

        If Not todas Then
            vSql = vSql & " AND T0.LISTAT<>'*' "
        End If
        vSql = vSql & " ORDER BY T1.ORDEN"
        ListasconN = ObtenerDatos(vSql)
    End Function

    ''' <summary>
    ''' Action types with a combined column built with vAnd, optionally limited to one profile.
    ''' </summary>
    Public Function TablaAcciones(vPerfil As String) As DataTable

        Dim vSql As String
        vSql = "select Codigo,Descripcion, codigo " & vAnd & " ' ' " & vAnd & " Descripcion as NDescripcion from AccionesTipo "
        If vPerfil <> "" Then
            vSql = vSql & " where Perfil='" & EscaparSql(vPerfil) & "' "
        End If
        vSql = vSql & " order By Orden"
        TablaAcciones = ObtenerDatos(vSql)
    End Function

    ''' <summary>
    ''' Results linked to a campaign. With "" or "*", the links of all campaigns are merged with
    ''' DISTINCT and the accion argument is not applied.
    ''' </summary>
    Public Function ResultadosCampana(vCampana As String, Optional accion As String = "*") As DataTable

        Dim vSql As String
        Dim sqlAccion As String = ""
        ' For a specific action, a result is kept when its accion is '*' or equals that action,
        ' with NULL read as ''. For example, accion "LL" keeps results tied to '*' and to LL; the
        ' default "*" adds no condition.
        If accion <> "*" Then
            sqlAccion = " And (isnull(t1.accion,'')='*' or isnull(t1.accion,'')=" & preTexto(accion) & ") "
        End If
        If vCampana = "" Or vCampana = "*" Then
            vSql = "select distinct t0.ResultadoT as Codigo,t1.Descripcion, t0.ResultadoT " & vAnd & " ' ' " & vAnd & " Descripcion as NDescripcion "
            vSql = vSql & "from CampanasRE as t0 left join Resultados as t1 on t0.Resultadot=t1.codigo "
            ResultadosCampana = ObtenerDatos(vSql)
        Else

            ' {0} receives preTexto's rendering of the campaign and {1} the optional action
            ' clause, so sqlAccion must stay either a complete AND fragment or "".
            vSql = String.Format(
                "select t0.ResultadoT as Codigo,t1.Descripcion, t0.ResultadoT, Descripcion as NDescripcion 
             From CampanasRE As t0 left Join Resultados As t1 On t0.Resultadot=t1.codigo 
             Where isnull(t0.Campana,'')={0}
             {1}
             order By t1.Orden", preTexto(vCampana), sqlAccion)

            ResultadosCampana = ObtenerDatos(vSql)

        End If

    End Function
    ''' <summary>
    ''' Results with a combined column, optionally limited to one profile; same shape as
    ''' TablaAcciones.
    ''' </summary>
    Public Function TablaResultados(vPerfil As String) As DataTable

        Dim vSql As String
        vSql = "Select Codigo, Descripcion, codigo " & vAnd & " ' ' " & vAnd & " Descripcion as NDescripcion from Resultados "
        If vPerfil <> "" Then
            vSql = vSql & " where Perfil='" & EscaparSql(vPerfil) & "' "
        End If
        vSql = vSql & " order By Orden"
        TablaResultados = ObtenerDatos(vSql)
    End Function

    ''' <summary>
    ''' All articles by Orden with a combined column built with vAnd.
    ''' </summary>
    Public Function TablaArticulos() As DataTable

        Dim vSql As String
        vSql = "select Codigo, Descripcion, codigo " & vAnd & " ' ' " & vAnd & " Descripcion as NDescripcion from Articulos "
        vSql = vSql & " order By Orden"
        TablaArticulos = ObtenerDatos(vSql)
    End Function

    ''' <summary>
    ''' Payment forms linked to a campaign in CampanasFP, described from TiposFP; "" or "*" returns
    ''' the links of all campaigns.
    ''' </summary>
    Public Function FPCampana(vCampana As String) As DataTable

        Dim vSql As String
        vSql = "select t0.Fp as Codigo,t1.Descripcion, t0.Fp " & vAnd & " ' ' " & vAnd & " Descripcion as NDescripcion "
        vSql = vSql & "from CampanasFP as t0 left join TiposFP as t1 on t0.FP=t1.codigo "
        If vCampana <> "" And vCampana <> "*" Then
            vSql = vSql & " where t0.Campana=" & preTexto(vCampana)
        End If

        vSql = vSql & " order By Orden"

        FPCampana = ObtenerDatos(vSql)

    End Function
    ''' <summary>
    ''' First ten articles linked to the campaign. TOP is applied after the ORDER BY, so these are
    ''' the ten with the lowest link Orden.
    ''' </summary>
    Public Function ArticulosCampanaTop10(vCampana As String) As DataTable

        Dim vSql As String
        vSql = "select top 10 t0.Articulo as Codigo,t1.Descripcion, t0.Articulo " & vAnd & " ' ' " & vAnd & " Descripcion as NDescripcion "

        vSql = vSql & "from CampanasAr as t0 left join Articulos as t1 on t0.Articulo=t1.codigo "
        If vCampana <> "" And vCampana <> "*" Then
            vSql = vSql & " where t0.Campana=" & preTexto(vCampana)
        End If

        vSql = vSql & " order By t0.Orden"

        ArticulosCampanaTop10 = ObtenerDatos(vSql)
    End Function

    ''' <summary>
    ''' Same as ArticulosCampanaTop10 without the ten-row limit.
    ''' </summary>
    Public Function ArticulosCampana(vCampana As String) As DataTable

        Dim vSql As String
        vSql = "select t0.Articulo as Codigo,t1.Descripcion, t0.Articulo " & vAnd & " ' ' " & vAnd & " Descripcion as NDescripcion "

        vSql = vSql & "from CampanasAr as t0 left join Articulos as t1 on t0.Articulo=t1.codigo "
        If vCampana <> "" And vCampana <> "*" Then
            vSql = vSql & " where t0.Campana=" & preTexto(vCampana)
        End If

        vSql = vSql & " order By t0.Orden"

        ArticulosCampana = ObtenerDatos(vSql)
    End Function

    ''' <summary>
    ''' First profile code with the operador flag, or "". There is no ORDER BY, so when several
    ''' profiles carry the flag, the database decides which one is returned.
    ''' </summary>
    Public Function PerfilOperador() As String

        Dim vvSql As String
        vvSql = "select Codigo from Perfiles where operador=" & vvvTrue
        Dim vvtbl2 As DataTable = ObtenerDatos(vvSql)
        If vvtbl2.Rows.Count > 0 Then
            PerfilOperador = NoNulos(vvtbl2.Rows(0)("Codigo"))
        Else
            PerfilOperador = ""
        End If
        vvtbl2.Dispose()

    End Function

    ''' <summary>
    ''' First result code with NoInteresa set, or ""; like PerfilOperador, it has no ORDER BY.
    ''' </summary>
    Public Function vvvOperacionNoInteresa() As String

        Dim vvSql As String
        vvSql = "select Codigo from Resultados where NoInteresa= " & vvvTrue
        Dim vvtbl2 As DataTable = ObtenerDatos(vvSql)
        If vvtbl2.Rows.Count > 0 Then
            vvvOperacionNoInteresa = NoNulos(vvtbl2.Rows(0)("Codigo"))
        Else
            vvvOperacionNoInteresa = ""
        End If
        vvtbl2.Dispose()

    End Function

    ''' <summary>
    ''' First result code with SinRespuesta set, or "", with no ORDER BY.
    ''' </summary>
    Public Function vvvOperacionSinRespuesta() As String

        Dim vvSql As String
        vvSql = "select Codigo from Resultados where SinRespuesta= " & vvvTrue
        Dim vvtbl2 As DataTable = ObtenerDatos(vvSql)
        If vvtbl2.Rows.Count > 0 Then
            vvvOperacionSinRespuesta = NoNulos(vvtbl2.Rows(0)("Codigo"))
        Else
            vvvOperacionSinRespuesta = ""
        End If
        vvtbl2.Dispose()

    End Function

    ''' <summary>
    ''' Result code with Robinson set. Ordering by orden then codigo fixes the choice when several
    ''' results carry the flag.
    ''' </summary>
    Public Function vvvOperacionRobincon() As String

        Dim vvSql As String
        vvSql = "select Codigo from Resultados where Robinson= " & vvvTrue & " order by orden,codigo "
        Dim vvtbl2 As DataTable = ObtenerDatos(vvSql)
        If vvtbl2.Rows.Count > 0 Then
            vvvOperacionRobincon = NoNulos(vvtbl2.Rows(0)("Codigo"))
        Else
            vvvOperacionRobincon = ""
        End If
        vvtbl2.Dispose()

    End Function

    ''' <summary>
    ''' Result code with ErrorFax set, lowest orden then codigo first, or "".
    ''' </summary>
    Public Function vvvOperacionErrorFax() As String

        Dim vvSql As String
        vvSql = "select Codigo from Resultados where ErrorFax= " & vvvTrue & " order by orden,codigo "
        Dim vvtbl2 As DataTable = ObtenerDatos(vvSql)
        If vvtbl2.Rows.Count > 0 Then
            vvvOperacionErrorFax = NoNulos(vvtbl2.Rows(0)("Codigo"))
        Else
            vvvOperacionErrorFax = ""
        End If
        vvtbl2.Dispose()

    End Function
    ''' <summary>
    ''' Result code with ErrorNumero set, lowest orden then codigo first, or "".
    ''' </summary>
    Public Function vvvOperacionErrorNumero() As String

        Dim vvSql As String
        vvSql = "select Codigo from Resultados where ErrorNumero= " & vvvTrue & " order by orden,codigo "
        Dim vvtbl2 As DataTable = ObtenerDatos(vvSql)
        If vvtbl2.Rows.Count > 0 Then
            vvvOperacionErrorNumero = NoNulos(vvtbl2.Rows(0)("Codigo"))
        Else
            vvvOperacionErrorNumero = ""
        End If
        vvtbl2.Dispose()

    End Function

    ''' <summary>
    ''' Argumentario text of an article. An empty or NULL code returns "" without querying, and an
    ''' unknown code also gives "". vvSql is reused to hold the text once the query has run.
    ''' </summary>
    Public Function LeerArgumentario(vArt As String) As String

        If NoNulos(vArt) <> "" Then
            Dim vvSql As String
            vvSql = "select Argumentario from Articulos where Codigo=" & preTexto(vArt)
            Dim vvtbl2 As DataTable = ObtenerDatos(vvSql)
            If vvtbl2.Rows.Count > 0 Then
                vvSql = NoNulos(vvtbl2.Rows(0)("Argumentario"))
            Else
                vvSql = ""
            End If
            vvtbl2.Dispose()
            LeerArgumentario = vvSql
        Else
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Full action history of a contact, newest first, with action, result and article
    ''' descriptions, the amount and base from Ventas, and the first 50 characters of the note.
    ''' Because the Ventas join is a LEFT JOIN, an action without a sale still appears with NULL
    ''' amounts, and one with several Ventas rows appears once per row.
    ''' </summary>
    Public Function ObtenerHistoricoContactos(vContactoID As Long, vContactoTipo As String) As DataTable

        Dim vSql As String
        vSql = "SELECT t0.ID,t0.Fecha, t1.Descripcion as [Acción],  t2.DEscripcion as Resultado,"
        vSql = vSql & " t3.Descripcion as [Artículo],"
        vSql = vSql & " t0.Venta as [V],t0.Led as [L],tv.Importe,SUBSTRING(t0.Nota,1,50) as [Nota],tv.Base "
        vSql = vSql & " FROM  (((Acciones as t0 "
        vSql = vSql & " left join Ventas as tv ON t0.id=tv.IdAccion) "
        vSql = vSql & " left join AccionesTipo as t1 ON t0.Accion=t1.Codigo) "
        vSql = vSql & " left join Resultados as t2 ON t0.Resultado=t2.Codigo) "
        vSql = vSql & " left join Articulos as t3 ON t0.Articulo=t3.Codigo "
        vSql = vSql & " WHERE "
        vSql = vSql & " t0.ContactoID=" & fsqEntero(vContactoID)
        vSql = vSql & " and t0.ContactoTipo=" & preTexto(vContactoTipo)
        vSql = vSql & " ORDER BY t0.Fecha DESC "

        ObtenerHistoricoContactos = ObtenerDatos(vSql)

    End Function

    ''' <summary>
    ''' Moves every record of eight tables from contact (vIDO, vTiO) to (vIDD, vTiD) by rewriting
    ''' ContactoID and ContactoTipo; the ByRef parameters are only read. Each UPDATE is sent
    ''' separately through EjecutaBD, in the listed order; nothing in this method groups them.
    ''' </summary>
    Public Sub MoverHistorico(ByRef vIDO As Long, ByRef vTiO As String,
                              ByRef vIDD As Long, ByRef vTiD As String)

        Dim vSql As String

        ' Ids go through fsqEntero and types are quoted after EscaparSql. The WHERE matches on
        ' both id and type, so a record of another type with the same number is not moved.
        vSql = "UPDATE Acciones set ContactoID=" & fsqEntero(vIDD) & ", ContactoTipo='" & EscaparSql(vTiD) & "' where ContactoID=" & fsqEntero(vIDO) & " and  ContactoTipo='" & EscaparSql(vTiO) & "'"
        EjecutaBD(vSql, False)

        vSql = "UPDATE CuestionariosC set ContactoID=" & fsqEntero(vIDD) & ", ContactoTipo='" & EscaparSql(vTiD) & "' where ContactoID=" & fsqEntero(vIDO) & " and  ContactoTipo='" & EscaparSql(vTiO) & "'"
        EjecutaBD(vSql, False)

        vSql = "UPDATE CuestionariosR set ContactoID=" & fsqEntero(vIDD) & ", ContactoTipo='" & EscaparSql(vTiD) & "' where ContactoID=" & fsqEntero(vIDO) & " and  ContactoTipo='" & EscaparSql(vTiO) & "'"
        EjecutaBD(vSql, False)

        vSql = "UPDATE ListaTrabajo set ContactoID=" & fsqEntero(vIDD) & ", ContactoTipo='" & EscaparSql(vTiD) & "' where ContactoID=" & fsqEntero(vIDO) & " and  ContactoTipo='" & EscaparSql(vTiO) & "'"
        EjecutaBD(vSql, False)

        vSql = "UPDATE GDEnlaces set ContactoID=" & fsqEntero(vIDD) & ", ContactoTipo='" & EscaparSql(vTiD) & "' where ContactoID=" & fsqEntero(vIDO) & " and  ContactoTipo='" & EscaparSql(vTiO) & "'"
        EjecutaBD(vSql, False)

        vSql = "UPDATE Reservas set ContactoID=" & fsqEntero(vIDD) & ", ContactoTipo='" & EscaparSql(vTiD) & "' where ContactoID=" & fsqEntero(vIDO) & " and  ContactoTipo='" & EscaparSql(vTiO) & "'"
        EjecutaBD(vSql, False)

        vSql = "UPDATE Direcciones set ContactoID=" & fsqEntero(vIDD) & ", ContactoTipo='" & EscaparSql(vTiD) & "' where ContactoID=" & fsqEntero(vIDO) & " and  ContactoTipo='" & EscaparSql(vTiO) & "'"
        EjecutaBD(vSql, False)

        vSql = "UPDATE Personas set ContactoID=" & fsqEntero(vIDD) & ", ContactoTipo='" & EscaparSql(vTiD) & "' where ContactoID=" & fsqEntero(vIDO) & " and  ContactoTipo='" & EscaparSql(vTiO) & "'"
        EjecutaBD(vSql, False)
    End Sub

    ''' <summary>
    ''' Answers given by a contact in one questionnaire header, in question order from
    ''' CuestionariosLineas.Orden; the ByRef parameters are only read.
    ''' </summary>
    Public Function TablaRespuestasXCabecera(ByRef vContactoID As Long,
         ByRef vContactoTipo As String, ByRef vCabecera As Long) As DataTable

        'TABLA DE RESPUESTAS DE UN CONTACTO
        Dim vSql As String
        vSql = "SELECT t0.id, t1.Pregunta as [Cuestión], t1.Tipo as [Tipo], t0.Respuesta as [Respuesta] FROM "
        vSql = vSql & " CuestionariosR as t0 left join CuestionariosLineas as t1 ON t0.IDLinea=t1.ID "
        vSql = vSql & " WHERE ContactoID=" & fsqEntero(vContactoID) & " and ContactoTipo=" & preTexto(vContactoTipo) & " and IDCabecera=" & fsqEntero(vCabecera)
        vSql = vSql & " ORDER BY t1.Orden"

        TablaRespuestasXCabecera = ObtenerDatos(vSql)

    End Function
    ''' <summary>
    ''' Answers of one header regardless of contact, plus DESTIPO, the question type's description
    ''' from CUESTIONARIOS_P. The left joins keep answers whose line or type is missing, with NULL
    ''' columns.
    ''' </summary>
    Public Function RespuestasXIDCabecera(ByRef vID As Long) As DataTable
        Dim vSql As String = String.Format(
            "SELECT t0.id, t1.Pregunta as [Cuestión], t1.Tipo as [Tipo], 
            t0.Respuesta as [Respuesta]
            ,CP.DESCRIPCION AS DESTIPO
            FROM 
            CuestionariosR as t0 left join CuestionariosLineas as t1 ON t0.IDLinea=t1.ID
            LEFT JOIN [dbo].[CUESTIONARIOS_P] CP ON T1.TIPO=CP.CODIGO
         WHERE IDCabecera={0} order by t1.Orden", fsqEntero(vID))
        Return ObtenerDatos(vSql)
    End Function
    ''' <summary>
    ''' Calendar rows of actions, ordered by Fecha, with the operator's color, contact data and
    ''' campaign, list and action descriptions. Any exception while building or running the query
    ''' returns Nothing, so callers must check for it.
    ''' </summary>
    Public Function ObtenerCitas(vColaborador As String, vDesde As String, vHasta As String,
                                 vCampana As String, vLista As String) As DataTable

        Dim vSql As String

        Try

            ' The CASE blocks take name, phone and town from Clientes for type C, Potenciales for
            ' P and Contactos for T, and from the work-list row otherwise. The Tipo caption maps
            ' only C and P, so T and any other type show as Contacto.
            vSql = String.Format(
                "SELECT tc.Color,t0.ID,
         t0.Fecha as [Hora],
            case 
             when t0.ContactoTipo='C' then 'Cliente'
             when t0.ContactoTipo='P' then 'Potencial'
         else 'Contacto'
         end as [Tipo],
        case 
             when t0.ContactoTipo='C' then tcl.nombre
             when t0.ContactoTipo='P' then tp.nombre
             when t0.ContactoTipo='T' then tt.nombre
         else tl.Nombre
         end as Nombre,
        case 
             when t0.ContactoTipo='C' then tcl.Telefono1
             when t0.ContactoTipo='P' then tp.Telefono1
             when t0.ContactoTipo='T' then tt.Telefono1
         else tl.Telefono1
         end as [Teléfono],
        case 
             when t0.ContactoTipo='C' then tcl.Poblacion
             when t0.ContactoTipo='P' then tp.Poblacion
             when t0.ContactoTipo='T' then tt.Poblacion
         else tl.Poblacion
         end as [Población],
        t0.Operador,
        t3.Descripcion as [Campaña],
        t4.Descripcion as [Lista],
        t1.Descripcion as [Acción], 
        tl.Duracion as [Min]  
    FROM 
        ((((((((Acciones as t0 
        left join AccionesTipo as T1 ON t0.Accion=t1.codigo)  
        LEFT JOIN ListaTrabajo as tl  ON t0.IDLista=tl.ID)  
        LEFT JOIN Colaboradores as tc  ON t0.Operador=tc.Codigo)  
        LEFT JOIN Campanas as t3 ON t0.Campana=t3.codigo)  
        LEFT JOIN ListasT as t4 ON t0.Lista=t4.codigo)  
        LEFT JOIN Clientes as tcl ON t0.ContactoID=tcl.ID)  
        LEFT JOIN Potenciales as tp ON t0.ContactoID=tp.ID)  
        LEFT JOIN Contactos as tt ON t0.ContactoID=tt.ID)  
        LEFT JOIN Resultados as t5 ON t0.Resultado=t5.codigo  
    WHERE  t0.id=t0.id
    ")

            ' vDesde and vHasta are strings. Both valid gives a BETWEEN range, one valid gives an
            ' open-ended bound, and neither adds no date filter.
            If IsDate(vDesde) And IsDate(vHasta) Then
                vSql = vSql & " and t0.Fecha between " & FecSqlDesde(vDesde) & " and " & FecSqlHasta(vHasta)
            ElseIf IsDate(vDesde) Then
                vSql = vSql & " and t0.Fecha >=" & FecSqlDesde(vDesde)
            ElseIf IsDate(vHasta) Then
                vSql = vSql & " and t0.Fecha <=" & FecSqlHasta(vHasta)
            End If
            ' This branch tests vvvTipoPerfil, not vvvUsuPerfil. Empresa and supervisor profiles
            ' see only the chosen operator; other profiles also see actions assigned to '*'. A
            ' colaborador of "*" removes the operator filter for everyone.
            If vvvTipoPerfil = vvvPerfilEmpresa Or vvvTipoPerfil = vvvPerfilSupervisor Then
                If vColaborador <> "*" Then
                    vSql = vSql & " and t0.Operador =" & preTexto(vColaborador)
                End If
            Else
                If vColaborador <> "*" Then
                    vSql = vSql & " and (t0.Operador =" & preTexto(vColaborador) & " or t0.Operador='*') "
                End If
            End If
            If vCampana <> "" And vCampana <> "*" Then
                vSql = vSql & " and t0.Campana =" & preTexto(vCampana)
            End If
            If vLista <> "" And vLista <> "*" Then
                vSql = vSql & " and t0.Lista =" & preTexto(vLista)
            End If
            vSql = vSql & " order by t0.Fecha "

            ObtenerCitas = ObtenerDatos(vSql)

        Catch ex As Exception
            ' The exception is discarded, so Nothing is the only signal of failure.
            ObtenerCitas = Nothing
        End Try

    End Function


    ' *******************************************************************************************************
    ' TIPOS DE PERFILES CONFIGURADOS EN EL SISTEMA
    Public Sub CargarPerfiles()
        ' Fills each vvvPerfil* global with the code of the profile carrying the matching flag,
        ' one query per role; a role with no flagged profile leaves its global "". The director
        ' comercial code is fixed to "D" instead of being read from Perfiles.
        vvvPerfilOperador = PerfilOperador()
        vvvPerfilEmpresa = PerfilEmpresa()
        vvvPerfilSupervisor = PerfilSupervisor()
        vvvPerfilComercial = PerfilComercial()
        vvvPerfilCliente = PerfilCliente()
        vvvPerfilPotencial = PerfilPotencial()
        vvvPerfilContacto = PerfilContacto()
        vvvPerfilCentralita = PerfilCentralita()
        vvvPerfilDirectorComercial = "D"
    End Sub

    ''' <summary>
    ''' First profile code with Comercial set, or "", without ORDER BY; the Perfil* functions below
    ''' follow the same pattern for their own flag.
    ''' </summary>
    Public Function PerfilComercial() As String
        Dim vvSql As String
        vvSql = "select Codigo from Perfiles where Comercial=" & vvvTrue
        Dim vvtbl2 As DataTable = ObtenerDatos(vvSql)
        If vvtbl2.Rows.Count > 0 Then
            PerfilComercial = NoNulos(vvtbl2.Rows(0)("Codigo"))
        Else
            PerfilComercial = ""
        End If
        vvtbl2.Dispose()

    End Function

    ''' <summary>
    ''' Profile code with Centralita set, or "".
    ''' </summary>
    Public Function PerfilCentralita() As String
        Dim vvSql As String
        vvSql = "select Codigo from Perfiles where Centralita=" & vvvTrue
        Dim vvtbl2 As DataTable = ObtenerDatos(vvSql)
        If vvtbl2.Rows.Count > 0 Then
            PerfilCentralita = NoNulos(vvtbl2.Rows(0)("Codigo"))
        Else
            PerfilCentralita = ""
        End If
        vvtbl2.Dispose()

    End Function

    ''' <summary>
    ''' Profile code with Cliente set, or ""; TipoCliente runs the same query.
    ''' </summary>
    Public Function PerfilCliente() As String

        Dim vvSql As String
        vvSql = "select Codigo from Perfiles where Cliente=" & vvvTrue
        Dim vvtbl2 As DataTable = ObtenerDatos(vvSql)
        If vvtbl2.Rows.Count > 0 Then
            PerfilCliente = NoNulos(vvtbl2.Rows(0)("Codigo"))
        Else
            PerfilCliente = ""
        End If
        vvtbl2.Dispose()

    End Function

    ''' <summary>
    ''' Profile code with Potencial set, or ""; TipoPotencial runs the same query.
    ''' </summary>
    Public Function PerfilPotencial() As String
        Dim vvSql As String
        vvSql = "select Codigo from Perfiles where Potencial=" & vvvTrue
        Dim vvtbl2 As DataTable = ObtenerDatos(vvSql)
        If vvtbl2.Rows.Count > 0 Then
            PerfilPotencial = NoNulos(vvtbl2.Rows(0)("Codigo"))
        Else
            PerfilPotencial = ""
        End If
        vvtbl2.Dispose()

    End Function

    ''' <summary>
    ''' Profile code with Contacto set, or ""; TipoContacto runs the same query.
    ''' </summary>
    Public Function PerfilContacto() As String

        Dim vvSql As String
        vvSql = "select Codigo from Perfiles where Contacto=" & vvvTrue
        Dim vvtbl2 As DataTable = ObtenerDatos(vvSql)
        If vvtbl2.Rows.Count > 0 Then
            PerfilContacto = NoNulos(vvtbl2.Rows(0)("Codigo"))
        Else
            PerfilContacto = ""
        End If
        vvtbl2.Dispose()

    End Function


    ''' <summary>
    ''' Profile code with Supervisor set, or "". Through CargarPerfiles this becomes the
    ''' vvvPerfilSupervisor value that ListasCampana and ObtenerCitas compare against.
    ''' </summary>
    Public Function PerfilSupervisor() As String

        Dim vvSql As String
        vvSql = "select Codigo from Perfiles where Supervisor=" & vvvTrue
        Dim vvtbl2 As DataTable = ObtenerDatos(vvSql)
        If vvtbl2.Rows.Count > 0 Then
            PerfilSupervisor = NoNulos(vvtbl2.Rows(0)("Codigo"))
        Else
            PerfilSupervisor = ""
        End If
        vvtbl2.Dispose()

    End Function

    ''' <summary>
    ''' Profile code with Empresa set, or "", loaded into vvvPerfilEmpresa by CargarPerfiles.
    ''' </summary>
    Public Function PerfilEmpresa() As String

        Dim vvSql As String
        vvSql = "select Codigo from Perfiles where Empresa=" & vvvTrue
        Dim vvtbl2 As DataTable = ObtenerDatos(vvSql)
        If vvtbl2.Rows.Count > 0 Then
            PerfilEmpresa = NoNulos(vvtbl2.Rows(0)("Codigo"))
        Else
            PerfilEmpresa = ""
        End If
        vvtbl2.Dispose()

    End Function


    ''' <summary>
    ''' Same query and result as PerfilCliente.
    ''' </summary>
    Public Function TipoCliente() As String

        Dim vvSql As String
        vvSql = "select Codigo from Perfiles where Cliente=" & vvvTrue
        Dim vvtbl2 As DataTable = ObtenerDatos(vvSql)
        If vvtbl2.Rows.Count > 0 Then
            TipoCliente = NoNulos(vvtbl2.Rows(0)("Codigo"))
        Else
            TipoCliente = ""
        End If
        vvtbl2.Dispose()

    End Function

    ''' <summary>
    ''' AgendaExterna flag of a collaborator, read through NoNulosBool; an unknown code returns
    ''' False.
    ''' </summary>
    Public Function ColaboradorGrabaAgendaExterna(vColaborador As String) As Boolean
        Dim vSql As String
        vSql = "select AgendaExterna from Colaboradores where codigo='" & EscaparSql(vColaborador) & "'"
        Dim vvtbl2 As DataTable = ObtenerDatos(vSql)
        If vvtbl2.Rows.Count > 0 Then
            ColaboradorGrabaAgendaExterna = modFunciones.NoNulosBool(vvtbl2.Rows(0)("AgendaExterna"))
        Else
            ColaboradorGrabaAgendaExterna = False
        End If
        vvtbl2.Dispose()
    End Function
    ''' <summary>
    ''' Same query and result as PerfilPotencial.
    ''' </summary>
    Public Function TipoPotencial() As String

        Dim vvSql As String
        vvSql = "select Codigo from Perfiles where Potencial=" & vvvTrue
        Dim vvtbl2 As DataTable = ObtenerDatos(vvSql)
        If vvtbl2.Rows.Count > 0 Then
            TipoPotencial = NoNulos(vvtbl2.Rows(0)("Codigo"))
        Else
            TipoPotencial = ""
        End If
        vvtbl2.Dispose()

    End Function

    ''' <summary>
    ''' Same query and result as PerfilContacto.
    ''' </summary>
    Public Function TipoContacto() As String

        Dim vvSql As String
        vvSql = "select Codigo from Perfiles where Contacto=" & vvvTrue
        Dim vvtbl2 As DataTable = ObtenerDatos(vvSql)
        If vvtbl2.Rows.Count > 0 Then
            TipoContacto = NoNulos(vvtbl2.Rows(0)("Codigo"))
        Else
            TipoContacto = ""
        End If
        vvtbl2.Dispose()

    End Function

    ''' <summary>
    ''' Collaborators with code, name and a combined column built with vAnd, optionally limited to
    ''' one profile, sorted by name.
    ''' </summary>
    Public Function TablaOperadores(vPerfil As String) As DataTable
        'Lista de Operadores = Lista de empresa + operadores
        Dim vSql As String

        vSql = "select Codigo, Nombre as Descripcion, codigo " & vAnd & " ' ' " & vAnd & " Nombre as NDescripcion from Colaboradores "
        If vPerfil <> "" Then
            vSql = vSql & " where Perfil=" & preTexto(vPerfil)
        End If
        vSql = vSql & " order By Nombre"
        TablaOperadores = ObtenerDatos(vSql)
    End Function

    ''' <summary>
    ''' Action types whose description matches the filter with LIKE. The filter is escaped for
    ''' quotes and followed by vcSq, but any % or _ typed in vFiltro keeps its LIKE meaning. An
    ''' empty filter returns every type.
    ''' </summary>
    Public Function TablaAccionesFiltradas(vFiltro As String) As DataTable
        Dim vSql As String

        vSql = "Select Codigo, Descripcion from AccionesTipo "
        If vFiltro <> "" Then
            vSql = vSql & " WHERE  Descripcion like '" & EscaparSql(vFiltro) & vcSq & "' "
        End If
        vSql = vSql & " ORDER BY Orden"
        TablaAccionesFiltradas = ObtenerDatos(vSql)

    End Function

    ''' <summary>
    ''' Note of a work-list record, or "" for an unknown id.
    ''' </summary>
    Public Function ObtenerNotaLista(vID As Long) As String

        Dim vvSql As String
        Dim vvtbl2 As DataTable

        vvSql = "select Nota from ListaTrabajo where ID=" & fsqEntero(vID)
        vvtbl2 = ObtenerDatos(vvSql)
        If vvtbl2.Rows.Count > 0 Then
            ObtenerNotaLista = NoNulos(vvtbl2.Rows(0)("Nota"))
        Else
            ObtenerNotaLista = ""
        End If
        vvtbl2.Dispose()

    End Function

    ''' <summary>
    ''' Note of an action, or "" for an unknown id.
    ''' </summary>
    Public Function ObtenerNotaAccion(vID As Long) As String

        Dim vvSql As String
        Dim vvtbl2 As DataTable

        vvSql = "select Nota from Acciones where ID=" & fsqEntero(vID)
        vvtbl2 = ObtenerDatos(vvSql)
        If vvtbl2.Rows.Count > 0 Then
            ObtenerNotaAccion = NoNulos(vvtbl2.Rows(0)("Nota"))
        Else
            ObtenerNotaAccion = ""
        End If
        vvtbl2.Dispose()

    End Function

    ''' <summary>
    ''' Note from the Clientes, Contactos or Potenciales record, chosen by matching vTipo against
    ''' vvvTipoCliente, vvvTipoContacto and vvvTipoPotencial. An id of 0 or less returns "" without
    ''' a query.
    ''' </summary>
    Public Function ObtenerNotaFicha(vID As Long, vTipo As String) As String

        Dim vvSql As String
        Dim vvtbl2 As DataTable

        If vID > 0 Then
            vvSql = "select Nota from "
            Select Case vTipo
                Case vvvTipoCliente
                    vvSql = vvSql & " Clientes "
                Case vvvTipoContacto
                    vvSql = vvSql & " Contactos "
                Case vvvTipoPotencial
                    vvSql = vvSql & " Potenciales "
            End Select
            vvSql = vvSql & " where ID = " & fsqEntero(vID)
            vvtbl2 = ObtenerDatos(vvSql)
            If vvtbl2.Rows.Count > 0 Then
                ObtenerNotaFicha = NoNulos(vvtbl2.Rows(0)("Nota"))
            Else
                ObtenerNotaFicha = ""
            End If
            vvtbl2.Dispose()
        Else
            ObtenerNotaFicha = ""
        End If

    End Function

    ''' <summary>
    ''' Articles filtered by description with LIKE, under the same rules as TablaAccionesFiltradas.
    ''' </summary>
    Public Function TablaArticulosFiltrados(vFiltro As String) As DataTable
        Dim vSql As String

        vSql = "Select Codigo, Descripcion from Articulos "
        If vFiltro <> "" Then
            vSql = vSql & " WHERE  Descripcion like '" & EscaparSql(vFiltro) & vcSq & "' "
        End If
        vSql = vSql & " ORDER BY Orden"
        TablaArticulosFiltrados = ObtenerDatos(vSql)

    End Function

    ''' <summary>
    ''' Resources by Orden with a "code description" column.
    ''' </summary>
    Public Function TablaRecursos() As DataTable
        Dim vSql As String

        vSql = "select Codigo, Descripcion, codigo & ' ' & Descripcion as NDescripcion from Recursos "
        vSql = vSql & " order By Orden"
        TablaRecursos = ObtenerDatos(vSql)

    End Function

    ''' <summary>
    ''' Next client id, computed as the highest current id plus one. The number is only read, not
    ''' reserved, because no row is inserted here.
    ''' </summary>
    Public Function NuevoIDCliente() As Long

        Dim vvtbl2 As New DataTable
        Dim vvSql As String

        vvSql = "select max(id)+1 as N from clientes "
        vvtbl2 = ObtenerDatos(vvSql)
        If vvtbl2.Rows.Count > 0 Then
            NuevoIDCliente = NoNulosN(vvtbl2.Rows(0)("N"))
        Else
            NuevoIDCliente = 1
        End If
        vvtbl2.Dispose()

    End Function

    ''' <summary>
    ''' Delegates to DAOContactos.GetNewCodigoCliente.
    ''' </summary>
    Public Function NuevoCodigoCliente() As String
        Return NorviNor.CRM.DAO.DAOContactos.GetNewCodigoCliente
    End Function
    ''' <summary>
    ''' Delegates to DAOContactos.Historico, passing _pendientes through (False by default).
    ''' </summary>
    Public Function ObtenerHistoricoContactosFicha(ByRef _ContactoID As Long, ByRef _ContactoTipo As String, Optional _pendientes As Boolean = False) As DataTable
        Return NorviNor.CRM.DAO.DAOContactos.Historico(_ContactoID, _ContactoTipo, _pendientes)
    End Function

    ''' <summary>
    ''' Same delegation, also passing the action, result and date text filters to Historico.
    ''' </summary>
    Public Function ObtenerHistoricoContactosFicha(ByRef _ContactoID As Long, ByRef _ContactoTipo As String, accion As String, resultado As String, desde As String, hasta As String, Optional _pendientes As Boolean = False) As DataTable
        Return NorviNor.CRM.DAO.DAOContactos.Historico(_ContactoID, _ContactoTipo, accion, resultado, desde, hasta, _pendientes)
    End Function

    ''' <summary>
    ''' Display color of a collaborator, White when the code is empty or unknown, or the row has no
    ''' color. The column holds an integer as text, and Color.FromArgb(Int32) unpacks it as alpha,
    ''' red, green and blue bytes: -16776961 is 0xFF0000FF, opaque blue. Text that CInt cannot
    ''' convert throws.
    ''' </summary>
    Public Function ColaboradorColor(ByRef vCodigo As String) As System.Drawing.Color

        Dim vvSql As String
        ColaboradorColor = Color.White
        Dim vvtbl2 As New DataTable
        If vCodigo <> "" Then
            vvSql = "select Color from Colaboradores where Codigo='" & EscaparSql(vCodigo) & "'"
            vvtbl2 = ObtenerDatos(vvSql)
            If vvtbl2.Rows.Count > 0 Then
                vvSql = NoNulos(vvtbl2.Rows(0)("Color"))
                If vvSql <> "" Then
                    ColaboradorColor = Color.FromArgb(CInt(vvSql))
                End If
            End If
        End If
        vvtbl2.Dispose()

    End Function


    ''' <summary>
    ''' Answers recorded against one work-list record, unordered.
    ''' </summary>
    Public Function TablaRespuestas(vIDlista As Long) As DataTable

        'TABLA DE RESPUESTAS DE UN CONTACTO
        Dim vSql As String
        vSql = "SELECT t0.id, t1.Pregunta as [Cuestión], t1.Tipo as [Tipo], t0.Respuesta as [Respuesta] FROM "
        vSql = vSql & " CuestionariosR as t0 left join CuestionariosLineas as t1 ON t0.IDLinea=t1.ID "
        vSql = vSql & " WHERE IDLista=" & fsqEntero(vIDlista)

        TablaRespuestas = ObtenerDatos(vSql)

    End Function

    ''' <summary>
    ''' Answers of a contact that belong to the given work-list record or to none (IDLista 0), with
    ''' the header's creation date and Localizador; a questionnaire code adds one more filter.
    ''' </summary>
    Public Function TablaRespuestas(contactoTipo As String, contactoId As Long, vIDlista As Long, Optional cuestionario As String = "") As DataTable
        'TABLA DE RESPUESTAS DE UN CONTACTO

        If cuestionario <> "" Then
            ' The parameter is reused to hold the clause: "Q1" becomes " AND T0.CUESTIONARIO='Q1'
            ' ", and an empty value adds nothing at {3}.
            cuestionario = String.Format(" AND T0.CUESTIONARIO='{0}' ", EscaparSql(cuestionario))
        End If

        ' contactoId and vIDlista are Long values that Format writes as plain numbers; only
        ' contactoTipo needs EscaparSql.
        Dim vSql As String = String.Format(
            "SELECT t0.id, tc.Creacion as [Fecha],tc.Localizador,t1.Pregunta as [Cuestión], t1.Tipo as [Tipo], t0.Respuesta as [Respuesta] FROM 
            CuestionariosR as t0 
            left join CuestionariosC tc on t0.IDCabecera=tc.id
            left join CuestionariosLineas as t1 ON t0.IDLinea=t1.ID 
         WHERE T0.ContactoTipo='{0}' and t0.ContactoID={1} and (t0.IDLista=0 or t0.IDLista={2}) {3}", EscaparSql(contactoTipo), contactoId, vIDlista, cuestionario)

        TablaRespuestas = ObtenerDatos(vSql)

    End Function

    ''' <summary>
    ''' Answers of a contact for one questionnaire code, unordered; the ByRef parameters are only
    ''' read.
    ''' </summary>
    Public Function TablaRespuestasXContacto(ByRef vContactoID As Long, ByRef vContactoTipo As String, ByRef vCuestionario As String) As DataTable

        'TABLA DE RESPUESTAS DE UN CONTACTO
        Dim vSql As String
        vSql = "SELECT t0.id, t1.Pregunta as [Cuestión], t1.Tipo as [Tipo], t0.Respuesta as [Respuesta] FROM "
        vSql = vSql & " CuestionariosR as t0 left join CuestionariosLineas as t1 ON t0.IDLinea=t1.ID "
        vSql = vSql & " WHERE ContactoID=" & fsqEntero(vContactoID) & " and ContactoTipo=" & preTexto(vContactoTipo) & " and Cuestionario=" & preTexto(vCuestionario)

        TablaRespuestasXContacto = ObtenerDatos(vSql)

    End Function

    Public Sub AuditoriaAcciones(ByRef vID As Long)


    End Sub
    ''' <summary>
    ''' Delegates to DAOContactos.Historico with the contact id and type, with the pendientes
    ''' argument set to True.
    ''' </summary>
    Public Function HistoricoAccionesID(vId As Long, vTipo As String, vCampana As String, vLista As String) As DataTable
        Return NorviNor.CRM.DAO.DAOContactos.Historico(vId, vTipo, True)
    End Function

    ''' <summary>
    ''' Questionnaires by Orden with a "code description" column.
    ''' </summary>
    Public Function TablaCuestionarios() As DataTable
        Dim vSql As String
        vSql = "select Codigo,Descripcion, codigo & ' ' & Descripcion as NDescripcion from Cuestionarios order By Orden"
        TablaCuestionarios = ObtenerDatos(vSql)
    End Function

    ''' <summary>
    ''' All profiles by Orden with a "code description" column.
    ''' </summary>
    Public Function TablaPerfiles() As DataTable
        Dim vSql As String
        vSql = "select Codigo,Descripcion, codigo & ' ' & Descripcion as NDescripcion from Perfiles order By Orden"
        TablaPerfiles = ObtenerDatos(vSql)
    End Function

    ''' <summary>
    ''' ModalidadesAutos rows by Orden.
    ''' </summary>
    Public Function TablaModalidades() As DataTable
        Dim vSql As String
        vSql = "select Codigo,Descripcion, codigo & ' ' & Descripcion as NDescripcion from ModalidadesAutos order By Orden"
        TablaModalidades = ObtenerDatos(vSql)
    End Function

    ''' <summary>
    ''' BonificacionesAutos rows by Orden.
    ''' </summary>
    Public Function TablaBonificaciones() As DataTable
        Dim vSql As String
        vSql = "select Codigo,Descripcion, codigo & ' ' & Descripcion as NDescripcion from BonificacionesAutos order By Orden"
        TablaBonificaciones = ObtenerDatos(vSql)
    End Function

    ''' <summary>
    ''' Treatments by code. ISNULL on each column turns a NULL code or description into '', so the
    ''' combined column is never NULL.
    ''' </summary>
    Public Function TablaTratamientos() As DataTable
        Dim vSql As String
        vSql = "select isnull(Codigo,'') as Codigo,isnull(Descripcion,'') as Descripcion, isnull(codigo,'') & ' ' & isnull(Descripcion,'') as NDescripcion from Tratamientos order by codigo"
        TablaTratamientos = ObtenerDatos(vSql)
    End Function

    Public Function TablaRelaciones() As DataTable
        Dim vSql As String
        vSql = "select Codigo,Descripcion, codigo & ' ' & Descripcion as NDescripcion from Relaciones order by codigo"
        TablaRelaciones = ObtenerDatos(vSql)
    End Function

    ''' <summary>
    ''' Motives of one TIPO, sorted by orden.
    ''' </summary>
    Public Function TablaMotivos(nO As String) As DataTable
        Dim vSql As String
        vSql = "select Codigo,Descripcion, codigo & ' ' & Descripcion as NDescripcion  from Motivos WHERE TIPO='" & EscaparSql(nO) & "' order by orden"
        TablaMotivos = ObtenerDatos(vSql)
    End Function

    ''' <summary>
    ''' Activities by Orden then Descripcion, with no combined column.
    ''' </summary>
    Public Function TablaActividades() As DataTable
        Dim vSql As String
        vSql = "select Codigo,Descripcion from Actividades order by Orden,Descripcion"
        TablaActividades = ObtenerDatos(vSql)
    End Function

    ''' <summary>
    ''' Zones by Orden then Descripcion; tblZonas returns the same rows sorted by Descripcion alone.
    ''' </summary>
    Public Function TablaZonas() As DataTable
        Dim vSql As String
        vSql = "select Codigo,Descripcion, codigo & ' ' & Descripcion as NDescripcion from Zonas order by Orden,Descripcion"
        TablaZonas = ObtenerDatos(vSql)
    End Function

    ''' <summary>
    ''' Categories by Orden then Descripcion.
    ''' </summary>
    Public Function TablaCategorias() As DataTable
        Dim vSql As String
        vSql = "select Codigo,Descripcion, codigo & ' ' & Descripcion as NDescripcion from Categorias order by Orden,Descripcion"
        TablaCategorias = ObtenerDatos(vSql)
    End Function

    ''' <summary>
    ''' Priorities with an extra first row, Codigo "_" and Descripcion "Todas", inserted at index 0
    ''' after the query. That row exists only in the returned table, and its NDescripcion stays
    ''' DBNull.
    ''' </summary>
    Public Function TablaPrioridades() As DataTable
        Dim vSql As String
        Dim vRow As DataRow

        Dim vvtbl As DataTable
        vSql = "select Codigo,Descripcion, codigo & ' ' & Descripcion as NDescripcion from Prioridades order by Orden,Descripcion"
        vvtbl = ObtenerDatos(vSql)
        vRow = vvtbl.NewRow
        vRow("Codigo") = "_"
        vRow("Descripcion") = "Todas"
        vvtbl.Rows.InsertAt(vRow, 0)

        TablaPrioridades = vvtbl
    End Function

    ''' <summary>
    ''' Tags, with the same synthetic "_" / "Todas" first row as TablaPrioridades.
    ''' </summary>
    Public Function TablaEtiquetas() As DataTable
        Dim vSql As String
        Dim vRow As DataRow
        Dim vvtbl As DataTable

        vSql = "select Codigo,Descripcion, codigo & ' ' & Descripcion as NDescripcion from Etiquetas order by Orden,Descripcion"
        vvtbl = ObtenerDatos(vSql)
        vRow = vvtbl.NewRow
        vRow("Codigo") = "_"
        vRow("Descripcion") = "Todas"
        vvtbl.Rows.InsertAt(vRow, 0)
        TablaEtiquetas = vvtbl
    End Function

    ''' <summary>
    ''' Client types by Orden then Descripcion.
    ''' </summary>
    Public Function TablaTiposCltes() As DataTable
        Dim vSql As String
        vSql = "select Codigo,Descripcion, codigo & ' ' & Descripcion as NDescripcion from TiposCltes order by Orden,Descripcion"
        TablaTiposCltes = ObtenerDatos(vSql)
    End Function

    ''' <summary>
    ''' Ramo groups by code.
    ''' </summary>
    Public Function TablaRamosGrupos() As DataTable
        Dim vSql As String

        vSql = "select Codigo, Descripcion, codigo & ' ' & Descripcion as NDescripcion from RamosGrupos order by Codigo"
        TablaRamosGrupos = ObtenerDatos(vSql)
    End Function

    ''' <summary>
    ''' Ramos by code.
    ''' </summary>
    Public Function TablaRamos() As DataTable
        Dim vSql As String

        vSql = "select Codigo, Descripcion, codigo & ' ' & Descripcion as NDescripcion from Ramos order by Codigo"
        TablaRamos = ObtenerDatos(vSql)
    End Function

    ''' <summary>
    ''' TiposC rows by Orden then Descripcion.
    ''' </summary>
    Public Function TablaTiposC() As DataTable
        Dim vSql As String
        vSql = "select Codigo, Descripcion, codigo & ' ' & Descripcion as NDescripcion from TiposC order by Orden,Descripcion"
        TablaTiposC = ObtenerDatos(vSql)
    End Function

    ''' <summary>
    ''' Distinct ramo groups of one company's products, reached through Productos, Ramos and
    ''' RamosGrupos. A product whose ramo has no group adds a row with a NULL code.
    ''' </summary>
    Public Function TablaRamosCias(nCia As String) As DataTable

        Dim vvSql As String

        vvSql = "select Distinct RamosGrupos.Codigo, RamosGrupos.Codigo & ' ' & RamosGrupos.Descripcion as nDescripcion "
        vvSql = vvSql & " from (Productos left join Ramos On Productos.Ramo=Ramos.Codigo) "
        vvSql = vvSql & " Left Join Ramosgrupos on Ramos.Grupo=RamosGrupos.Codigo "
        vvSql = vvSql & " WHERE Productos.Cia='" & EscaparSql(nCia) & "' "
        vvSql = vvSql & " Order by RamosGrupos.Codigo"
        TablaRamosCias = ObtenerDatos(vvSql)
    End Function

    ''' <summary>
    ''' Products of a company within one ramo group when both are given; if either is "", every
    ''' product is returned unfiltered, so ("A", "") lists them all. NDescripcion starts with
    ''' CodigoCia, not Codigo.
    ''' </summary>
    Public Function TablaProductos(nCia As String, nRamo As String) As DataTable

        Dim vvSql As String

        If nCia <> "" And nRamo <> "" Then
            vvSql = "select Productos.Codigo,Productos.Descripcion, Productos.CodigoCia & ' ' & Productos.Descripcion as NDescripcion "
            vvSql = vvSql & " from Productos left join Ramos on Productos.Ramo=Ramos.Codigo "
            ' Cia=Cia is true for any row with a non-NULL Cia; the next line filters by the
            ' company itself.
            vvSql = vvSql & " where Cia=Cia "
            vvSql = vvSql & " And Cia='" & EscaparSql(nCia) & "'"
            vvSql = vvSql & " And Ramos.Grupo='" & EscaparSql(nRamo) & "'"
            vvSql = vvSql & " Order by Productos.Descripcion "
        Else
            vvSql = "select Productos.Codigo, Productos.Descripcion, Productos.CodigoCia & ' ' & Productos.Descripcion as NDescripcion "
            vvSql = vvSql & "from Productos left join Ramos on Productos.Ramo=Ramos.Codigo Order by Productos.Descripcion"
        End If
        TablaProductos = ObtenerDatos(vvSql)

    End Function

    ''' <summary>
    ''' Companies by code with a "code name" column.
    ''' </summary>
    Public Function TablaEmpresas() As DataTable
        Dim vvSql As String
        vvSql = "select Codigo,Nombre, Codigo & ' ' & Nombre As NDescripcion from Empresas order By Codigo"
        TablaEmpresas = ObtenerDatos(vvSql)
    End Function

    ''' <summary>
    ''' Document types by code.
    ''' </summary>
    Public Function TablaTiposGD() As DataTable
        Dim vSql As String

        vSql = "select Codigo,Descripcion, codigo & ' ' & Descripcion as NDescripcion from TiposGD order by codigo"
        TablaTiposGD = ObtenerDatos(vSql)
    End Function

    ''' <summary>
    ''' Origins by Orden then Descripcion.
    ''' </summary>
    Public Function TablaOrigenes() As DataTable
        Dim vSql As String

        vSql = "select Codigo, Descripcion, codigo & ' ' & Descripcion as NDescripcion from Origenes order by Orden,Descripcion"
        TablaOrigenes = ObtenerDatos(vSql)
    End Function

    ''' <summary>
    ''' Payment forms by code.
    ''' </summary>
    Public Function TablaFP() As DataTable
        Dim vSql As String
        vSql = "select Codigo, Descripcion, codigo & ' ' & Descripcion as NDescripcion from TiposFP "
        vSql = vSql & "order by Codigo"
        Dim vtbl As DataTable = ObtenerDatos(vSql)
        TablaFP = vtbl
    End Function

    ''' <summary>
    ''' True only when the payment form's Tipo is "T"; unknown codes and other types give False.
    ''' EsFPCuenta and EsFPMayorista repeat the same query for "C" and "M".
    ''' </summary>
    Public Function EsFPTrajeta(vfp As String) As Boolean
        Dim vSql As String
        vSql = "select Tipo from TiposFP "
        vSql = vSql & "WHERE Codigo=" & preTexto(vfp)
        Dim vtbl As DataTable = ObtenerDatos(vSql)
        If vtbl.Rows.Count > 0 Then
            If NoNulos(vtbl.Rows(0)("Tipo")) = "T" Then
                vtbl.Dispose()
                Return True
            Else
                vtbl.Dispose()
                Return False
            End If
        Else
            vtbl.Dispose()
            Return False
        End If
    End Function

    ''' <summary>
    ''' True only for Tipo "C"; False for unknown codes.
    ''' </summary>
    Public Function EsFPCuenta(vfp As String) As Boolean
        Dim vSql As String
        vSql = "select Tipo from TiposFP "
        vSql = vSql & "WHERE Codigo=" & preTexto(vfp)
        Dim vtbl As DataTable = ObtenerDatos(vSql)
        If vtbl.Rows.Count > 0 Then
            If NoNulos(vtbl.Rows(0)("Tipo")) = "C" Then
                vtbl.Dispose()
                Return True
            Else
                vtbl.Dispose()
                Return False
            End If
        Else
            vtbl.Dispose()
            Return False
        End If
    End Function

    ''' <summary>
    ''' True only for Tipo "M"; False for unknown codes.
    ''' </summary>
    Public Function EsFPMayorista(vfp As String) As Boolean
        Dim vSql As String
        vSql = "select Tipo from TiposFP "
        vSql = vSql & "WHERE Codigo=" & preTexto(vfp)
        Dim vtbl As DataTable = ObtenerDatos(vSql)
        If vtbl.Rows.Count > 0 Then
            If NoNulos(vtbl.Rows(0)("Tipo")) = "M" Then
                vtbl.Dispose()
                Return True
            Else
                vtbl.Dispose()
                Return False
            End If
        Else
            vtbl.Dispose()
            Return False
        End If
    End Function

    ''' <summary>
    ''' Kilometre-per-year types by Orden.
    ''' </summary>
    Public Function TablaTiposKmsAno() As DataTable

        Dim vSql As String

        vSql = "select codigo,descripcion, codigo & ' ' & Descripcion as NDescripcion from TiposKmAno order By Orden"
        TablaTiposKmsAno = ObtenerDatos(vSql)

    End Function

    ''' <summary>
    ''' Qualities by Orden.
    ''' </summary>
    Public Function TablaCalidades() As DataTable
        Dim vSql As String
        vSql = "select Codigo,Descripcion, codigo & ' ' & Descripcion as NDescripcion from Calidades order By Orden"
        TablaCalidades = ObtenerDatos(vSql)
    End Function

    ''' <summary>
    ''' Supplements by Orden.
    ''' </summary>
    Public Function TablaSuplementos() As DataTable
        Dim vSql As String
        vSql = "select Codigo,Descripcion, codigo & ' ' & Descripcion as NDescripcion from Suplementos order By Orden"
        TablaSuplementos = ObtenerDatos(vSql)
    End Function

    ''' <summary>
    ''' Departments by Orden.
    ''' </summary>
    Public Function TablaDptos() As DataTable
        Dim vSql As String
        vSql = "select Codigo,Descripcion, codigo & ' ' & Descripcion as NDescripcion from Dptos order By Orden"
        TablaDptos = ObtenerDatos(vSql)
    End Function

    ''' <summary>
    ''' Positions by Orden.
    ''' </summary>
    Public Function TablaCargos() As DataTable
        Dim vSql As String
        vSql = "select Codigo,Descripcion, codigo & ' ' & Descripcion as NDescripcion from Cargos order By Orden"
        TablaCargos = ObtenerDatos(vSql)
    End Function

    ''' <summary>
    ''' Extras by Orden.
    ''' </summary>
    Public Function TablaExtras() As DataTable
        Dim vSql As String
        vSql = "select Codigo,Descripcion, codigo & ' ' & Descripcion as NDescripcion from Extras order By Orden"
        TablaExtras = ObtenerDatos(vSql)
    End Function

    ''' <summary>
    ''' Offices by code, with the combined column named NNombre.
    ''' </summary>
    Public Function TablaOficinas() As DataTable

        Dim vvSql As String
        vvSql = "select Codigo,Nombre,Oficinas.Codigo & ' ' & Oficinas.Nombre as NNombre from Oficinas order By Codigo"
        TablaOficinas = ObtenerDatos(vvSql)

    End Function

    ''' <summary>
    ''' Street types sorted by orden then code, with DISTINCT over code, label and orden; the label
    ''' column is named Des.
    ''' </summary>
    Public Function TablaTiposVia(nCia As String) As DataTable

        Dim vvSql As String

        vvSql = "select distinct Codigo,Codigo & ' ' & Descripcion as Des,orden from TiposVia "
        vvSql = vvSql & " order By Orden ASC, Codigo ASC "
        TablaTiposVia = ObtenerDatos(vvSql)
    End Function

    ''' <summary>
    ''' Situations of one Tipo, trimmed before comparison, sorted by Orden.
    ''' </summary>
    Public Function TablaSituaciones(nO As String) As DataTable
        Dim vSql As String
        vSql = "select distinct Codigo,Descripcion, codigo & ' ' & Descripcion as NDescripcion  from Situaciones "
        vSql = vSql & " where Tipo='" & EscaparSql(Trim(nO)) & "' "
        vSql = vSql & " order By Orden ASC"
        TablaSituaciones = ObtenerDatos(vSql)
    End Function

    ''' <summary>
    ''' Guarantees of one ramo, sorted by code.
    ''' </summary>
    Public Function TablaGarantias(nRamo As String) As DataTable
        Dim vSql As String
        vSql = "select Codigo,Descripcion, codigo & ' ' & Descripcion as NDescripcion from Garantias where Ramo='" & EscaparSql(nRamo) & "' Order by Codigo"
        TablaGarantias = ObtenerDatos(vSql)
    End Function

    ''' <summary>
    ''' Parking types by Orden.
    ''' </summary>
    Public Function TablaTiposparking() As DataTable
        Dim vSql As String

        vSql = "select Codigo,Descripcion, codigo & ' ' & Descripcion as NDescripcion from TiposParking order By Orden"
        TablaTiposparking = ObtenerDatos(vSql)
    End Function

    ''' <summary>
    ''' All Modelos columns by Orden, narrowed to one brand when given.
    ''' </summary>
    Public Function TablaModelos(vfMarca As String) As DataTable
        Dim vSql As String

        vSql = "select Modelos.* from Modelos "
        If vfMarca <> "" Then
            vSql = vSql & " where Marca='" & EscaparSql(vfMarca) & "' "
        End If

        vSql = vSql & " order By Orden"
        TablaModelos = ObtenerDatos(vSql)
    End Function

    ''' <summary>
    ''' Rows of one brand and model. Both are always compared, so an empty argument matches only
    ''' rows whose column is ''.
    ''' </summary>
    Public Function TablaVersiones(vfMarca As String, vfModelo As String) As DataTable
        Dim vSql As String

        vSql = "select * from Modelos where "
        vSql = vSql & " Marca='" & EscaparSql(vfMarca) & "'"
        vSql = vSql & " and Modelo='" & EscaparSql(vfModelo) & "'"
        vSql = vSql & " order By Orden"
        TablaVersiones = ObtenerDatos(vSql)

    End Function

    ''' <summary>
    ''' Colors by Orden.
    ''' </summary>
    Public Function TablaColores() As DataTable
        Dim vSql As String
        vSql = "select Codigo,Descripcion from Colores order By Orden"
        TablaColores = ObtenerDatos(vSql)
    End Function

    ''' <summary>
    ''' Engines by Orden.
    ''' </summary>
    Public Function TablaMotores() As DataTable
        Dim vSql As String
        vSql = "select Codigo,Descripcion from Motores order By Orden"
        TablaMotores = ObtenerDatos(vSql)
    End Function


    ''' <summary>
    ''' Brands by vehicle type: "A", "M", "C" and "Q" select the Auto, Moto, Ciclomotor or Quad
    ''' flag. Any other value, "" included, gives Codigo=Codigo, which keeps every brand with a
    ''' non-NULL code.
    ''' </summary>
    Public Function TablaMarcas(TipoV As String) As DataTable
        Dim vSql As String

        vSql = "select codigo,nombre from marcas where "

        Select Case TipoV
            Case "A"
                vSql = vSql & " Auto=true "
            Case "M"
                vSql = vSql & " Moto=true"
            Case "C"
                vSql = vSql & " Ciclomotor=true"
            Case "Q"
                vSql = vSql & " Quad=true "
            Case Else
                vSql = vSql & " Codigo=Codigo "
        End Select

        vSql = vSql & " order By Codigo"

        TablaMarcas = ObtenerDatos(vSql)
    End Function

    ''' <summary>
    ''' Use types by Orden.
    ''' </summary>
    Public Function TablaUsos() As DataTable
        Dim vSql As String

        vSql = "select Codigo, Descripcion from TiposUso order By Orden"
        TablaUsos = ObtenerDatos(vSql)
    End Function

    ''' <summary>
    ''' Collaborators with a non-empty code, optionally in one zone, sorted by name. Profile "T"
    ''' matches perfil S or D. A colaborador X keeps those of the profile whose INSPECTOR is X, plus
    ''' X itself; with ("T","X") the condition is ((perfil in('S','D') AND INSPECTOR='X') OR
    ''' (CODIGO='X')).
    ''' </summary>
    Public Function TablaColaboradores(vPerfil As String,
                                       Optional colaborador As String = "", Optional zona As String = "") As DataTable

        Dim vSql As String

        'VEDADA LA TABLA DE OPERADORES
        vSql = "select C.Codigo, C.nombre, C.Codigo + ' ' + C.Nombre as NNombre from Colaboradores C "
        vSql = vSql & " WHERE isnull(codigo,'')<>'' "
        If zona <> "" Then
            ' The zone condition sits outside the OR group, so the collaborator named in
            ' colaborador is returned only if it is in that zone too.
            vSql = vSql & String.Format(" AND ISNULL(C.ZONA,'')='{0}'", EscaparSql(zona))
        End If
        If vPerfil <> "" Or colaborador <> "" Then
            If vPerfil <> "" Then
                If vPerfil = "T" Then
                    vSql = vSql & "AND ((perfil in('S','D') "
                Else
                    vSql = vSql & "AND ((perfil='" & EscaparSql(vPerfil) & "' "
                End If
            Else
                vSql = vSql & "AND ((1=1 "
            End If
            ' This fragment closes both the profile group and the outer parenthesis opened by AND
            ' ((, so both branches must keep the parentheses balanced with it.
            If colaborador <> "" Then
                vSql = vSql & String.Format(" AND INSPECTOR='{0}') OR (CODIGO='{0}' ))", EscaparSql(colaborador))
            Else
                If vPerfil <> "" Then
                    vSql = vSql & "))"
                Else
                    vSql = vSql & ")"
                End If
            End If
        End If
        vSql = vSql & " order by Nombre "
        TablaColaboradores = ObtenerDatos(vSql)
    End Function

    ''' <summary>
    ''' Every article column for one code.
    ''' </summary>
    Public Function LeerArticuloXCodigo(vCodigo As String) As DataTable

        Dim vSql As String

        vSql = "select Articulos.* from Articulos "
        vSql = vSql & " WHERE Codigo='" & EscaparSql(vCodigo) & "' "
        vSql = vSql & " ORDER by Orden "
        LeerArticuloXCodigo = ObtenerDatos(vSql)

    End Function

    ''' <summary>
    ''' Treatment description for a code, or "". It does not go through ObtenerDatos; it builds its
    ''' own OleDbDataAdapter on strConexion, and Fill opens and closes that connection itself.
    ''' </summary>
    Public Function LeeTratamiento(vfSq As String) As String
        Dim vtbl As New DataTable
        Dim vSql As String
        vSql = "select Descripcion from Tratamientos where Codigo='" & EscaparSql(vfSq) & "' "
        Dim da As New System.Data.OleDb.OleDbDataAdapter(vSql, strConexion)
        da.Fill(vtbl)
        da.Dispose()
        If vtbl.Rows.Count > 0 Then
            LeeTratamiento = NoNulos(vtbl.Rows(0)("Descripcion").ToString)
        Else
            LeeTratamiento = ""
        End If
    End Function

    ''' <summary>
    ''' Description of a code in a table passed by name. vtabla is inserted as is, so it must name a
    ''' table with Codigo and descripcion columns.
    ''' </summary>
    Public Function LeeDescripcion(vtabla As String, vcod As String) As String
        Dim vtbl As New DataTable
        Dim vSql As String
        vSql = "select  descripcion as NDescripcion  from " & vtabla & " where Codigo='" & EscaparSql(vcod) & "' "
        vtbl = ObtenerDatos(vSql)
        If vtbl.Rows.Count > 0 Then
            vSql = NoNulos(vtbl.Rows(0)("NDescripcion"))
        Else
            vSql = ""
        End If
        vtbl.Dispose()
        LeeDescripcion = vSql
    End Function

    ''' <summary>
    ''' Message text for a code in the language held by MiIdioma, or "".
    ''' </summary>
    Public Function LeeMSG(vcod As String) As String
        Dim vtbl As New DataTable
        Dim vSql As String
        vSql = "select  descripcion as NDescripcion  from sysMsg where Codigo='" & EscaparSql(vcod) & "' and Idioma=" & preTexto(MiIdioma)
        vtbl = ObtenerDatos(vSql)
        If vtbl.Rows.Count > 0 Then
            vSql = NoNulos(vtbl.Rows(0)("NDescripcion"))
        Else
            vSql = ""
        End If
        vtbl.Dispose()
        LeeMSG = vSql
    End Function

    ''' <summary>
    ''' sysTab description for a code, or "".
    ''' </summary>
    Public Function LeeSysTabla(vcod As String) As String
        Dim vtbl As New DataTable
        Dim vSql As String
        vSql = "select  descripcion as NDescripcion  from sysTab where Codigo='" & EscaparSql(vcod) & "' "
        vtbl = ObtenerDatos(vSql)
        If vtbl.Rows.Count > 0 Then
            vSql = NoNulos(vtbl.Rows(0)("NDescripcion").ToString)
        Else
            vSql = ""
        End If
        vtbl.Dispose()
        LeeSysTabla = vSql
    End Function

    ''' <summary>
    ''' Sistema of the active Centralitas row. Exactly one active row returns its value, none
    ''' returns "", and more than one calls DigoA("ca+1") and returns "".
    ''' </summary>
    Public Function LeerCentralitaActiva() As String
        Dim vtbl As New DataTable
        Dim vSql As String
        vSql = "select  Sistema from Centralitas where Activa=1"
        vtbl = ObtenerDatos(vSql)
        If vtbl.Rows.Count > 1 Then
            DigoA("ca+1")
            vSql = ""
        ElseIf vtbl.Rows.Count = 1 Then
            vSql = NoNulos(vtbl.Rows(0)("Sistema").ToString)
        Else
            vSql = ""
        End If
        vtbl.Dispose()
        LeerCentralitaActiva = vSql
    End Function

    ''' <summary>
    ''' Generic single-value read: field, table and condition are pasted in as given, so vWhere must
    ''' be a complete condition, as in LeeCampo("Codigo='A1'", "Articulos", "Descripcion"). The
    ''' first row's value comes back as text, or "" when nothing matches.
    ''' </summary>
    Public Function LeeCampo(vWhere As String, vfTabla As String, vfCampo As String) As String

        Dim vtbl As New DataTable
        Dim vSql As String
        vSql = "select " & vfCampo & "  from " & vfTabla & " where " & vWhere & " "
        vtbl = ObtenerDatos(vSql)
        If vtbl.Rows.Count > 0 Then
            Return NoNulos(vtbl.Rows(0)(vfCampo).ToString)
        Else
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Same as LeeCampo but through ObtenerDatosBD; a Nothing table, like an empty one, gives "".
    ''' </summary>
    Public Function LeeCampoBD(vWhere As String, vfTabla As String, vfCampo As String) As String

        Dim vtbl As New DataTable
        Dim vSql As String
        vSql = "select " & vfCampo & "  from " & vfTabla & " where " & vWhere & " "
        vtbl = ObtenerDatosBD(vSql)
        LeeCampoBD = ""
        If Not IsNothing(vtbl) Then
            If vtbl.Rows.Count > 0 Then
                LeeCampoBD = NoNulos(vtbl.Rows(0)(vfCampo).ToString)
                vtbl.Dispose()
            Else
                vtbl.Dispose()
            End If
        End If

    End Function

    ''' <summary>
    ''' Runs the SQL text as given through ObtenerDatos.
    ''' </summary>
    Public Function LeeTabla(vfSq As String) As DataTable
        Return ObtenerDatos(vfSq)
    End Function

    ''' <summary>
    ''' Engineers by Orden, with NDescripcion joined using +.
    ''' </summary>
    Public Function tblIngenieros() As DataTable

        Dim vvSql As String
        vvSql = "select Codigo,Descripcion, codigo + ' ' + Descripcion as NDescripcion from Ingenieros order By Orden"
        tblIngenieros = ObtenerDatos(vvSql)
    End Function

    ''' <summary>
    ''' Clients whose ECivil is '00', by code; a NULL ECivil reads as '' and is excluded.
    ''' </summary>
    Public Function tblClientes() As DataTable
        Dim vvSql As String
        vvSql = "select Codigo,Descripcion, Codigo + ' ' + Descripcion as NDescripcion from Clientes where isnull(ECivil,'')='00' order by Codigo"
        tblClientes = ObtenerDatos(vvSql)
    End Function

    ''' <summary>
    ''' Services by Orden.
    ''' </summary>
    Public Function tblServicios() As DataTable
        Dim vvSql As String
        vvSql = "select Codigo,Descripcion, codigo + ' ' + Descripcion as NDescripcion from Servicios order by Orden"
        tblServicios = ObtenerDatos(vvSql)
    End Function

    ''' <summary>
    ''' TGuardias rows by Orden.
    ''' </summary>
    Public Function tblTGuardias() As DataTable
        Dim vvSql As String
        vvSql = "select Codigo,Descripcion, codigo + ' ' + Descripcion as NDescripcion from TGuardias order by Orden"
        tblTGuardias = ObtenerDatos(vvSql)
    End Function

    ''' <summary>
    ''' Zones sorted by Descripcion alone, with NDescripcion joined using +.
    ''' </summary>
    Public Function tblZonas() As DataTable
        Dim vvSql As String
        vvSql = "select Codigo,Descripcion, codigo + ' ' + Descripcion as NDescripcion from Zonas order by Descripcion "
        tblZonas = ObtenerDatos(vvSql)
    End Function

    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a single-quoted SQL literal; for
    ''' example, it's becomes it''s. Nothing else is changed, so it does not help with identifiers
    ''' or numbers. Being Private, only this module uses it.
    ''' </summary>
    Private Function EscaparSql(vTexto As String) As String
        Return Replace(vTexto, "'", "''")
    End Function

    ''' <summary>
    ''' Structure of public fields with no members of its own. As a value type, assigning it or
    ''' passing it ByVal copies every field, so changes to the copy do not reach the original.
    ''' </summary>
    Public Structure MiReg
        Public Entorno As String
        Public Servidor As String
        Public BD As String
        Public Usuario As String
        Public PWD As String
        Public Conexion As String
        Public Puerto As Long
        Public Oficina As String
        Public Directorio As String
        Public TipoCliente As String
        Public TipoPotencial As String
        Public TipoContacto As String
        Public Nif As String
        Public NombreCial As String
        Public RazonSocial As String
        Public Direccion1 As String
        Public Direccion2 As String
        Public CPostal As String
        Public Poblacion As String
        Public Provincia As String
        Public Tel1 As String
        Public Tel2 As String
        Public Fax As String
        Public Email As String
        Public Web As String
        Public Logo As String
        Public Licencia As String
        Public MD5 As String
        Public Demo As Boolean
        Public Empresas As Integer
        Public Supervisores As Integer
        Public Usuarios As Integer
        Public EmpresasA As Integer
        Public SupervisoresA As Integer
        Public UsuariosA As Integer
        Public vvvOpc1 As String
        Public vvvOpc2 As String
        Public vvvOpc3 As String
        Public vvvOpc4 As String
        Public vvvCue1 As String
        Public vvvCue2 As String
        Public vvvCue3 As String
        Public vvvCue4 As String
        Public FechaCompra As String
        Public FechaContrato As String
        Public TipoContrato As String
        Public ValidezContrato As String
        Public vvvTipoVenta As String
        Public EmailUsu As String
        Public EmailDireccion As String
        Public EmailCta As String
        Public EmailPuerto As String
        Public EmailSSL As Boolean
        Public EmailServidor As String
        Public RutaGD As String
        Public RutaAplicacion As String
        Public RutaBD As String
        Public RutaInformes As String
        Public RutaFotos As String
        Public RutaDNI As String
        Public RutaLOPD As String
        Public RutaContratosRH As String
        Public RutaCuestionarios As String
        Public RutaFacturas As String
        Public VisorPDF As String
        Public vvvstPerfilSup As String
        Public vvvMinutosSR As Long
        Public ExtDNI As String
        Public ExtCuestionarios As String
        Public ExtFotos As String
        Public DNIAmbasCaras As Boolean
        Public vvvDNIext As String
        Public vvvPDFext As String
        Public vvvExtFotos As String
        Public vcSq As String
        Public vvvPIRPF As Single
        Public vvvColorE As System.Drawing.Color
        Public vvvColorF As System.Drawing.Color
        Public TipoIVAPortes As String
    End Structure

End Module

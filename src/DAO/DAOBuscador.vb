Namespace DAO
    Public Class DAOBuscador
        ''' <summary>
        ''' Builds and returns SQL text but does not run it. _w filters the Clientes, Potenciales
        ''' and Contactos branches, _wl filters the ListaTrabajo branch, tipo picks the entity
        ''' branches, _listas adds the list branch, and a numeric _lineas sets a row limit.
        ''' </summary>
        Shared Function Buscar(_w As String, _wl As String, tipo As String, _listas As Boolean, _lineas As String) As String
            Try

                Dim vSELECT As String
                ' Column template shared by the three entity branches. {8} becomes the literal
                ' entity name, {9} the source table, and the other placeholders become column
                ' captions. UNION pairs columns by position, so any column added here needs a
                ' matching column at the same position in the list branch below.
                vSELECT = "	t0.ID,
	t3.Color as [ColorPr],
	t4.Color as [ColorCat],
	'{8}' as [Entidad], 
	t0.Codigo  as [Código], 
	t3.Descripcion  as [{5}],
	t4.Descripcion  as [{4}],
	t1.Descripcion  as [{2}], 
	t2.Descripcion  as [{6}], 
	t0.Nombre as [Nombre] , 
	Contacto as [Contacto] ,
	'[1] ' + isnull(t0.Telefono1,'') + ' [2] ' + isnull(t0.Telefono2,'') + ' [F] ' + isnull   (t0.Fax,'')  as [Teléfonos ...], 
	isnull(t0.Movil,'') as [Móvil], 
	t0.Email , 
	t0.Web , 
	t0.CIF as [CIF-NIF-NIE],t0.Alta,
	CampoLibre as [{7}],
    tz.descripcion as [{3}],
    ta.descripcion as [{0}],
    tor.descripcion as [{1}],
	t0.Direccion as [Dirección],
	t0.CP as [CP],
	t0.Poblacion as [Población],
	t0.Provincia as [Provincia],
    t0.Colaborador as [CColaborador],
    UltimoO as [Operador],
    Bloqueo as [Bloqueado],
    BloqueoF as [Fecha Bloqueo],
	co.Nombre as [N Colaborador],
	t0.Telefono1 as [Teléfono], 
	t0.Telefono2 as [Teléfono 2], t0.Fax as [Teléfono 3]
FROM 
	{9}  (NOLOCK)  t0  
	LEFT JOIN TiposCltes as t1 ON t0.TipoClte=t1.Codigo  
	LEFT JOIN TiposEC (NOLOCK) t2 ON t0.ECivil=t2.Codigo 
	LEFT JOIN Prioridades (NOLOCK) t3 ON t0.Prioridad=t3.Codigo
	LEFT JOIN Categorias (NOLOCK) t4 ON t0.Categoria=t4.Codigo
    LEFT JOIN Zonas (NOLOCK) tz ON t0.Zona=tz.Codigo
    LEFT JOIN Actividades (NOLOCK) ta ON t0.Actividad=ta.Codigo
    LEFT JOIN Origenes (NOLOCK) tor ON t0.Origen=tor.Codigo
    LEFT JOIN Colaboradores (NOLOCK) co ON t0.Colaborador=co.Codigo"


                Dim Sql As String = ""
                Dim _lineasS As String = ""
                ' The row limit is added only when _lineas is numeric. For example "50" gives "
                ' TOP 50 ", while "" or "abc" gives no limit. The limit applies to each branch
                ' separately, not to the combined result.
                If IsNumeric(_lineas) Then _lineasS = " TOP " + _lineas + " "

                ' The braces in _w are doubled so the next String.Format turns them back into
                ' literal braces instead of reading them as placeholders. The {0}..{9} inside
                ' vSELECT survive this first Format because substituted arguments are not parsed
                ' again.
                vSELECT = String.Format("SELECT {0} {1} where {2} ", _lineasS, vSELECT, _w.Replace("{", "{{").Replace("}", "}}"))

                ' "*" includes Clientes, Potenciales and Contactos. "C", "P" and "T" each select
                ' one of them. Any other value adds no entity branch.
                If tipo = "*" Or tipo = "C" Then
                    ' Argument positions: {0}-{3} are vvvCat1-4, {4}-{7} are vvvContactC,
                    ' vvvContactP, vvvContactS and vvvContactCL, {8} is the entity label and {9}
                    ' is the table.
                    Sql = String.Format(vSELECT, vvvCat1, vvvCat2, vvvCat3, vvvCat4, vvvContactC, vvvContactP, vvvContactS, vvvContactCL, "Cliente", "Clientes")
                End If

                If tipo = "*" Or tipo = "P" Then
                    ' " UNION " is added only after an earlier branch. Plain UNION also removes
                    ' duplicate rows across branches.
                    If Sql.Length > 0 Then Sql += " UNION "
                    Sql += String.Format(vSELECT, vvvCat1, vvvCat2, vvvCat3, vvvCat4, vvvContactC, vvvContactP, vvvContactS, vvvContactCL, "Potencial", "Potenciales")

                End If

                If tipo = "*" Or tipo = "T" Then
                    If Sql.Length > 0 Then Sql += " UNION "
                    Sql += String.Format(vSELECT, vvvCat1, vvvCat2, vvvCat3, vvvCat4, vvvContactC, vvvContactP, vvvContactS, vvvContactCL, "Contacto", "Contactos")

                End If


                If _listas Then
                    If Sql.Length > 0 Then Sql += " UNION "
                    ' Here the arguments start with _wl and the row limit, so every caption index
                    ' is shifted by two. For example, [{7}] here receives vvvContactP, the same
                    ' caption as [{5}] in the entity template. This keeps the captions aligned
                    ' column by column.
                    Sql += String.Format("SELECT {1}
	t0.ID,
	null as [ColorPr],
	null as [ColorCat],
	'Lista' as [Entidad], 
	t0.Codigo  as [Código], 
	'Campaña:' + t0.Campana as [{7}],
	'Lista:' + t0.Lista  as [{6}],
	'Op:' + t0.Operador   as [{4}], 
	'-'  as [{8}], 
	Nombre as [Nombre] , 
	'-' as [Contacto] ,
	'[1] ' + isnull(Telefono1,'') + ' [2] ' + isnull(Telefono2,'') + ' [F] ' + isnull   (Fax,'')  as [Teléfonos ...], 
	isnull(Movil,'') as [Móvil], 
	Email , 
	'' as web, 
	CIF as [CIF-NIF-NIE],'' as Alta,
	'' as [{9}],
    '-' as [{5}],
    '-' as [{2}],
    '-' as [{3}],
	Direccion as [Dirección],
	CP as [CP],
	Poblacion as [Población],
	Provincia as [Provincia],
    Operador as [CColaborador],
    '' as [Operador],
    0 as [Bloqueado],
    '' as [Fecha Bloqueo],
	'' as [Colaborador],
	t0.Telefono1 as [Teléfono], 
	t0.Telefono2 as [Teléfono 2], t0.Fax as [Teléfono 3]
FROM 
	ListaTrabajo  (NOLOCK)  t0  
	

where 
	{0}  
                ", _wl, _lineasS, vvvCat1, vvvCat2, vvvCat3, vvvCat4, vvvContactC, vvvContactP, vvvContactS, vvvContactCL)

                End If

                ' ORDER BY sorts the whole union, first by entity label and then by name, using
                ' the column names from the first branch.
                Sql = Sql + " ORDER BY [Entidad],NOMBRE"
                Return Sql

            Catch ex As Exception
                ' Any failure, such as a malformed format string, returns an empty string, so
                ' callers must check for "" before running the result.
                Return ""

            End Try
        End Function

    End Class
End Namespace

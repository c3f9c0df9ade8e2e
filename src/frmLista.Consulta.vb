Imports System.Data.OleDb
Imports System.IO
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Text
Imports System.Security.Cryptography

Partial Public Class frmLista
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' CargarSQL builds the filtered list query into vSqlLista and its ordering and paging clause
    ''' into vSqlOrden. Unless cboPagina.Tag is ".", it also runs a count query that rebuilds the
    ''' page selector and the record label. It clears both grids but never runs vSqlLista itself, so
    ''' whatever rebinds Grid and GridO has to call this first and then use vSqlLista followed by
    ''' vSqlOrden. The filter text stays in the form-level vvvFiltro and vvvFiltroU after the call
    ''' returns.
    ''' </summary>
    Private Sub CargarSQL()
        'Monta el select y carga grid y grid oculto
        Dim vSQL As String
        Dim MiDir As String
        ' When the filter type reads exactly "Alta lista", a non-date entry ends the method before
        ' anything is cleared. The grids keep their current rows and focus goes back to the filter
        ' box.
        If cboTipoFiltro.Text = "Alta lista" Then
            If Not IsDate(txtFiltro.Text) Then
                MsgBox("Fecha inválida", MsgBoxStyle.Exclamation, "Indique dd/mm/aaaa")
                txtFiltro.Focus()
                Return
            End If
        End If
        ' Both grids are unbound up front, so they do not keep showing rows from the previous
        ' filter while the new query and count are prepared.
        GridO.DataSource = Nothing
        Grid.DataSource = Nothing
        'Cargar SQL Grid Principal
        MiDir = MiRutaAplicacion & "sqlLista.txt"
        ' The value is emptied here and always reassigned further down, either from
        ' sqlListaOrden.txt or from the default ORDER BY/OFFSET clause.
        vSqlOrden = ""
        If compruebaFichero(MiDir) Then
            ' Encoding.Default reads the file in the system ANSI code page. The accented
            ' placeholder <campaña> must be saved in that encoding, or Replace will not find it.
            Dim objReader As New System.IO.StreamReader(MiDir, System.Text.Encoding.Default)
            vSQL = objReader.ReadToEnd()
            objReader.Close()
            objReader.Dispose()
            ' The Replace calls use VB's default binary comparison, so placeholders must appear in
            ' the file in exactly this case. Each value goes through preTexto before it is
            ' inserted.
            vSQL = Replace(vSQL, "<campaña>", preTexto(vvvUsuCampana))
            vSQL = Replace(vSQL, "<lista>", preTexto(vvvUsuLista))
            vSQL = Replace(vSQL, "<operador>", preTexto(vvvUsu))
        Else
            ' In the built-in query, the bracketed aliases become the column names of the result
            ' set. In the Contactar CASE, branches are tested top to bottom, so a row whose Dia
            ' equals DATEPART(dw, getdate()) shows 'Hoy' instead of its weekday name. For example,
            ' if today's DATEPART value is 3, Dia 3 shows 'Hoy', not 'Miércoles'. Values 8–14 are
            ' next week's days and anything else shows 'Sin Día'. DATEPART(dw) follows the session
            ' DATEFIRST setting, while the names assume 1 = Monday and 7 = Sunday.
            vSQL = "select t0.ID,t0.Duracion,"
            'Dia Formateado
            vSQL = vSQL & String.Format(" CASE 
  WHEN [DIA]=DATEPART(dw,getdate())  THEN 'Hoy'
  WHEN [DIA]=7 THEN 'Domingo'
  WHEN [DIA]=1 THEN 'Lunes'
  WHEN [DIA]=2 THEN 'Martes'
  WHEN [DIA]=3 THEN 'Miércoles'
  WHEN [DIA]=4 THEN 'Jueves'
  WHEN [DIA]=5 THEN 'Viernes'
  WHEN [DIA]=6 THEN 'Sábado'
  WHEN [DIA]=8 THEN  'Próximo Lunes'
  WHEN [DIA]=9 THEN  'Próximo Martes'
  WHEN [DIA]=10 THEN 'Próximo Miércoles'
  WHEN [DIA]=11 THEN 'Próximo Jueves'
  WHEN [DIA]=12 THEN 'Próximo Viernes'
  WHEN [DIA]=13 THEN 'Próximo Sábado'  
  WHEN [DIA]=14 THEN 'Próximo Domingo'
    else
     'Sin Día'

  end as [Contactar] ")
            ' Fax is returned under the caption Teléfono 3. The Teléfono filter below searches
            ' Telefono1, Telefono2 and Fax, while Movil has a filter of its own.
            vSQL = vSQL & ",t0.Telefono1 as [Teléfono], t0.Telefono2 as [Teléfono 2],t0.Movil as [Móvil],t0.fax as [Teléfono 3],"
            vSQL = vSQL & "t0.CIF as [ID Fiscal], t0.Nombre,  "
            ' ContactoTipo chooses which joined table supplies the Alias: C means Clientes (tc), T
            ' means Contactos (tt) and P means Potenciales (tp). The CASE has no ELSE, so any
            ' other type yields NULL.
            vSQL = vSQL & "CASE T0.CONTACTOTIPO "
            vSQL = vSQL & " when 'C' then tc.Alias "
            vSQL = vSQL & " when 'T' then tt.Alias "
            vSQL = vSQL & " when 'P' then tp.Alias "
            vSQL = vSQL & " END"
            vSQL = vSQL & " as [Alias], "
            'Nemónico
            vSQL = vSQL & "CASE T0.CONTACTOTIPO "
            ' Nemónico uses the same three-way choice by ContactoTipo, taking codigo from
            ' whichever contact table matches the row.
            vSQL = vSQL & " when 'C' then tc.codigo "
            vSQL = vSQL & " when 'T' then tt.codigo "
            vSQL = vSQL & " when 'P' then tp.codigo "
            vSQL = vSQL & " END"
            vSQL = vSQL & " as [Nemónico], "
            'Fin Nemónico
            vSQL = vSQL & "t0.Direccion as [Dirección],"
            vSQL = vSQL & "t0.cp as [C Postal], "
            vSQL = vSQL & "t0.Poblacion as [Población],"
            ' Resultado comes from Resultados through the result code. Because this is a left
            ' join, rows whose code has no match still appear, with a NULL Resultado.
            vSQL = vSQL & "t0.Provincia ,t1.Descripcion as [Resultado], "
            vSQL = vSQL & "t0.Intentos as [Llamadas],"
            ' These flag columns are exposed under one- and two-letter aliases. Changing an alias
            ' changes the column name the result set carries.
            vSQL = vSQL & "t0.Contactado as [C],t0.SinRespuesta as [SR],t0.NoInteresa as [NO],t0.Robinson as [R], "
            vSQL = vSQL & "t0.Agenda as [A],t0.Venta as [V], t0.Led as [L], "
            vSQL = vSQL & "t0.ErrorFax as [EF], t0.ErrorNumero as [EN],"
            vSQL = vSQL & "t0.Cerrado as [Cerrada], "
            ' Dia and Orden are returned here and are also the leading keys of the default ORDER
            ' BY, so the grid order follows them.
            vSQL = vSQL & "t0.Nota, t0.ContactoID, T0.ContactoTipo, t0.Email, t0.Dia AS [Día], t0.Orden "
            ' with(nolock) reads without taking shared locks, so the list can include changes that
            ' other sessions have not yet committed.
            vSQL = vSQL & " from ListaTrabajo as t0 with(nolock) left join Resultados as T1 with(nolock) on t0.resultado=t1.codigo "
            ' Each join condition includes contactotipo, so a 'C' row can only match tc and leaves
            ' tt and tp NULL. This is why every filter on these aliases wraps the column in
            ' isnull(...,'').
            vSQL = vSQL & " left join Clientes tc with(nolock) on t0.contactotipo='C' and t0.Contactoid=tc.id"
            vSQL = vSQL & " left join Contactos tt with(nolock) on t0.contactotipo='T' and t0.Contactoid=tt.id"
            vSQL = vSQL & " left join Potenciales tp with(nolock) on t0.contactotipo='P' and t0.Contactoid=tp.id"
            vSQL = vSQL & " WHERE "
            ' The current user's campaign and list always restrict the rows, whatever filters are
            ' added later.
            vSQL = vSQL & " Campana=" & preTexto(vvvUsuCampana)
            vSQL = vSQL & " and Lista=" & preTexto(vvvUsuLista)
            ' Users with the operator profile see only rows assigned to '*' or to their own user.
            ' Other profiles see every row of the list.
            If vvvUsuPerfil = vvvPerfilOperador Then
                vSQL = vSQL & " and (Operador='*' or Operador=" & preTexto(vvvUsu) & ")   "
            End If

            'AÑADIR FILTROS 
            If txtFiltro.Text <> "" Then
                'Añadir filtros
                Select Case cboTipoFiltro.Text
                    ' Each case sets vvvFiltro against this query's aliases. It also sets
                    ' vvvFiltroU, which uses alias l for the general columns and tc/tt/tp for the
                    ' category columns. Only vvvFiltro is appended to vSqlLista and the count
                    ' query in this method.
                    Case "Código"
                        vvvFiltro = " and ("
                        vvvFiltroU = " and ("
                        ' Código uses the typed text as a LIKE pattern with no wildcard added.
                        ' "ABC" therefore matches only that code, case-insensitively, while a
                        ' typed "AB%" matches a prefix.
                        vvvFiltro = vvvFiltro & "upper(isnull(tc.Codigo,'')) like upper('" & NormalizaTexto(txtFiltro.Text) & "') or "
                        vvvFiltro = vvvFiltro & "upper(isnull(tt.Codigo,'')) like upper('" & NormalizaTexto(txtFiltro.Text) & "') or "
                        vvvFiltro = vvvFiltro & "upper(isnull(tp.Codigo,'')) like upper('" & NormalizaTexto(txtFiltro.Text) & "')) "

                        vvvFiltroU = vvvFiltroU & "upper(isnull(l.Codigo,'')) like upper('" & NormalizaTexto(txtFiltro.Text) & "')) "

                    Case "ID Fiscal"
                        ' This case and the other free-text cases append vcSq after the normalized
                        ' text. Nombre is the exception and appends '%' instead.
                        vvvFiltro = " and upper(isnull(t0.CIF,'')) like '" & NormalizaTexto(txtFiltro.Text) & vcSq & "' "
                        vvvFiltroU = " and upper(isnull(L.CIF,'')) like '" & NormalizaTexto(txtFiltro.Text) & vcSq & "' "

                    Case "Nombre"
                        ' The Nombre text is trimmed and upper-cased before NormalizaTexto and
                        ' then gets '%' appended, making it a prefix search over Nombre and all
                        ' three aliases. For example, " ferr " becomes the pattern 'FERR%'.
                        vvvFiltro = " and (upper(t0.Nombre) like '" & NormalizaTexto(txtFiltro.Text.Trim.ToUpper) & "%' "
                        vvvFiltro = vvvFiltro & "or upper(isnull(tc.Alias,'')) like '" & NormalizaTexto(txtFiltro.Text.Trim.ToUpper) & "%' "
                        vvvFiltro = vvvFiltro & "or upper(isnull(tt.Alias,'')) like '" & NormalizaTexto(txtFiltro.Text.Trim.ToUpper) & "%' "
                        vvvFiltro = vvvFiltro & "or upper(isnull(tp.Alias,'')) like '" & NormalizaTexto(txtFiltro.Text.Trim.ToUpper) & "%') "

                        ' The vvvFiltroU form checks only l.Nombre and does not look at any alias
                        ' column.
                        vvvFiltroU = " and upper(isnull(l.Nombre,'')) like '" & NormalizaTexto(txtFiltro.Text.Trim.ToUpper) & "%' "

                    Case "Dirección"
                        ' isnull turns a missing Direccion into '', so such rows are compared as
                        ' empty text instead of being dropped by a NULL comparison.
                        vvvFiltro = "  and UPPER(isnull(t0.Direccion,'')) like '" & NormalizaTexto(txtFiltro.Text) & vcSq & "' "

                        vvvFiltroU = " and UPPER(isnull(l.Direccion,'')) like '" & NormalizaTexto(txtFiltro.Text) & vcSq & "' "

                    Case "Población"
                        vvvFiltro = "  and upper(isnull(t0.Poblacion,'')) like '" & NormalizaTexto(txtFiltro.Text) & vcSq & "' "

                        vvvFiltroU = " and upper(isnull(l.Poblacion,'')) like '" & NormalizaTexto(txtFiltro.Text) & vcSq & "' "

                    Case "C.Postal"
                        ' C.Postal compares CP with no isnull, so rows with a NULL CP never match
                        ' this filter.
                        vvvFiltro = "  and t0.CP like '" & NormalizaTexto(txtFiltro.Text) & vcSq & "' "

                        vvvFiltroU = " and l.CP like '" & NormalizaTexto(txtFiltro.Text) & vcSq & "' "

                    Case "Provincia"
                        vvvFiltro = "  and upper(isnull(t0.Provincia,'')) like '" & NormalizaTexto(txtFiltro.Text) & vcSq & "' "

                        vvvFiltroU = " and upper(isnull(l.Provincia,'')) like '" & NormalizaTexto(txtFiltro.Text) & vcSq & "' "

                    Case "Teléfono"
                        ' The three phone columns sit in one parenthesised OR group. Without the
                        ' parentheses, the ORs would escape the surrounding AND conditions on
                        ' campaign, list and operator.
                        vvvFiltro = " and (t0.Telefono1 like '" & NormalizaTexto(txtFiltro.Text) & vcSq & "' "
                        vvvFiltro = vvvFiltro & " or t0.Telefono2 like '" & NormalizaTexto(txtFiltro.Text) & vcSq & "' "
                        vvvFiltro = vvvFiltro & " or t0.Fax like '" & NormalizaTexto(txtFiltro.Text) & vcSq & "') "

                        vvvFiltroU = " and (l.Telefono1 like '" & NormalizaTexto(txtFiltro.Text) & vcSq & "' "
                        vvvFiltroU = vvvFiltroU & " or l.Telefono2 like '" & NormalizaTexto(txtFiltro.Text) & vcSq & "' "
                        vvvFiltroU = vvvFiltroU & " or l.Fax like '" & NormalizaTexto(txtFiltro.Text) & vcSq & "') "

                    Case "Móvil"
                        vvvFiltro = " and t0.Movil like '" & NormalizaTexto(txtFiltro.Text) & vcSq & "' "

                        vvvFiltroU = " and l.Movil like '" & NormalizaTexto(txtFiltro.Text) & vcSq & "' "

                    Case "Alta Lista"
                        ' In this case an unreadable date is replaced by today's date in
                        ' dd/MM/yyyy, and that date is written back into the filter box.
                        If Not IsDate(txtFiltro.Text) Then txtFiltro.Text = Now.ToString("dd/MM/yyyy")
                        ' CONVERT style 102 produces yyyy.mm.dd text, and the typed date is
                        ' formatted the same way. Only the calendar day is compared and the time
                        ' of alta is ignored. A NULL alta is replaced by a fixed default, so such
                        ' rows match only when that default day is requested.
                        vvvFiltro = " and convert(char(10),isnull(t0.alta,'01/01/2000 00:00:00'),102) ='" & CDate(txtFiltro.Text).ToString("yyyy.MM.dd") & "' "

                        vvvFiltroU = " and convert(char(10),isnull(l.alta,'01/01/2000 00:00:00'),102) ='" & CDate(txtFiltro.Text).ToString("yyyy.MM.dd") & "' "

                    ' vvvCat1–4 and vvvContactC/P/S are variable Case labels, so the captions they
                    ' hold decide which filter type applies. If two of them held the same text,
                    ' only the first matching Case would run. These category filters use = instead
                    ' of LIKE, across all three contact tables.
                    Case vvvCat1 'Actividad
                        vvvFiltro = " and ("
                        vvvFiltro = vvvFiltro & "upper(isnull(tc.Actividad,'')) = upper('" & NormalizaTexto(txtFiltro.Text) & "') or "
                        vvvFiltro = vvvFiltro & "upper(isnull(tt.Actividad,'')) = upper('" & NormalizaTexto(txtFiltro.Text) & "') or "
                        vvvFiltro = vvvFiltro & "upper(isnull(tp.Actividad,'')) = upper('" & NormalizaTexto(txtFiltro.Text) & "')) "

                        vvvFiltroU = " and ("
                        vvvFiltroU = vvvFiltroU & "upper(isnull(tc.Actividad,'')) = upper('" & NormalizaTexto(txtFiltro.Text) & "') or "
                        vvvFiltroU = vvvFiltroU & "upper(isnull(tt.Actividad,'')) = upper('" & NormalizaTexto(txtFiltro.Text) & "') or "
                        vvvFiltroU = vvvFiltroU & "upper(isnull(tp.Actividad,'')) = upper('" & NormalizaTexto(txtFiltro.Text) & "')) "

                    Case vvvCat2 ' Origen
                        vvvFiltro = " and ("
                        vvvFiltro = vvvFiltro & "upper(isnull(tc.Origen,'')) = upper('" & NormalizaTexto(txtFiltro.Text) & "') or "
                        vvvFiltro = vvvFiltro & "upper(isnull(tt.Origen,'')) = upper('" & NormalizaTexto(txtFiltro.Text) & "') or "
                        vvvFiltro = vvvFiltro & "upper(isnull(tp.Origen,'')) = upper('" & NormalizaTexto(txtFiltro.Text) & "')) "

                        vvvFiltroU = " and ("
                        vvvFiltroU = vvvFiltroU & "upper(isnull(tc.Origen,'')) = upper('" & NormalizaTexto(txtFiltro.Text) & "') or "
                        vvvFiltroU = vvvFiltroU & "upper(isnull(tt.Origen,'')) = upper('" & NormalizaTexto(txtFiltro.Text) & "') or "
                        vvvFiltroU = vvvFiltroU & "upper(isnull(tp.Origen,'')) = upper('" & NormalizaTexto(txtFiltro.Text) & "')) "

                    ' Tipo cliente compares the TipoClte column of each contact table, with NULL
                    ' treated as ''.
                    Case vvvCat3 'tipo cliente
                        vvvFiltro = " and ("
                        vvvFiltro = vvvFiltro & "upper(isnull(tc.TipoClte,'')) = upper('" & NormalizaTexto(txtFiltro.Text) & "') or "
                        vvvFiltro = vvvFiltro & "upper(isnull(tt.TipoClte,'')) = upper('" & NormalizaTexto(txtFiltro.Text) & "') or "
                        vvvFiltro = vvvFiltro & "upper(isnull(tp.TipoClte,'')) = upper('" & NormalizaTexto(txtFiltro.Text) & "')) "

                        vvvFiltroU = " and ("
                        vvvFiltroU = vvvFiltroU & "upper(isnull(tc.TipoClte,'')) = upper('" & NormalizaTexto(txtFiltro.Text) & "') or "
                        vvvFiltroU = vvvFiltroU & "upper(isnull(tt.TipoClte,'')) = upper('" & NormalizaTexto(txtFiltro.Text) & "') or "
                        vvvFiltroU = vvvFiltroU & "upper(isnull(tp.TipoClte,'')) = upper('" & NormalizaTexto(txtFiltro.Text) & "')) "

                    Case vvvCat4 'Zona
                        vvvFiltro = " and ("
                        vvvFiltro = vvvFiltro & "upper(isnull(tc.Zona,'')) = upper('" & NormalizaTexto(txtFiltro.Text) & "') or "
                        vvvFiltro = vvvFiltro & "upper(isnull(tt.Zona,'')) = upper('" & NormalizaTexto(txtFiltro.Text) & "') or "
                        vvvFiltro = vvvFiltro & "upper(isnull(tp.Zona,'')) = upper('" & NormalizaTexto(txtFiltro.Text) & "')) "

                        vvvFiltroU = " and ("
                        vvvFiltroU = vvvFiltroU & "upper(isnull(tc.Zona,'')) = upper('" & NormalizaTexto(txtFiltro.Text) & "') or "
                        vvvFiltroU = vvvFiltroU & "upper(isnull(tt.Zona,'')) = upper('" & NormalizaTexto(txtFiltro.Text) & "') or "
                        vvvFiltroU = vvvFiltroU & "upper(isnull(tp.Zona,'')) = upper('" & NormalizaTexto(txtFiltro.Text) & "')) "

                    ' The selection held in vvvContactC filters on the Categoria column of the
                    ' three contact tables.
                    Case vvvContactC 'Categoria
                        vvvFiltro = " and ("
                        vvvFiltro = vvvFiltro & "upper(isnull(tc.Categoria,'')) = upper('" & NormalizaTexto(txtFiltro.Text) & "') or "
                        vvvFiltro = vvvFiltro & "upper(isnull(tt.Categoria,'')) = upper('" & NormalizaTexto(txtFiltro.Text) & "') or "
                        vvvFiltro = vvvFiltro & "upper(isnull(tp.Categoria,'')) = upper('" & NormalizaTexto(txtFiltro.Text) & "')) "

                        vvvFiltroU = " and ("
                        vvvFiltroU = vvvFiltroU & "upper(isnull(tc.Categoria,'')) = upper('" & NormalizaTexto(txtFiltro.Text) & "') or "
                        vvvFiltroU = vvvFiltroU & "upper(isnull(tt.Categoria,'')) = upper('" & NormalizaTexto(txtFiltro.Text) & "') or "
                        vvvFiltroU = vvvFiltroU & "upper(isnull(tp.Categoria,'')) = upper('" & NormalizaTexto(txtFiltro.Text) & "')) "

                    ' The selection held in vvvContactP filters on the Prioridad column.
                    Case vvvContactP 'Prioridad
                        vvvFiltro = " and ("
                        vvvFiltro = vvvFiltro & "upper(isnull(tc.Prioridad,'')) = upper('" & NormalizaTexto(txtFiltro.Text) & "') or "
                        vvvFiltro = vvvFiltro & "upper(isnull(tt.Prioridad,'')) = upper('" & NormalizaTexto(txtFiltro.Text) & "') or "
                        vvvFiltro = vvvFiltro & "upper(isnull(tp.Prioridad,'')) = upper('" & NormalizaTexto(txtFiltro.Text) & "')) "

                        vvvFiltroU = " and ("
                        vvvFiltroU = vvvFiltroU & "upper(isnull(tc.Prioridad,'')) = upper('" & NormalizaTexto(txtFiltro.Text) & "') or "
                        vvvFiltroU = vvvFiltroU & "upper(isnull(tt.Prioridad,'')) = upper('" & NormalizaTexto(txtFiltro.Text) & "') or "
                        vvvFiltroU = vvvFiltroU & "upper(isnull(tp.Prioridad,'')) = upper('" & NormalizaTexto(txtFiltro.Text) & "')) "

                    ' The Situación choice filters the ECivil column of each contact table.
                    Case vvvContactS 'Situación
                        vvvFiltro = " and ("
                        vvvFiltro = vvvFiltro & "upper(isnull(tc.ECivil,'')) = upper('" & NormalizaTexto(txtFiltro.Text) & "') or "
                        vvvFiltro = vvvFiltro & "upper(isnull(tt.ECivil,'')) = upper('" & NormalizaTexto(txtFiltro.Text) & "') or "
                        vvvFiltro = vvvFiltro & "upper(isnull(tp.ECivil,'')) = upper('" & NormalizaTexto(txtFiltro.Text) & "')) "

                        vvvFiltroU = " and ("
                        vvvFiltroU = vvvFiltroU & "upper(isnull(tc.ECivil,'')) = upper('" & NormalizaTexto(txtFiltro.Text) & "') or "
                        vvvFiltroU = vvvFiltroU & "upper(isnull(tt.ECivil,'')) = upper('" & NormalizaTexto(txtFiltro.Text) & "') or "
                        vvvFiltroU = vvvFiltroU & "upper(isnull(tp.ECivil,'')) = upper('" & NormalizaTexto(txtFiltro.Text) & "')) "

                End Select
            Else

                'Si no hay filtro general se parte de filtros vacíos
                vvvFiltro = ""
                ' With no text in the filter box, both strings start empty, so any combo filters
                ' below start the AND chain on their own.
                vvvFiltroU = ""
            End If

            'FILTROS PARCIALES
            'Zona 
            If cboZona.SelectedIndex >= 0 Then
                ' Each combo with a selection adds another AND group (SelectedIndex is -1 when
                ' nothing is selected), so the text filter and every selected combo must all hold.
                ' With Zona and Origen both selected, the result is "... and (zona matches) and
                ' (origen matches)". The bound SelectedValue is used, not the displayed text.
                vvvFiltro = vvvFiltro & " and ("
                vvvFiltro = vvvFiltro & "upper(isnull(tc.Zona,'')) = upper('" & NormalizaTexto(cboZona.SelectedValue) & "') or "
                vvvFiltro = vvvFiltro & "upper(isnull(tt.Zona,'')) = upper('" & NormalizaTexto(cboZona.SelectedValue) & "') or "
                vvvFiltro = vvvFiltro & "upper(isnull(tp.Zona,'')) = upper('" & NormalizaTexto(cboZona.SelectedValue) & "')) "
                vvvFiltroU = vvvFiltroU & " and ("
                vvvFiltroU = vvvFiltroU & "upper(isnull(tc.Zona,'')) = upper('" & NormalizaTexto(cboZona.SelectedValue) & "') or "
                vvvFiltroU = vvvFiltroU & "upper(isnull(tt.Zona,'')) = upper('" & NormalizaTexto(cboZona.SelectedValue) & "') or "
                vvvFiltroU = vvvFiltroU & "upper(isnull(tp.Zona,'')) = upper('" & NormalizaTexto(cboZona.SelectedValue) & "')) "
            End If
            'Origen
            If cboOrigen.SelectedIndex >= 0 Then
                ' Origen follows the same pattern as Zona: an OR over the three contact tables,
                ' added as one more AND group.
                vvvFiltro = vvvFiltro & " and ("
                vvvFiltro = vvvFiltro & "upper(isnull(tc.Origen,'')) = upper('" & NormalizaTexto(cboOrigen.SelectedValue) & "') or "
                vvvFiltro = vvvFiltro & "upper(isnull(tt.Origen,'')) = upper('" & NormalizaTexto(cboOrigen.SelectedValue) & "') or "
                vvvFiltro = vvvFiltro & "upper(isnull(tp.Origen,'')) = upper('" & NormalizaTexto(cboOrigen.SelectedValue) & "')) "

                vvvFiltroU = vvvFiltroU & " and ("
                vvvFiltroU = vvvFiltroU & "upper(isnull(tc.Origen,'')) = upper('" & NormalizaTexto(cboOrigen.SelectedValue) & "') or "
                vvvFiltroU = vvvFiltroU & "upper(isnull(tt.Origen,'')) = upper('" & NormalizaTexto(cboOrigen.SelectedValue) & "') or "
                vvvFiltroU = vvvFiltroU & "upper(isnull(tp.Origen,'')) = upper('" & NormalizaTexto(cboOrigen.SelectedValue) & "')) "

            End If
            'Actividad
            If cboActividad.SelectedIndex >= 0 Then
                ' Actividad is added the same way, so it can be combined with an Actividad text
                ' filter chosen through vvvCat1.
                vvvFiltro = vvvFiltro & " and ("
                vvvFiltro = vvvFiltro & "upper(isnull(tc.Actividad,'')) = upper('" & NormalizaTexto(cboActividad.SelectedValue) & "') or "
                vvvFiltro = vvvFiltro & "upper(isnull(tt.Actividad,'')) = upper('" & NormalizaTexto(cboActividad.SelectedValue) & "') or "
                vvvFiltro = vvvFiltro & "upper(isnull(tp.Actividad,'')) = upper('" & NormalizaTexto(cboActividad.SelectedValue) & "')) "

                vvvFiltroU = vvvFiltroU & " and ("
                vvvFiltroU = vvvFiltroU & "upper(isnull(tc.Actividad,'')) = upper('" & NormalizaTexto(cboActividad.SelectedValue) & "') or "
                vvvFiltroU = vvvFiltroU & "upper(isnull(tt.Actividad,'')) = upper('" & NormalizaTexto(cboActividad.SelectedValue) & "') or "
                vvvFiltroU = vvvFiltroU & "upper(isnull(tp.Actividad,'')) = upper('" & NormalizaTexto(cboActividad.SelectedValue) & "')) "
            End If
            'Tipo Cliente
            If cboTipoClte.SelectedIndex >= 0 Then
                ' Tipo Cliente adds its group on TipoClte, the same column the vvvCat3 text filter
                ' uses.
                vvvFiltro = vvvFiltro & " and ("
                vvvFiltro = vvvFiltro & "upper(isnull(tc.TipoClte,'')) = upper('" & NormalizaTexto(cboTipoClte.SelectedValue) & "') or "
                vvvFiltro = vvvFiltro & "upper(isnull(tt.TipoClte,'')) = upper('" & NormalizaTexto(cboTipoClte.SelectedValue) & "') or "
                vvvFiltro = vvvFiltro & "upper(isnull(tp.TipoClte,'')) = upper('" & NormalizaTexto(cboTipoClte.SelectedValue) & "')) "

                vvvFiltroU = vvvFiltroU & " and ("
                vvvFiltroU = vvvFiltroU & "upper(isnull(tc.TipoClte,'')) = upper('" & NormalizaTexto(cboTipoClte.SelectedValue) & "') or "
                vvvFiltroU = vvvFiltroU & "upper(isnull(tt.TipoClte,'')) = upper('" & NormalizaTexto(cboTipoClte.SelectedValue) & "') or "
                vvvFiltroU = vvvFiltroU & "upper(isnull(tp.TipoClte,'')) = upper('" & NormalizaTexto(cboTipoClte.SelectedValue) & "')) "
            End If

            'Prioridad
            If cboPrioridad.SelectedIndex >= 0 Then
                ' Prioridad adds its group on the Prioridad column of each contact table.
                vvvFiltro = vvvFiltro & " and ("
                vvvFiltro = vvvFiltro & "upper(isnull(tc.Prioridad,'')) = upper('" & NormalizaTexto(cboPrioridad.SelectedValue) & "') or "
                vvvFiltro = vvvFiltro & "upper(isnull(tt.Prioridad,'')) = upper('" & NormalizaTexto(cboPrioridad.SelectedValue) & "') or "
                vvvFiltro = vvvFiltro & "upper(isnull(tp.Prioridad,'')) = upper('" & NormalizaTexto(cboPrioridad.SelectedValue) & "')) "

                vvvFiltroU = vvvFiltroU & " and ("
                vvvFiltroU = vvvFiltroU & "upper(isnull(tc.Prioridad,'')) = upper('" & NormalizaTexto(cboPrioridad.SelectedValue) & "') or "
                vvvFiltroU = vvvFiltroU & "upper(isnull(tt.Prioridad,'')) = upper('" & NormalizaTexto(cboPrioridad.SelectedValue) & "') or "
                vvvFiltroU = vvvFiltroU & "upper(isnull(tp.Prioridad,'')) = upper('" & NormalizaTexto(cboPrioridad.SelectedValue) & "')) "
            End If
            'Categoría 
            If cboCategoria.SelectedIndex >= 0 Then
                ' Categoría adds its group on the Categoria column.
                vvvFiltro = vvvFiltro & " and ("
                vvvFiltro = vvvFiltro & "upper(isnull(tc.Categoria,'')) = upper('" & NormalizaTexto(cboCategoria.SelectedValue) & "') or "
                vvvFiltro = vvvFiltro & "upper(isnull(tt.Categoria,'')) = upper('" & NormalizaTexto(cboCategoria.SelectedValue) & "') or "
                vvvFiltro = vvvFiltro & "upper(isnull(tp.Categoria,'')) = upper('" & NormalizaTexto(cboCategoria.SelectedValue) & "')) "

                vvvFiltroU = vvvFiltroU & " and ("
                vvvFiltroU = vvvFiltroU & "upper(isnull(tc.Categoria,'')) = upper('" & NormalizaTexto(cboCategoria.SelectedValue) & "') or "
                vvvFiltroU = vvvFiltroU & "upper(isnull(tt.Categoria,'')) = upper('" & NormalizaTexto(cboCategoria.SelectedValue) & "') or "
                vvvFiltroU = vvvFiltroU & "upper(isnull(tp.Categoria,'')) = upper('" & NormalizaTexto(cboCategoria.SelectedValue) & "')) "
            End If

            'Situación Civil
            If cboSituacion.SelectedIndex >= 0 Then
                ' Situación adds its group on ECivil.
                vvvFiltro = vvvFiltro & " and ("
                vvvFiltro = vvvFiltro & "upper(isnull(tc.ECivil,'')) = upper('" & NormalizaTexto(cboSituacion.SelectedValue) & "') or "
                vvvFiltro = vvvFiltro & "upper(isnull(tt.ECivil,'')) = upper('" & NormalizaTexto(cboSituacion.SelectedValue) & "') or "
                vvvFiltro = vvvFiltro & "upper(isnull(tp.ECivil,'')) = upper('" & NormalizaTexto(cboSituacion.SelectedValue) & "')) "

                vvvFiltroU = vvvFiltroU & " and ("
                vvvFiltroU = vvvFiltroU & "upper(isnull(tc.ECivil,'')) = upper('" & NormalizaTexto(cboSituacion.SelectedValue) & "') or "
                vvvFiltroU = vvvFiltroU & "upper(isnull(tt.ECivil,'')) = upper('" & NormalizaTexto(cboSituacion.SelectedValue) & "') or "
                vvvFiltroU = vvvFiltroU & "upper(isnull(tp.ECivil,'')) = upper('" & NormalizaTexto(cboSituacion.SelectedValue) & "')) "
            End If

            'Oficina
            If cboTienda.SelectedIndex >= 0 Then
                ' The cboTienda selection filters the Oficina column of the three contact tables.
                vvvFiltro = vvvFiltro & " and ("
                vvvFiltro = vvvFiltro & "upper(isnull(tc.Oficina,'')) = upper('" & NormalizaTexto(cboTienda.SelectedValue) & "') or "
                vvvFiltro = vvvFiltro & "upper(isnull(tt.Oficina,'')) = upper('" & NormalizaTexto(cboTienda.SelectedValue) & "') or "
                vvvFiltro = vvvFiltro & "upper(isnull(tp.Oficina,'')) = upper('" & NormalizaTexto(cboTienda.SelectedValue) & "')) "

                vvvFiltroU = vvvFiltroU & " and ("
                vvvFiltroU = vvvFiltroU & "upper(isnull(tc.Oficina,'')) = upper('" & NormalizaTexto(cboTienda.SelectedValue) & "') or "
                vvvFiltroU = vvvFiltroU & "upper(isnull(tt.Oficina,'')) = upper('" & NormalizaTexto(cboTienda.SelectedValue) & "') or "
                vvvFiltroU = vvvFiltroU & "upper(isnull(tp.Oficina,'')) = upper('" & NormalizaTexto(cboTienda.SelectedValue) & "')) "
            End If
        End If

        'FIN FILTROS PARCIALES

        If vvvFiltro <> "" Then
            ' vSqlLista holds the filtered SELECT without any ORDER BY. The ordering and paging
            ' clause in vSqlOrden must be appended after it.
            vSqlLista = vSQL & vvvFiltro
        Else
            vSqlLista = vSQL
        End If

        'Ultimos filtros 
        MiDir = MiRutaAplicacion & "sqlListaOrden.txt"
        ' When sqlListaOrden.txt exists, its text replaces the whole ORDER BY/OFFSET clause as
        ' written, with no placeholder replacement.
        If compruebaFichero(MiDir) Then
            Dim objReader As New System.IO.StreamReader(MiDir, System.Text.Encoding.Default)
            vSqlOrden = objReader.ReadToEnd()
            objReader.Close()
            objReader.Dispose()
        Else
            ' vPantalla is a zero-based page index, and negative values are clamped to 0. vMinimo
            ' is the number of rows to skip: index 2 gives 100, so rows 101–150 are fetched.
            If vPantalla < 0 Then vPantalla = 0
            Dim vMinimo As Long = vPantalla * 50
            'By Default
            vSqlOrden = " ORDER BY t0.Dia,t0.Orden,t0.ID "
            vSqlOrden = vSqlOrden & " OFFSET " & fsqEntero(vMinimo) & " ROWS"
            vSqlOrden = vSqlOrden & " FETCH NEXT 50 ROWS ONLY"
        End If

        'Paginación: Sólo si cambia el filtro, reinicio las páginas a partir de la 1 (con tag..)
        If cboPagina.Tag <> "." Then
            ' The count repeats the main query's contact joins and WHERE clause, so the tc/tt/tp
            ' references inside vvvFiltro still resolve. Resultados is not joined because no
            ' filter refers to t1.
            vSQL = "select count(t0.id) as n from listatrabajo AS T0 with(nolock)  "
            vSQL = vSQL & " left join Clientes tc with(nolock) on t0.contactotipo='C' and t0.Contactoid=tc.id"
            vSQL = vSQL & " left join Contactos tt with(nolock) on t0.contactotipo='T' and t0.Contactoid=tt.id"
            vSQL = vSQL & " left join Potenciales tp with(nolock) on t0.contactotipo='P' and t0.Contactoid=tp.id"
            vSQL = vSQL & " WHERE "
            vSQL = vSQL & " Campana=" & preTexto(vvvUsuCampana)
            vSQL = vSQL & " and Lista=" & preTexto(vvvUsuLista)
            If vvvUsuPerfil = vvvPerfilOperador Then
                vSQL = vSQL & " and (Operador='*' or Operador=" & preTexto(vvvUsu) & ")   "
            End If
            If vvvFiltro <> "" Then vSQL = vSQL & vvvFiltro
            'Acortar
            If cboTodos.Text = "Todos" Then
            Else
                vSQL = vSQL & " and "
                ' When vvvEntorno is "0", the one-argument isnull form is used, combined with an
                ' OR. Otherwise the two-argument form counts NULL attempts as 0. For example, with
                ' vIntentos = 3, a NULL attempt count passes as 0 and a count of 3 is excluded.
                If vvvEntorno = "0" Then
                    vSQL = vSQL & " (isnull(t0.Intentos) or t0.intentos"
                Else
                    vSQL = vSQL & " (isnull(t0.Intentos,0)"
                End If
                vSQL = vSQL & "<" & fsqEntero(vIntentos) & ") "
                vSQL = vSQL & " and t0.Cerrado<>" & vvvTrue
            End If
            ' The count query returns one row with column N. NoNulosN reads it, and an empty
            ' result falls back to 0 on the next branch.
            Dim Tabla As DataTable = ObtenerDatos(vSQL)
            If Tabla.Rows.Count > 0 Then
                vRegTot = NoNulosN(Tabla.Rows(0).Item("N"))
            Else
                vRegTot = 0
            End If
            Tabla.Dispose()
            ' The selector is cleared before refilling, so page numbers from an earlier filter do
            ' not remain.
            cboPagina.Items.Clear()
            'Obtener las páginas
            If vRegTot > 50 Then
                ' This computes the number of pages rounded up. 120 records give 2.4, plus 1 for
                ' the remainder is 3.4, and Int makes 3. Exactly 100 gives 2.0 with no remainder,
                ' so 2. 51 gives 1.02 plus 1, so 2.
                Dim vPaginas As Single = vRegTot / 50
                If vRegTot Mod 50 > 0 Then vPaginas = vPaginas + 1
                vPaginas = Int(vPaginas)
                If vPaginas > 1 Then
                    For f As Long = 1 To vPaginas
                        cboPagina.Items.Add(f.ToString)
                    Next f
                Else
                    cboPagina.Items.Add("1")
                End If
            Else
                ' Any total from 0 to 50 still lists page "1", so the selector always has at least
                ' one entry.
                cboPagina.Items.Add("1")
            End If
            ' Resetting Tag to "" means the next call recounts, unless something sets "." first.
            cboPagina.Tag = ""
            ' The label shows the total computed above, formatted by fsqEntero.
            lblRegistros.Text = fsqEntero(vRegTot) & " Registros "
        End If
    End Sub

End Class

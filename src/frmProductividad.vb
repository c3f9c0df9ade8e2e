''' <summary>
''' Builds and shows a productivity summary from the sqProductividadN view in Grid, filtered by
''' campaign, list, operator and a date range and grouped by the level picked in cboNivel. Loading
''' fills campaigns, then lists, then operators, and each combo change reloads the combos below it
''' so the filters stay consistent. PresentaDatos composes the SELECT, keeps it in vConsulta for
''' printing and restores saved column widths. Grid.Tag works as a lock flag: while it is not empty,
''' width changes made by rebinding are not written back to the saved settings.
''' </summary>
Public Class frmProductividad
    ''' <summary>
    ''' Last query run by PresentaDatos; printing requires it to be non-empty and runs it again, so
    ''' the printout uses the same filters and grouping as the grid.
    ''' </summary>
    Dim vConsulta As String = ""

    ''' <summary>
    ''' Lists depend on the chosen campaign, so the list source is replaced only when the campaign
    ''' has a value and a valid index; otherwise the campaign value is set to the marker "&gt;&lt;"
    ''' and the list keeps its previous source.
    ''' </summary>
    Private Sub CargarListas()
        With Me.cboLista
            If Not IsNothing(Me.cboCampana.SelectedValue) Then
                If Me.cboCampana.SelectedIndex >= 0 Then
                    .DataSource = ListasconN(Me.cboCampana.SelectedValue.ToString, False)
                Else
                    Me.cboCampana.SelectedValue = "><"
                End If
            Else
                Me.cboCampana.SelectedValue = "><"
            End If
            .DisplayMember = "Descripcion"
            .ValueMember = "Codigo"
            .ResetText()
            ' After ResetText, an empty SelectedValue leaves no list preselected, so PresentaDatos
            ' finds no list value and adds no list condition.
            .SelectedValue = ""
        End With
        ' Closes the chain campaign, list, operator so operators are reloaded whenever the list
        ' source changes.
        CargarOperadores()
    End Sub

    Private Sub CargarCampanas()
        With Me.cboCampana
            ' Binding the source can raise SelectedIndexChanged, which runs CargarListas before
            ' DisplayMember and ValueMember are set; the guards in CargarListas and
            ' CargarOperadores absorb that early call.
            .DataSource = CampanasconN(False, False, "")
            .DisplayMember = "Descripcion"
            .ValueMember = "Codigo"
            .ResetText()
            .SelectedValue = ""
        End With
    End Sub

    ''' <summary>
    ''' Operators are fetched by campaign only, yet both a campaign value and a list value are
    ''' required; with either missing the operator combo keeps whatever it held before.
    ''' </summary>
    Private Sub CargarOperadores()
        If IsNothing(Me.cboCampana) Then Exit Sub
        If IsNothing(Me.cboCampana.SelectedValue) Then Exit Sub
        If IsNothing(Me.cboLista) Then Exit Sub
        If IsNothing(Me.cboLista.SelectedValue) Then Exit Sub

        With Me.cboOperador
            .DataSource = OperadoresconN(Me.cboCampana.SelectedValue.ToString, True)
            .DisplayMember = "Nombre"
            .ValueMember = "Codigo"
            .ResetText()
            .SelectedValue = ""
        End With
    End Sub

    Private Sub frmProductividad_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' An empty Tag lets Grid_ColumnWidthChanged save widths; the order of the three loads
        ' follows the dependency of each combo on the one above it.
        Me.Grid.Tag = ""
        CargarCampanas()
        CargarListas()
        CargarOperadores()
    End Sub

    Private Sub cboCampana_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCampana.SelectedIndexChanged
        CargarListas()
    End Sub

    Private Sub cboLista_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLista.SelectedIndexChanged
        CargarOperadores()
    End Sub

    ' Campos para generar la tabla
    Private Function CamposRegilla() As String

        ' Builds a field list for the select clause by level name; with vvvEntorno "0" the date is
        ' formatted with format(...,'dd/mm/yyyy'), otherwise with convert style 103, which gives
        ' the same dd/mm/yyyy text in SQL Server.
        Dim Qlinea As String = "" ' Agrupamiento
        Dim Glinea As String = "" ' GROUPS

        Select Case Me.cboNivel.Text
            Case "Fecha,Campaña" ' Estamos ok
                If vvvEntorno = "0" Then
                    Qlinea = Qlinea & "format(t0.Fecha,'dd/mm/yyyy') as Fecha "
                Else
                    Qlinea = Qlinea & "distinct(convert(varchar(10),t0.Fecha,103)) as Fecha "
                End If
                Qlinea = Qlinea & ",distinct(tc.Descripcion) as [Campaña] "

            Case "Fecha,Campaña,Lista" ' Estamos ok
                If vvvEntorno = "0" Then
                    Qlinea = Qlinea & "format(t0.Fecha,'dd/mm/yyyy') as Fecha"
                Else
                    Qlinea = Qlinea & "distinct(convert(varchar(10),t0.Fecha,103)) as Fecha "
                End If

                Qlinea = Qlinea & ",distinct(tc.Descripcion) as [Campaña] "
                Qlinea = Qlinea & ",distinct(tl.Descripcion) as [Lista] "

            Case "Hora" ' Estamos ok
                Qlinea = Qlinea & "Hour(t0.Fecha) as Hora "

            Case "Mes" ' Estamos ok
                Qlinea = Qlinea & "Month(t0.Fecha) as Mes "

            Case "Operador" ' Estamos ok
                Qlinea = Qlinea & "t0.Operador as COperador,tope.Nombre as [Operador]"

            ' Levels not matched above get only the formatted date column.
            Case Else
                If vvvEntorno = "0" Then
                    Qlinea = Qlinea & "format(t0.Fecha,'dd/mm/yyyy') as Fecha"
                Else
                    Qlinea = Qlinea & "distinct(convert(varchar(10),t0.Fecha,103)) as Fecha"
                End If

        End Select

        Return Qlinea
    End Function

    Private Function CamposGrupo() As String
        Dim Glinea As String ' Aquí no se usa
        Return Glinea
    End Function

    ' Esto generará las filas: Agrupado este caso por fecha
    Private Function NivelAgrupamiento() As String

        ' Starts from the join condition between t0 and ta so that each later condition can be
        ' added with a leading " and".
        Dim Nagrupar As String = " and t0.ID=ta.ID "

        Select Case Me.cboNivel.Text
            Case "Fecha" ' Estamos ok
                ' Date bounds apply only at the "Fecha" level and only when chkTodo is unchecked;
                ' checking it removes every date limit.
                If chkTodo.Checked = False Then
                    If IsDate(Me.Fecha.SelectionStart) And IsDate(Me.Fecha.SelectionEnd) Then
                        Nagrupar += " and ta.Fecha between " & FecSqlDesde(Me.Fecha.SelectionStart) & " and " & FecSqlHasta(Me.Fecha.SelectionEnd)
                    Else
                        If IsDate(Me.Fecha.SelectionStart) Then
                            Nagrupar += " and ta.Fecha >= " & FecSqlDesde(Me.Fecha.SelectionStart)
                        Else
                            If IsDate(Me.Fecha.SelectionEnd) Then
                                Nagrupar += " and ta.Fecha <= " & FecSqlDesde(Me.Fecha.SelectionEnd)
                            End If
                        End If
                    End If
                End If
            Case "Fecha,Campaña" ' Estamos ok
            Case Else
        End Select

        Return Nagrupar
    End Function

    Private Function TipoObjetivo() As String
        Dim Tlinea As String
        Return Tlinea
    End Function

    ''' <summary>
    ''' Builds the query in three parts (group columns, fixed sums, filters plus group by) and binds
    ''' the result to Grid; the level text selects one branch in each of the two Select Case blocks.
    ''' </summary>
    Private Sub PresentaDatos()
        Dim strSQL As String = ""
        Dim vCampana As String = ""
        Dim vLista As String = ""
        Dim vOp As String = ""
        Dim FecDesde As String = ""

        ' A missing selection leaves the filter value empty, and both empty and "*" mean no filter
        ' for that field below.
        If Not IsNothing(Me.cboCampana.SelectedValue) Then
            vCampana = Me.cboCampana.SelectedValue.ToString
        End If
        If Not IsNothing(Me.cboLista.SelectedValue) Then
            vLista = Me.cboLista.SelectedValue.ToString
        End If
        If Not IsNothing(Me.cboOperador.SelectedValue) Then
            vOp = Me.cboOperador.SelectedValue.ToString
        End If

        ' Taking .Date drops the time part, so the range below compares whole days.
        Dim FechD As Date = Me.Fecha.SelectionStart.Date
        Dim FechH As Date = Me.Fecha.SelectionEnd.Date

        strSQL = "SELECT "
        '-- Detalle de los campos a emstrar por nivel de agrupamiento
        '-- Simepre requerirá un separador por coma
        '-- Los cambios de línea aquí no son necesarios, pero pueden ayudar a la legibilidad.
        ' Y siempre agregar un blanco entre campo y coma

        '-- Nov 02
        '-- Agregar un nivel de agrupamaiento o niveles de agrupamiento para Totales
        '-- Permitir ver: por fecha , por campaña por fecha por campaña por lista por fecha ..
        Select Case Me.cboNivel.Text
            ' Each fragment ends with a comma because the sum columns follow directly. The key
            ' strings here must match those in the group by block further down; a level added to
            ' only one block falls to that block's Case Else and the two clauses no longer agree.
            Case "Fecha, Campaña"
                strSQL += "Fecha,[Nombre Campaña],"
            Case "Fecha, Campaña, Lista"
                strSQL += "Fecha,[Nombre Campaña],[Nombre Lista],"
            Case "Fecha, Operador" ' No usaría campaña aquí
                strSQL += "Fecha,[Nombre Operador], "

            Case "Campaña"
                strSQL += "[Nombre Campaña],"
            Case "Campaña, Lista"
                strSQL += "[Nombre Campaña],[Nombre Lista],"
            Case "Campaña, Fecha"
                strSQL += "[Nombre Campaña],FECHA,"

            Case "Lista"
                strSQL += "[Nombre Lista],"
            Case "Lista, Campaña"
                strSQL += "[Nombre Lista],[Nombre Campaña],"
            Case "Lista, Fecha"
                strSQL += "[Nombre Lista],Fecha,"

            Case "Operador"
                strSQL += "[Nombre Operador],"
            Case "Operador, Fecha"
                strSQL += "[Nombre Operador], Fecha,"
            Case "Operador, Campaña"
                strSQL += "[Nombre Operador], [Nombre Campaña],"
            Case "Operador, Campaña, Lista"
                strSQL += "[Nombre Operador], [Nombre Campaña], [Nombre Lista],"
            Case "Operador, Lista"
                strSQL += "[Nombre Operador], [Nombre Lista],"

            ' Style 108 gives hh:mi:ss and varchar(2) keeps only the hour, so "14:35:20" becomes
            ' "14" and rows group per hour.
            Case "Hora"
                strSQL += "convert(varchar(2),Fecha,108) as [Hora],"
            Case "Hora, Operador"
                ' Plain varchar keeps the full hh:mi:ss text. The group by further down uses
                ' varchar(30), which yields the same text for grouping.
                strSQL += "convert(varchar,Fecha,108) as [Hora],[Nombre Operador],"
            Case "Hora, Campaña"
                strSQL += "convert(varchar,Fecha,108) as [Hora],[Nombre Campaña],"
            Case "Hora, Operador, Campaña"
                strSQL += "convert(varchar,Fecha,108) as [Hora],[Nombre Operador],[Nombre Campaña],"
            Case "Hora, Campaña, Operador"
                strSQL += "convert(varchar,Fecha,108) as [Hora],[Nombre Campaña],[Nombre Operador],"
            Case Else
                strSQL += "Fecha,"
        End Select

        ' These totals are the same for every level; only the leading group columns change.
        strSQL += "sum(Contactados) as [Contactados], "
        strSQL += "sum(Ventas) as [Ventas], "
        strSQL += "sum(LEADs) as [LEADs],"
        strSQL += "sum([Sin Respuesta]) as [Sin Respuesta], "
        strSQL += "sum([NO Interesa]) as [NO Interesa],"
        strSQL += "sum([Robinson]) as [Robinson],"
        strSQL += "sum(Agenda) as [Agenda]"

        strSQL += " from sqProductividadN "
        ' An always-true condition for non-null dates, so each optional filter can be appended
        ' starting with "and".
        strSQL += " WHERE Fecha=Fecha "
        strSQL += " " ' Seleccionar las FILAS
        ' Filtrar por campaña/lista/operador
        If vCampana <> "" And vCampana <> "*" Then
            strSQL += "and [campaña]=" & preTexto(vCampana)
        End If
        If vLista <> "" And vLista <> "*" Then
            strSQL += "and Lista=" & preTexto(vLista)
        End If
        If vOp <> "" And vOp <> "*" Then
            strSQL += "and Operador=" & preTexto(vOp)
        End If

        If chkTodo.Checked = False Then
            If IsDate(FechD) And IsDate(FechH) Then
                If FechH >= FechD Then
                    ' Both sides are turned into ISO yyyy-mm-dd text (style 126), where text order
                    ' equals date order, and both ends are inclusive, so a range whose start
                    ' equals its end returns that whole day. If the end is before the start, no
                    ' date filter is added.
                    strSQL += " and convert(nvarchar(30),CAST(fecha AS DATE),126)>= convert(nvarchar(30),CAST(" & FecSqlDesde(FechD) & " AS DATE),126) and convert(nvarchar(30),CAST(fecha AS DATE),126)<= convert(nvarchar(30),CAST(" & FecSqlHasta(FechH) & " AS DATE),126)"
                End If
            End If
        End If

        '-- Agregar un nivel de agrupamaiento o niveles de agrupamiento para Totales
        '-- Permitir ver: por fecha , por campaña por fecha por campaña por lista por fecha ..
        Select Case Me.cboNivel.Text
            ' Example: "Operador, Campaña" produces SELECT [Nombre Operador], [Nombre Campaña],
            ' sums ... group by and order by those same two columns.
            Case "Fecha, Campaña"
                strSQL += "group by Fecha,[Nombre Campaña] order BY FECHA,[Nombre Campaña] "
            Case "Fecha, Campaña, Lista"
                strSQL += "group by Fecha,[Nombre Campaña],[Nombre Lista] order BY FECHA, [Nombre Campaña], [Nombre Lista] "
            Case "Fecha, Operador" ' No usaría campaña aquí
                strSQL += "group by Fecha,[Nombre Operador] order BY FECHA, [Nombre Operador] "

            Case "Campaña"
                strSQL += "group by [Nombre Campaña] order BY [Nombre Campaña] "
            Case "Campaña, Lista"
                strSQL += "group by [Nombre Campaña],[Nombre Lista] order BY [Nombre Campaña],[Nombre Lista] "
            Case "Campaña, Fecha"
                strSQL += "group by [Nombre Campaña],Fecha order BY [Nombre Campaña],FECHA "

            Case "Lista"
                strSQL += "group by [Nombre Lista] order BY [Nombre Lista] "
            Case "Lista, Campaña"
                strSQL += "group by [Nombre Lista],[Nombre Campaña] order BY [Nombre Lista],[Nombre Campaña] "
            Case "Lista, Fecha"
                strSQL += "group by [Nombre Lista],Fecha order BY [Nombre Lista],Fecha "

            Case "Operador"
                strSQL += "group by [Nombre Operador] order BY [Nombre Operador] "
            Case "Operador, Fecha"
                strSQL += "group by [Nombre Operador], Fecha order BY [Nombre Operador],Fecha "
            Case "Operador, Campaña"
                strSQL += "group by [Nombre Operador], [Nombre Campaña] order BY [Nombre Operador], [Nombre Campaña] "
            Case "Operador, Campaña, Lista"
                strSQL += "group by [Nombre Operador], [Nombre Campaña], [Nombre Lista] order BY [Nombre Operador], [Nombre Campaña], [Nombre Lista] "
            Case "Operador, Lista"
                strSQL += "group by [Nombre Operador], [Nombre Lista] order BY [Nombre Operador], [Nombre Lista] "

            Case "Hora"
                strSQL += "group by convert(varchar(2),Fecha,108) order by [Hora]"
            Case "Hora, Operador"
                strSQL += "group by convert(varchar(30),Fecha,108),[Nombre Operador] order by [Hora],[Nombre Operador]"
            Case "Hora, Campaña"
                strSQL += "group by convert(varchar(30),Fecha,108),[Nombre Campaña] order by [Hora],[Nombre Campaña]"
            Case "Hora, Operador, Campaña"
                strSQL += "group by convert(varchar(30),Fecha,108),[Nombre Operador],[Nombre Campaña] order by [Hora],[Nombre Operador],[Nombre Campaña]"
            Case "Hora, Campaña, Operador"
                strSQL += "group by convert(varchar(30),Fecha,108),[Nombre Campaña],[Nombre Operador] order by [Hora],[Nombre Campaña],[Nombre Operador]"

            Case Else
                strSQL += "group by Fecha order BY FECHA "
        End Select

        ' Rebinding regenerates the columns and fires width changes; the non-empty Tag stops those
        ' from overwriting the saved widths.
        Me.Grid.Tag = "." ' Indicando que está bloqueado
        Me.Grid.DataSource = Nothing
        ' Repaints the emptied grid before the query runs.
        Me.Refresh()

        Me.Grid.DataSource = ObtenerDatos(strSQL)

        vConsulta = strSQL

        ' Saved widths come back as text, with "100" when none is stored; any failing column is
        ' skipped and the loop goes on to the next.
        On Error Resume Next
        For i As Integer = 0 To Me.Grid.Columns.Count - 1
            Me.Grid.Columns(i).Width = GetSetting(Me.Name, Me.Grid.Name, Me.Grid.Columns(i).Name, "100")
        Next
        ' Unlocks width saving now that the restored widths are in place.
        Me.Grid.Tag = "" ' Desbloqueada
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    Private Sub btnVideo_Click(sender As Object, e As EventArgs) Handles btnVideo.Click
        MostrarVideo(Me.Name, "-")
    End Sub

    Private Sub btnManual_Click(sender As Object, e As EventArgs) Handles btnManual.Click
        MostrarManual(Me.Name, "-")
    End Sub

    Private Sub btnInicio_Click_1(sender As Object, e As EventArgs) Handles btnInicio.Click
        PresentaDatos()
    End Sub

    Private Sub Grid_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles Grid.ColumnWidthChanged
        ' Only changes made by the user while the grid is unlocked are stored.
        If Me.Grid.Tag <> "" Then Exit Sub
        For i = 0 To Me.Grid.Columns.Count - 1
            ' Saves every column under the form name, grid name and column name, the same keys
            ' PresentaDatos reads back.
            SaveSetting(Me.Name, Me.Grid.Name, Me.Grid.Columns(i).Name, Me.Grid.Columns(i).Width.ToString)
        Next
    End Sub

    Private Sub Grid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellContentClick
    End Sub

    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        ' Printing needs a shown result with rows and columns, plus the query that produced it.
        If Me.Grid.RowCount <= 0 Then Exit Sub
        If Me.Grid.Columns.Count <= 0 Then Exit Sub
        If vConsulta = "" Then Exit Sub
        ' Runs the stored query again instead of reading the grid, so the printed table holds
        ' current data.
        Dim d As System.Data.DataTable = ObtenerDatos(vConsulta)

        Dim Qimp As New NorviNor.CRM.Impresion.Imprimir
        Dim strEntrada As String = ""
        ' The header text describes the date range or "all dates", the level and each non-empty
        ' combo, in the same order the filters were applied.
        If Me.chkTodo.Checked = True Then
            strEntrada = "Todas las Fechas "
        Else
            strEntrada = "Fechas (" & fmtFecha(Me.Fecha.SelectionStart) & "-" & fmtFecha(Me.Fecha.SelectionEnd) & ")"
        End If
        strEntrada += " Nivel (" & Me.cboNivel.Text & ")" & vbCrLf
        If Me.cboCampana.Text <> "" Then
            strEntrada += " Campaña:" & Me.cboCampana.Text
        End If
        If Me.cboLista.Text <> "" Then
            strEntrada += " Lista:" & Me.cboLista.Text
        End If
        If Me.cboOperador.Text <> "" Then
            strEntrada += " Operador:" & Me.cboOperador.Text
        End If
        Qimp.ImprimirGrid(vvvAplicacion, " Productividad", strEntrada, d, Me.Grid)
        ' The table is disposed after ImprimirGrid returns, since it was created only for this
        ' printout.
        d.Dispose()
        Qimp = Nothing
    End Sub
End Class

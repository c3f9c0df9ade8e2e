' Builds, loads and colours the work-list grid of frmLista and shows the day's productivity
' counters for the user's campaign and list. CargarGrid drives the flow: it picks an SQL builder
' (CargarSQLAdministrada here, CargarSQL otherwise) that leaves vSqlLista ending inside its WHERE
' clause, appends an optional pending-only filter and vSqlOrden, binds the result, and then calls
' EstadoLista to fill the counters and refresh vIntentos. Both grids share a Tag convention: while
' Tag is ".", widths are being set by code, and ColumnWidthChanged does not save them with
' SaveSetting. Selecting a row loads its note and the contact's action history into GridO.
Imports System.Data.SqlClient
Imports NorviNor.CRM.BC
Imports NorviNor.CRM.Definiciones

Partial Public Class frmLista
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Query for the administered mode: every work-list row assigned to the current user in the
    ''' current campaign and list, with the flag columns given the short aliases (C, SR, NO, R, A,
    ''' V, L, EF, EN, Cerrada) that the row colouring and EstaCerradaP read.
    ''' </summary>
    Private Sub CargarSQLAdministrada()
        Dim Sql As String
        vSqlOrden = ""
        Sql = "select t0.ID,t0.Duracion, "
        Sql = Sql & "t0.Telefono1 as [Teléfono], "
        Sql = Sql & "t0.Nombre, "
        Sql = Sql & "t0.Direccion as [Dirección],"
        Sql = Sql & "t0.cp as [C Postal], "
        Sql = Sql & "Poblacion as [Población],"
        Sql = Sql & "t0.Provincia ,t1.Descripcion as [Resultado], "
        Sql = Sql & "t0.Intentos as [Llamadas],"
        Sql = Sql & "t0.Contactado as [C],t0.SinRespuesta as [SR],t0.NoInteresa as [NO],t0.Robinson as [R], "
        Sql = Sql & "t0.Agenda as [A],t0.Venta as [V], t0.Led as [L], "
        Sql = Sql & "t0.ErrorFax as [EF], t0.ErrorNumero as [EN],"
        Sql = Sql & "t0.Cerrado as [Cerrada], "
        Sql = Sql & "t0.Nota, t0.ContactoID, T0.ContactoTipo, t0.Email "
        Sql = Sql & " from ListaTrabajo as t0 left join Resultados as T1 on t0.resultado=t1.codigo "
        Sql = Sql & " WHERE "
        Sql = Sql & " Campana=" & preTexto(vvvUsuCampana)
        Sql = Sql & " and Lista=" & preTexto(vvvUsuLista)
        Sql = Sql & " and Asignado=" & preTexto(vvvUsu)
        ' The ORDER BY is kept apart in vSqlOrden so that CargarGrid can still append " and ..."
        ' conditions to this WHERE clause.
        vSqlLista = Sql

        vSqlOrden = " ORDER BY t0.id "
        cboPagina.Tag = ""
        lblRegistros.Text = "<Admin>"
    End Sub
    ''' <summary>
    ''' Fills the counter labels from today's rows of sqproductividad. An operator sees only their
    ''' own rows and the target taken from the first row; other profiles get list-wide totals from
    ''' RegistrosLista and RegistrosCerrados.
    ''' </summary>
    Private Sub EstadoLista()
        Dim obd As DataTable, Sql As String
        Dim vNumContactados As Long, vPendientes As Long, vObjetivo As Long
        Dim vPorcentaje As Single
        ' The C menu is disabled for operators and enabled for every other profile.
        If vvvUsuPerfil = vvvPerfilOperador Then
            MenuC.Enabled = False
        Else
            MenuC.Enabled = True
        End If
        Sql = "select t0.*,t1.lld/t1.posiciones as [Objetivo],t1.intentos from sqproductividad t0 "
        Sql = Sql & " left join campanas t1 on t0.campaña=t1.codigo "
        ' Rows are matched by comparing the date formatted as dd/mm/yyyy (style 103) with today's
        ' date from FecSql.
        Sql = Sql & " where convert(nvarchar(10),fecha,103)=" & FecSql(StrConv(Now.Date, VbStrConv.None)) & " "
        Sql = Sql & " and Campaña='" & vvvUsuCampana & "' "
        Sql = Sql & " and Lista='" & vvvUsuLista & "' "
        If vvvUsuPerfil = vvvPerfilOperador Then
            Sql = Sql & " and Operador='" & vvvUsu & "' "
        End If
        obd = ObtenerDatos(Sql)
        ' When no productivity row exists for today, the labels are blanked and vObjetivo and
        ' vNumContactados stay 0. The pending figure then shows 0 with 0%.
        If obd.Rows.Count <> 0 Then
            If vvvUsuPerfil = vvvPerfilOperador Then
                vObjetivo = NoNulosN(obd.Rows(0).Item("Objetivo"))
                vNumContactados = NoNulos(obd.Rows(0).Item("Contactados"))
            Else
                vObjetivo = NoNulosN(RegistrosLista(vvvUsuCampana, vvvUsuLista))
                vNumContactados = NoNulosN(RegistrosCerrados(vvvUsuCampana, vvvUsuLista))
            End If
            lblNO.Text = fsqEntero(CStr(SumaColumna(obd, "No Interesa")))
            lblSIN.Text = fsqEntero(CStr(SumaColumna(obd, "Sin Respuesta")))
            lblRobinson.Text = fsqEntero(CStr(SumaColumna(obd, "Robinson")))
            lblAgendados.Text = fsqEntero(CStr(SumaColumna(obd, "Agenda")))
            lblVentas.Text = fsqEntero(CStr(SumaColumna(obd, "Ventas")))
            lblLEDs.Text = fsqEntero(CStr(SumaColumna(obd, "Leads")))
            If vvvUsuPerfil = vvvPerfilOperador Then
                lblCerrados.Text = fsqEntero(CStr(RegistrosCerrados(vvvUsuCampana, vvvUsuLista)))
            Else
                lblCerrados.Text = fsqEntero(RegistrosCerrados(vvvUsuCampana, vvvUsuLista))
            End If
            lblContactados.Text = fsqEntero(SumaColumna(obd, "Contactados"))
        Else
            lblNO.Text = ""
            lblSIN.Text = ""
            lblRobinson.Text = ""
            lblAgendados.Text = ""
            lblVentas.Text = ""
            lblLEDs.Text = ""
            lblCerrados.Text = ""
            lblContactados.Text = ""
        End If
        lblNRegistros.Text = fsqEntero(vObjetivo)
        ' vIntentos is refreshed here, after the grid query has already used its previous value,
        ' and EstaCerradaP reads it later.
        vIntentos = CampanasIntentos(vvvUsuCampana)
        vPendientes = vObjetivo - vNumContactados
        ' Example: a target of 200 with 150 contacted leaves 50 pending, which is 25%. The
        ' division is floating-point, and a target of 0 shows 0%.
        If vObjetivo <> 0 Then
            vPorcentaje = vPendientes / vObjetivo * 100
        Else
            vPorcentaje = 0
        End If
        lblPendientes.Text = fsqEntero(vPendientes) & "(" & fsqEntero(vPorcentaje) & ")%"
    End Sub
    ''' <summary>
    ''' Adds up one column over all rows, counting nulls as 0 through NoNulosN. An empty table gives
    ''' 0.
    ''' </summary>
    Private Function SumaColumna(ByVal obd As DataTable, ByVal vColumna As String) As Long
        Dim vSuma As Long = 0
        For Each vFila As DataRow In obd.Rows
            vSuma = vSuma + NoNulosN(vFila.Item(vColumna))
        Next
        Return vSuma
    End Function
    ''' <summary>
    ''' Reloads the grid. A form Tag of "." suppresses the reload entirely.
    ''' </summary>
    Friend Sub CargarGrid()
        Dim Sql As String
        If Me.Tag = "." Then
            Exit Sub
        End If
        Sql = vvvAplicacion
        If vvvAdminLlamadas Then
            CargarSQLAdministrada()
        Else
            CargarSQL()
        End If
        ' Operators also have their assigned campaign and list reloaded through
        ' CargarCampanaListaColaborador.
        If vvvUsuPerfil = vvvPerfilOperador Then
            CargarCampanaListaColaborador(vvvUsu)
        End If

        Sql = vSqlLista
        If cboTodos.Text <> "Todos" Then
            Sql = Sql & " and "
            ' Environment "0" uses the one-argument IsNull test combined with OR. The other branch
            ' uses the two-argument isnull that substitutes 0.
            If vvvEntorno = "0" Then
                Sql = Sql & " (isnull(t0.Intentos) or t0.intentos"
            Else
                Sql = Sql & " (isnull(t0.Intentos,0)"
            End If
            Sql = Sql & "<" & fsqEntero(vIntentos) & ") "
            Sql = Sql & " and t0.Cerrado<>" & vvvTrue
        End If
        Sql = Sql & vSqlOrden

        ' Tag "." keeps column-width events from saving widths while the grid is unbound and
        ' rebound.
        Grid.Tag = "."
        If Grid.Rows.Count > 0 Then
            Grid.DataSource = Nothing
            Grid.Refresh()
        End If
        CursorEspera()
        Grid.DataSource = ObtenerDatos(Sql)
        CursorDefecto()
        ' The final SQL, filter and order included, is kept in vConsulta.
        vConsulta = Sql
        If Grid.RowCount > 0 Then
            Grid.Columns("ID").Visible = False
            Grid.Columns("Duracion").Visible = False
            Grid.Columns("Nota").Visible = False
            ' The attempts column is shown only when BCListaTrabajo.VisibleIntentos allows it. ID,
            ' Duracion and Nota are always hidden.
            Grid.Columns("Llamadas").Visible = BCListaTrabajo.VisibleIntentos()
            Grid.Visible = True
        Else
            Grid.Visible = False
        End If
        Grid.Tag = ""


        If Grid.Rows.Count > 0 Then
            Posicionar()
            ' If the positioned row is marked "no interesa" and re-calling such rows is not
            ' allowed, calling is disabled and the method returns early, so EstadoLista and the
            ' focus call are skipped for this load.
            If Not vvvRellamadaNILista Then
                If NoNulosBool(Grid.CurrentRow.DataBoundItem.Item("NO")) Then
                    btnLlamar.Enabled = False
                    Exit Sub
                End If
            End If

        End If

        EstadoLista()
        Grid.Focus()
    End Sub
    ''' <summary>
    ''' Shared by both grids. Each manual resize saves the width of every column under the form
    ''' name, grid name and column name, so that Grids_DataBindingComplete can restore them.
    ''' </summary>
    Private Sub Grids_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles Grid.ColumnWidthChanged, GridO.ColumnWidthChanged
        Dim i As Integer
        If sender.Tag <> "" Then
            Exit Sub
        End If
        For i = 0 To sender.Columns.Count - 1
            SaveSetting(Me.Name, sender.Name, sender.Columns.Item(i).Name, sender.Columns.Item(i).Width.ToString)
        Next
    End Sub
    ''' <summary>
    ''' After each binding, column widths are restored from the saved settings (100 when none is
    ''' stored). The Tag is set to "." during the restore so the resize handler does not save widths
    ''' again.
    ''' </summary>
    Private Sub Grids_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles GridO.DataBindingComplete, Grid.DataBindingComplete
        Dim i As Integer
        sender.Tag = "."
        For i = 0 To sender.Columns.Count - 1
            sender.Columns.Item(i).Width = GetSetting(Me.Name, sender.Name, sender.Columns.Item(i).Name, "100")
        Next
        ' In the work grid each row is numbered from 1 in its header and coloured by its flags.
        ' The checks run in order and later ones overwrite earlier colours: C, then SR/EF/EN, NO,
        ' R, A, V and L. For example, a row with both C and V set ends up dark green.
        If sender.name = Grid.Name Then
            For i = 0 To Grid.Rows.Count - 1
                sender.Rows(i).HeaderCell.Value = (i + 1).ToString
                Grid.Rows(i).DefaultCellStyle.BackColor = Color.White
                Grid.Rows(i).DefaultCellStyle.Font = New Font(Grid.DefaultCellStyle.Font.Name.ToString, Grid.DefaultCellStyle.Font.Size, FontStyle.Regular)
                If NoNulosBool(Grid.Rows(i).DataBoundItem.Item("C")) Then
                    Grid.Rows(i).DefaultCellStyle.BackColor = Color.FromArgb(192, 255, 192)
                End If

                If NoNulosBool(Grid.Rows(i).DataBoundItem.Item("SR")) Or NoNulosBool(Grid.Rows(i).DataBoundItem.Item("EF")) Or NoNulosBool(Grid.Rows(i).DataBoundItem.Item("EN")) Then
                    Grid.Rows(i).DefaultCellStyle.BackColor = Color.FromArgb(224, 224, 224)
                End If

                If NoNulosBool(Grid.Rows(i).DataBoundItem.Item("NO")) Then
                    Grid.Rows(i).DefaultCellStyle.BackColor = Color.Silver
                End If
                If NoNulosBool(Grid.Rows(i).DataBoundItem.Item("R")) Then
                    Grid.Rows(i).DefaultCellStyle.BackColor = Color.Gray
                End If
                If NoNulosBool(Grid.Rows(i).DataBoundItem.Item("A")) Then
                    Grid.Rows(i).DefaultCellStyle.BackColor = Color.FromArgb(128, 255, 128)
                End If
                If NoNulosBool(Grid.Rows(i).DataBoundItem.Item("V")) Then
                    Grid.Rows(i).DefaultCellStyle.BackColor = Color.FromArgb(0, 192, 0)
                End If
                If NoNulosBool(Grid.Rows(i).DataBoundItem.Item("L")) Then
                    Grid.Rows(i).DefaultCellStyle.BackColor = Color.Gold
                End If
                ' Closed rows are shown in italics, whatever their colour.
                If NoNulosBool(Grid.Rows(i).DataBoundItem.Item("Cerrada")) Then
                    Grid.Rows(i).DefaultCellStyle.Font = New Font(Grid.DefaultCellStyle.Font.Name.ToString, Grid.DefaultCellStyle.Font.Size, FontStyle.Italic)
                End If
                ' A Duracion of -1 overrides every other colour with white text on black.
                ' EstaCerradaP also treats this value as closed.
                If NoNulosN(Grid.Rows(i).DataBoundItem.Item("Duracion")) = -1 Then
                    Grid.Rows(i).DefaultCellStyle.BackColor = Color.Black
                End If
                If NoNulosN(Grid.Rows(i).DataBoundItem.Item("Duracion")) = -1 Then
                    Grid.Rows(i).DefaultCellStyle.ForeColor = Color.White
                End If
            Next
        End If
        sender.Tag = ""
        ' The call button follows whether the work grid has any rows.
        If sender.name = Grid.Name Then
            If sender.rows.count > 0 Then
                btnLlamar.Enabled = True
            Else
                btnLlamar.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shows the action history of the selected row's contact. Nothing is loaded while the form is
    ''' hidden or when vvvNHis is set.
    ''' </summary>
    Private Sub LeerHistorico()
        If Not (Visible) Then
            Exit Sub
        End If
        If Definiciones.vvvNHis Then
            Exit Sub
        End If

        GridO.Tag = "."
        Dim vContactoID As Long = NoNulosN(Grid.CurrentRow.DataBoundItem.Item("ContactoID"))
        Dim vContactoTipo As String = NoNulos(Grid.CurrentRow.DataBoundItem.Item("ContactoTipo"))
        GridO.DataSource = Nothing
        ' Company and supervisor profiles see the contact's history across all campaigns and
        ' lists, passed as empty strings. Other profiles see only their current campaign and list.
        If vvvTipoPerfil = vvvPerfilEmpresa Or vvvTipoPerfil = vvvPerfilSupervisor Then
            GridO.DataSource = HistoricoAccionesID(vContactoID, vContactoTipo, "", "")
        Else
            GridO.DataSource = HistoricoAccionesID(vContactoID, vContactoTipo, vvvUsuCampana, vvvUsuLista)
        End If


        If GridO.Rows.Count > 0 Then
            GridO.Visible = True
            GridO.Columns.Item("ID").Visible = False
            GridO.Columns.Item("ColorEt").Visible = False
            GridO.Columns.Item("ColorPr").Visible = False
            GridO.Columns.Item("Importe").Visible = True
            GridO.Columns.Item("Importe").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' "c2" formats the amounts as currency with two decimals in the current culture.
            GridO.Columns.Item("Importe").DefaultCellStyle.Format = "c2"
            GridO.Columns.Item("Base").Visible = True
            GridO.Columns.Item("Base").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GridO.Columns.Item("Base").DefaultCellStyle.Format = "c2"
            GridO.Columns.Item("V").Visible = True
            GridO.Columns.Item("L").Visible = True
            GridO.Columns.Item("SR").Visible = True
            GridO.Columns.Item("Pedido").Visible = True
            GridO.Columns.Item("Pedido").DefaultCellStyle.Format = "n0"
            GridO.Columns.Item("Pedido").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GridO.Columns.Item("Duración").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            GridO.Columns.Item("Pedido").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End If
        GridO.Tag = ""
    End Sub
    ''' <summary>
    ''' Everything tied to the previous row is cleared first: history, selected ID, the amount panel
    ''' and the call button. This means an early exit leaves nothing stale on screen.
    ''' </summary>
    Private Sub Grid_SelectionChanged(sender As Object, e As EventArgs) Handles Grid.SelectionChanged
        GridO.Visible = False
        vIDLista = Nothing
        PanelImporte.Visible = False
        btnLlamar.Enabled = False
        GridO.DataSource = Nothing
        OcultarPanelImporte()
        If IsNothing(Grid) Then Exit Sub
        If IsNothing(Grid.CurrentRow) Then Exit Sub
        If IsNothing(Grid.Rows.Count <= 0) Then Exit Sub
        btnLlamar.Enabled = True
        ' The note and ID come from hidden columns of the bound row. vIDLista identifies the
        ' selected work-list entry.
        txtNota.Text = NoNulos(Grid.CurrentRow.DataBoundItem.Item("Nota"))
        vIDLista = NoNulos(Grid.CurrentRow.DataBoundItem.Item("ID"))
        LeerHistorico()
        PoneNota()
    End Sub
    Private Sub btnSalir_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Treats a row as finished when Duracion is -1, when any of C, Cerrada, NO, R, EF or EN is
    ''' set, or when its call count has reached vIntentos. For example, with vIntentos = 3, a row
    ''' with 3 calls returns True. SR, A, V or L alone do not finish a row.
    ''' </summary>
    Function EstaCerradaP(ByRef i As Long) As Boolean
        If NoNulosN(Grid.Rows(i).DataBoundItem.Item("Duracion")) = -1 Then
            Return True
        ElseIf NoNulosBool(Grid.Rows(i).DataBoundItem.Item("C")) Then
            Return True
        ElseIf NoNulosBool(Grid.Rows(i).DataBoundItem.Item("Cerrada")) Then
            Return True
        ElseIf NoNulosBool(Grid.Rows(i).DataBoundItem.Item("NO")) Then
            Return True
        ElseIf NoNulosBool(Grid.Rows(i).DataBoundItem.Item("R")) Then
            Return True
        ElseIf NoNulosBool(Grid.Rows(i).DataBoundItem.Item("EF")) Then
            Return True
        ElseIf NoNulosBool(Grid.Rows(i).DataBoundItem.Item("EN")) Then
            Return True
        ElseIf NoNulosN(Grid.Rows(i).DataBoundItem.Item("LLamadas")) >= vIntentos Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>The Robinson count links to the official Robinson list check of this campaign and list.</summary>
    Private Sub lblRobinson_Click(sender As Object, e As EventArgs) Handles lblRobinson.Click
        ' The campaign and list display names come from the Tag values of the header labels.
        ' Because the form is opened with Show, the list stays usable while it is open.
        Dim f As New frmRobinsonOficial With {.Campana = vvvUsuCampana, .Lista = vvvUsuLista, .CampanaNombre = lblNCampana.Tag, .ListaNombre = lblLista.Tag}
        f.Show()
    End Sub
End Class

Partial Public Class frmPanel
    Private components As System.ComponentModel.IContainer
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents Button1 As Button
    Friend WithEvents btnInforme As Button
    Friend WithEvents btnManual As Button
    Friend WithEvents btnVideo As Button
    Friend WithEvents numSegundos As NumericUpDown
    Friend WithEvents chkC As CheckBox
    Friend WithEvents chkLista As CheckBox
    Friend WithEvents chkOA As CheckBox
    Friend WithEvents chkOC As CheckBox
    Friend WithEvents Label1 As Label

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private Sub frmPanel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Six years, from five years back up to the current one.
        For a As Integer = Now.Year - 5 To Now.Year : cboAno.Items.Add(a.ToString) : Next
        cboAno.Text = Now.Year.ToString
        BC.Base.CargarCampanas(cboCampana)
        BC.Base.CargarColaboradores(cboOperador, "", "", "")
        ' Starting with no campaign or operator selected leaves those filters open; the -1 also
        ' makes cboCampana_SelectedIndexChanged return before loading lists.
        cboCampana.SelectedIndex = -1 : cboOperador.SelectedIndex = -1
        With cboSituaciones
            .DataSource = ObtenerDatos("select Codigo, Descripcion from Situaciones order by orden ")
            .DisplayMember = "Descripcion"
            .ValueMember = "Codigo"
            .SelectedIndex = -1
        End With
        ' The report type is saved under the product name and this form's name; Val turns a
        ' missing or non-numeric setting into 0.
        TiPoInforme.Value = Val(GetSetting(Application.ProductName, Me.Name, "Informe", "0"))
        ' The form opens on the year-to-date range of the chosen year; the activity grid only
        ' reloads if its panel is already visible.
        Mes_Click(Acum, e)
    End Sub

    Private Sub cboCampana_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCampana.SelectedIndexChanged
        If cboCampana.SelectedIndex < 0 Then Exit Sub
        BC.Base.CargarListas(cboLista, NoNulos(cboCampana.SelectedValue))
        cboLista.SelectedIndex = -1
    End Sub

    ''' <summary>A month label takes that month of the chosen year; Acum the year up to today.</summary>
    Private Sub Mes_Click(sender As Object, e As EventArgs) Handles Ene.Click, Feb.Click, Mar.Click, Abr.Click, May.Click, Jun.Click, Jul.Click, Ago.Click, Sep.Click, Oct.Click, Nov.Click, Dic.Click, Acum.Click
        ' A year box that is empty or not a number falls back to the current year.
        Dim y As Integer = If(Val(cboAno.Text) > 0, CInt(Val(cboAno.Text)), Now.Year)
        ' Acum, or any sender not in the month array, gives IndexOf -1, so m is 0.
        Dim m As Integer = Array.IndexOf({Ene, Feb, Mar, Abr, May, Jun, Jul, Ago, Sep, Oct, Nov, Dic}, sender) + 1
        Desde.Value = DateSerial(y, If(m > 0, m, 1), 1)
        ' Day 0 of the next month is the last day of month m: for m = 2 in a leap year,
        ' DateSerial(y, 3, 0) gives the 29th, and for m = 12 month 13 rolls into the next year, so
        ' the 31st of December comes back. With m = 0 the range ends today for the current year
        ' and on the 31st of December for past years.
        Hasta.Value = If(m > 0, DateSerial(y, m + 1, 0), If(y = Now.Year, Today, DateSerial(y, 12, 31)))
        ' Checking both pickers makes the range apply to the queries that test Checked.
        Desde.Checked = True
        Hasta.Checked = True
        If PanelActividad.Visible Then VerActividad()
    End Sub

    Private Sub VerActividad()
        ' Agrupacion is 4 for chkTDias whatever the other boxes say; otherwise chkC adds 1 and
        ' chkLista adds 2, so both together give 3.
        If chkTDias.Checked Then
            Agrupacion = 4
        Else
            Agrupacion = If(chkC.Checked, 1, 0) + If(chkLista.Checked, 2, 0)
        End If
        Dim dt As DataTable = DAOAcciones.Acciones_Get_for_Panel(Desde, Hasta, Agrupacion, cboCampana, cboLista, cboOperador, TiPoInforme.Value.ToString, IIf(chkComerciales.Checked, "S", ""))
        GridA.DataSource = dt
        ' The grid is bound first, so a Nothing result clears it but leaves the total labels as
        ' they were.
        If dt Is Nothing Then Exit Sub
        Dim c, l, v, sr As Double
        For Each r As DataRow In dt.Rows
            c += NoNulosN(r("Acciones")) : l += NoNulosN(r("Leads")) : v += NoNulosN(r("Ventas")) : sr += NoNulosN(r("SinRespuesta"))
        Next
        lblC.Text = c.ToString : lblL.Text = l.ToString : lblV.Text = v.ToString
        ' Percentages are taken over all actions: with c = 200, sr = 50 and l = 10 the labels read
        ' 75.00% and 5.00%, and the sales share works the same way; with no actions they are
        ' blanked instead of dividing by zero.
        lblCp.Text = If(c > 0, Format((c - sr) * 100 / c, "0.00") & "%", "")
        lblLp.Text = If(c > 0, Format(l * 100 / c, "0.00") & "%", "")
        lblVp.Text = If(c > 0, Format(v * 100 / c, "0.00") & "%", "")
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        PanelCuadro.Visible = False
        PanelActividad.Visible = True
        ' Any Tag other than "." lets the timer refresh; Timer1_Tick skips its reload while the
        ' Tag is ".".
        btnDetener.Tag = ""
        VerActividad()
        ' numSegundos is in seconds and Interval takes milliseconds, so 30 becomes 30000.
        Timer1.Interval = CInt(numSegundos.Value) * 1000
        Timer1.Start()
    End Sub

    Private Sub btnVerActividad_Click(sender As Object, e As EventArgs) Handles btnVerActividad.Click
        VerActividad()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If btnDetener.Tag <> "." Then VerActividad()
    End Sub

    Private Sub btnPipe_Click(sender As Object, e As EventArgs) Handles btnPipe.Click
        ' The timer stops first so it does not keep reloading the hidden activity grid.
        Timer1.Stop()
        PanelActividad.Visible = False
        PanelCuadro.Visible = True
        ' btnVer only runs its query while PanelCuadro is visible, so the panel must be shown
        ' before this click.
        btnVer.PerformClick()
    End Sub

    ''' <summary>Opportunities: the actions in a situation, with the situation's percentage.</summary>
    Private Sub btnVer_Click(sender As Object, e As EventArgs) Handles btnVer.Click, cboSituaciones.SelectedIndexChanged, chk0.CheckedChanged, chk100.CheckedChanged
        ' This also handles the situation combo and both check boxes, so changes made while the
        ' other panel is showing run no query.
        If Not PanelCuadro.Visible Then Exit Sub
        Dim q As String = "select a.Id, a.Fecha, a.Campana, a.Operador, a.ContactoTipo, a.ContactoID, s.Descripcion as [Situación], s.Porcentaje as [%], a.Nota " &
            "from Acciones a inner join Situaciones s on a.Situacion=s.Codigo where a.Fecha>=@d and a.Fecha<@h and (@c='' or a.Campana=@c) and (@s='' or a.Situacion=@s)"
        ' With chk0 unchecked, situations at 0% are dropped (a null percentage counts as 0); with
        ' chk100 unchecked, those at 100% or more are dropped.
        If Not chk0.Checked Then q &= " and isnull(s.Porcentaje,0)>0"
        If Not chk100.Checked Then q &= " and isnull(s.Porcentaje,0)<100"
        ' An unchecked picker widens that end of the range to a far bound. @h is the day after
        ' Hasta because the test is a.Fecha<@h, which keeps every time on the Hasta day. Empty
        ' campaign or situation parameters match all rows through the @c='' and @s='' tests.
        Grid.DataSource = SqlTabla(q & " order by a.Fecha", Prm("@d", If(Desde.Checked, Desde.Value.Date, #1/1/1900#)), Prm("@h", If(Hasta.Checked, Hasta.Value.Date.AddDays(1), #1/1/2999#)),
                                   Prm("@c", NoNulos(cboCampana.SelectedValue)), Prm("@s", NoNulos(cboSituaciones.SelectedValue)))
    End Sub

    Private Sub btnVentas_Click(sender As Object, e As EventArgs) Handles btnVentas.Click
        ' The grouping code is "F" when chkTDias is checked; otherwise it is "O" followed by "C"
        ' and/or "L", so both boxes give "OCL".
        Dim g As String = If(chkTDias.Checked, "F", "O" & If(chkC.Checked, "C", "") & If(chkLista.Checked, "L", ""))
        Grid.DataSource = DAOAcciones.AccionesGetForPanelDirect(Desde, Hasta, g, cboCampana, cboLista, cboOperador, TiPoInforme.Value.ToString, IIf(chkComerciales.Checked, "S", ""))
    End Sub

    ''' <summary>Sales of the chosen year by month (Esperado adds the month's open opportunities).</summary>
    Private Sub btnPrevision_Click(sender As Object, e As EventArgs) Handles btnPrevision.Click, chkEsperado.CheckedChanged
        Dim y As Integer = If(Val(cboAno.Text) > 0, CInt(Val(cboAno.Text)), Now.Year)
        ' @m = 0 keeps every month of the year.
        Dim q As String = "select month(PedidoFe) as Mes, count(Id) as Pedidos, sum(Base) as Ventas from Ventas where year(PedidoFe)=@y and (@c='' or Campana=@c) and (@m=0 or month(PedidoFe)=@m) group by month(PedidoFe) order by month(PedidoFe)"
        ' Esperado counts the actions of the same year and month whose situation percentage is
        ' from 1 to 99; the subquery takes its month from each grouped row.
        If chkEsperado.Checked Then q = q.Replace("sum(Base) as Ventas", "sum(Base) as Ventas, (select count(a.Id) from Acciones a inner join Situaciones s on a.Situacion=s.Codigo where year(a.Fecha)=@y and month(a.Fecha)=month(Ventas.PedidoFe) and isnull(s.Porcentaje,0) between 1 and 99) as Esperado")
        ' No selection (-1) and index 0 both send 0; index k filters month k.
        Dim dt As DataTable = SqlTabla(q, Prm("@y", y), Prm("@c", NoNulos(cboCampana.SelectedValue)), Prm("@m", Math.Max(cboMes.SelectedIndex, 0)))
        Grid2.DataSource = dt
        ' The chart is only filled when it has a series to hold the points.
        If dt Is Nothing OrElse Chart1.Series.Count = 0 Then Exit Sub
        Chart1.Series(0).Points.Clear()
        For Each r As DataRow In dt.Rows : Chart1.Series(0).Points.AddXY(NoNulosN(r("Mes")), NoNulosN(r("Ventas"))) : Next
    End Sub

    Private Sub Grid_SelectionChanged(sender As Object, e As EventArgs) Handles Grid.SelectionChanged
        ' Only grids that carry ContactoID, such as the one btnVer fills, can open a contact or an
        ' action.
        btnFicha.Visible = Grid.CurrentRow IsNot Nothing AndAlso Grid.Columns.Contains("ContactoID")
        btnEditar.Visible = btnFicha.Visible
    End Sub

    Private Sub btnFicha_Click(sender As Object, e As EventArgs) Handles btnFicha.Click, Grid.DoubleClick
        If Grid.CurrentRow Is Nothing OrElse Not Grid.Columns.Contains("ContactoID") Then Exit Sub
        Dim f As New frmFicha1
        f.AbrirFicha(NoNulosN(Grid.CurrentRow.DataBoundItem("ContactoID")), NoNulos(Grid.CurrentRow.DataBoundItem("ContactoTipo")), False)
    End Sub

    Private Sub btnEditar_Click(sender As Object, e As EventArgs) Handles btnEditar.Click
        If Grid.CurrentRow Is Nothing OrElse Not Grid.Columns.Contains("Id") Then Exit Sub
        Acciones.clsAccion.Editar(NoNulosN(Grid.CurrentRow.DataBoundItem("Id")))
        ' Requerying shows the edited action; it does nothing unless PanelCuadro is visible.
        btnVer.PerformClick()
    End Sub

    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        Dim a As New Acciones.clsAccion
        ' Without a selected row or a ContactoID column the id is 0, and the contact type falls
        ' back to vvvTipoContacto.
        Dim id As Long = If(Grid.CurrentRow IsNot Nothing AndAlso Grid.Columns.Contains("ContactoID"), NoNulosN(Grid.CurrentRow.DataBoundItem("ContactoID")), 0)
        a.NuevaAccion(id, If(id > 0, NoNulos(Grid.CurrentRow.DataBoundItem("ContactoTipo")), vvvTipoContacto), 0, 0, False, vvvAplicacion)
    End Sub

    Private Sub btnPDF_Click(sender As Object, e As EventArgs) Handles btnPDF.Click
        ' Prints whichever of the two grids is on the visible panel; TryCast yields Nothing when
        ' its source is not a DataTable.
        Dim g As DataGridView = If(PanelActividad.Visible, GridA, Grid)
        Dim imp As New Impresion.Imprimir
        imp.ImprimirGrid(vvvAplicacion, Text, Desde.Text & " - " & Hasta.Text, TryCast(g.DataSource, DataTable), g)
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    Private Sub Grid_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles Grid.ColumnWidthChanged, Grid2.ColumnWidthChanged, GridA.ColumnWidthChanged
        ' Widths are stored per form, grid and column, the same keys Grid_DataBindingComplete
        ' reads back.
        SaveSetting(Me.Name, CType(sender, DataGridView).Name, e.Column.Name, e.Column.Width.ToString)
    End Sub

    ''' <summary>Restores saved widths and hides the grouping columns the query left empty.</summary>
    Private Sub Grid_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles Grid.DataBindingComplete, Grid2.DataBindingComplete, GridA.DataBindingComplete
        Dim g As DataGridView = sender
        For Each c As DataGridViewColumn In g.Columns
            ' The current width is the default when nothing is saved; setting Width raises
            ' Grid_ColumnWidthChanged, which writes the same value back.
            c.Width = CInt(Val(GetSetting(Me.Name, g.Name, c.Name, c.Width.ToString)))
            ' An empty grid shows all columns; otherwise a column stays visible only if at least
            ' one row has a non-empty NoNulos value in it.
            c.Visible = g.Rows.Count = 0 OrElse g.Rows.Cast(Of DataGridViewRow).Any(Function(r) NoNulos(r.Cells(c.Index).Value) <> "")
        Next
    End Sub
End Class

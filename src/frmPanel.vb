' Shows grouped action figures in GridA and lets the user drill into them, run a report, copy the
' grid or stop Timer1. Double-clicking a row builds a SQL query over the Acciones table. The row's
' key columns filter it according to Agrupacion, and the date controls add a date filter. The
' query text goes to a new frmPanelS through btnVer.Tag. Closing the form brings the menu form
' back to the front and saves the chosen report type. btnInforme gathers the combo and date
' selections and hands them to BCInformes.CargaInforme.
Imports System.ComponentModel
Partial Public Class frmPanel
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chooses which row columns filter the detail query: 0 filters on operator, 1 on campaign and
    ''' operator, 2 on list and operator, 3 or 5 on all three, and 4 on the row's date only. Any
    ''' other value adds no key filter.
    ''' </summary>
    Dim Agrupacion As Integer
    Friend WithEvents btnDetener As System.Windows.Forms.Button
    Friend WithEvents chkTDias As System.Windows.Forms.CheckBox
    Friend WithEvents chkComerciales As Windows.Forms.CheckBox
    Friend WithEvents TiPoInforme As Windows.Forms.NumericUpDown

    ''' <summary>
    ''' Leaves without effect when the grid is empty or has no current row. Otherwise it stops
    ''' Timer1 and does not restart it here.
    ''' </summary>
    Private Sub GridA_DoubleClick(sender As Object, e As System.EventArgs) Handles GridA.DoubleClick
        If IsNothing(GridA) Then Exit Sub
        If GridA.Rows.Count = 0 Then Exit Sub
        If IsNothing(GridA.CurrentRow) Then Exit Sub
        If Timer1.Enabled Then Timer1.Stop()

        Dim sTitulo As String
        Dim qSQL As String
        qSQL = "select T0.CONTACTOID, T0.CONTACTOTIPO,t0.Fecha,T1.Descripcion as [Acción]"
        ' Duration is held in minutes. It is turned into whole seconds, added to midnight and
        ' printed with style 108 as hh:mm:ss, so 2.5 becomes 150 seconds and then 00:02:30.
        qSQL = qSQL & ",convert(varchar(10),DATEADD(second, cast(t0.duracion * 60 as int), CAST('00:00:00' AS TIME)),108) as Duración"
        qSQL = qSQL & ", t2.DescRipcion as [Resultado], "
        qSQL = qSQL & " case "
        ' The CASE checks lead first, so a row flagged as both lead and sale shows LEAD.
        qSQL = qSQL & " WHEN t0.led=1 then 'LEAD' "
        qSQL = qSQL & " WHEN t0.vENTA=1 then 'VENTA' "
        qSQL = qSQL & " else '' "
        qSQL = qSQL & " END AS [Positivo], "
        qSQL = qSQL & " t0.nota as [Nota]"
        qSQL = qSQL & " from (Acciones (NOLOCK) T0 "
        qSQL = qSQL & " left join AccionesTipo (NOLOCK) T1  ON T0.ACCION=T1.CODIGO) "
        qSQL = qSQL & " left join RESULTADOS (NOLOCK) T2  ON T0.rESULTADO=T2.CODIGO "
        ' The always-true condition lets each later filter simply begin with AND.
        qSQL = qSQL & " WHERE 1=1 "

        sTitulo = ""
        Select Case Agrupacion
            Case 0
                sTitulo = sTitulo & String.Format("Detalle Acciones Posición: [{0}] {1}", modFunciones.NoNulos(GridA.CurrentRow.DataBoundItem("Operador")), modFunciones.NoNulos(GridA.CurrentRow.DataBoundItem("Operador(a)")))
                ' Each row value has its single quotes doubled so it can sit inside a quoted SQL
                ' literal.
                qSQL = qSQL & " AND T0.Operador='" & modFunciones.NoNulos(GridA.CurrentRow.DataBoundItem("Operador")).Replace("'", "''") & "' "
            Case 1
                sTitulo = sTitulo & String.Format("Detalle Acciones Posición: [{0}] {1}", modFunciones.NoNulos(GridA.CurrentRow.DataBoundItem("Operador")), modFunciones.NoNulos(GridA.CurrentRow.DataBoundItem("Operador(a)")))
                sTitulo = sTitulo & String.Format(" Campaña: [{0}] {1}", modFunciones.NoNulos(GridA.CurrentRow.DataBoundItem("Campana")), modFunciones.NoNulos(GridA.CurrentRow.DataBoundItem("Campaña")))
                qSQL = qSQL & "AND T0.Campana='" & modFunciones.NoNulos(GridA.CurrentRow.DataBoundItem("Campana")).Replace("'", "''") & "' "
                qSQL = qSQL & "AND T0.Operador='" & modFunciones.NoNulos(GridA.CurrentRow.DataBoundItem("Operador")).Replace("'", "''") & "' "
            Case 2
                sTitulo = sTitulo & String.Format("Detalle Acciones Posición: [{0}] {1}", modFunciones.NoNulos(GridA.CurrentRow.DataBoundItem("Operador")), modFunciones.NoNulos(GridA.CurrentRow.DataBoundItem("Operador(a)")))
                sTitulo = sTitulo & String.Format("Lista: [{0}] {1}", modFunciones.NoNulos(GridA.CurrentRow.DataBoundItem("ListaC")), modFunciones.NoNulos(GridA.CurrentRow.DataBoundItem("Lista")))
                qSQL = qSQL & "AND T0.Lista='" & modFunciones.NoNulos(GridA.CurrentRow.DataBoundItem("Listac")).Replace("'", "''") & "' "
                qSQL = qSQL & "AND T0.Operador='" & modFunciones.NoNulos(GridA.CurrentRow.DataBoundItem("Operador")).Replace("'", "''") & "' "
            Case 3, 5
                sTitulo = sTitulo & String.Format("Detalle Acciones Posición: [{0}] {1}", modFunciones.NoNulos(GridA.CurrentRow.DataBoundItem("Operador")), modFunciones.NoNulos(GridA.CurrentRow.DataBoundItem("Operador(a)")))
                sTitulo = sTitulo & String.Format(" Campaña: [{0}] {1}", modFunciones.NoNulos(GridA.CurrentRow.DataBoundItem("Campana")), modFunciones.NoNulos(GridA.CurrentRow.DataBoundItem("Campaña")))
                sTitulo = sTitulo & String.Format(" Lista: [{0}] {1}", modFunciones.NoNulos(GridA.CurrentRow.DataBoundItem("LIstaC")), modFunciones.NoNulos(GridA.CurrentRow.DataBoundItem("Lista")))
                qSQL = qSQL & "AND T0.Campana='" & modFunciones.NoNulos(GridA.CurrentRow.DataBoundItem("Campana")).Replace("'", "''") & "' "
                qSQL = qSQL & "AND T0.Lista='" & modFunciones.NoNulos(GridA.CurrentRow.DataBoundItem("ListaC")).Replace("'", "''") & "' "
                qSQL = qSQL & "AND T0.Operador='" & modFunciones.NoNulos(GridA.CurrentRow.DataBoundItem("Operador")).Replace("'", "''") & "' "
            Case 4
                sTitulo = sTitulo & "Detalle acciones Totales "
                sTitulo = sTitulo & ""
                ' Style 102 renders both sides as yyyy.mm.dd text, so only the calendar day is
                ' compared and the time of day is ignored.
                qSQL = qSQL & "AND convert(varchar(10),T0.Fecha,102)=convert(varchar(10),cast('" & modFunciones.NoNulos(GridA.CurrentRow.DataBoundItem("Fecha")).Replace("'", "''") & "' as date),102)"
        End Select

        ' When chkDias is checked, the row's Fecha is compared with style 103 text, which is
        ' day/month/year. This only matches if the grid holds Fecha in that same text form.
        If chkDias.Checked Then
            qSQL = qSQL & " and convert(varchar(10),Fecha,103)='" & GridA.CurrentRow.DataBoundItem("Fecha") & "' "
            sTitulo = sTitulo + (" Fecha: " + GridA.CurrentRow.DataBoundItem("Fecha"))
        Else

            ' The range applies only when both pickers are checked, and both ends are inclusive.
            ' Dates are formatted as yyyy.MM.dd to match the style 102 text, so plain string
            ' comparison follows calendar order.
            If (Desde.Checked And Hasta.Checked) Then
                sTitulo = sTitulo & String.Format(" Entre [{0}] [{1}]", Desde.Text, Hasta.Text)
                Dim qFecha As String
                qFecha = Format(CDate(Desde.Text), "yyyy.MM.dd")
                qSQL = qSQL & " and convert(varchar(10),Fecha,102)>='" & qFecha
                qFecha = Format(CDate(Hasta.Text), "yyyy.MM.dd")
                qSQL = qSQL & "' AND convert(varchar(10),Fecha,102)<='" & qFecha & "' "
            End If

        End If
        ' Keeps only actions that have a result or whose action is TI, and drops actions E, EP and
        ' S.
        qSQL = qSQL & " AND (ISNULL(T0.RESULTADO,'')<>'' OR isnull(t0.Accion,'')='TI') and isnull(t0.Accion,'') not in ('E','EP','S') "
        qSQL = qSQL & " order by fecha "

        Dim frmD As New frmPanelS

        ' The query travels in the button's Tag. PerformClick runs before Show, so the detail form
        ' loads its data before it appears.
        frmD.btnVer.Tag = qSQL
        frmD.Text = sTitulo
        frmD.btnVer.PerformClick()
        frmD.Show()
        frmD.BringToFront()
    End Sub
    Private Sub Button1_Click_1(sender As System.Object, e As System.EventArgs) Handles btnDetener.Click
        ' Besides stopping the timer, this marks the stop request in the button's Tag.
        btnDetener.Tag = "."
        Timer1.Stop()
    End Sub
    Private Sub GridA_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridA.CellContentClick
    End Sub
    ''' <summary>
    ''' Keeps chkDias as the inverse of chkTDias.
    ''' </summary>
    Private Sub chkTDias_CheckedChanged(sender As Object, e As EventArgs) Handles chkTDias.CheckedChanged
        If chkTDias.Checked Then
            chkDias.Checked = False
        Else
            chkDias.Checked = True
        End If
    End Sub

    Private Sub frmPanel_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        My.Application.OpenForms("frmMenuEmpresa").WindowState = FormWindowState.Maximized
        My.Application.OpenForms("frmMenuEmpresa").BringToFront()
        ' Stores the report type under the product name, this form's name and the key "Informe",
        ' so it can be read back later.
        SaveSetting(Application.ProductName, Me.Name, "Informe", TiPoInforme.Value.ToString)
    End Sub
    Private Sub btnManual_Click(sender As Object, e As EventArgs) Handles btnManual.Click
        MostrarManual("CM", "-")
    End Sub

    Private Sub btnVideo_Click(sender As Object, e As EventArgs) Handles btnVideo.Click
        MostrarVideo("CTMK_CM", "-")
    End Sub

    Private Sub Button1_Click_2(sender As Object, e As EventArgs) Handles Button1.Click
        ' Selects every cell first so the whole grid is copied with its header row.
        ' GetClipboardContent gives Nothing when nothing is selected, and then the clipboard is
        ' left unchanged.
        GridA.SelectAll()
        GridA.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Dim clipboardContent As DataObject = GridA.GetClipboardContent()
        If Not IsNothing(clipboardContent) Then
            Clipboard.SetDataObject(clipboardContent)
        End If

    End Sub

    ''' <summary>
    ''' An empty string stands for a combo with no selection, or for a date picker that is not
    ''' checked. Each combo's value and its display text are passed as separate arguments.
    ''' </summary>
    Private Sub btnInforme_Click(sender As Object, e As EventArgs) Handles btnInforme.Click
        Dim sCampana As String = ""
        Dim sCampanaN As String = ""
        Dim sLista As String = ""
        Dim sListaN As String = ""
        Dim sOperador As String = ""
        Dim sOperadorN As String = ""
        If cboCampana.SelectedIndex >= 0 Then
            sCampana = cboCampana.SelectedValue
            sCampanaN = cboCampana.Text
        End If
        If cboLista.SelectedIndex >= 0 Then
            sLista = cboLista.SelectedValue
            sListaN = cboLista.Text
        End If
        If cboOperador.SelectedIndex >= 0 Then
            sOperador = cboOperador.SelectedValue
            sOperadorN = cboOperador.Text
        End If
        Dim qd1 As String = ""
        Dim qd2 As String = ""
        ' Dates are passed as dd/MM/yyyy text.
        If Desde.Checked Then qd1 = Desde.Value.ToString("dd/MM/yyyy")
        If Hasta.Checked Then qd2 = Hasta.Value.ToString("dd/MM/yyyy")
        Dim qOmitirNT As String = ""

        ' "S" is passed when chkComerciales is checked; otherwise an empty string is passed.
        If chkComerciales.Checked Then qOmitirNT = "S"

        Call BCInformes.CargaInforme(1, Convert.ToInt32(TiPoInforme.Value), sCampana, sCampanaN, sLista, sListaN, sOperador, sOperadorN, qd1, qd2, "", "", "", "", True, False, qOmitirNT)


    End Sub
End Class

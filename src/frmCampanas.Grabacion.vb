' Loads the campaign list into GridC, copies the selected row into the edit controls, and writes
' those controls back to the Campanas table as an INSERT or an UPDATE. btnActualizarC_Click
' rebinds the grid and calls GridC_SelectionChanged, which fills the fields and calls
' MostrarPestanas to reload whatever tab is open. numIDCampana.Text is the shared state that links
' these steps. SelectionChanged sets it to the row's ID, or leaves it blank when there is no row,
' and btnGrabarC_Click reads it to choose between insert and update. After saving,
' btnGrabarC_Click clicks btnActualizarC so the grid and fields are reloaded from the database.
Imports NorviNor.CRM.BC

Imports NorviNor.Comun
Imports System.Data.SqlClient

Partial Public Class frmCampanas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the list from the column list returned by CamposGridCampanas. It keeps the index of
    ''' the current row so the same position can be reselected after the DataSource is replaced,
    ''' because rebinding resets the grid's current row.
    ''' </summary>
    Private Sub btnActualizarC_Click(sender As Object, e As EventArgs) Handles btnActualizarC.Click
        Dim sql As String = CamposGridCampanas()
        ' Rows whose Codigo is '*' never appear in the list.
        sql = sql & " WHERE Codigo<>'*' "

        ' Closed campaigns are filtered out unless chkCerradas is ticked. vvvTrue supplies the
        ' literal that Cerrada is compared against.
        If chkCerradas.Checked = False Then
            sql = sql & " and Cerrada<>" & vvvTrue
        End If

        sql = sql & " order by Orden "
        ' Defaults to 0, so with no current row the reload tries to select the first row.
        Dim reg As Long = 0
        If Not IsNothing(GridC.CurrentRow) Then
            If GridC.CurrentRow.Index >= 0 Then
                If GridC.RowCount > 0 Then
                    reg = NoNulos(GridC.CurrentRow.Index)
                End If
                ' Stores the ID of the row that was current before the reload. The index kept in
                ' reg is what drives reselection below.
                numIDCampana.Tag = GridC.CurrentRow.DataBoundItem("ID").ToString
            End If
        End If
        GridC.DataSource = ObtenerDatos(sql)

        ' Each column is sized to the width of the edit control that shows the same field, plus 2
        ' pixels. For example, a 100-pixel txtCodigoC gives a 102-pixel "Código" column.
        Dim vrg As Integer = 2

        ' Layout runs whenever the reloaded list has columns. Reselection runs only when the list
        ' still has a row at the remembered index. If rows dropped out, for example a campaign was
        ' closed, nothing is reselected.
        If GridC.Columns.Count > 0 Then
            ' These names must match the column aliases produced by CamposGridCampanas exactly,
            ' including "Posici ones". A name that is not in the result returns Nothing, and
            ' setting its properties throws.
            GridC.Columns("ID").Visible = False
            GridC.Columns("Código").Width = txtCodigoC.Width + vrg
            GridC.Columns("Campaña").Width = txtNombreC.Width + vrg

            GridC.Columns("Desde").Width = InicioC.Width + vrg
            GridC.Columns("Hasta").Width = FinalC.Width + vrg
            GridC.Columns("Días por Semana").Width = cboXSemana.Width + vrg
            GridC.Columns("Días").Width = numDias.Width + vrg
            GridC.Columns("Horas Día").Width = numHorasDia.Width + vrg
            GridC.Columns("Posici ones").Width = numPosiciones.Width + vrg
            GridC.Columns("Intentos").Width = numIntentos.Width + vrg

            ' Centres every cell first, then switches the two text columns back to left alignment.
            ' Because of this order, the per-column settings win.
            GridC.DefaultCellStyle.Alignment =
                          DataGridViewContentAlignment.MiddleCenter

            GridC.Columns("Campaña").DefaultCellStyle.Alignment =
                          DataGridViewContentAlignment.MiddleLeft

            GridC.Columns("Código").DefaultCellStyle.Alignment =
                          DataGridViewContentAlignment.MiddleLeft

            If GridC.RowCount > reg Then
                GridC.Rows(reg).Selected = True
                ' Setting CurrentCell moves CurrentRow to the remembered row, and CurrentRow is
                ' what SelectionChanged reads.
                GridC.CurrentCell = GridC.Rows(reg).Cells(1)
                ' Called directly so the fields and the open tab are refreshed even when the
                ' selection assignment raised no event. If it did raise one, the handler just runs
                ' a second time with the same row.
                GridC_SelectionChanged(GridC, EventArgs.Empty)

            End If
        End If
        txtCodigoC.Focus()

    End Sub

    ''' <summary>
    ''' Saves the edit controls. A blank or non-positive ID inserts a new campaign, and any other ID
    ''' updates the row with that id. Either way the list is reloaded at the end.
    ''' </summary>
    Private Sub btnGrabarC_Click(sender As Object, e As EventArgs) Handles btnGrabarC.Click

        Dim sql As String
        ' This is a string comparison, not a numeric one. An empty ID sorts before "0" and takes
        ' the insert branch, while "12" sorts after "0" and takes the update branch.
        If numIDCampana.Text <= "0" Then
            ' The column list and the VALUES list are matched by position, so adding a column
            ' means adding its value at the same point below.
            sql = "INSERT INTO Campanas "
            sql = sql & "(Cerrada,Codigo,Empresa,Fp,Sector,Iban,Entidad,Oficina,Dc,Cuenta,Descripcion, Desde, Hasta,DiasS,Dias,HorasDia, Posiciones,Intentos,"
            sql = sql & " li1,lf1,li2,lf2,lh,"
            sql = sql & " mi1,mf1,mi2,mf2,mh,"
            sql = sql & " xi1,xf1,xi2,xf2,xh,"
            sql = sql & " ji1,jf1,ji2,jf2,jh,"
            sql = sql & " vi1,vf1,vi2,vf2,vh,"
            sql = sql & " si1,sf1,si2,sf2,sh,"
            sql = sql & " di1,df1,di2,df2,dh,hs,mll,PrecioM,PrecioH,TipoPrecio,ms,FechaEnvio,chkMotivoU,MotivoUnico,Orden,VerArtCampanaC2,AutoClickEscalados "
            sql = sql & ") "
            ' New campaigns are always inserted with Cerrada = 0, that is, open.
            sql = sql & " VALUES (0,"
            sql = sql & preTexto(txtCodigoC.Text) & vCo
            sql = sql & preTexto(txtEmpresa.Text) & vCo
            sql = sql & preTexto(cboFP.SelectedValue) & vCo
            sql = sql & preTexto(cboSectores.SelectedValue) & vCo
            sql = sql & preTexto(txtIBAN.Text) & vCo
            sql = sql & preTexto(txtCCCE.Text) & vCo
            sql = sql & preTexto(txtCCCO.Text) & vCo
            sql = sql & preTexto(txtCCCD.Text) & vCo
            sql = sql & preTexto(txtCCCC.Text) & vCo
            sql = sql & preTexto(txtNombreC.Text) & vCo
            sql = sql & FecSql(InicioC.Text) & vCo
            sql = sql & FecSql(FinalC.Text) & vCo
            ' Only the first character of the days-per-week text is stored. SelectionChanged maps
            ' the stored first character 5, 6 or 7 back to combo index 0, 1 or 2.
            sql = sql & fsqEntero(Mid(cboXSemana.Text, 1, 1)) & vCo
            sql = sql & fsqEntero(numDias.Text) & vCo
            sql = sql & fsqEntero(numHorasDia.Text) & vCo
            sql = sql & fsqEntero(numPosiciones.Text) & vCo
            sql = sql & fsqEntero(numIntentos.Text) & vCo

            sql = sql & preTexto(LI1.Text) & vCo
            sql = sql & preTexto(LF1.Text) & vCo
            sql = sql & preTexto(LI2.Text) & vCo
            sql = sql & preTexto(LF2.Text) & vCo
            sql = sql & preTexto(LH.Text) & vCo

            sql = sql & preTexto(MI1.Text) & vCo
            sql = sql & preTexto(MF1.Text) & vCo
            sql = sql & preTexto(MI2.Text) & vCo
            sql = sql & preTexto(MF2.Text) & vCo
            sql = sql & preTexto(MH.Text) & vCo

            sql = sql & preTexto(XI1.Text) & vCo
            sql = sql & preTexto(XF1.Text) & vCo
            sql = sql & preTexto(XI2.Text) & vCo
            sql = sql & preTexto(XF2.Text) & vCo
            sql = sql & preTexto(XH.Text) & vCo

            sql = sql & preTexto(JI1.Text) & vCo
            sql = sql & preTexto(JF1.Text) & vCo
            sql = sql & preTexto(JI2.Text) & vCo
            sql = sql & preTexto(JF2.Text) & vCo
            sql = sql & preTexto(JH.Text) & vCo

            sql = sql & preTexto(VI1.Text) & vCo
            sql = sql & preTexto(VF1.Text) & vCo
            sql = sql & preTexto(VI2.Text) & vCo
            sql = sql & preTexto(VF2.Text) & vCo
            sql = sql & preTexto(VH.Text) & vCo

            sql = sql & preTexto(SI1.Text) & vCo
            sql = sql & preTexto(SF1.Text) & vCo
            sql = sql & preTexto(SI2.Text) & vCo
            sql = sql & preTexto(SF2.Text) & vCo
            sql = sql & preTexto(SH.Text) & vCo

            sql = sql & preTexto(DI1.Text) & vCo
            sql = sql & preTexto(DF1.Text) & vCo
            sql = sql & preTexto(DI2.Text) & vCo
            sql = sql & preTexto(DF2.Text) & vCo
            sql = sql & preTexto(DH.Text) & vCo
            ' HS.Text feeds two columns: hs through ConvertirHoras here, and ms through
            ' ConvertirMinutos a few lines below.
            sql = sql & fsqEntero(ConvertirHoras(HS.Text)) & vCo
            sql = sql & numSql(NoNulosN(MLL.Text)) & vCo
            sql = sql & numSql(NoNulosN(PrecioM.Text)) & vCo
            sql = sql & numSql(NoNulosN(PrecioH.Text)) & vCo
            ' TipoPrecio keeps only the third character of the price-type combo text. The update
            ' branch uses the same rule.
            sql = sql & preTexto(Mid(cboPrecio.Text, 3, 1)) & vCo
            sql = sql & numSql(ConvertirMinutos(HS.Text)) & vCo

            ' CheckState converts to 0 for unchecked, 1 for checked and 2 for indeterminate.
            sql = sql & fsqEntero(chkPedirEnvio.CheckState) & vCo
            sql = sql & fsqEntero(chkMotivoUnico.CheckState) & vCo
            sql = sql & preTexto(cboMotivosUnico.SelectedValue) & vCo
            sql = sql & preTexto(txtOrdenCampana.Text) & vCo
            sql = sql & fsqEntero(chkMostrarTodosArt.CheckState) & vCo
            sql = sql & fsqEntero(chkAutoClicEscalados.CheckState)

            sql = sql & ") "
            ' This branch writes no budget, counters, Aceptada, Facturada or Pagada values. The
            ' table's own defaults decide those columns for a new row.
            InsertaBD(sql)
        Else


            ' Unlike the insert, the update writes the budget total, the MD to LLC counters, the
            ' Aceptada, Facturada, Pagada and Cerrada flags, and HS taken from HSN. It does not
            ' touch the hs and ms values derived from the HS box.
            sql = "UPDATE Campanas SET "
            sql = sql & "Codigo=" & preTexto(txtCodigoC.Text) & vCo
            sql = sql & "Descripcion=" & preTexto(txtNombreC.Text) & vCo

            ' A blank or unparseable date leaves the stored Desde unchanged instead of overwriting
            ' it. The same rule applies to Hasta.
            If IsDate(InicioC.Text) Then
                sql = sql & "Desde=" & FecSql(InicioC.Text) & vCo
            End If
            If IsDate(FinalC.Text) Then
                sql = sql & "Hasta=" & FecSql(FinalC.Text) & vCo
            End If
            sql = sql & "DiasS=" & fsqEntero(Mid(cboXSemana.Text, 1, 1)) & vCo
            sql = sql & "Dias=" & fsqEntero(numDias.Text) & vCo
            sql = sql & "HorasDia=" & fsqEntero(numHorasDia.Text) & vCo
            sql = sql & "Posiciones=" & fsqEntero(numPosiciones.Text) & vCo
            sql = sql & "Intentos=" & fsqEntero(numIntentos.Text) & vCo

            sql = sql & "Empresa=" & preTexto(txtEmpresa.Text) & vCo
            sql = sql & "Iban=" & preTexto(txtIBAN.Text) & vCo
            sql = sql & "Entidad=" & preTexto(txtCCCE.Text) & vCo
            sql = sql & "Oficina=" & preTexto(txtCCCO.Text) & vCo
            sql = sql & "DC=" & preTexto(txtCCCD.Text) & vCo
            sql = sql & "Cuenta=" & preTexto(txtCCCC.Text) & vCo
            sql = sql & "FP=" & preTexto(cboFP.SelectedValue) & vCo
            sql = sql & "Sector=" & preTexto(cboSectores.SelectedValue) & vCo

            sql = sql & "Orden=" & preTexto(txtOrdenCampana.Text) & vCo
            sql = sql & "MotivoUnico=" & preTexto(cboMotivosUnico.SelectedValue) & vCo

            sql = sql & "LI1=" & preTexto(LI1.Text) & vCo
            sql = sql & "LF1=" & preTexto(LF1.Text) & vCo
            sql = sql & "LI2=" & preTexto(LI2.Text) & vCo
            sql = sql & "LF2=" & preTexto(LF2.Text) & vCo
            sql = sql & "LH=" & preTexto(LH.Text) & vCo

            sql = sql & "MI1=" & preTexto(MI1.Text) & vCo
            sql = sql & "MF1=" & preTexto(MF1.Text) & vCo
            sql = sql & "MI2=" & preTexto(MI2.Text) & vCo
            sql = sql & "MF2=" & preTexto(MF2.Text) & vCo
            sql = sql & "MH=" & preTexto(MH.Text) & vCo

            sql = sql & "XI1=" & preTexto(XI1.Text) & vCo
            sql = sql & "XF1=" & preTexto(XF1.Text) & vCo
            sql = sql & "XI2=" & preTexto(XI2.Text) & vCo
            sql = sql & "XF2=" & preTexto(XF2.Text) & vCo
            sql = sql & "XH=" & preTexto(XH.Text) & vCo

            sql = sql & "JI1=" & preTexto(JI1.Text) & vCo
            sql = sql & "JF1=" & preTexto(JF1.Text) & vCo
            sql = sql & "JI2=" & preTexto(JI2.Text) & vCo
            sql = sql & "JF2=" & preTexto(JF2.Text) & vCo
            sql = sql & "JH=" & preTexto(JH.Text) & vCo

            sql = sql & "VI1=" & preTexto(VI1.Text) & vCo
            sql = sql & "VF1=" & preTexto(VF1.Text) & vCo
            sql = sql & "VI2=" & preTexto(VI2.Text) & vCo
            sql = sql & "VF2=" & preTexto(VF2.Text) & vCo
            sql = sql & "VH=" & preTexto(VH.Text) & vCo

            sql = sql & "SI1=" & preTexto(SI1.Text) & vCo
            sql = sql & "SF1=" & preTexto(SF1.Text) & vCo
            sql = sql & "SI2=" & preTexto(SI2.Text) & vCo
            sql = sql & "SF2=" & preTexto(SF2.Text) & vCo
            sql = sql & "SH=" & preTexto(SH.Text) & vCo

            sql = sql & "DI1=" & preTexto(DI1.Text) & vCo
            sql = sql & "DF1=" & preTexto(DF1.Text) & vCo
            sql = sql & "DI2=" & preTexto(DI2.Text) & vCo
            sql = sql & "DF2=" & preTexto(DF2.Text) & vCo
            sql = sql & "DH=" & preTexto(DH.Text) & vCo
            sql = sql & "PrecioM=" & numSql(PrecioM.Text) & vCo
            sql = sql & "PrecioH=" & numSql(PrecioH.Text) & vCo
            sql = sql & "ImPresupuesto=" & numSql(NoNulosN(ITotal.Text)) & vCo
            sql = sql & "TipoPrecio=" & preTexto(Mid(cboPrecio.Text, 3, 1)) & vCo
            sql = sql & "MLL=" & numSql(MLL.Text) & vCo

            ' NoNulosN runs before fsqEntero on each counter, so a blank box does not go straight
            ' to the integer formatter.
            sql = sql & "MD=" & fsqEntero(NoNulosN(MD.Text)) & vCo
            sql = sql & "MS=" & fsqEntero(NoNulosN(MS.Text)) & vCo
            sql = sql & "MM=" & fsqEntero(NoNulosN(MM.Text)) & vCo
            sql = sql & "MC=" & fsqEntero(NoNulosN(MC.Text)) & vCo
            sql = sql & "HD=" & fsqEntero(NoNulosN(HD.Text)) & vCo
            sql = sql & "HS=" & fsqEntero(NoNulosN(HSN.Text)) & vCo
            sql = sql & "HM=" & fsqEntero(NoNulosN(HM.Text)) & vCo
            sql = sql & "HC=" & fsqEntero(NoNulosN(HC.Text)) & vCo
            sql = sql & "LLH=" & fsqEntero(NoNulosN(LLH.Text)) & vCo
            sql = sql & "LLD=" & fsqEntero(NoNulosN(LLD.Text)) & vCo
            sql = sql & "LLS=" & fsqEntero(NoNulosN(LLS.Text)) & vCo
            sql = sql & "LLM=" & fsqEntero(NoNulosN(LLM.Text)) & vCo
            sql = sql & "LLC=" & fsqEntero(NoNulosN(LLC.Text)) & vCo

            ' Concatenating a CheckState writes its numeric value, for example "1" for a checked
            ' box.
            sql = sql & "FechaEnvio=" & chkPedirEnvio.CheckState & vCo
            sql = sql & "Aceptada=" & chkAceptada.CheckState & vCo
            sql = sql & "Facturada=" & chkFacturada.CheckState & vCo
            sql = sql & "Pagada=" & chkPagada.CheckState & vCo

            sql = sql & "chkMotivoU=" & chkMotivoUnico.CheckState & vCo

            sql = sql & "VerArtCampanaC2=" & chkMostrarTodosArt.CheckState & vCo
            sql = sql & "AutoClickEscalados =" & chkAutoClicEscalados.CheckState & vCo
            ' The last assignment has no separator after it because the WHERE clause follows.
            sql = sql & "Cerrada=" & chkCerrada.CheckState
            sql = sql & " WHERE id=" & fsqEntero(numIDCampana.Text)

            EjecutaBD(sql, False)
        End If

        ' Reloads the list and reselects the same row index. After an insert, the row at that
        ' index depends on where the new campaign sorts by Orden.
        btnActualizarC.PerformClick()

    End Sub

    ''' <summary>
    ''' Reloads only the tab currently shown, mostly by clicking that tab's own load button. Because
    ''' SelectionChanged calls this method, changing the selected campaign refreshes just the
    ''' visible tab.
    ''' </summary>
    Private Sub MostrarPestanas()

        If Pestanas.SelectedTab.Name = "Listas" Then
            btnVerLT.PerformClick()
        ElseIf Pestanas.SelectedTab.Name = "Acciones" Then
            btnVerA.PerformClick()
        ElseIf Pestanas.SelectedTab.Name = "Resultados" Then
            btnVerR.PerformClick()
        ElseIf Pestanas.SelectedTab.Name = "Oportunidades" Then
            btnVerArt.PerformClick()
        ElseIf Pestanas.SelectedTab.Name = "Operadores" Then
            btnVerOpe.PerformClick()
        ElseIf Pestanas.SelectedTab.Name = "Cuestionarios" Then
            btnVerC.PerformClick()
        Else
            ' The Cliente check sits outside the ElseIf chain, but each tab has one name, so at
            ' most one of these branches runs.
            If Pestanas.SelectedTab.Name = "Cliente" Then
                LeerEmpresa()
            End If

            If Pestanas.SelectedTab.Name = "FpCampana" Then
                btnVerFP.PerformClick()
            ElseIf Pestanas.SelectedTab.Name = "pesCerrarCampana" Then
                PreparoPestanaBorrar()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Prepares the close-campaign tab. It fills both campaign combos through CargarCampanasActivas
    ''' and resets the two date pickers to today. Unchecking the pickers leaves the date range
    ''' switched off until the user ticks them.
    ''' </summary>
    Private Sub PreparoPestanaBorrar()

        Dim sql As String = "select  t1.codigo,t1.descripcion "

        sql = sql & " from CampanasLT as t0 left join listast as t1 ON t0.listat=t1.codigo "
        sql = sql & " WHERE Campana = " & preTexto(txtCodigoC.Text)
        sql = sql & " order by t1.Orden "

        CargarCampanasActivas(cboCampanaO)
        CargarCampanasActivas(cboCampanaE)
        FDesde.Value = Now()
        fHasta.Value = Now()
        FDesde.Checked = False
        fHasta.Checked = False
    End Sub

    Private Sub GridC_SelectionChanged(sender As Object, e As EventArgs) Handles GridC.SelectionChanged
        ' Mono's grid raises this while the form is being disposed.
        If IsDisposed Or Disposing Then Exit Sub

        ' Cleared before the early exit, so a grid with no current row leaves the ID blank and the
        ' next save inserts.
        numIDCampana.Text = ""
        If IsNothing(GridC.CurrentRow) Then
            Exit Sub
        End If

        ' Only the grid columns are copied here. Fields such as the schedule and prices are not
        ' set by this handler.
        If GridC.RowCount > 0 Then
            numIDCampana.Text = fmtEntero(GridC.CurrentRow.DataBoundItem("ID").ToString)
            txtCodigoC.Text = GridC.CurrentRow.DataBoundItem("Código").ToString
            txtNombreC.Text = GridC.CurrentRow.DataBoundItem("Campaña").ToString

            InicioC.Text = GridC.CurrentRow.DataBoundItem("Desde").ToString
            FinalC.Text = GridC.CurrentRow.DataBoundItem("Hasta").ToString
            cboXSemana.Tag = GridC.CurrentRow.DataBoundItem("Días por Semana").ToString
            ' Selects the combo entry from the first character of the stored value. For example, a
            ' value starting with "6" selects index 1. Anything other than 5, 6 or 7 leaves
            ' nothing selected, and saving then stores that combo's first character.
            Select Case Mid(cboXSemana.Tag, 1, 1)
                Case "5"
                    cboXSemana.SelectedIndex = 0
                Case "6"
                    cboXSemana.SelectedIndex = 1
                Case "7"
                    cboXSemana.SelectedIndex = 2
                Case Else
                    cboXSemana.SelectedIndex = -1
            End Select

            numDias.Text = fmtEntero(GridC.CurrentRow.DataBoundItem("Días").ToString)
            numHorasDia.Text = fmtEntero(GridC.CurrentRow.DataBoundItem("Horas Día").ToString)
            numPosiciones.Text = fmtEntero(GridC.CurrentRow.DataBoundItem("Posici ones").ToString)
            numIntentos.Text = fmtEntero(GridC.CurrentRow.DataBoundItem("Intentos").ToString)

        Else
            ' An empty list clears the visible fields. The ID stays blank from the earlier step,
            ' so the next save inserts.
            txtCodigoC.Text = ""
            txtNombreC.Text = ""
            InicioC.Text = ""
            FinalC.Text = ""
            txtOrdenCampana.Text = ""
            cboXSemana.SelectedIndex = -1
            numDias.Text = ""
            numHorasDia.Text = ""
            numPosiciones.Text = ""
            numIntentos.Clear()

            txtEmpresa.Clear()

        End If
        txtCodigoC.Focus()
        ' Runs after the fields are filled, so the tab loaders see the new campaign code and ID.
        MostrarPestanas()
    End Sub

    ''' <summary>
    ''' One handler serves the code box, the name box, every schedule box and HS. It works
    ''' late-bound through sender, paints the box with vvvColorF and selects its whole text, so
    ''' typing replaces the existing value.
    ''' </summary>
    Private Sub txtCodigoC_GotFocus(sender As Object, e As EventArgs) Handles txtCodigoC.GotFocus, txtNombreC.GotFocus,
LI1.GotFocus, LF1.GotFocus, LI2.GotFocus, LF2.GotFocus, LH.GotFocus,
MI1.GotFocus, MF1.GotFocus, MI2.GotFocus, MF2.GotFocus, MH.GotFocus,
XI1.GotFocus, XF1.GotFocus, XI2.GotFocus, XF2.GotFocus, XH.GotFocus,
JI1.GotFocus, JF1.GotFocus, JI2.GotFocus, JF2.GotFocus, JH.GotFocus,
VI1.GotFocus, VF1.GotFocus, VI2.GotFocus, VF2.GotFocus, VH.GotFocus,
SI1.GotFocus, SF1.GotFocus, SI2.GotFocus, SF2.GotFocus, SH.GotFocus,
DI1.GotFocus, DF1.GotFocus, DI2.GotFocus, DF2.GotFocus, DH.GotFocus, HS.GotFocus
        sender.backcolor = vvvColorF
        sender.selectall()

    End Sub

End Class

' Handles data entry on the campaign form: keyboard navigation, field highlighting, hour and day
' totals, and the campaign search. Enter and Up arrow move focus along fixed chains through the
' header fields, the seven prefix groups of time boxes (L, M, X, J, V, S, D) and the numeric
' fields. Each group holds two start/end ranges; any edit recalculates every group's hours and the
' weekly total in HS. The date boxes and cboXSemana recompute numDias when Enter is pressed, and
' btnBuscarC builds a filtered SQL query that refills GridC.
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class frmCampanas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter order runs txtCodigoC, txtNombreC, InicioC; within each group it goes I1, F1, I2, F2
    ''' and then to the next group's I1, ending at MLL after DF2. The hour boxes (LH to DH) and HS
    ''' are wired in but have no case, so keys pressed there move nothing. Keys other than Enter and
    ''' Up are ignored.
    ''' </summary>
    Private Sub txtCodigoC_KeyDown(sender As Object, e As KeyEventArgs) Handles LI1.KeyDown, MI1.KeyDown, LF1.KeyDown, MF1.KeyDown, XI1.KeyDown, JI1.KeyDown, VI1.KeyDown, SI1.KeyDown, XF1.KeyDown, JF1.KeyDown, VF1.KeyDown, SF1.KeyDown, LI2.KeyDown, MI2.KeyDown, XI2.KeyDown, JI2.KeyDown, VI2.KeyDown, SI2.KeyDown, LF2.KeyDown, MF2.KeyDown, XF2.KeyDown, JF2.KeyDown, VF2.KeyDown, SF2.KeyDown, DI1.KeyDown, DF1.KeyDown, DI2.KeyDown, DF2.KeyDown, LH.KeyDown, MH.KeyDown, XH.KeyDown, JH.KeyDown, VH.KeyDown, SH.KeyDown, DH.KeyDown, txtCodigoC.KeyDown, txtNombreC.KeyDown, HS.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' sender is an Object, so .name is late-bound, and the control is identified by
                ' comparing its Name string.
                Select Case sender.name
                    Case txtCodigoC.Name : txtNombreC.Focus()
                    Case txtNombreC.Name : InicioC.Focus()
                    Case LI1.Name : LF1.Focus()
                    Case MI1.Name : MF1.Focus()
                    Case XI1.Name : XF1.Focus()
                    Case JI1.Name : JF1.Focus()
                    Case VI1.Name : VF1.Focus()
                    Case SI1.Name : SF1.Focus()
                    Case DI1.Name : DF1.Focus()
                    Case LI2.Name : LF2.Focus()
                    Case MI2.Name : MF2.Focus()
                    Case XI2.Name : XF2.Focus()
                    Case JI2.Name : JF2.Focus()
                    Case VI2.Name : VF2.Focus()
                    Case SI2.Name : SF2.Focus()
                    Case DI2.Name : DF2.Focus()
                    Case LF1.Name : LI2.Focus()
                    Case MF1.Name : MI2.Focus()
                    Case XF1.Name : XI2.Focus()
                    Case JF1.Name : JI2.Focus()
                    Case VF1.Name : VI2.Focus()
                    Case SF1.Name : SI2.Focus()
                    Case DF1.Name : DI2.Focus()
                    ' The last end box of one group passes focus to the first start box of the
                    ' next group, so typing runs group by group.
                    Case LF2.Name : MI1.Focus()
                    Case MF2.Name : XI1.Focus()
                    Case XF2.Name : JI1.Focus()
                    Case JF2.Name : VI1.Focus()
                    Case VF2.Name : SI1.Focus()
                    Case SF2.Name : DI1.Focus()
                    ' MLL continues the chain through PrecioM and PrecioH and back to LI1, so
                    ' Enter cycles through the time grid and prices.
                    Case DF2.Name : MLL.Focus()
                End Select
            ' Up is not an exact reverse of Enter. Each I1 goes to the previous group's I1, each
            ' I2 goes to its own F1, and each F box goes to its own start box.
            Case Keys.Up
                Select Case sender.name
                    Case txtNombreC.Name : txtCodigoC.Focus()
                    Case LI1.Name : txtCodigoC.Focus()
                    Case MI1.Name : LI1.Focus()
                    Case XI1.Name : MI1.Focus()
                    Case JI1.Name : XI1.Focus()
                    Case VI1.Name : JI1.Focus()
                    Case SI1.Name : VI1.Focus()
                    Case DI1.Name : SI1.Focus()
                    Case LI2.Name : LF1.Focus()
                    Case MI2.Name : MF1.Focus()
                    Case XI2.Name : XF1.Focus()
                    Case JI2.Name : JF1.Focus()
                    Case VI2.Name : VF1.Focus()
                    Case SI2.Name : SF1.Focus()
                    Case DI2.Name : DF1.Focus()
                    Case LF1.Name : LI1.Focus()
                    Case MF1.Name : MI1.Focus()
                    Case XF1.Name : XI1.Focus()
                    Case JF1.Name : JI1.Focus()
                    Case VF1.Name : VI1.Focus()
                    Case SF1.Name : SI1.Focus()
                    Case DF1.Name : DI1.Focus()
                    Case LF2.Name : LI2.Focus()
                    Case MF2.Name : MI2.Focus()
                    Case XF2.Name : XI2.Focus()
                    Case JF2.Name : JI2.Focus()
                    Case VF2.Name : VI2.Focus()
                    Case SF2.Name : SI2.Focus()
                    Case DF2.Name : DI2.Focus()
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Restores the normal background vvvColorE when any of these boxes loses focus.
    ''' </summary>
    Private Sub txtCodigoC_LostFocus(sender As Object, e As EventArgs) Handles LI1.LostFocus, MI1.LostFocus, LF1.LostFocus, MF1.LostFocus, XI1.LostFocus, JI1.LostFocus, VI1.LostFocus, SI1.LostFocus, XF1.LostFocus, JF1.LostFocus, VF1.LostFocus, SF1.LostFocus, LI2.LostFocus, MI2.LostFocus, XI2.LostFocus, JI2.LostFocus, VI2.LostFocus, SI2.LostFocus, LF2.LostFocus, MF2.LostFocus, XF2.LostFocus, JF2.LostFocus, VF2.LostFocus, SF2.LostFocus, DI1.LostFocus, DF1.LostFocus, DI2.LostFocus, DF2.LostFocus, LH.LostFocus, MH.LostFocus, XH.LostFocus, JH.LostFocus, VH.LostFocus, SH.LostFocus, DH.LostFocus, txtCodigoC.LostFocus, txtNombreC.LostFocus, HS.LostFocus
        sender.BackColor = vvvColorE
    End Sub

    ''' <summary>
    ''' Uses the highlight colour and selects the whole text, so typing replaces the existing date
    ''' instead of inserting into it.
    ''' </summary>
    Private Sub InicioC_GotFocus(sender As Object, e As EventArgs) Handles InicioC.GotFocus, FinalC.GotFocus
        sender.BackColor = vvvColorF
        sender.selectall()
    End Sub
    ''' <summary>
    ''' Passes only the first character of cboXSemana's text, for example "5" when the text starts
    ''' with 5; empty text gives "". A zero result leaves numDias unchanged rather than writing 0.
    ''' </summary>
    Private Sub CalculaD()
        Dim x As Long = CalcularDiasCampana(Me.InicioC.Text, Me.FinalC.Text, Mid(Me.cboXSemana.Text, 1, 1))
        If x <> 0 Then Me.numDias.Text = Fmt0D(x)
    End Sub
    ''' <summary>
    ''' The day count is recalculated on Enter in either date box before focus moves, so numDias
    ''' reflects the date just edited. Up moves back without recalculating.
    ''' </summary>
    Private Sub FinalC_KeyDown(sender As Object, e As KeyEventArgs) Handles InicioC.KeyDown, FinalC.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                CalculaD()
                Select Case sender.name
                    Case InicioC.Name
                        FinalC.Focus()
                    Case FinalC.Name
                        cboXSemana.Focus()
                End Select
            Case Keys.Up
                Select Case sender.name
                    Case InicioC.Name
                        txtNombreC.Focus()
                    Case FinalC.Name
                        InicioC.Focus()
                End Select
        End Select
    End Sub

    Private Sub FinalC_LostFocus(sender As Object, e As EventArgs) Handles InicioC.LostFocus, FinalC.LostFocus
        sender.BackColor = vvvColorE
    End Sub

    ''' <summary>
    ''' The combo's first character is an input to CalcularDiasCampana, so confirming it
    ''' recalculates the day count before moving on to numDias.
    ''' </summary>
    Private Sub cboXSemana_KeyDown(sender As Object, e As KeyEventArgs) Handles cboXSemana.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                CalculaD()
                Me.numDias.Focus()
            Case Keys.Up
                FinalC.Focus()
        End Select
    End Sub

    Private Sub numDias_GotFocus(sender As Object, e As EventArgs) Handles numDias.GotFocus, numHorasDia.GotFocus, numPosiciones.GotFocus, PrecioM.GotFocus, PrecioH.GotFocus, numIntentos.GotFocus, MLL.GotFocus
        sender.BackColor = vvvColorF
        sender.selectall()
    End Sub

    ''' <summary>
    ''' The Enter chain runs numDias, numHorasDia, numPosiciones, numIntentos and then selects
    ''' btnGrabarC. numIntentos has no Up case, so Up arrow does nothing there.
    ''' </summary>
    Private Sub numDias_KeyDown(sender As Object, e As KeyEventArgs) Handles numDias.KeyDown, numHorasDia.KeyDown, numPosiciones.KeyDown, PrecioM.KeyDown, PrecioH.KeyDown, numIntentos.KeyDown, MLL.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                Select Case sender.name
                    Case numDias.Name
                        numHorasDia.Focus()
                    Case numHorasDia.Name
                        numPosiciones.Focus()
                    Case numPosiciones.Name
                        numIntentos.Focus()
                    Case numIntentos.Name
                        btnGrabarC.Select()
                    Case MLL.Name
                        PrecioM.Focus()
                    Case PrecioM.Name
                        PrecioH.Focus()
                    Case PrecioH.Name

                        ' After the prices, focus wraps back to the first time box of the L group.
                        LI1.Focus()
                End Select
            Case Keys.Up
                Select Case sender.name
                    Case numDias.Name
                        cboXSemana.Focus()
                    Case numHorasDia.Name
                        numDias.Focus()
                    Case numPosiciones.Name
                        numHorasDia.Focus()
                    Case MLL.Name
                        LI1.Focus()
                    Case PrecioM.Name
                        MLL.Focus()
                    Case PrecioH.Name
                        PrecioM.Focus()

                End Select
        End Select
    End Sub

    ''' <summary>
    ''' For the three money fields, both '.' and ',' are rewritten to the current culture's currency
    ''' decimal separator. For example, with ',' as the separator, "12.50" becomes "12,50". If the
    ''' separator is neither character, the text is written back unchanged.
    ''' </summary>
    Private Sub numDias_LostFocus(sender As Object, e As EventArgs) Handles numDias.LostFocus, numHorasDia.LostFocus, numPosiciones.LostFocus, numIntentos.LostFocus, MLL.LostFocus, PrecioM.LostFocus, PrecioH.LostFocus
        sender.BackColor = vvvColorE
        Select Case sender.name
            Case MLL.Name, PrecioM.Name, PrecioH.Name
                Dim s As String = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.CurrencyDecimalSeparator
                Dim x As String
                x = sender.text
                If s = "," Then
                    x = Replace(x, ".", ",")
                ElseIf s = "." Then
                    x = Replace(x, ",", ".")
                End If
                sender.text = x
        End Select


    End Sub

    ''' <summary>
    ''' Starts from CamposGridCampanas and adds the always-true "id=id", so every filter after it
    ''' can be appended with " and". Closed campaigns are excluded unless chkCerradas is checked.
    ''' </summary>
    Private Sub btnBuscarC_Click(sender As Object, e As EventArgs) Handles btnBuscarC.Click
        Dim str As String = CamposGridCampanas()
        str = str & " WHERE id=id "
        If chkCerradas.Checked = False Then
            str = str & " and Cerrada<> " & vvvTrue
        End If
        ' Code and name are prefix LIKE matches. Single quotes are doubled so a quote typed by the
        ' user stays inside the literal.
        If txtCodigoC.Text <> "" Then
            str = str & " and t0.codigo like '" & Replace(txtCodigoC.Text, "'", "''") & "%'"
        End If
        If txtNombreC.Text <> "" Then
            str = str & " and t0.descripcion like '" & Replace(txtNombreC.Text, "'", "''") & "%'"
        End If
        ' With two valid dates the campaign must lie fully inside the range; with only one valid
        ' date, just that bound applies. Text that is not a date is ignored.
        If IsDate(InicioC.Text) And IsDate(FinalC.Text) Then
            str = str & " and desde >= " & FecSql(InicioC.Text) & " and Hasta<=" & FecSql(FinalC.Text)
        ElseIf IsDate(InicioC.Text) Then
            str = str & " and t0.desde>=" & FecSql(InicioC.Text)
        ElseIf IsDate(FinalC.Text) Then
            str = str & " and t0.hasta<=" & FecSql(FinalC.Text)
        End If

        str = str & " order by Desde DESC "

        ' The previous data source is disposed before the new result is bound, so each search
        ' replaces the grid contents.
        If Not IsNothing(GridC.DataSource) Then GridC.DataSource.dispose()
        GridC.DataSource = ObtenerDatos(str)

        txtCodigoC.Focus()
    End Sub

    ''' <summary>
    ''' Copies the L group's four times and its total to every other group. Each time assignment
    ''' fires DF1_TextChanged, so all totals, including HS, are then recomputed from the copied
    ''' times.
    ''' </summary>
    Private Sub btnTD_Click(sender As Object, e As EventArgs) Handles btnTD.Click
        MI1.Text = LI1.Text
        MI2.Text = LI2.Text
        MF1.Text = LF1.Text
        MF2.Text = LF2.Text
        MH.Text = LH.Text

        XI1.Text = LI1.Text
        XI2.Text = LI2.Text
        XF1.Text = LF1.Text
        XF2.Text = LF2.Text
        XH.Text = LH.Text

        JI1.Text = LI1.Text
        JI2.Text = LI2.Text
        JF1.Text = LF1.Text
        JF2.Text = LF2.Text
        JH.Text = LH.Text

        VI1.Text = LI1.Text
        VI2.Text = LI2.Text
        VF1.Text = LF1.Text
        VF2.Text = LF2.Text
        VH.Text = LH.Text

        SI1.Text = LI1.Text
        SI2.Text = LI2.Text
        SF1.Text = LF1.Text
        SF2.Text = LF2.Text
        SH.Text = LH.Text

        DI1.Text = LI1.Text
        DI2.Text = LI2.Text
        DF1.Text = LF1.Text
        DF2.Text = LF2.Text
        DH.Text = LH.Text
        MI1.Focus()
    End Sub

    ''' <summary>
    ''' Fires on any time box and on the code and name boxes, and always recomputes everything. For
    ''' each group, the hours of range 1 and range 2 come from CalcularHoras and are combined with
    ''' SumarHoras.
    ''' </summary>
    Private Sub DF1_TextChanged(sender As Object, e As EventArgs) Handles DI1.TextChanged, DF1.TextChanged, DI2.TextChanged, DF2.TextChanged, VI1.TextChanged, VF1.TextChanged, VI2.TextChanged, VF2.TextChanged, SI1.TextChanged, SF1.TextChanged, SI2.TextChanged, SF2.TextChanged, LI1.TextChanged, LF1.TextChanged, LI2.TextChanged, LF2.TextChanged, MI1.TextChanged, MF1.TextChanged, MI2.TextChanged, MF2.TextChanged, XI1.TextChanged, XF1.TextChanged, XI2.TextChanged, XF2.TextChanged, JI1.TextChanged, JF1.TextChanged, JI2.TextChanged, JF2.TextChanged, txtCodigoC.TextChanged, txtNombreC.TextChanged
        Dim H As String = CalcularHoras(LI1.Text, LF1.Text)
        Dim H2 As String = CalcularHoras(LI2.Text, LF2.Text)
        LH.Text = SumarHoras(H, H2)

        H = CalcularHoras(MI1.Text, MF1.Text)
        H2 = CalcularHoras(MI2.Text, MF2.Text)

        MH.Text = SumarHoras(H, H2)
        H = CalcularHoras(XI1.Text, XF1.Text)
        H2 = CalcularHoras(XI2.Text, XF2.Text)
        XH.Text = SumarHoras(H, H2)
        H = CalcularHoras(JI1.Text, JF1.Text)
        H2 = CalcularHoras(JI2.Text, JF2.Text)
        JH.Text = SumarHoras(H, H2)

        H = CalcularHoras(VI1.Text, VF1.Text)
        H2 = CalcularHoras(VI2.Text, VF2.Text)

        VH.Text = SumarHoras(H, H2)
        H = CalcularHoras(SI1.Text, SF1.Text)
        H2 = CalcularHoras(SI2.Text, SF2.Text)
        SH.Text = SumarHoras(H, H2)
        H = CalcularHoras(DI1.Text, DF1.Text)
        H2 = CalcularHoras(DI2.Text, DF2.Text)
        DH.Text = SumarHoras(H, H2)

        'Calculo Horas Semana
        HS.Text = SumarHoras(LH.Text, MH.Text)
        ' SumarHoras takes two values at a time, so the weekly total accumulates in HS.Text one
        ' group at a time.
        HS.Text = SumarHoras(HS.Text, XH.Text)
        HS.Text = SumarHoras(HS.Text, JH.Text)
        HS.Text = SumarHoras(HS.Text, VH.Text)
        HS.Text = SumarHoras(HS.Text, SH.Text)
        HS.Text = SumarHoras(HS.Text, DH.Text)
    End Sub

    ''' <summary>
    ''' Clearing the four S boxes fires the recalculation, so SH and the weekly total HS drop by
    ''' that group's hours.
    ''' </summary>
    Private Sub lblSabado_Click(sender As Object, e As EventArgs) Handles lblSabado.Click
        SI1.Text = ""
        SF1.Text = ""
        SI2.Text = ""
        SF2.Text = ""
        SI1.Focus()
    End Sub
    ''' <summary>
    ''' Same as the S group: clearing the four D boxes triggers the recalculation, so DH and HS are
    ''' updated.
    ''' </summary>
    Private Sub lblDomingo_Click(sender As Object, e As EventArgs) Handles lblDomingo.Click
        DI1.Text = ""
        DF1.Text = ""
        DI2.Text = ""
        DF2.Text = ""
        DI1.Focus()
    End Sub

    Private Sub numIDCampana_MaskInputRejected(ByVal sender As Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles numIDCampana.MaskInputRejected

    End Sub

End Class

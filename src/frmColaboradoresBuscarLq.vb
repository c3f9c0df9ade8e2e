' A form that lists rows of ColaboradoresLqCab for the entry picked in cboColaborador, optionally
' limited to the Fecha range typed into Desde and Hasta. The period combos (year, semester,
' four-month, quarter, month) and the Today and Month buttons fill that range. Each of them, and
' any change of cboColaborador, reruns cargarLiquidaciones. That method binds the grid and keeps
' its SQL in vConsulta for printing. Picking a grid row copies ID, Sr and Numero into labels, and
' btnSeleccionar passes Sr and Numero to frmColaboradoresLiq.
Imports System.Data.SqlClient
Imports NorviNor
Imports System.Data.OleDb

Public Class frmColaboradoresBuscarLq
    ''' <summary>
    ''' Holds the last SQL built by cargarLiquidaciones. It stays empty until the first load, and
    ''' printing does nothing while it is empty.
    ''' </summary>
    Dim vConsulta As String = ""
    Sub CargarColaboradores()
        Dim sQuery As String
        Dim dt As DataTable
        ' Codigo is both the bound value and the prefix of the shown text, so code "C01" with name
        ' "X" is listed as "C01 X".
        sQuery = "select Colaboradores.Codigo, Colaboradores.Codigo + ' ' + Colaboradores.Nombre as NNombre from Colaboradores order by Codigo"
        dt = ObtenerDatos(sQuery)
        With cboColaborador
            .DataSource = dt
            .DisplayMember = "NNombre"
            .ValueMember = "Codigo"
            ' Clears the visible text once binding has finished.
            .ResetText()
        End With
    End Sub

    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        cboAno.Text = ""
        cboSemestre.Text = ""
        cboCuatrimestre.Text = ""
        cboTrimestre.Text = ""
        cboMes.Text = ""
        cboColaborador.SelectedValue = ""
        Desde.Text = ""
        Hasta.Text = ""
        Desde.Focus()
    End Sub

    Private Sub frmColaboradoresBuscarLq_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CargarColaboradores()
        ' The integer year is converted implicitly to text for the combo.
        cboAno.Text = Year(Now)
    End Sub
    Private Sub cargarLiquidaciones()
        Dim sQuery As String
        sQuery = "SELECT ID,Fecha,Sr,Numero,IRPFB as [Base],IRPFI as [IRPF],Total as [Importe], FechaPago as [Fecha Pago],RefPago as [Referencia Pago] "
        sQuery = sQuery & " from ColaboradoresLqCab WHERE "
        ' Single quotes in the value are doubled. A missing selection becomes an empty string
        ' through Convert.ToString, so the filter then matches Colaborador=''.
        sQuery = sQuery & "Colaborador='" & Convert.ToString(cboColaborador.SelectedValue).Replace("'", "''") & "' "
        ' The date filter is added only when both boxes parse as dates. Otherwise every date for
        ' that entry is listed.
        If IsDate(Desde.Text) And IsDate(Hasta.Text) Then
            sQuery = sQuery & " AND Fecha between " & FecSql(Desde.Text) & " and " & FecSql(Hasta.Text)
        End If
        sQuery = sQuery & " ORDER BY ID"
        Grid.DataSource = ObtenerDatos(sQuery)
        ' Saved after binding, so printing repeats exactly the query now shown.
        vConsulta = sQuery
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        cargarLiquidaciones()
    End Sub

    ''' <summary>
    ''' Sets both ends of the range to the current date, which gives a one-day search.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles btnHoy.Click
        Desde.Text = fmtFecha(Now)
        Hasta.Text = fmtFecha(Now)
        Desde.Focus()
        cargarLiquidaciones()
    End Sub

    Private Sub btnMes_Click(sender As Object, e As EventArgs) Handles btnMes.Click
        ' The first day is built as text and then formatted. For month 3 this gives "01/3/"
        ' followed by the four-digit year.
        Desde.Text = fmtFecha("01/" & Month(Now) & "/" & Format(Now, "yyyy"))
        Hasta.Text = UltimoDiaMes(Year(Now), Month(Now))
        Desde.Focus()
        cargarLiquidaciones()
    End Sub

    Private Sub cboCuatrimestre_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCuatrimestre.SelectedIndexChanged
        Dim vAno As Integer
        Dim vCuatrimestre As String
        ' Blanks the other period combos so that only the one in use keeps its text.
        Limpiar(sender)
        If cboAno.Text <> "" Then
            vAno = CInt(cboAno.Text)
        Else
            ' An empty year combo falls back to the current year. The same rule is used by every
            ' period handler.
            vAno = Year(Now)
        End If
        ' Only the first character picks the period, so text starting with "2" gives months 5 to
        ' 8. Any other first character leaves Desde and Hasta unchanged, but the list still
        ' reloads.
        vCuatrimestre = Mid(cboCuatrimestre.Text, 1, 1)

        Select Case vCuatrimestre
            Case "1"
                Desde.Text = PrimerDiaMes(vAno, 1)
                Hasta.Text = UltimoDiaMes(vAno, 4)
            Case "2"
                Desde.Text = PrimerDiaMes(vAno, 5)
                Hasta.Text = UltimoDiaMes(vAno, 8)
            Case "3"
                Desde.Text = PrimerDiaMes(vAno, 9)
                Hasta.Text = UltimoDiaMes(vAno, 12)
        End Select
        cargarLiquidaciones()
    End Sub

    Private Sub cboAno_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAno.SelectedIndexChanged
        If cboAno.Text <> "" Then
            If IsDate(Desde.Text) Then
                ' Keeps the first six characters (day, month and separator) of an existing date and
                ' appends the chosen year.
                Desde.Text = Mid(Desde.Text, 1, 6) & cboAno.Text
            Else
                ' Without a valid date, the range widens to the whole chosen year.
                Desde.Text = "01/01/" & cboAno.Text
            End If
            If IsDate(Hasta.Text) Then
                Hasta.Text = Mid(Hasta.Text, 1, 6) & cboAno.Text
            Else
                Hasta.Text = "31/12/" & cboAno.Text
            End If
        End If
        ' Runs even when the year box is empty, so the list always refreshes.
        cargarLiquidaciones()
    End Sub

    Private Sub Limpiar(ByVal sender As Object)
        ' The combo that has focus was painted vvvColorF by the GotFocus handler, so it is the one
        ' left untouched.
        If cboSemestre.BackColor <> vvvColorF Then cboSemestre.Text = ""
        If cboCuatrimestre.BackColor <> vvvColorF Then cboCuatrimestre.Text = ""
        If cboTrimestre.BackColor <> vvvColorF Then cboTrimestre.Text = ""
        If cboMes.BackColor <> vvvColorF Then cboMes.Text = ""
    End Sub

    Private Sub cboSemestre_GotFocus(sender As Object, e As EventArgs) Handles cboSemestre.GotFocus, cboTrimestre.GotFocus, cboCuatrimestre.GotFocus, cboMes.GotFocus
        ' Late-bound property set on sender, shared by the four period combos. Focus paints
        ' vvvColorF and leaving focus restores vvvColorE.
        sender.backcolor = vvvColorF
    End Sub

    Private Sub cboSemestre_LostFocus(sender As Object, e As EventArgs) Handles cboSemestre.LostFocus, cboTrimestre.LostFocus, cboCuatrimestre.LostFocus, cboMes.LostFocus
        sender.backcolor = vvvColorE
    End Sub

    Private Sub cboSemestre_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSemestre.SelectedIndexChanged
        Dim vAno As Integer
        Dim vSemestre As String
        Limpiar(sender)
        If cboAno.Text <> "" Then
            vAno = CInt(cboAno.Text)
        Else
            vAno = Year(Now)
        End If

        vSemestre = Mid(cboSemestre.Text, 1, 1)

        Select Case vSemestre
            Case "1"
                Desde.Text = PrimerDiaMes(vAno, 1)
                Hasta.Text = UltimoDiaMes(vAno, 6)
            Case "2"
                Desde.Text = PrimerDiaMes(vAno, 7)
                Hasta.Text = UltimoDiaMes(vAno, 12)
        End Select
        cargarLiquidaciones()
    End Sub

    Private Sub cboTrimestre_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTrimestre.SelectedIndexChanged
        Dim vAno As Integer
        Dim vTrimestre As String
        Limpiar(sender)
        If cboAno.Text <> "" Then
            vAno = CInt(cboAno.Text)
        Else
            vAno = Year(Now)
        End If
        vTrimestre = Mid(cboTrimestre.Text, 1, 1)

        Select Case vTrimestre
            Case "1"
                Desde.Text = PrimerDiaMes(vAno, 1)
                Hasta.Text = UltimoDiaMes(vAno, 3)
            Case "2"
                Desde.Text = PrimerDiaMes(vAno, 4)
                Hasta.Text = UltimoDiaMes(vAno, 6)
            Case "3"
                Desde.Text = PrimerDiaMes(vAno, 7)
                Hasta.Text = UltimoDiaMes(vAno, 9)
            Case "4"
                Desde.Text = PrimerDiaMes(vAno, 10)
                Hasta.Text = UltimoDiaMes(vAno, 12)
        End Select
        cargarLiquidaciones()
    End Sub

    Private Sub cboMes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMes.SelectedIndexChanged
        Dim vAno As Integer
        Dim vMes As Integer
        Limpiar(sender)
        If cboAno.Text <> "" Then
            vAno = CInt(cboAno.Text)
        Else
            vAno = Year(Now)
        End If

        If cboMes.Text <> "" Then
            ' Reads the first two characters as the month number, so "03 ..." gives 3. Desde and
            ' Hasta then cover that whole month.
            vMes = CInt(Mid(cboMes.Text, 1, 2))
        Else
            vMes = Month(Now)
        End If

        Desde.Text = PrimerDiaMes(vAno, vMes)
        Hasta.Text = UltimoDiaMes(vAno, vMes)
        cargarLiquidaciones()
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    Private Sub Grid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellContentClick

    End Sub

    Private Sub Grid_SelectionChanged(sender As Object, e As EventArgs) Handles Grid.SelectionChanged
        lblID.Text = ""
        lblSr.Text = ""
        lblNumero.Text = ""
        ' Guards against an empty grid or no current row before reading the bound item.
        If Grid.RowCount > 0 AndAlso Grid.CurrentRow IsNot Nothing Then
            If Not Grid.CurrentRow.DataBoundItem("ID").ToString Is Nothing Then
                ' ID goes through NoNulosN and fsqEntero, while Sr and Numero go through NoNulos.
                lblID.Text = fsqEntero(NoNulosN(Grid.CurrentRow.DataBoundItem("ID")))
                lblSr.Text = NoNulos(Grid.CurrentRow.DataBoundItem("Sr"))
                lblNumero.Text = NoNulos(Grid.CurrentRow.DataBoundItem("Numero"))
            End If
        End If
    End Sub

    Private Sub btnSeleccionar_Click(sender As Object, e As EventArgs) Handles btnSeleccionar.Click
        Dim fFac As New frmColaboradoresLiq
        fFac.Show()
        ' Pumps messages until the new form shows its combo. The values assigned next then land on
        ' controls that form has already loaded.
        While fFac.cboColaborador.Visible = False
            Application.DoEvents()
        End While
        fFac.txtSr.Text = lblSr.Text
        fFac.txtNumero.Text = lblNumero.Text
        fFac.cboColaborador.SelectedValue = cboColaborador.SelectedValue
        ' Starts the other form's search with the copied Sr, Numero and entry.
        fFac.btnBuscar.PerformClick()
    End Sub

    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        ' Printing needs rows, columns and a stored query. Any missing one ends the handler
        ' quietly.
        If Grid.RowCount <= 0 Then Exit Sub
        If Grid.Columns.Count <= 0 Then Exit Sub
        If vConsulta = "" Then Exit Sub
        Dim dtDatosImp As DataTable
        ' Queries the database again instead of reusing the grid's DataSource, so the printout
        ' reflects the data as it is now.
        dtDatosImp = ObtenerDatos(vConsulta)
        Dim clImpresion As New NorviNor.CRM.Impresion.Imprimir
        ' Passes the title, the entry's display text and the grid itself, next to the fresh table.
        clImpresion.ImprimirGrid(vvvAplicacion, "Listado de Liquidaciones", cboColaborador.Text, dtDatosImp, Grid)
        dtDatosImp.Dispose()
        clImpresion = Nothing
    End Sub

    Private Sub btnColaborador_Click(sender As Object, e As EventArgs) Handles btnColaborador.Click

    End Sub

    Private Sub cboColaborador_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboColaborador.SelectedIndexChanged
        ' This handler also fires while cboColaborador is being bound in CargarColaboradores, so
        ' opening the form already runs queries.
        cargarLiquidaciones()
    End Sub

    Private Sub btnManual_Click(sender As Object, e As EventArgs) Handles btnManual.Click
        ' The pair "Colaboradores" and "BLq" selects the help topic, and MostrarVideo below uses
        ' the same pair.
        MostrarManual("Colaboradores", "BLq")
    End Sub

    Private Sub btnVideo_Click(sender As Object, e As EventArgs) Handles btnVideo.Click
        MostrarVideo("Colaboradores", "BLq")
    End Sub
End Class

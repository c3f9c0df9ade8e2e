' Builds a panel that queries session data for one collaborator, or for all of them, over a date
' range, and shows it in a single grid. Mostrar fills the grid with per-session times, and
' MostrarPausas fills it with break times, adding a per-row total before binding. Both read the
' same filter controls, clear the grid first, run a blocking query, then style the columns and
' report the row count through Digo. Column widths are restored on each data binding and saved,
' with the form width, when the form closes.
Imports System.ComponentModel
Imports NorviNor.CRM.DAO
Imports NorviNor.CRM.BC
Imports NorviNor.CRM.BC.Base

Public Class frmPanelSesiones
    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Refreshing the StatusStrip makes the text appear at once, before a long synchronous query
    ''' blocks the UI thread.
    ''' </summary>
    Private Sub Digo(ByVal s As String)
        lblAyuda.Text = s
        StatusStrip1.Refresh()
    End Sub

    Private Sub Mostrar()
        ' Dates are passed as "yyyy.MM.dd" strings here, unlike MostrarPausas, which passes Date
        ' values.
        Dim desde As String = Me.Desde.Value.ToString("yyyy.MM.dd")
        Dim hasta As String = Me.Hasta.Value.ToString("yyyy.MM.dd")
        ' "%" is sent when no collaborator is selected, for example after btnTodos sets
        ' SelectedIndex to -1.
        Dim cod As String = "%"
        If Not IsNothing(Me.cboColaborador) Then
            If Me.cboColaborador.SelectedIndex >= 0 Then
                cod = CStr(Me.cboColaborador.SelectedValue)
            End If
        End If
        LimpiarGrid()
        Digo("Buscando... por favor espere (esta búsqueda puede demorar minutos)")
        Me.Grid.DataSource = DAOSesiones.GetTiemposByColaboradorAndFechas(cod, desde, hasta)
        If Me.Grid.Rows.Count > 0 Then
            Me.Grid.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Me.Grid.ColumnHeadersDefaultCellStyle.BackColor = Color.Black
            Me.Grid.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
            ' These column names must exist in the returned table, or the indexer fails.
            Me.Grid.Columns("FechaO").Visible = False
            Me.Grid.Columns("Entrada").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Me.Grid.Columns("Salida").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Me.Grid.Columns("Tiempo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Me.Grid.Columns("En Llamadas").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Me.Grid.Columns("En Descansos").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Me.Grid.Columns("Sin Registrar").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Me.Grid.Columns("Nº Llamadas").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Me.Grid.Columns("Media Llamada").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Digo(String.Format("Mostrados ({0}) resultados ", Me.Grid.Rows.Count))
        Else
            Digo("No se encontraron datos :-(")
        End If
    End Sub

    Private Sub LimpiarGrid()
        Base.LimpiarGrid(Me.Grid)
    End Sub

    Private Sub MostrarPausas()
        Dim desde As Date = Me.Desde.Value.Date
        ' The end date is moved to 23:59:59 so that the whole last day is included.
        Dim hasta As Date = Me.Hasta.Value.Date.Add(New TimeSpan(23, 59, 59))
        Dim cod As String = "%"
        If Not IsNothing(Me.cboColaborador) Then
            If Me.cboColaborador.SelectedIndex >= 0 Then
                cod = CStr(Me.cboColaborador.SelectedValue)
            End If
        End If
        Digo("Buscando... por favor espere (esta búsqueda puede demorar minutos)")
        LimpiarGrid()

        Dim dt As DataTable = DAOSesiones.GetPausasByColaboradorAndFechas(cod, desde, hasta)
        ' The "no data" message is set ahead of time and is replaced only if rows end up in the
        ' grid.
        Digo("No se encontraron datos :-(")
        Dim cols As Integer = 0
        Dim hora As String
        If Not IsNothing(dt) Then
            If dt.Rows.Count > 0 Then
                cols = dt.Columns.Count
                'TOTAL TIEMPO
                For Each dri As DataRow In dt.Rows
                    Dim minutos As New TimeSpan(0, 0, 0)
                    ' Sums columns 4 through the second-to-last column. Only values of the form
                    ' "h:m" with exactly one colon are added, and a non-numeric part makes CInt
                    ' throw. For example, "01:30" plus "00:45" gives "02:15:00", which is cut to
                    ' "02:15".
                    For cc As Integer = 4 To cols - 2
                        hora = NoNulos(dri(cc))
                        If hora.Contains(":") Then
                            Dim arr() As String = hora.Split(":"c)
                            If arr.Length = 2 Then
                                minutos += New TimeSpan(CInt(arr(0)), CInt(arr(1)), 0)
                            End If
                        End If
                    Next
                    dri("Tiempo Total") = minutos.ToString.Substring(0, 5)
                Next
            End If
            Me.Grid.DataSource = dt

            If Me.Grid.Rows.Count > 0 Then
                Me.Grid.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                Me.Grid.ColumnHeadersDefaultCellStyle.BackColor = Color.Black
                Me.Grid.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
                Me.Grid.Columns("Fecha").Visible = False
                Me.Grid.Columns("Operador").Visible = False
                ' cols stays 0 when the table has no rows, but then the grid is empty and this
                ' block does not run.
                For Cc As Integer = 0 To cols - 1
                    If Me.Grid.Columns(Cc).Name.ToUpper <> "COLABORADOR" Then
                        Me.Grid.Columns(Cc).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    End If
                    If Me.Grid.Columns(Cc).Name.ToUpper.Contains("TIEMPO") Then
                        Me.Grid.Columns(Cc).DefaultCellStyle.Format = "HH:mm"
                    End If
                Next
                ' The hidden Operador column is moved to the last display position.
                Me.Grid.Columns("Operador").DisplayIndex = Me.Grid.Columns.Count - 1
                Digo(String.Format("Mostrados ({0}) resultados ", Me.Grid.Rows.Count))
            End If
        End If
    End Sub

#Region "EVENTOS"
    Private Sub btnAplicarFiltro_Click(sender As Object, e As EventArgs) Handles btnAplicarFiltro.Click
        Mostrar()
    End Sub

    Private Sub frmPanelSesiones_Load(ByVal sender As System.Object, ByVal e As EventArgs) Handles Me.Load
        Me.Desde.Value = Now
        Me.Hasta.Value = Now
        CargarColaboradores(Me.cboColaborador, "", "", "")
        SetWidthForm(Me)
        Me.CenterToScreen()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Grid.SelectAll()
        ' Copying with header text after SelectAll puts the whole grid, headers included, on the
        ' clipboard. GetClipboardContent returns Nothing when there are no cells to copy.
        Me.Grid.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Dim misDatos As DataObject = Me.Grid.GetClipboardContent()
        If Not IsNothing(misDatos) Then
            Clipboard.SetDataObject(misDatos)
            Digo("Datos copiados al portapapeles")
        End If
    End Sub

    Private Sub btnTodos_Click(sender As Object, e As EventArgs) Handles btnTodos.Click
        Me.cboColaborador.SelectedIndex = -1
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Desde.Value = Now
        Me.Hasta.Value = Now
    End Sub

    Private Sub frmPanelSesiones_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        SaveWidthColumnsGrid(Me.Name, Me.Grid)
        SaveWidthForm(Me)
        ' The column widths and form width are saved before the company menu is shown again.
        ShowMenuEmpresa()
    End Sub

    Private Sub Grid_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles Grid.DataBindingComplete
        ' Tag holds "." only while SetWidthColumnsGrid runs and is empty afterwards.
        Me.Grid.Tag = "."
        SetWidthColumnsGrid(Me.Name, Me.Grid)
        Me.Grid.Tag = ""
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Desde.Value = DateSerial(Now.Year, Now.Month, 1)
        ' Day 0 of the next month rolls back to the last day of the current month. In December,
        ' month 13 becomes January of the next year, so day 0 gives December 31.
        Me.Hasta.Value = DateSerial(Now.Year, Now.Month + 1, 0)
    End Sub

    Private Sub btnPausas_Click(sender As Object, e As EventArgs) Handles btnPausas.Click
        MostrarPausas()
    End Sub
#End Region

End Class

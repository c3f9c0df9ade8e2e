' Fills and formats the form's shopping-cart grid and its history grids, and keeps the status
' label and progress bar in step with that work. CargarRejillaCompra loads the cart rows, hands
' column setup to DimensionarGrid and then recalculates totals. Column widths are restored from
' the per-user settings store at load time and written back by SalvarAnchoColumnas. The history
' routines fetch a table from the client web-service manager and bind it through a sorted
' DataView. CellFormatting colours cart cells from each row's own values.
Imports NorviNor.CRM.DAO
Imports NorviNor.CRM.BC

Partial Public Class frmCarroCompra
    Inherits System.Windows.Forms.Form

#Region "Variables Comunes con Rejilla"
    Dim ra As DataRow
    Dim dvRef As DataView
#End Region

    '--------------------------------------------------------------------------------
    Private Sub Situar()
        Try

            Dim pg_min, pg_max, pg_valor As Long
            _progreso(pg_min, pg_max, pg_valor)

            Dim _Txt As String = ""
            Digo(_Txt)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Refresh forces the help area to repaint at once, so the text shows even while a long
    ''' synchronous load keeps the message loop busy.
    ''' </summary>
    Private Sub Digo(ByRef _t As String)
        Try
            Me.lblAyuda.Text = _t
            Ayuda.Refresh()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' A maximum of 0 means "no progress to show" and hides the bar. Otherwise Minimum is set
    ''' before Maximum and Value, and a Value outside that range raises an exception that the
    ''' handler shows in a message box. For example, (0, 200, 50) shows the bar a quarter full.
    ''' </summary>
    Private Sub _progreso(ByRef _min As Long, ByRef _max As Long, ByRef _v As Long)
        Try
            If _max = 0 Then
                Me.pgrPie.Visible = False
            Else
                Me.pgrPie.Minimum = _min
                Me.pgrPie.Maximum = _max
                Me.pgrPie.Value = _v
                Me.pgrPie.Visible = True
            End If

            Ayuda.Refresh()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
#Region "Comunes para las 2 rejillas"

    ''' <summary>
    ''' Loads the cart lines for the current list, action and contact, filtered by the text in
    ''' txtCampoB. If the query returns Nothing the grid is left as it was. Zero rows hide the grid.
    ''' In every case that does not throw, totals are recalculated afterwards.
    ''' </summary>
    Private Sub CargarRejillaCompra()
        Try
            rcR = DAOPedidos.ReservasTMP_GetbyKey(IDLista, Accion, ContactoID, ContactoTipo, txtCampoB.Text)
            ' Tag holds "." while the grid is being filled and is cleared to "" once loading ends.
            grid.Tag = "."

            If Not IsNothing(rcR) Then
                If rcR.Rows.Count > 0 Then
                    grid.DataSource = rcR
                    grid.DefaultCellStyle.Font = New Font("Arial", 14, GraphicsUnit.Pixel)
                    DimensionarGrid()


                    Dim _Txt As String = "Cargando Artículos"
                    Digo(_Txt)
                    grid.Visible = True
                    ' When txtCodigo.Tag is ".", the focus is not moved to the first row's
                    ' quantity cell.
                    If txtCodigo.Tag <> "." Then grid.CurrentCell = grid.Rows(0).Cells("Cantidad")
                Else
                    grid.Visible = False
                End If
            End If

            calcularTotales()
            grid.Tag = ""

            Dim _T As String = ""
            Digo(_T)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Hides internal key columns and shows the stock columns only when vvvShowStockShopingCart is
    ''' set. It then restores each visible column's saved width, with 100 as the default, and
    ''' applies alignment and number formats.
    ''' </summary>
    Private Sub DimensionarGrid()

        Try

            grid.Columns("ID").Visible = False
            grid.Columns("IDLista").Visible = False
            grid.Columns("CMinima").Visible = False
            grid.Columns("TIPOLINEA").Visible = False

            grid.Columns("Stock_C").Visible = vvvShowStockShopingCart
            grid.Columns("Stock_U").Visible = vvvShowStockShopingCart
            grid.Columns("F_Entrada").Visible = vvvShowStockShopingCart
            Dim _c As DataGridViewColumn
            grid.Tag = "."
            For Each _c In grid.Columns
                If _c.Visible = True Then
                    ' The widths are stored under the form name, section "Grid", with the column
                    ' name as key. SalvarAnchoColumnas writes the same keys, so renaming a column
                    ' loses its saved width.
                    _c.Width = CLng(GetSetting(Me.Name, "Grid", _c.Name, 100))
                End If
            Next

            ' The loop starts at index 1, so the first column keeps its own alignment, sort mode
            ' and style. Only the article and description columns stay sortable.
            For c As Integer = 1 To grid.Columns.Count - 1
                If Not grid.Columns(c).Name = "Artículo" And Not grid.Columns(c).Name = "Descripción" Then
                    grid.Columns(c).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    grid.Columns(c).SortMode = DataGridViewColumnSortMode.NotSortable
                Else
                    grid.Columns(c).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    grid.Columns(c).SortMode = DataGridViewColumnSortMode.Automatic
                End If
                ' Every column from index 1 onward ends up WhiteSmoke and read-only, whichever
                ' branch runs.
                If grid.Columns(c).Name = "Cantidad" Or grid.Columns(c).Name = "Promo" Or grid.Columns(c).Name = "CBonif" Then
                    grid.Columns(c).DefaultCellStyle.BackColor = Color.WhiteSmoke
                    grid.Columns(c).ReadOnly = True
                Else
                    grid.Columns(c).DefaultCellStyle.BackColor = Color.WhiteSmoke
                    grid.Columns(c).ReadOnly = True
                End If
            Next

            ' The format string is built from the configured number of decimals. For example,
            ' vvvDecimales = 2 gives "C2", which shows 1234.5 as currency with two decimals in the
            ' current culture.
            grid.Columns("Precio").DefaultCellStyle.Format = "C" + vvvDecimales.ToString
            grid.Columns("Precio_Hoy").DefaultCellStyle.Format = "C" + vvvDecimales.ToString
            grid.Columns("Cantidad").DefaultCellStyle.Format = "N" + vvvDecimalesC.ToString
            grid.Columns("CBonif").DefaultCellStyle.Format = "N" + vvvDecimalesC.ToString
            grid.Columns("CTotal").DefaultCellStyle.Format = "N" + vvvDecimalesC.ToString
            grid.Columns("IDTO").DefaultCellStyle.Format = "C" + vvvDecimales.ToString
            grid.Columns("Base").DefaultCellStyle.Format = "C" + vvvDecimales.ToString
            grid.Columns("Bruto").DefaultCellStyle.Format = "C" + vvvDecimales.ToString
            grid.Columns("IPV").DefaultCellStyle.Format = "C" + vvvDecimales.ToString
            grid.Columns("IBA").DefaultCellStyle.Format = "C" + vvvDecimales.ToString
            grid.Columns("I_IVA").DefaultCellStyle.Format = "C" + vvvDecimales.ToString
            grid.Columns("I_REQ").DefaultCellStyle.Format = "C" + vvvDecimales.ToString
            grid.Columns("Importe").DefaultCellStyle.Format = "C" + vvvDecimales.ToString


            DimensionaTabla()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Disposes only the tables and views that were assigned, so closing before any history was
    ''' loaded does not fail on Nothing.
    ''' </summary>
    Private Sub frmPedido_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not IsNothing(rc) Then rc.Dispose()
        If Not IsNothing(rcWS) Then rcWS.Dispose()
        If Not IsNothing(rc1) Then rc1.Dispose()

        If Not IsNothing(dv) Then dv.Dispose()
        If Not IsNothing(dv2) Then dv2.Dispose()

    End Sub

#End Region

#Region "Pestaña Histórico"

    Private Sub NoHayDatos()
        AvisoEspera("")
        MsgBox("No hay datos en el histórico")
    End Sub

    Private Sub MostrarDetalleHistoricoLocal(ByVal _sr As String, ByVal _nr As Long)

    End Sub

    ''' <summary>
    ''' Lists the contact's own history, newest first. Nº is bracketed so the sort expression reads
    ''' it as a single column name.
    ''' </summary>
    Private Sub MostrarHistoricoPropio()
        rcWS = BC.BCClientWSManager.GetHistorico(ContactoID.ToString)
        If IsNothing(rcWS) Then
            NoHayDatos()
        Else
            rc1 = rcWS.DefaultView.ToTable
            dv2 = rc1.DefaultView
            dv2.Sort = "FechaO DESC, SR DESC, [Nº] DESC"
            GV1.DataSource = dv2
            AvisoEspera("")
        End If


    End Sub
    ''' <summary>
    ''' If vvvWSemp is empty, GV1 gets a flat list sorted by date. Otherwise GV1 gets one row per
    ''' distinct order, and GV gets every detail line. In that case the first order in GV1's sorted
    ''' order is loaded through CargarPedido.
    ''' </summary>
    Private Sub MostrarHistoricoWS()
        rcWS = BC.BCClientWSManager.GetHistorico(Nemonico)
        If IsNothing(rcWS) Then
            NoHayDatos()
        Else
            If vvvWSemp.Length = 0 Then
                rc1 = rcWS.DefaultView.ToTable
                dv2 = rc1.DefaultView
                dv2.Sort = "Fecha DESC, SR DESC, [Nº] DESC"
                GV1.DataSource = dv2
            Else
                ' ToTable with True keeps only the distinct combinations of order date, reference
                ' and trip date, which turns the detail lines into one row per order.
                rc1 = rcWS.DefaultView.ToTable(True, "F_Pedido", "Ref_Pedido", "F_Viaje")
                dv2 = rc1.DefaultView
                dv2.Sort = "Ref_Pedido DESC"
                GV1.DataSource = dv2

                dv = rcWS.DefaultView
                If GV1.Rows.Count > 0 Then
                    ' Because dv2 is sorted by Ref_Pedido descending, row 0 is the order with the
                    ' highest reference.
                    _RefPedido = NoNulos(GV1.Rows(0).Cells("Ref_Pedido").Value)
                    CargarPedido()
                    GV1.Visible = True
                Else
                    GV1.Visible = False
                End If

                If IsNothing(dv) Then
                    NoHayDatos()
                Else
                    GV.DataSource = dv
                    GV.Columns("F_Pedido").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    GV.Columns("F_Viaje").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    GV.Columns("Artículo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    GV.Columns("Descripción").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    GV.Columns("Ref_Pedido").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    GV.Columns("Cant Venta").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    GV.Columns("Cant Bonif").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    GV.Columns("Unidad").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    GV.Columns("Imp Bruto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    GV.Columns("% Dto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    GV.Columns("Imp Dto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    GV.Columns("Imp Neto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    GV.Columns("Imp IPV").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    GV.Columns("Imp IBA").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    GV.Columns("Imp Base").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    GV.Columns("% IVA").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    GV.Columns("Imp IVA").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    GV.Columns("Importe").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                    ' Amounts in the history grid are always shown with two decimals, unlike the
                    ' cart grid, which follows vvvDecimales.
                    GV.Columns("Imp Bruto").DefaultCellStyle.Format = "C2"
                    GV.Columns("Imp Dto").DefaultCellStyle.Format = "C2"
                    GV.Columns("Imp Neto").DefaultCellStyle.Format = "C2"
                    GV.Columns("Imp IPV").DefaultCellStyle.Format = "C2"
                    GV.Columns("Imp IBA").DefaultCellStyle.Format = "C2"
                    GV.Columns("Imp Base").DefaultCellStyle.Format = "C2"
                    GV.Columns("Imp IVA").DefaultCellStyle.Format = "C2"
                    GV.Columns("Importe").DefaultCellStyle.Format = "C2"
                    GV.Visible = True
                    AvisoEspera("")
                End If
            End If
        End If


    End Sub
    ''' <summary>
    ''' Binds the accumulated history to GV and then calls CargarPedidosxArticulo, so that call sees
    ''' the new data source.
    ''' </summary>
    Private Sub MostrarHistorico2WS()
        rcWS = BC.BCClientWSManager.GetHistoricoAcumulado(Nemonico)
        If IsNothing(rcWS) Then
            NoHayDatos()
        Else
            dv = rcWS.DefaultView
            If IsNothing(dv) Then
                NoHayDatos()
            Else
                GV.DataSource = dv
                CargarPedidosxArticulo()
                GV.Visible = True
                AvisoEspera("")
            End If
        End If


    End Sub


    Private Sub DimensionaTabla()

    End Sub
    ''' <summary>
    ''' Lines up the header table with GV: the first column is fixed at 50, and the next three match
    ''' GV's row-header, article and description widths. The table is hidden while the widths change
    ''' and is shown again afterwards. Nothing happens when GV has no rows.
    ''' </summary>
    Private Sub DimensionaTBL()
        Try
            If GV.Rows.Count > 0 Then
                tbl.Visible = False
                tbl.Left = GV.Left
                tbl.ColumnStyles(0).Width = 50
                tbl.ColumnStyles(1).Width = GV.RowHeadersWidth
                tbl.ColumnStyles(2).Width = GV.Columns("Artículo").Width
                tbl.ColumnStyles(3).Width = GV.Columns("Descripción").Width
                tbl.Visible = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Saves the widths of the columns that are visible now. A column hidden at save time keeps
    ''' whatever width was stored before.
    ''' </summary>
    Private Sub SalvarAnchoColumnas()
        Try
            For Each c As DataGridViewColumn In grid.Columns
                If c.Visible = True Then
                    SaveSetting(Me.Name, "Grid", c.Name, c.Width.ToString)
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Column names are compared in upper case, so "Cantidad" or "Módulo" match whatever their
    ''' original case.
    ''' </summary>
    Private Sub grid_CellFormatting(sender As Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles grid.CellFormatting
        Dim _tope As Double
        Try
            Dim _v As Double
            Dim _c As String = grid.Columns(e.ColumnIndex).Name.ToUpper

            Select Case _c
                ' CellFormatting runs for every painted cell. A non-empty value shows the whole
                ' column and locks its row once; setting them on each paint repaints without end.
                Case "MÓDULO"
                    If NoNulos(e.Value.ToString) <> "" And Not grid.Rows(e.RowIndex).ReadOnly Then
                        grid.Columns(e.ColumnIndex).Visible = True
                        grid.Rows(e.RowIndex).ReadOnly = True
                    End If
                Case "CANTIDAD"
                    ' A quantity is flagged red only when it is positive and below the row's
                    ' minimum. With CMinima 6, a quantity of 4 turns red, while 0 or 6 do not.
                    _v = Convert.ToSingle(NoNulosN(e.Value.ToString))
                    _tope = NoNulosN(grid.Rows(e.RowIndex).Cells("CMinima").Value)
                    If _v > 0 And _v < _tope Then
                        e.CellStyle.BackColor = Color.Red
                    End If

                ' Any positive bonus quantity is shown on a pale green background.
                Case "CBONIF"
                    _v = Convert.ToSingle(NoNulosN(e.Value.ToString))
                    If _v > 0 Then
                        e.CellStyle.BackColor = Color.PaleGreen
                    End If

                ' Uses the same once-per-row guard as the module column.
                Case "LOTE"
                    If NoNulos(e.Value.ToString) <> "" And Not grid.Rows(e.RowIndex).ReadOnly Then
                        grid.Columns(e.ColumnIndex).Visible = True
                        grid.Rows(e.RowIndex).ReadOnly = True
                    End If

                    ' A non-zero value in the row's Color column is passed to
                    ' BCPedidos.SetColorRowGrid to colour that row. A zero value leaves the
                    ' default colours.
                    Dim _LayerColor As Long = NoNulosN(sender.Rows(e.RowIndex).Cells("Color").Value)
                    If _LayerColor <> 0 Then BCPedidos.SetColorRowGrid(grid, e.RowIndex, _LayerColor)
            End Select

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only edits to the CTotal column react: the grid and the changed row are passed to
    ''' Venta.MarcarSinStock.
    ''' </summary>
    Private Sub grid_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grid.CellValueChanged
        If grid.Columns(e.ColumnIndex).Name.ToUpper = "CTOTAL" Then Venta.MarcarSinStock(grid, e.RowIndex)
    End Sub

End Class

' Fills the order-entry grid GV with one data set at a time: order lines by article, campaign
' articles, offers, promotion modules, scaled-price tables, or a single order looked up by
' reference. Each button handler first checks HayVentas and stops unless Ignorarventas agrees. It
' then records the active view in vRejillaActual, disables the buttons, resets their look with
' BotonesDefecto, highlights itself and calls a Cargar routine. Finally it re-enables the buttons
' in a Finally block. The loaders share the form fields rc, rcWS and dv, and mark the active
' source by putting "." in a button Tag. Most loaders end by sizing the grid and placing the
' cursor on the editable VENTA_HOY cell.
Imports ActiveUp.Net.Imap4.Commands
Imports NorviNor
Imports NorviNor.CRM.BC
Imports NorviNor.CRM.DAO
Imports NorviNor.CRM.DTO
Imports NorviNor.CRM.WS.ODIN
Imports System.ComponentModel

Partial Public Class frmCarroCompra
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the client's article sales summary from DAOPedidos for ContactoID and filters it by
    ''' the code or description boxes. It then fills each row's campaign price columns with the
    ''' tariff for Nemonico plus the article.
    ''' </summary>
    Private Sub CargarPedidosxArticuloCTMK()
        '
        ' CARGA LOS PEDIDOS POR ARTÍCULO COMPLETOS (ANTEPASADOS, ANTERIORES, EN CURSO) DEL CLIENTE DADO DE CRM! KAM
        '
        Dim pFiltro As String

        Try
            btnPedidos2.Tag = "."
            pFiltro = ""
            AvisoEspera("Obteniendo datos...")
            Dim rc As DataTable = New DataTable
            ' Replaces the freshly created table; dv is pointed at this table's default view even
            ' when it is empty.
            rc = DAOPedidos.Pedidos_GetSumArticulos(ContactoID)
            GV.DataSource = Nothing
            GV.Columns.Clear()
            dv = rc.DefaultView
            If rc.Rows.Count > 0 Then
                dv = rc.DefaultView
                ' The code box takes precedence: when it has text the description box is ignored.
                ' Doubling single quotes keeps the RowFilter expression valid, so O'B becomes
                ' 'O''B%'.
                If txtCodigo.Text.Length > 0 Then
                    If pFiltro.Length > 0 Then
                        pFiltro = pFiltro & " and "
                    End If
                    pFiltro = pFiltro & _
                        String.Format("Artículo like '{0}%'", Replace(txtCodigo.Text, "'", "''"))
                ElseIf txtDescripcion.Text <> "" Then
                    If pFiltro.Length > 0 Then
                        pFiltro = pFiltro & " and "
                    End If
                    pFiltro = pFiltro & _
                        String.Format("Descripción like '%{0}%'", Replace(txtDescripcion.Text, "'", "''"))
                End If
                dv.RowFilter = pFiltro
                LimpiarGV()
                GV.DataSource = dv
                Dim cols As Integer = rc.Columns.Count
                If cols > 0 Then
                    BCPedidos.PrepararColumnaTotalesArticulos(cols, GV, _hayImporteVenta)
                End If
            Else
                ' With no rows the grid is left empty, so the tariff loop and the cursor
                ' positioning below are skipped.
                GV.DataSource = Nothing
                GV.Columns.Clear()
                Progreso.Ocultar()
                Avisos.Info("No se localizan Ventas con el filtro aplicado", "NO HAY VENTAS")
            End If
            ' Each visible row gets one tariff lookup, so the cost grows with the number of
            ' filtered rows.
            If GV.Rows.Count > 0 Then ' ponemos la tarifa campaña!
                Dim _tca As New DTOTarifaCampanaClteArt
                Dim _art As String
                Dim _tua As String
                Dim _u_caj As Single
                Dim _pr_cj As Double
                Dim _pr_hoy As Double
                ' Rows are read after the RowFilter, so only filtered articles get tariff values
                ' written into their cells.
                For r = 0 To GV.Rows.Count - 1 'artículo
                    _art = NoNulos(GV.Rows(r).Cells("Artículo").Value.ToString)
                    _tca = DAOArticulos.GetTarifaClienteArticulo(Nemonico.ToString, _art)
                    GV.Rows(r).Cells("TUA").Value = NoNulos(_tca.TipoUD)
                    GV.Rows(r).Cells("UD_CAJA").Value = NoNulosN(_tca.UniCaja)
                    GV.Rows(r).Cells("PRECIO_CAJA").Value = NoNulosN(_tca.Precio)
                    GV.Rows(r).Cells("TIVA").Value = NoNulos(_tca.TipoIVA)
                    _tua = NoNulos(GV.Rows(r).Cells("Unidad").Value.ToString)
                    GV.Rows(r).Cells("TU").Value = "C"
                    _u_caj = NoNulosN(_tca.UniCaja)
                    _pr_cj = NoNulosN(_tca.Precio)
                    ' A zero units-per-box value is forced to 1 in both the variable and the cell,
                    ' so the division below can never divide by zero.
                    If _u_caj = 0 Then
                        _u_caj = 1
                        GV.Rows(r).Cells("UD_CAJA").Value = 1
                    End If
                    ' Unit price is the box price divided by units per box: a Precio of 12 with
                    ' UniCaja 6 gives 2.
                    If _pr_cj <> 0 Then
                        _pr_hoy = _pr_cj / _u_caj
                    Else
                        _pr_hoy = 0
                    End If
                    ' TU was set to "C" a few lines above, so PRECIO_HOY receives the box price.
                    ' With the 12/6 example it gets 12, not 2.
                    If NoNulos(GV.Rows(r).Cells("TU").Value) = "C" Then
                        GV.Rows(r).Cells("PRECIO_HOY").Value = _pr_cj
                    Else
                        GV.Rows(r).Cells("PRECIO_HOY").Value = _pr_hoy
                    End If
                Next
            End If
            AvisoEspera("")
            DimensionarGV()
            If GV.Rows.Count > 0 Then
                ' Starts editing in the first row's VENTA_HOY cell so the user can type quantities
                ' straight away; the grid must have that column.
                GV.CurrentCell = GV.Rows(0).Cells("VENTA_HOY")
                GV.BeginEdit(True)
            End If
        Catch ex As Exception
            Progreso.Ocultar()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same filtering and tariff fill as the sales version, but on the view already held in dv
    ''' rather than a new query. The caller must have set dv and rcWS first, otherwise the exception
    ''' ends in the MsgBox below.
    ''' </summary>
    Private Sub CargarPedidosxArticulo()
        '
        ' CARGA LOS PEDIDOS POR ARTÍCULO DEL CLIENTE DADO
        '
        Dim pFiltro As String

        Try
            btnPedidos2.Tag = "."
            pFiltro = ""
            AvisoEspera("Obteniendo datos del ERP")
            If txtCodigo.Text.Length > 0 Then
                If pFiltro.Length > 0 Then
                    pFiltro = pFiltro & " and "
                End If
                pFiltro = pFiltro & _
                    String.Format("Artículo like '{0}%'", Replace(txtCodigo.Text, "'", "''"))
            ElseIf txtDescripcion.Text <> "" Then
                If pFiltro.Length > 0 Then
                    pFiltro = pFiltro & " and "
                End If
                pFiltro = pFiltro & _
                    String.Format("Descripción like '%{0}%'", Replace(txtDescripcion.Text, "'", "''"))
            End If
            dv.RowFilter = pFiltro
            LimpiarGV()
            GV.DataSource = dv
            If GV.Rows.Count > 0 Then
                ' Column count is taken from rcWS, not from the data behind dv, so both must
                ' describe the same table.
                Dim cols As Integer = rcWS.Columns.Count
                If cols > 0 Then
                    BCPedidos.PrepararColumnasPedidosXArticulo(cols, GV, _hayImporteVenta)
                End If
            Else
                GV.DataSource = Nothing
                GV.Columns.Clear()
                Progreso.Ocultar()
                Avisos.Info("No se localizan pedidos con el filtro aplicado", "NO HAY PEDIDOS")
            End If
            If GV.Rows.Count > 0 Then ' ponemos la tarifa campaña!
                Dim _tca As New DTOTarifaCampanaClteArt
                Dim _art As String
                Dim _tua As String
                Dim _u_caj As Single
                Dim _pr_cj As Double
                Dim _pr_hoy As Double
                For r = 0 To GV.Rows.Count - 1 'artículo
                    _art = NoNulos(GV.Rows(r).Cells("Artículo").Value.ToString)
                    _tca = DAOArticulos.GetTarifaClienteArticulo(Nemonico.ToString, _art)
                    GV.Rows(r).Cells("TUA").Value = NoNulos(_tca.TipoUD)
                    GV.Rows(r).Cells("UD_CAJA").Value = NoNulosN(_tca.UniCaja)
                    GV.Rows(r).Cells("PRECIO_CAJA").Value = NoNulosN(_tca.Precio)
                    GV.Rows(r).Cells("TIVA").Value = NoNulos(_tca.TipoIVA)
                    _tua = NoNulos(GV.Rows(r).Cells("Unidad").Value.ToString)
                    GV.Rows(r).Cells("TU").Value = "C"
                    _u_caj = NoNulosN(_tca.UniCaja)
                    _pr_cj = NoNulosN(_tca.Precio)
                    If _u_caj = 0 Then
                        _u_caj = 1
                        GV.Rows(r).Cells("UD_CAJA").Value = 1
                    End If
                    If _pr_cj <> 0 Then
                        _pr_hoy = _pr_cj / _u_caj
                    Else
                        _pr_hoy = 0
                    End If
                    If NoNulos(GV.Rows(r).Cells("TU").Value) = "C" Then
                        GV.Rows(r).Cells("PRECIO_HOY").Value = _pr_cj
                    Else
                        GV.Rows(r).Cells("PRECIO_HOY").Value = _pr_hoy
                    End If
                Next
            End If
            AvisoEspera("")
            DimensionarGV()
            If GV.Rows.Count > 0 Then
                GV.CurrentCell = GV.Rows(0).Cells("VENTA_HOY")
                GV.BeginEdit(True)
            End If
        Catch ex As Exception
            Progreso.Ocultar()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Disables every view button while a load runs, so a second click cannot start another load on
    ''' the same shared fields.
    ''' </summary>
    Private Sub BotonesBloquear()
        btnVPModulo.Enabled = False
        btnVPArticulos.Enabled = False
        btnPedido.Enabled = False
        btnPedidos2.Enabled = False
        btnVerHistorico.Enabled = False
        btnVerTodoHist.Enabled = False
    End Sub

    ''' <summary>
    ''' Called from each handler's Finally, so the buttons come back even after an early Exit Sub or
    ''' an exception.
    ''' </summary>
    Private Sub BotonesDesbloquear()
        btnVPModulo.Enabled = True
        btnVPArticulos.Enabled = True
        btnPedido.Enabled = True
        btnPedidos2.Enabled = True
        btnVerHistorico.Enabled = True
        btnVerTodoHist.Enabled = True
    End Sub

    ''' <summary>
    ''' Clears the "." markers that tell other code which view is loaded, gives every view button
    ''' the colours of btnSalir, hides the module panel and shows btnComprarCU again.
    ''' </summary>
    Private Sub BotonesDefecto()
        btnVPModulo.Tag = ""
        btnVPArticulos.Tag = ""
        btnPedido.Tag = ""
        btnPedidos2.Tag = ""
        cboEscalado.Tag = ""

        btnVPModulo.BackColor = btnSalir.BackColor
        btnVPArticulos.BackColor = btnSalir.BackColor
        btnPedido.BackColor = btnSalir.BackColor
        btnVPModulo.ForeColor = Color.Black
        btnVPArticulos.ForeColor = Color.Black
        btnPedido.ForeColor = Color.Black
        PanelMod.Visible = False
        btnComprarCU.Visible = True
        btnPedidos2.BackColor = btnSalir.BackColor
        btnPedidos2.ForeColor = Color.Black
        btnVerHistorico.BackColor = btnSalir.BackColor
        btnVerHistorico.ForeColor = Color.Black
        btnVerTodoHist.BackColor = btnSalir.BackColor
        btnVerTodoHist.ForeColor = Color.Black
    End Sub
    ''' <summary>
    ''' Loads one order from the reference typed in txtCampoB. It uses the web-service history in
    ''' rcWS when vvvWSemp is set, and otherwise parses a series-number reference.
    ''' </summary>
    Private Sub btnPedido_Click(sender As Object, e As EventArgs) Handles btnPedido.Click
        Dim _Ped As String
        Try
            ' Pending quantities in the current grid are only discarded if Ignorarventas returns
            ' True; otherwise the handler leaves everything as it is.
            If HayVentas() Then
                If Ignorarventas() Then
                Else
                    Exit Sub
                End If
            End If
            If txtCampoB.Text.Length <= 0 Then
                MsgBox("Indique pedido")
                txtCampoB.Focus()
                Exit Sub
            End If
            vRejillaActual = "P"
            BotonesBloquear()
            BotonesDefecto()
            btnPedido.BackColor = Color.Black
            btnPedido.ForeColor = Color.White
            ' With no history loaded yet, the history button's handler is run first; the
            ' web-service branch below still proceeds only if rcWS is non-null afterwards.
            If IsNothing(rcWS) Then
                btnVerHistorico.PerformClick()
            End If
            GV.DataSource = Nothing
            GV.Columns.Clear()
            If vvvWSemp.Length > 0 Then
                If Not IsNothing(rcWS) Then
                    If GV1.Rows.Count > 0 And GV1.Visible = True Then
                        For l = 0 To GV1.Rows.Count - 1
                            ' Selects the matching order in the history grid GV1 so both grids
                            ' show the same order; only the first match is used.
                            If GV1.Rows(l).Cells("Ref_Pedido").Value = txtCampoB.Text Then
                                GV1.Rows(l).Selected = True
                                GV1.CurrentCell = GV1.Rows(l).Cells("REF_PEDIDO")
                                Exit For
                            End If
                        Next
                    End If
                    _RefPedido = txtCampoB.Text
                    dv = rcWS.DefaultView
                    CargarPedido()
                    PosicionaLinea0()
                End If
            Else
                _Ped = txtCampoB.Text
                ' InStr is 1-based, so for "PV18-1111" pos is 5: Substring(0, 4) gives the series
                ' "PV18" and Substring(5) gives "1111". Text that does not parse leaves vNr at 0.
                Dim pos As Integer = InStr(_Ped, "-")
                If pos = 0 Then
                    Avisos.Exclamacion("Indicar SR y - (ejemplo PV18-1111)", "BÚSQUEDA PEDIDO")
                    Exit Sub
                ElseIf pos <> 0 Then
                    vSR = _Ped.Substring(0, pos - 1)
                    Long.TryParse(_Ped.Substring(pos), vNr)
                Else
                    vSR = "*"
                    Long.TryParse(_Ped, vNr)
                End If
                CargarPedidoCTMK()
                PosicionaLinea0()
            End If  ' vvvWSEmp.Length > 0
        Catch ex As Exception
            MsgBox("Error catch (frmCarroCompra.btnPedido): " & ex.Message)
        Finally
            BotonesDesbloquear()
        End Try

    End Sub
    ''' <summary>
    ''' Keeps the right-hand panel 330 pixels wide. At width 1000 the splitter moves to 670; at 330
    ''' or less it is not touched, since the distance must stay positive.
    ''' </summary>
    Private Sub MySplit_Resize(sender As Object, e As EventArgs) Handles MySplit.Resize
        If MySplit.Width > 330 Then
            MySplit.SplitterDistance = MySplit.Width - 330
        End If
    End Sub

    ''' <summary>
    ''' Runs on the worker thread started by the stock button and checks each grid row's stock
    ''' through MuestraStockPedido, showing progress as it goes.
    ''' </summary>
    Private Sub ConsultaStock()
        Try
            If GV.Rows.Count <= 0 Then
                Exit Sub
            End If
            Progreso.Ver("Comprobando stock ...", 0, GV.Rows.Count, 0, True)
            For l = 0 To GV.Rows.Count - 1
                ' DoEvents lets the wait form handle its stop button between rows; a "." in that
                ' button's Tag ends the loop early.
                Application.DoEvents()
                If frmWait.btnDetener.Tag = "." Then
                    Exit For
                Else
                    ' MuestraStockPedido handles row l and returns the article code, which is only
                    ' used in the progress text.
                    Dim _Articulo As String = MuestraStockPedido(l)
                    Progreso.AvanceL(l, String.Format("Comprobando stock artículo [{0}] ...", _Articulo))
                End If
            Next
            Progreso.Ocultar()
            If btnVPModulo.Tag = "." Then ' no es pedido!
                PosicionaLinea0()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Clears the running flag whether the loop finished, was stopped or failed.
            _ConsultaActiva = False
        End Try
    End Sub


    ''' <summary>
    ''' Starts ConsultaStock on a new thread, so this handler returns at once and the form stays
    ''' responsive.
    ''' </summary>
    Private Sub btnSelTodo_Click(sender As Object, e As EventArgs) Handles btnComprobarStock.Click
        Dim _Hilo As New Threading.Thread(AddressOf ConsultaStock)
        _Hilo.Start()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnRefrescar.Click
        CargarRejillaCompra()
    End Sub

    ''' <summary>
    ''' Loads the client's campaign articles, turning the boxes into LIKE patterns: a code prefix
    ''' such as "AB%" and a description substring such as "%tin%". An empty box is passed as an
    ''' empty string.
    ''' </summary>
    Private Sub CargarArticulosCampana()
        btnVPArticulos.Tag = "."
        Progreso.Ver("Cargando los artículos...", 0, 0, 0)

        ' The grid is hidden while it is rebound and restyled, then shown and brought to the front
        ' at the end.
        GV.Visible = False

        Dim _codigo As String = IIf(txtCodigo.Text.Length > 0, txtCodigo.Text & "%", "")
        Dim _des As String = IIf(txtDescripcion.Text.Length > 0, "%" & txtDescripcion.Text & "%", "")
        rc = DAOArticulos.GetArticulosCampanaClte(_codigo, _des, Nemonico)
        dv = rc.DefaultView
        GV.DataSource = dv
        If GV.Rows.Count > 0 Then
            'Bloquear y esconder columnas!
            Dim cols As Integer = rc.Columns.Count
            If cols > 0 Then
                BCPedidos.PrepararColumnasArticulosCampana(cols, GV, _hayImporteVenta)
            End If
        End If
        ' Sets a 14-pixel Arial font on all cells; DimensionarGV runs after this so sizing uses
        ' the new font.
        GV.DefaultCellStyle.Font = New Drawing.Font("Arial", 14, GraphicsUnit.Pixel)
        btnComprarCU.Visible = False
        Progreso.Ocultar()
        DimensionarGV()
        GV.Visible = True
        GV.BringToFront()
    End Sub

    ''' <summary>
    ''' Same flow as CargarArticulosCampana, but the rows come from the client's offers, and the
    ''' columns are prepared by the same campaign-article routine.
    ''' </summary>
    Private Sub CargarOfertas()
        btnVPArticulos.Tag = "."
        Progreso.Ver("Cargando Ofertas...", 0, 0, 0)

        GV.Visible = False

        Dim _codigo As String = IIf(txtCodigo.Text.Length > 0, txtCodigo.Text & "%", "")
        Dim _des As String = IIf(txtDescripcion.Text.Length > 0, "%" & txtDescripcion.Text & "%", "")
        rc = DAOArticulos.GetOfertasClte(_codigo, _des, Nemonico)
        dv = rc.DefaultView
        GV.DataSource = dv
        If GV.Rows.Count > 0 Then
            'Bloquear y esconder columnas!
            Dim cols As Integer = rc.Columns.Count
            If cols > 0 Then
                BCPedidos.PrepararColumnasArticulosCampana(cols, GV, _hayImporteVenta)
            End If
        End If
        GV.DefaultCellStyle.Font = New Drawing.Font("Arial", 14, GraphicsUnit.Pixel)
        btnComprarCU.Visible = False
        Progreso.Ocultar()
        DimensionarGV()
        GV.Visible = True
        GV.BringToFront()

    End Sub

    ''' <summary>
    ''' Styles one grid column by its upper-cased name, so "Descripción" matches "DESCRIPCIÓN". Any
    ''' unknown column name ends in the MsgBox.
    ''' </summary>
    Private Sub BloquearColumnaMod(_c As String)
        Try
            ' Sorting is turned off on every column this routine handles, so row order stays as
            ' the data source gives it.
            Dim vEtiqueta As String = GV.Columns(_c).Name.ToUpper
            GV.Columns(_c).SortMode = DataGridViewColumnSortMode.NotSortable
            If vEtiqueta = "DESCRIPCIÓN" Then
                GV.Columns(_c).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            Else
                GV.Columns(_c).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            End If
            If vEtiqueta = "ID" Then
                GV.Columns(_c).Visible = False
            End If
            If vEtiqueta = "MÓDULO" Then
                GV.Columns(_c).Visible = False
            End If
            If vEtiqueta = "M_REQ" Then
                GV.Columns(_c).Visible = False
            End If
            If vEtiqueta = "M_OPC" Then
                GV.Columns(_c).Visible = False
            End If
            If vEtiqueta = "MAX_OPC" Then
                GV.Columns(_c).Visible = False
            End If
            If vEtiqueta = "MIN_REQ" Then
                GV.Columns(_c).Visible = False
            End If
            If vEtiqueta = "REGALO" Then
                GV.Columns(_c).Visible = False
            End If
            If vEtiqueta = "TIPO" Then
                GV.Columns(_c).Visible = False
            End If

            ' VENTA_HOY is the only editable column, shown white; every other column is read-only
            ' and khaki.
            If vEtiqueta = "VENTA_HOY" Then
                GV.Columns(_c).ReadOnly = False
                GV.Columns(_c).DefaultCellStyle.BackColor = Color.White
            Else
                GV.Columns(_c).ReadOnly = True
                GV.Columns(_c).DefaultCellStyle.BackColor = Color.Khaki
            End If
            If vEtiqueta = "PRECIO_HOY" Then
                ' "C2" shows the price as currency with two decimals in the current culture's
                ' format.
                GV.Columns(_c).DefaultCellStyle.Format = "C2"
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the promotion module whose code is in txtCampoB. The numeric selector and module panel
    ''' are shown only when it has rows, because BotonesDefecto has already hidden the panel.
    ''' </summary>
    Private Sub CargarModulo()
        Try
            btnVPModulo.Tag = "."
            ' Referencia de la Campaña en Contmaster
            rc = DAOPromociones.GetPromocionesByCodigoandCampana(txtCampoB.Text, True)
            dv = rc.DefaultView
            GV.DataSource = dv
            If GV.Rows.Count > 0 Then
                ' This loader passes one less than the column count, unlike the article loaders,
                ' which pass the full count.
                Dim cols As Integer = rc.Columns.Count - 1
                If cols > 0 Then
                    BCPedidos.PrepararColumnasModulos(cols, GV, _hayImporteVenta)
                End If
                numModulos.Visible = True
                PanelMod.Visible = True
            End If
            GV.DefaultCellStyle.Font = New Drawing.Font("Arial", 14, GraphicsUnit.Pixel)
            DimensionarGV()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the scaled-price table for the escalado picked in the combo into rcWS, replacing any
    ''' order history held there. Column order is restored under the key form name plus "-E".
    ''' </summary>
    Private Sub CargarEscalados()
        Try
            BotonesDefecto()
            LimpiarGrids()
            GV1.Visible = False
            cboEscalado.Tag = "."
            ' Referencia de la Campaña en Contmaster
            rcWS = DAOEscalados.GetEscaladosByCodigoandCampana(cboEscalado.Text, True)
            btnComprarCU.Visible = False
            dv = rcWS.DefaultView
            GV.DataSource = dv
            If GV.Rows.Count > 0 Then
                BCEscalados.BloquearColumnasGridEscalados(GV)
                Base.OrderColumnsGrid(Name & "-E", GV)
            End If
            GV.DefaultCellStyle.Font = New Drawing.Font("Arial", 14, GraphicsUnit.Pixel)
            DimensionarGV()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub PosicionaLinea0()
        PosicionaLinea(0)
    End Sub
    ''' <summary>
    ''' Puts the current cell on VENTA_HOY of row _l. A negative index becomes 0, and an index past
    ''' the last row falls back to row 0; an empty grid is left alone.
    ''' </summary>
    Private Sub PosicionaLinea(_l As Integer)

        If _l < 0 Then _l = 0
        If GV.Rows.Count > 0 Then
            If _l <= GV.Rows.Count - 1 Then
                GV.Rows(_l).Cells("VENTA_HOY").Selected = True
                GV.CurrentCell = GV.Item("VENTA_HOY", _l)
            Else
                GV.Rows(0).Cells("VENTA_HOY").Selected = True
                GV.CurrentCell = GV.Item("VENTA_HOY", 0)
            End If
            Application.DoEvents()
        End If

    End Sub

    Private Sub DimensionarGV()
        DimensionaTBL()
    End Sub

    Private Sub btnVPTodos_Click_1(sender As Object, e As EventArgs) Handles btnVPArticulos.Click
        '
        ' rejilla de productos de Odin
        '
        Try
            If HayVentas() Then
                If Ignorarventas() Then
                Else
                    Exit Sub
                End If
            End If
            vRejillaActual = "A"
            BotonesBloquear()
            BotonesDefecto()
            QuitarFiltro()
            btnVPArticulos.BackColor = Color.Black
            btnVPArticulos.ForeColor = Color.White
            GV.DataSource = Nothing
            CargarArticulosCampana()
            PosicionaLinea0()
            GV1.Visible = False
        Catch ex As Exception
            MsgBox("Error catch (frmCarroCompra.btnVPArticulos): " & ex.Message)
        Finally
            BotonesDesbloquear()
        End Try
    End Sub
    ''' <summary>
    ''' Returns True as soon as any row has a true value in the "(_)" column, meaning the user has
    ''' marked lines. It returns False for a missing or empty grid, and also when the check throws,
    ''' after showing the message.
    ''' </summary>
    Private Function HayVentas() As Boolean
        Try
            If IsNothing(GV) Then
                Return False
            End If
            If GV.Rows.Count <= 0 Then
                Return False
            End If
            HayVentas = False
            For r = 0 To GV.Rows.Count - 1
                If NoNulosBool(GV.Rows(r).Cells("(_)").Value) Then
                    HayVentas = True
                    Exit For
                End If
            Next
        Catch ex As Exception
            Avisos.Exclamacion(ex.Message, "HayVentas")
        End Try
    End Function

    ''' <summary>
    ''' Loads a promotion module from the code in txtCampoB. It also clears the history grid, resets
    ''' the module count to 1 and clears the escalado selection.
    ''' </summary>
    Private Sub btnVPModulo_Click(sender As Object, e As EventArgs) Handles btnVPModulo.Click

        Try
            If HayVentas() Then
                If Ignorarventas() Then
                Else
                    Exit Sub
                End If
            End If
            If txtCampoB.Text.Length <= 0 Then
                MsgBox("Indique Módulo")
                txtCampoB.Focus()
                Exit Sub
            End If
            vRejillaActual = "M"
            GV1.DataSource = Nothing
            GV1.Visible = False
            BotonesBloquear()
            BotonesDefecto()
            btnVPModulo.BackColor = Color.Black
            btnVPModulo.ForeColor = Color.White
            GV.DataSource = Nothing
            numModulos.Value = 1
            CargarModulo()
            PosicionaLinea0()
            btnComprarCU.Visible = False
            ' The form's Tag is "." only while the escalado combo selection is cleared, and is
            ' reset to empty right after.
            Tag = "."
            cboEscalado.SelectedIndex = -1
            Tag = ""
        Catch ex As Exception
            MsgBox("Error catch (frmCarroCompra.btnVPModulo): " & ex.Message)
        Finally
            BotonesDesbloquear()
        End Try
    End Sub

    Private Sub txtCampoB_TextChanged(sender As Object, e As EventArgs) Handles txtCampoB.TextChanged

    End Sub

    Private Sub txtCampoB_GotFocus(sender As Object, e As EventArgs) Handles txtCampoB.GotFocus
        txtCampoB.BackColor = vvvColorF
        txtCampoB.SelectAll()

    End Sub

    Private Sub txtCampoB_LostFocus(sender As Object, e As EventArgs) Handles txtCampoB.LostFocus
        txtCampoB.BackColor = vvvColorE
    End Sub

    ''' <summary>
    ''' Enter in the search box loads a module, whatever view is currently active.
    ''' </summary>
    Private Sub txtCampoB_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCampoB.KeyDown

        Select Case e.KeyCode
            Case Keys.Enter
                btnVPModulo.PerformClick()
        End Select
    End Sub
    ''' <summary>
    ''' Asks the client web service for the stock of article _a and returns its response object
    ''' unchanged.
    ''' </summary>
    Private Function ConsultaStockWS(_a As String) As NorviNor.CRM.WS.DTO.StockResponseBGR
        Return NorviNor.CRM.WS.ClientesWS.BGRCStock(_a)

    End Function

End Class

Namespace BC
Public Class BCPedidos
#Region " Metodos Publicos "


    ''' <summary>
    ''' Returns the editor's order rows from the DAO layer; the string date is checked here so the
    ''' DAO always receives a real Date. When controlfecha is True an unparseable date shows a
    ''' warning and returns Nothing without querying, so callers must handle a Nothing table.
    ''' </summary>
    Public Shared Function Pedidos_GetForEditor(ByVal fecha As String, ByVal controlfecha As Boolean, ByVal filtro As String) As DataTable
        If controlfecha Then
            If Not IsDate(fecha) Then
                Avisos.Exclamacion("Seleccione una fecha válida", "FECHA INVÁLIDA")
                Return Nothing
            End If
        End If
        ' When controlfecha is False the date need not be valid: a bad or empty string is passed
        ' on as Date.MinValue, and controlfecha tells the DAO whether to use the date at all.
        Return DAO.DAOPedidos.Pedidos_GetForEditor(If(IsDate(fecha), CDate(fecha), Date.MinValue), controlfecha, filtro)
    End Function
    '
    Public Shared Function Pedidos_GetForEditorVerify(ByVal fecha As String, ByVal controlfecha As Boolean, ByVal filtro As String) As DataTable
        ' Follows the same date rule as Pedidos_GetForEditor: a required but invalid date warns
        ' and returns Nothing, and an optional bad date becomes Date.MinValue; only the DAO query
        ' it calls differs.
        If controlfecha Then
            If Not IsDate(fecha) Then
                Avisos.Exclamacion("Seleccione una fecha válida", "FECHA INVÁLIDA")
                Return Nothing
            End If
        End If
        Return DAO.DAOPedidos.Pedidos_GetForEditorVerify(If(IsDate(fecha), CDate(fecha), Date.MinValue), controlfecha, filtro)
    End Function
    '
    Public Shared Sub ShowStockShopingCart(ByRef gv As DataGridView)

        ' Hides the stock and entry-date columns when the global switch is off and leaves them as
        ' they are otherwise; the grid must already contain STOCK_U, STOCK_C and F_ENTRADA.
        If vvvShowStockShopingCart = False Then
            gv.Columns("STOCK_U").Visible = False
            gv.Columns("STOCK_C").Visible = False
            gv.Columns("F_ENTRADA").Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Passes the order series and number straight to the DAO with no checks of its own.
    ''' </summary>
    Public Shared Function Pedidos_GetForCarro2(ByVal _sr As String, ByVal _nr As Long) As DataTable
        Return DAO.DAOPedidos.Pedidos_GetForCarro2(_sr, _nr)
    End Function
    '
    Public Shared Function QueryLineasHistorico() As String
        ' Builds a SELECT with no WHERE or ORDER BY, so the caller appends its own filter.
        ' Zero-valued columns such as VENTA_HOY, C_BONIF, C_TOTAL, PRECIO_HOY and IMPORTE_VENTA
        ' are placeholders with the same names that the Preparar routines make editable or format.
        Dim _sql As String = "select t0.id as [ID],"
        _sql += "t0.Modulo as [Módulo], "
        _sql += "t0.Lote as [Lote], "
        _sql += "t0.Articulo as [Artículo], "
        _sql += "t1.Descripcion as [Descripción],"
        ' The (_) column is a BIT constant so the grid shows it as an unchecked check box column.
        _sql += "CAST(0 AS BIT) as [(_)],"
        _sql += "0 as [VENTA_HOY],"
        _sql += "0 as [C_BONIF],"
        _sql += "0 as [C_TOTAL],"
        _sql += "isnull(t1.Venta,0) as [PRECIO],"
        _sql += "isnull(t1.Descuento,'') as [DTO_HOY],"
        ' Box price is unit price times units per box, with a missing UniCaja counted as 1; for
        ' example Venta 2.5 and UniCaja 12 give 30, and Venta 2.5 with a null UniCaja gives 2.5.
        _sql += "(isnull(t1.Venta,0)*isnull(t1.UniCaja,1)) as [PRECIO_CAJA],"
        _sql += "0.0 as [PRECIO_HOY],"
        _sql += "0.0 as [IMPORTE_VENTA],"
        _sql += "isnull(t1.Promo,'') as [PROMO],"
        ' Style 103 formats the dates as dd/mm/yyyy text, so these columns sort as strings and not
        ' as dates.
        _sql += "CONVERT(NVARCHAR(10),t0.Fecha,103) as [F_Pedido],"
        _sql += "CONVERT(NVARCHAR(10),t0.FechaEnvio,103) as [F_Envío],"
        ' Joins series and number into one reference, for example series A and number 125 give
        ' A-125.
        _sql += "PedidoSR  + '-' +cast(PedidoNR as nvarchar(10)) as [Ref_Pedido],"
        _sql += "isnull(t0.CantidadV,0) as [Cant Venta], "
        _sql += "isnull(t0.CantidadB,0) as [Cant Bonif],"
        _sql += " (isnull(t0.CantidadV,0)+isnull(t0.CantidadB,0)) as [CTotal],"
        _sql += "isnull(t1.TipoUni,'') as Unidad,"
        _sql += "isnull(t0.VentaMinima,0) as [Mínimo],"
        _sql += "isnull(t0.Coste,0) as [Coste],"
        _sql += "isnull(t0.Venta,0) as [Venta], "
        _sql += " isnull(t0.Bruto,0) as [Imp Bruto],"
        _sql += "t0.descuento as [Descuento],"
        _sql += "isnull(t0.pdto,0) as [% Dto],"
        _sql += "isnull(T0.idto,0)  as [Imp Dto],"
        ' Net amount is gross minus discount amount, each null counted as 0; Bruto 100 and IDto 15
        ' give 85.
        _sql += "(isnull(T0.Bruto,0) - isnull(T0.IDto,0)) as [Imp Neto],"
        _sql += "isnull(T0.IPV,0)  as [Imp IPV],"
        _sql += "isnull(T0.IBA,0)  as [Imp IBA],"
        _sql += "isnull(T0.Base,0)  as [Imp Base],"
        _sql += "isnull(T0.pIva,0)  as [% IVA],"
        _sql += "isnull(T0.IIVA,0)  as [Imp IVA],"
        _sql += "isnull(T0.pReq,0)  as [% REQ],"
        _sql += "isnull(T0.IReq,0)  as [Imp REQ],"
        _sql += " isnull(t0.Total,0) as [Importe],"
        _sql += " isnull(t0.UniCaja,0) as [UD_CAJA],"
        _sql += " isnull(t0.Modulo,'') as [C_LOTE],"
        _sql += " isnull(t0.tiva,'') as [tiva], "
        _sql += " isnull(t1.TipoUni,'') as [TU],"
        _sql += " isnull(t1.DtoMax,'') as [DTO_MAX],"
        ' DTO_MAX and DTO_TIPO both read the same DtoMax field, and TU and TUA both read TipoUni.
        _sql += " isnull(t1.DtoMax,'') as [DTO_TIPO],"
        _sql += " isnull(t1.TipoUni,'') as [TUA],"
        _sql += " isnull(lt.Color,'') as [Color]"
        ' Left joins keep every Reservas row even when its article, VAT type, action or lot is
        ' missing; the joined fields then fall back to the isnull defaults.
        _sql += " from ((Reservas as t0 left join Articulos as t1 on t0.articulo=t1.codigo)  "
        _sql += " left join TiposIVA as ti on t1.TipoIva=ti.codigo) "
        _sql += " left join AccionesTipo as ta on t0.Accion=ta.codigo  "
        ' Only this query joins Lotes, so only its result has the Color column.
        _sql += " left join Lotes as lt on t0.lote=lt.codigo  "


        Return _sql
    End Function
    '
    Public Shared Function QueryHistoricoArticulos() As String

        ' DISTINCT over only the article-level fields (no ID, dates, quantities or amounts) turns
        ' the reservation lines into one row per distinct module, lot, article and price
        ' combination. As with QueryLineasHistorico, the caller appends any WHERE clause.
        Dim _sql As String = "SELECT DISTINCT "
        _sql += "t0.Modulo as [Módulo], "
        _sql += "t0.Lote as [Lote], "
        _sql += "t0.Articulo as [Artículo], "
        _sql += "t1.Descripcion as [Descripción],"
        _sql += "CAST(0 AS BIT) as [(_)],"
        _sql += "0 as [VENTA_HOY],"
        _sql += "0 as [C_BONIF],"
        _sql += "0 as [C_TOTAL],"
        _sql += "isnull(t1.Venta,0) as [PRECIO],"
        _sql += "isnull(t1.Descuento,'') as [DTO_HOY],"
        _sql += "(isnull(t1.Venta,0)*isnull(t1.UniCaja,1)) as [PRECIO_CAJA],"
        _sql += "0.0 as [PRECIO_HOY],"
        _sql += "isnull(t1.Promo,'') as [PROMO],"
        _sql += "isnull(t1.TipoUni,'') as Unidad,"
        _sql += "isnull(t0.VentaMinima,0) as [Mínimo],"
        _sql += "isnull(t0.Coste,0) as [Coste],"
        _sql += "isnull(t0.Venta,0) as [Venta], "
        _sql += "t0.descuento as [Descuento],"
        _sql += " isnull(t0.UniCaja,0) as [UD_CAJA],"
        _sql += " isnull(t0.Modulo,'') as [C_LOTE],"
        _sql += " isnull(t0.tiva,'') as [tiva], "
        _sql += " isnull(t1.TipoUni,'') as [TU],"
        _sql += " isnull(t1.DtoMax,'') as [DTO_MAX],"
        _sql += " isnull(t1.DtoMax,'') as [DTO_TIPO],"
        _sql += " isnull(t1.TipoUni,'') as [TUA]"
        _sql += " from ((Reservas as t0 left join Articulos as t1 on t0.articulo=t1.codigo)  "
        _sql += " left join TiposIVA as ti on t1.TipoIva=ti.codigo) "
        _sql += " left join AccionesTipo as ta on t0.Accion=ta.codigo  "


        Return _sql
    End Function
    '
    Public Shared Function HistoricoArticulosSumaTotales(modulo As String, lote As String, articulo As String) As DataTable

        ' Doubling single quotes keeps each value inside its SQL string literal, for example
        ' O'Neil becomes O''Neil.
        modulo = Replace(modulo, "'", "''")
        lote = Replace(lote, "'", "''")
        articulo = Replace(articulo, "'", "''")

        ' Without a GROUP BY these SUMs return a single totals row; if nothing matches, SQL Server
        ' still returns one row whose sums are NULL.
        Dim _sql As String = "SELECT "
        _sql += "sum(isnull(t0.CantidadV,0)) as [Cant Venta], "
        _sql += "sum(isnull(t0.CantidadB,0)) as [Cant Bonif],"
        _sql += "sum(isnull(t0.CantidadV,0)+isnull(t0.CantidadB,0)) as [CTotal],"
        _sql += "sum(isnull(t0.Bruto,0)) as [Imp Bruto],"
        _sql += "SUM(isnull(T0.idto,0))  as [Imp Dto],"
        _sql += "SUM((isnull(T0.Bruto,0) - isnull(T0.IDto,0))) as [Imp Neto],"
        _sql += "SUM(isnull(T0.IPV,0))  as [Imp IPV],"
        _sql += "SUM(isnull(T0.IBA,0))  as [Imp IBA],"
        _sql += "SUM(isnull(T0.Base,0))  as [Imp Base],"
        _sql += "SUM(isnull(T0.IIVA,0))  as [Imp IVA],"
        _sql += "SUM(isnull(T0.IReq,0))  as [Imp REQ],"

        _sql += "SUM(isnull(t0.Total,0)) as [Importe]"
        _sql += " FROM RESERVAS t0  "
        _sql += " left join AccionesTipo as ta on t0.Accion=ta.codigo  "
        ' Each column is compared through isnull(...,''), so passing an empty string matches rows
        ' where that field is NULL or empty.
        _sql += $" WHERE isnull(Modulo,'')='{modulo}' and isnull(Lote,'')='{lote}' and isnull(Articulo,'')='{articulo}'"

        Return DAO.DAOPedidos.HistoricoArticulosSumaTotales(_sql)
    End Function
    '
    Public Function Pedidos_GetHistoricoTotales(ByVal _c As String) As DataTable
        ' Builds an empty table whose columns mirror the shopping-cart grid names used by the
        ' Preparar routines, adding the Ult_%_Dto, Cajas_ and Unid_ columns. Any exception is
        ' shown in a message box and the method returns Nothing.
        Try
            Dim _WebServiceURL As String = vvvURIWSCH2
            Dim _Directorio As String = Directorio

            Dim _dttotalesMod As New DataTable
            Dim _dtFinal As New DataTable

            ' Column types are fixed here: quantities are Single, money and percentages are
            ' Double, and the stock and entry-date columns are String.
            _dtFinal.Columns.Add("Artículo", GetType(String))
            _dtFinal.Columns.Add("Descripción", GetType(String))
            _dtFinal.Columns.Add("(_)", GetType(Boolean))
            _dtFinal.Columns.Add("VENTA_HOY", GetType(Single))
            _dtFinal.Columns.Add("TU", GetType(String))
            _dtFinal.Columns.Add("C_BONIF", GetType(Single))
            _dtFinal.Columns.Add("DTO_HOY", GetType(String))
            _dtFinal.Columns.Add("PRECIO_CAJA", GetType(Double))
            _dtFinal.Columns.Add("PRECIO_HOY", GetType(Double))
            _dtFinal.Columns.Add("PROMO", GetType(String))
            _dtFinal.Columns.Add("DTO_MAX", GetType(Double))
            _dtFinal.Columns.Add("TUA", GetType(String))
            _dtFinal.Columns.Add("UD_CAJA", GetType(Single))
            _dtFinal.Columns.Add("STOCK_C", GetType(String))
            _dtFinal.Columns.Add("STOCK_U", GetType(String))
            _dtFinal.Columns.Add("F_ENTRADA", GetType(String))
            _dtFinal.Columns.Add("DTO_TIPO", GetType(String))
            _dtFinal.Columns.Add("C_TOTAL", GetType(Single))
            _dtFinal.Columns.Add("Ult_%_Dto", GetType(Double))
            _dtFinal.Columns.Add("Cajas_Venta", GetType(Double))
            _dtFinal.Columns.Add("Cajas_Regalo", GetType(Double))
            _dtFinal.Columns.Add("Unid_Venta", GetType(Double))
            _dtFinal.Columns.Add("Unid_Regalo", GetType(Double))

        Catch ex As Exception
            MsgBox(ex.Message)
            Return Nothing
        End Try
    End Function
#End Region


#Region "Utilidades"

    ''' <summary>
    ''' Styles the first _col columns of a totals grid by upper-cased column name: alignment,
    ''' visibility, edit state with matching background colour, sortability and number format.
    ''' Unlike the other Preparar routines it does not reset _hayImporteVenta first, so a True
    ''' coming in stays True. If _col is larger than the column count, the exception is shown in a
    ''' message box, and the columns already done keep their styling.
    ''' </summary>
    Public Shared Sub PrepararColumnaTotalesArticulos(ByVal _col As Integer, ByRef GV As DataGridView, ByRef _hayImporteVenta As Boolean)
        Try

            For index = 0 To _col - 1
                Dim x As String = GV.Columns(index).Name.ToUpper
                If x = "DESCRIPCIÓN" Then
                    GV.Columns(index).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                Else
                    GV.Columns(index).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                End If

                ' The hide list is one pipe-delimited string. A column is hidden when |NAME| is
                ' found at an index above zero; with a list of X|PROMO|STOCK_C| the PROMO and
                ' STOCK_C columns are hidden.
                If vvvHideFieldShoppingCart.ToUpper.IndexOf("|" + x.ToUpper + "|") > 0 Then GV.Columns(index).Visible = False

                If x = "IMPORTE_VENTA" Then _hayImporteVenta = True


                'control de cuando debe ser editable, en creacion de cita se debe poder actualizar todo
                If x = "VENTA_HOY" Or x = "PROMO" Or x = "DTO_HOY" Or x = "C_BONIF" Or x = "(_)" Then
                    GV.Columns(index).ReadOnly = False
                    GV.Columns(index).DefaultCellStyle.BackColor = Color.White
                ElseIf x = "ARTÍCULO" Or x = "DESCRIPCIÓN" Or x = "PRECIO" Or x = "PRECIO_HOY" Or _
                x = "IMPORTE_VENTA" Or x = "DTO_HOY" Or x = "C_TOTAL" Then
                    GV.Columns(index).ReadOnly = True
                    GV.Columns(index).DefaultCellStyle.BackColor = Color.LightBlue
                Else
                    GV.Columns(index).ReadOnly = True
                    GV.Columns(index).DefaultCellStyle.BackColor = Color.Aquamarine
                End If



                ' The empty Then branch leaves these named columns at their current sort mode, and
                ' every other column is made not sortable.
                If GV.Columns(index).Name.ToUpper = "ARTÍCULO" Or GV.Columns(index).Name.ToUpper = _
                    "C VENTAS" Or GV.Columns(index).Name.ToUpper = "MÓDULO" Or GV.Columns(index).Name.ToUpper = "DESCRIPCIÓN" Then
                Else
                    GV.Columns(index).SortMode = DataGridViewColumnSortMode.NotSortable
                End If
                Select Case x
                    Case "IMP BRUTO", "IMPORTE_VENTA", "I DTOS", "IMPORTE", "PRECIO", "IMP IVA", "PRECIO_HOY", "PRECIO_CAJA"
                        ' The decimal count comes from the global setting, for example
                        ' vvvDecimales 2 gives the C2 currency format.
                        GV.Columns(index).DefaultCellStyle.Format = "C" + vvvDecimales.ToString
                    Case "IMP IBA", "IMP BASE"
                        GV.Columns(index).DefaultCellStyle.Format = "C3"
                    Case "CANT VENTA", "VENTA_HOY", "CANT BONIF", "%IVA", "UD_CAJA", "STOCK_C", "STOCK_U"

                        GV.Columns(index).DefaultCellStyle.Format = "N" + vvvDecimalesC.ToString
                    Case "% DTO"
                        GV.Columns(index).DefaultCellStyle.Format = "N2"
                End Select
            Next index
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Follows the same styling scheme as PrepararColumnaTotalesArticulos for order-by-article
    ''' grids, but first resets _hayImporteVenta to False and also hides the ID column. Currency and
    ''' quantity formats are fixed here (C2 and N0) rather than taken from the global decimal
    ''' settings.
    ''' </summary>
    Public Shared Sub PrepararColumnasPedidosXArticulo(ByVal _col As Integer, ByRef GV As DataGridView, ByRef _hayImporteVenta As Boolean)
        Try
            _hayImporteVenta = False
            For index = 0 To _col - 1
                Dim x As String = GV.Columns(index).Name.ToUpper
                If x = "DESCRIPCIÓN" Then
                    GV.Columns(index).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                Else
                    GV.Columns(index).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                End If
                If x = "ID" Then GV.Columns(index).Visible = False

                If vvvHideFieldShoppingCart.ToUpper.IndexOf("|" + x.ToUpper + "|") > 0 Then GV.Columns(index).Visible = False

                If x = "IMPORTE_VENTA" Then _hayImporteVenta = True


                'control de cuando debe ser editable, en creacion de cita se debe poder actualizar todo

                If x = "VENTA_HOY" Or x = "TU" Or x = "DTO_HOY" Or x = "C_BONIF" Or x = "PROMO" Or x = "(_)" Then

                    GV.Columns(index).ReadOnly = False
                    GV.Columns(index).DefaultCellStyle.BackColor = Color.White

                ElseIf x = "ARTÍCULO" Or x = "DESCRIPCIÓN" Or x = "TUA" Or x = "UD_CAJA" Or x = "PRECIO_HOY" Or x = "DTO_HOY" Or x = "C_TOTAL" Or _
                    x = "STOCK_C" Or x = "STOCK_U" Or x = "F_ENTRADA" Then

                    GV.Columns(index).ReadOnly = True
                    GV.Columns(index).DefaultCellStyle.BackColor = Color.LightBlue

                Else
                    GV.Columns(index).ReadOnly = True
                    GV.Columns(index).DefaultCellStyle.BackColor = Color.Aquamarine

                End If
                If GV.Columns(index).Name.ToUpper = "ARTÍCULO" Or GV.Columns(index).Name.ToUpper = "DESCRIPCIÓN" Then
                Else
                    GV.Columns(index).SortMode = DataGridViewColumnSortMode.NotSortable
                End If
                Select Case x
                    Case "IMP BRUTO", "IMP DTO", "IMP NETO", "IMP IPV", "IMP IVA", "IMPORTE", "PRECIO", "PRECIO_HOY", "PRECIO_CAJA", "IMPORTE_VENTA"
                        ' C2 shows money with two decimals and N0 shows quantities as whole
                        ' numbers with group separators, whatever the global decimal settings are.
                        GV.Columns(index).DefaultCellStyle.Format = "C2"
                    Case "IMP IBA", "IMP BASE"
                        GV.Columns(index).DefaultCellStyle.Format = "C3"
                    Case "CANT VENTA", "VENTA_HOY", "CANT BONIF", "%IVA", "UD_CAJA", "STOCK_C", "STOCK_U"

                        GV.Columns(index).DefaultCellStyle.Format = "N0"
                    Case "% DTO"
                        GV.Columns(index).DefaultCellStyle.Format = "N2"
                End Select
            Next index
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Applies the styling scheme to the history grid built from QueryLineasHistorico: ID hidden,
    ''' the flag reset and then set when IMPORTE_VENTA exists. All currency columns follow
    ''' vvvDecimales, including IMP IBA and IMP BASE.
    ''' </summary>
    Public Shared Sub PrepararColumnasHistorico(ByVal _col As Integer, ByRef GV As DataGridView, ByRef _hayImporteVenta As Boolean)
        Try
            _hayImporteVenta = False
            For index = 0 To _col - 1
                Dim x As String = GV.Columns(index).Name.ToUpper
                If x = "DESCRIPCIÓN" Then
                    GV.Columns(index).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                Else
                    GV.Columns(index).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                End If
                If x = "ID" Then GV.Columns(index).Visible = False

                If vvvHideFieldShoppingCart.ToUpper.IndexOf("|" + x.ToUpper + "|") > 0 Then GV.Columns(index).Visible = False

                If x = "IMPORTE_VENTA" Then _hayImporteVenta = True

                'control de cuando debe ser editable, en creacion de cita se debe poder actualizar todo

                If x = "VENTA_HOY" Or x = "TU" Or x = "PROMO" Or x = "DTO_HOY" Or x = "C_BONIF" Or x = "(_)" Then

                    GV.Columns(index).ReadOnly = False
                    GV.Columns(index).DefaultCellStyle.BackColor = Color.White

                ElseIf x = "ARTÍCULO" Or x = "DESCRIPCIÓN" Or x = "TUA" Or x = "UD_CAJA" Or x = "PRECIO_HOY" Or x = "DTO_HOY" Or x = "C_TOTAL" Or _
                    x = "STOCK_C" Or x = "STOCK_U" Or x = "F_ENTRADA" Then

                    GV.Columns(index).ReadOnly = True
                    GV.Columns(index).DefaultCellStyle.BackColor = Color.LightBlue

                Else
                    GV.Columns(index).ReadOnly = True
                    GV.Columns(index).DefaultCellStyle.BackColor = Color.Aquamarine

                End If
                If GV.Columns(index).Name.ToUpper = "ARTÍCULO" Or GV.Columns(index).Name.ToUpper = "DESCRIPCIÓN" Then
                Else
                    GV.Columns(index).SortMode = DataGridViewColumnSortMode.NotSortable
                End If
                Select Case x
                    Case "IMP BRUTO", "IMP DTO", "IMP NETO", "IMP IPV", "IMP IVA", "IMPORTE", "IMPORTE_VENTA", "PRECIO_HOY", "PRECIO_CAJA", "PRECIO"
                        GV.Columns(index).DefaultCellStyle.Format = "C" + vvvDecimales.ToString
                    Case "IMP IBA", "IMP BASE"
                        GV.Columns(index).DefaultCellStyle.Format = "C" + vvvDecimales.ToString
                    ' %IVA is formatted as a two-decimal percentage here, while the other Preparar
                    ' routines give it the quantity format.
                    Case "CANT VENTA", "VENTA_HOY", "CANT BONIF", "UD_CAJA", "STOCK_C", "STOCK_U"

                        GV.Columns(index).DefaultCellStyle.Format = "N" + vvvDecimalesC.ToString
                    Case "% DTO", "%IVA"
                        GV.Columns(index).DefaultCellStyle.Format = "N2"
                End Select
            Next index
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    '
    Public Shared Sub PrepararColumnasArticulosCampana(ByVal _col As Integer, ByRef GV As DataGridView, ByRef _hayImporteVenta As Boolean)
        ' Styles campaign-article grids with a simpler scheme: editable columns are white and all
        ' others khaki. The IsNothing check skips a missing column instead of failing. The flag is
        ' only ever set to True and is not reset.
        Try

            For index = 0 To _col - 1

                If Not IsNothing(GV.Columns(index)) Then
                    Dim x As String = GV.Columns(index).Name.ToUpper
                    If x = "DESCRIPCIÓN" Then
                        GV.Columns(index).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    Else
                        GV.Columns(index).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    End If
                    If x = "ID" Then GV.Columns(index).Visible = False

                    If vvvHideFieldShoppingCart.ToUpper.IndexOf("|" + x.ToUpper + "|") > 0 Then GV.Columns(index).Visible = False

                    If x = "IMPORTE_VENTA" Then
                        _hayImporteVenta = True
                        ' The same currency format is applied again at the price check below;
                        ' setting it here as well has no other effect.
                        GV.Columns(index).DefaultCellStyle.Format = "C" + vvvDecimales.ToString
                    End If

                    'control de cuando debe ser editable, en creacion de cita se debe poder actualizar todo
                    If x = "(_)" Or x = "VENTA_HOY" Or x = "TU" Or x = "DTO_HOY" Or x = "C_BONIF" Or x = "PRECIO_HOY" Or x = "PROMO" Then
                        GV.Columns(index).ReadOnly = False
                        GV.Columns(index).DefaultCellStyle.BackColor = Color.White
                        ' Every editable column gets the quantity format, including (_) and the
                        ' text columns.
                        GV.Columns(index).DefaultCellStyle.Format = "N" + vvvDecimalesC.ToString

                    Else
                        GV.Columns(index).ReadOnly = True
                        GV.Columns(index).DefaultCellStyle.BackColor = Color.Khaki
                    End If

                    ' This check runs after the editable branch, so PRECIO_HOY ends with the
                    ' currency format and not the N format set just above; with vvvDecimales 3 it
                    ' shows as C3.
                    If x = "PRECIO" Or x = "PVP" Or x = "PRECIO_HOY" Or x = "PRECIO_CAJA" Or x = "IMPORTE_VENTA" Then
                        GV.Columns(index).DefaultCellStyle.Format = "C" + vvvDecimales.ToString
                    End If
                    ' Only Artículo and Descripción keep their sort mode.
                    If GV.Columns(index).Name.ToUpper = "ARTÍCULO" Or GV.Columns(index).Name.ToUpper = "DESCRIPCIÓN" Then
                    Else
                        GV.Columns(index).SortMode = DataGridViewColumnSortMode.NotSortable
                    End If

                End If

            Next index
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    '
    Public Shared Sub PrepararColumnasModulos(ByVal _col As Integer, ByRef GV As DataGridView, ByRef _hayImporteVenta As Boolean)
        ' Styles module grids: every column is made not sortable, a fixed set of internal columns
        ' is hidden, and only VENTA_HOY is editable. _hayImporteVenta is neither read nor changed.
        Try
            For index = 0 To _col - 1
                Dim x As String = GV.Columns(index).Name.ToUpper
                GV.Columns(index).SortMode = DataGridViewColumnSortMode.NotSortable

                If x = "DESCRIPCIÓN" Then
                    ' The accented DESCRIPCIÓN column is left-aligned and shown, while the
                    ' unaccented DESCRIPCION column is hidden just below.
                    GV.Columns(index).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                Else
                    GV.Columns(index).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                End If
                If x = "ID" Then GV.Columns(index).Visible = False
                If x = "MÓDULO" Then GV.Columns(index).Visible = False
                If x = "M_REQ" Then GV.Columns(index).Visible = False
                If x = "M_OPC" Then GV.Columns(index).Visible = False
                If x = "MAX_OPC" Then GV.Columns(index).Visible = False
                If x = "MIN_REQ" Then GV.Columns(index).Visible = False
                If x = "REGALO" Then GV.Columns(index).Visible = False
                If x = "TIPO" Then GV.Columns(index).Visible = False
                If x = "ORDEN1" Then GV.Columns(index).Visible = False
                If x = "DESCRIPCION" Then GV.Columns(index).Visible = False

                'control de cuando debe ser editable, en creacion de cita se debe poder actualizar todo
                If x = "VENTA_HOY" Then

                    GV.Columns(index).ReadOnly = False
                    GV.Columns(index).DefaultCellStyle.BackColor = Color.White
                Else
                    GV.Columns(index).ReadOnly = True
                    GV.Columns(index).DefaultCellStyle.BackColor = Color.Khaki
                End If
                ' Only PRECIO_HOY gets a format here, and it is fixed at two decimals.
                If x = "PRECIO_HOY" Then GV.Columns(index).DefaultCellStyle.Format = "C2"

            Next index
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Colours the identifying cells of row e, but only in visible columns with one of the listed
    ''' names. A nonzero _colorn is treated as a packed ARGB value. Zero switches to a colour chosen
    ''' from the row's LOTE value, so the grid must then have a LOTE column.
    ''' </summary>
    Public Shared Sub SetColorRowGrid(ByRef GV As DataGridView, ByVal e As Integer, ByVal _colorn As Long)
        Dim _color As Color
        Dim _columnName As String

        If _colorn <> 0 Then
            For index = 0 To GV.Columns.Count - 1
                If GV.Columns(index).Visible Then
                    _columnName = GV.Columns(index).Name.ToUpper
                    If _columnName = "ARTÍCULO" Or _columnName = "DESCRIPCIÓN" Or _
                    _columnName = "TUA" Or _columnName = "UD_CAJA" Or _
                     _columnName = "C_LOTE" Or _columnName = "LOTE" Or _columnName = "MÓDULO" Or _columnName = "TU" Or _
                     _columnName = "(_)" Then
                        ' CInt converts the Long to the 32-bit ARGB value that Color.FromArgb
                        ' expects; a value outside the Integer range raises an overflow exception.
                        GV.Rows(e).Cells(_columnName).Style.BackColor = Color.FromArgb(CInt(_colorn))
                    End If
                End If
            Next index
        Else
            Dim _letra As String
            ' Only the first character of LOTE is used; an empty or null lot gives an empty
            ' string, which matches no Case below.
            _letra = NoNulos(GV.Rows(e).Cells("LOTE").Value)
            If _letra.Length > 0 Then
                _letra = _letra.Substring(0, 1)
            Else
                _letra = ""
            End If
            ' Lots starting with A, C or E get cyan and B, D or F get bisque. Any other first
            ' letter leaves _color as an empty Color, and an empty back colour in a cell style
            ' means the cell inherits its colour from the column or grid.
            Select Case _letra
                    '----------------------------------------------VERANO
                Case "A"
                    _color = Color.Cyan
                Case "B"
                    _color = Color.Bisque
                Case "C"
                    _color = Color.Cyan
                Case "D"
                    _color = Color.Bisque
                Case "E"
                    _color = Color.Cyan
                Case "F"
                    _color = Color.Bisque
            End Select
            For index = 0 To GV.Columns.Count - 1
                If GV.Columns(index).Visible Then
                    _columnName = GV.Columns(index).Name.ToUpper
                    If _columnName = "ARTÍCULO" Or _columnName = "DESCRIPCIÓN" Or _
                    _columnName = "TUA" Or _columnName = "UD_CAJA" Or _
                       _columnName = "C_LOTE" Or _columnName = "LOTE" Or _columnName = "MÓDULO" Or _columnName = "TU" Or _
                       _columnName = "(_)" Then
                        GV.Rows(e).Cells(_columnName).Style.BackColor = _color
                    End If
                End If
            Next index
        End If
    End Sub
#End Region

#Region "Metodos Privados"
    '
    Public shared Sub UpdateContact(ContactoTipo As String, ContactoID As Long, IDLista As Long)

        ' Passes the contact type, contact ID and list ID straight to the DAO.
        DAO.DAOPedidos.UpdateContact(ContactoTipo, ContactoID, IDLista)
    End Sub
    '
    Public shared Function CheckIfExistsOferForCustomer(nemonico As String) As Object
        ' Returns True when the customer has at least one offer whose Desde to Hasta range
        ' includes today, and False otherwise. If the table has no rows or an exception occurs,
        ' the function ends without a Return and the Object result is Nothing, so callers should
        ' not cast it to Boolean without checking.
        Try
            nemonico = Replace(nemonico, "'", "''")
            ' Style 102 turns dates into yyyy.mm.dd text, so comparing the strings follows
            ' calendar order and drops the time part; an offer ending today still counts.
            Dim _q=$"select count(*) as n from Ofertas where Cliente='{nemonico}' AND (convert(nvarchar(10),getdate(),102)>=convert(nvarchar(10),Desde,102)
			AND convert(nvarchar(10),getdate(),102)<=convert(nvarchar(10),Hasta,102)) "
            ' Using disposes the DataTable when the block ends, including on the early Return
            ' paths.
            Using _dt As DataTable = ModFunciones.ObtenerDatos(_q)
                If _dt.Rows.Count > 0 Then
                    If NoNulosN(_dt.Rows(0)("N")) > 0 Then
                        Return True
                    Else
                        Return False
                    End If
                End If
            End Using
        Catch ex As Exception

        End Try

    End Function
#End Region

End Class
End Namespace

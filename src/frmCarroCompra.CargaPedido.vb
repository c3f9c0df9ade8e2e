' Partial form code that turns marked grid rows into temporary cart reservations and loads order
' or history lines into the grid. btnNuevoCarrito_Click is the main path: each marked row of GV
' becomes a CRM.DTO.DTOReserva that is priced, taxed and upserted through DAO.DAOPedidos, and then
' the row is reset. The Tag properties of buttons and the combo act as mode flags: "." means the
' mode is on. These flags decide which grid columns are read or cleared. The loaders set the
' shared DataView dv as GV's data source, then call CalcularPostLecturaPedido to fill tariff
' columns and DimensionarGV to lay out the grid. FiltroGV1 and QuitarFiltro later reuse dv to
' filter or unfilter the same rows.
Imports NorviNor

Partial Public Class frmCarroCompra
    Inherits System.Windows.Forms.Form

    Private Sub btnNuevoCarrito_Click(sender As Object, e As EventArgs) Handles btnNuevoCarrito.Click
        Try
            ' grid.Tag stays "." while the cart is being loaded and is set back to "" after the
            ' footer step. Linea is set to -1 before any row is processed.
            grid.Tag = "."
            Me.Linea = -1
            ' In the articles view, any code or description filter is removed first, so every
            ' marked row is visible in GV and gets processed.
            If (btnVPArticulos.Tag = ".") Then
                QuitarFiltro()
            End If

            ' Ends any pending cell edit so that the last value typed is part of the row values
            ' read below.
            GV.EndEdit()
            Dim m As String
            If btnVPModulo.Tag = "." Then
                ' ValidaModulo returns a message when module quantities are wrong. An empty string
                ' lets the load continue, and the module's earlier temporary reservations are then
                ' deleted before the rows are added again.
                m = ValidaModulo()
                If m <> "" Then
                    MsgBox(m, MsgBoxStyle.Exclamation, "CANTIDADES INCORRECTAS EN MÓDULO")
                    Exit Sub
                End If

                m = DAO.DAOPedidos.ReservasTMP_DeletebyModulo(IDLista, ContactoID, ContactoTipo, txtCampoB.Text)
            End If

            m = ""
            Dim precio As Double
            Dim pp As Single

            Dim rc As DataTable
            ' A single DTO instance is reused for every row, and each field below is reassigned
            ' per row before the upsert.
            Dim d As CRM.DTO.DTOReserva = New CRM.DTO.DTOReserva

            Dim vPCoste As Double
            Dim vPpV As Double
            Dim vSql As String

            If GV.Rows.Count > 0 Then
                Progreso.Ver("Cargando carro ...", 0, GV.Rows.Count, 0)

                For i = 0 To GV.Rows.Count - 1
                    ' Only rows whose "(_)" check column is set are turned into reservations.
                    If NoNulosBool(GV.Rows(i).Cells("(_)").Value) Then
                        d.IdLista = IDLista
                        d.ContactoID = ContactoID
                        d.ContactoTipo = ContactoTipo
                        d.TA = TA
                        d.Articulo = NoNulos(GV.Rows(i).Cells("Artículo").Value)
                        d.Descripcion = NoNulos(GV.Rows(i).Cells("Descripción").Value)
                        d.Recurso = ""
                        d.Colaborador = vvvUsu
                        d.TipoLinea = vRejillaActual

                        ' The price source depends on the mode: module mode uses PRECIO_HOY,
                        ' scaled mode uses PRECIO, and otherwise the box price is converted to a
                        ' per-unit price when needed.
                        If btnVPModulo.Tag = "." Then
                            precio = NoNulosN(GV.Rows(i).Cells("PRECIO_HOY").Value)
                        Else
                            If (cboEscalado.Tag = ".") Then
                                precio = NoNulosN(GV.Rows(i).Cells("PRECIO").Value)
                                d.PrecioNeto = NoNulosN(GV.Rows(i).Cells("PRECIO_HOY").Value)
                            Else
                                precio = NoNulosN(GV.Rows(i).Cells("PRECIO_CAJA").Value)

                                ' antes no analizaba el tipo de unidad de venta y metia el precio de la caja
                                If NoNulos(GV.Rows(i).Cells("TU").Value) <> "C" Then
                                    pp = NoNulosN(GV.Rows(i).Cells("Ud_Caja").Value)
                                    If pp = 0 Then pp = 1
                                    precio = precio / pp
                                End If
                            End If
                        End If
                        d.Venta = precio

                        d.Descuento = NoNulos(GV.Rows(i).Cells("DTO_HOY").Value)
                        'ivas
                        d.tIva = NoNulos(GV.Rows(i).Cells("tIVA").Value)
                        ' An empty tax type defaults to "1".
                        If d.tIva = "" Then d.tIva = "1"

                        If btnVPModulo.Tag = "." Or cboEscalado.Tag = "." Then
                            d.Promo = ""
                        Else
                            d.Promo = NoNulos(GV.Rows(i).Cells("PROMO").Value)
                        End If

                        ' The discount text is given a comma as its decimal separator before
                        ' BC.Venta.pDtoDesdeDescuento turns it into a percentage.
                        d.Descuento = Replace(d.Descuento, ".", ",")
                        d.pDto = BC.Venta.pDtoDesdeDescuento(d.Descuento)

                        d.PrecioNeto = NoNulosN(GV.Rows(i).Cells("PRECIO_HOY").Value)

                        d.CantidadV = NoNulosN(GV.Rows(i).Cells("VENTA_HOY").Value)
                        d.CantidadB = 0

                        ' In module or scaled mode the bonus stays 0. With a promotion and a
                        ' quantity entered, the bonus units are computed from the promotion, and
                        ' otherwise the C_BONIF value loaded from the database is kept.
                        If btnVPModulo.Tag = "." Or cboEscalado.Tag = "." Then

                        ElseIf NoNulos(d.Promo) <> "" Then
                            If NoNulosN(GV.Rows(i).Cells("VENTA_HOY").Value) <> 0 Then
                                d.CantidadB = BC.Venta.UDBonificadas(d.Promo, d.CantidadV)
                            Else
                                ' viene informada de DB
                                d.CantidadB = NoNulosN(GV.Rows(i).Cells("C_BONIF").Value)
                            End If
                        Else
                            ' viene informada de DB
                            d.CantidadB = NoNulosN(GV.Rows(i).Cells("C_BONIF").Value)
                        End If

                        ' The gross amount is quantity times unit sale price, and the discount
                        ' amount is derived from it and the discount percentage.
                        d.Bruto = d.CantidadV * d.Venta
                        d.IDto = BC.Venta.IDTOdesdepDto(d.Bruto, d.pDto)

                        d.IPV = 0
                        d.IBA = 0
                        d.pIva = 0
                        d.pReq = 0

                        ' Grid values for IPV, IBA and the tax percentages are only read outside
                        ' the two order modes. An article found in the lookup below replaces them
                        ' anyway.
                        If btnPedido.Tag <> "." And btnPedidos2.Tag <> "." Then
                            d.IPV = NoNulosN(GV.Rows(i).Cells("IPV").Value)
                            d.IBA = NoNulosN(GV.Rows(i).Cells("IBA").Value)
                            d.pIva = NoNulosN(GV.Rows(i).Cells("%IVA").Value)

                            If TipoRE = "S" Then
                                d.pReq = NoNulosN(GV.Rows(i).Cells("%REQ").Value)
                            Else
                                d.pReq = 0
                            End If
                        End If

                        d.TipoUni = NoNulos(GV.Rows(i).Cells("TU").Value)
                        d.UniCaja = NoNulosN(GV.Rows(i).Cells("UD_CAJA").Value)
                        d.Coste = 0
                        ' Single quotes in the article code are doubled so the code fits inside
                        ' the SQL literal. This local rc hides the form-level rc that FiltroGV1
                        ' checks.
                        vSql = String.Format("Select Coste,IPV,IBA,TI.IVA,TI.RECARGO from Articulos A LEFT JOIN TIPOSIVA TI ON A.TIPOIVA=TI.CODIGO where A.Codigo='{0}'", Replace(d.Articulo, "'", "''"))
                        rc = modFunciones.ObtenerDatos(vSql)
                        If rc.Rows.Count > 0 Then
                            d.Coste = NoNulosN(rc.Rows(0).Item("Coste"))
                            d.pIva = NoNulosN(rc.Rows(0).Item("IVA"))
                            If TipoRE = "S" Then
                                d.pReq = NoNulosN(rc.Rows(0).Item("RECARGO"))
                            Else
                                d.pReq = 0
                            End If

                            vPCoste = NoNulosN(rc.Rows(0).Item("IBA"))
                            vPpV = NoNulosN(rc.Rows(0).Item("IPV"))
                            ' For TipoUni "B" the per-box fees are divided by units per box.
                            ' Example: IPV 1.2 with UniCaja 6 gives 0.2 per unit, so 3 units add
                            ' 0.6. A UniCaja of 0 is treated as 1.
                            If d.TipoUni = "B" Then
                                If d.UniCaja = 0 Then d.UniCaja = 1
                                vPpV = IIf(vPpV <> 0, vPpV / d.UniCaja, 0)
                                vPCoste = IIf(vPCoste <> 0, vPCoste / d.UniCaja, 0)

                            End If

                            d.IPV = vPpV * d.CantidadV
                            d.IBA = vPCoste * d.CantidadV

                        Else
                            d.IPV = 0
                            d.IBA = 0
                        End If
                        rc.Dispose()

                        ' The base is quantity times net price, plus the fees. Example: 3 × 2 = 6,
                        ' plus IPV 0.6 gives 6.6. A zero quantity or a zero base leaves no fees on
                        ' the line.
                        If d.CantidadV <> 0 Then
                            d.Base = d.CantidadV * d.PrecioNeto
                            If d.Base <> 0 Then
                                d.Base = d.Base + d.IPV + d.IBA
                            Else
                                d.IPV = 0
                                d.IBA = 0
                            End If
                        Else
                            d.Base = 0
                            d.IPV = 0
                            d.IBA = 0
                        End If
                        d.IIva = BC.Venta.IIVA(d.Base, d.pIva)

                        ' The equivalence surcharge only applies when TipoRE is "S". It is
                        ' computed from the same base as VAT, using pReq as the rate.
                        If TipoRE = "S" Then
                            d.IReq = BC.Venta.IIVA(d.Base, d.pReq)
                        Else
                            d.IReq = 0
                        End If

                        d.Total = d.Base + d.IIva + d.IReq

                        ' Orden is taken only in the articles view, and Modulo and Lote only in
                        ' module or scaled mode.
                        If btnVPArticulos.Tag = "." Then
                            d.Orden = NoNulos(GV.Rows(i).Cells("ORDEN").Value)
                        End If

                        If btnVPModulo.Tag = "." Or cboEscalado.Tag = "." Then
                            d.Modulo = NoNulos(GV.Rows(i).Cells("Módulo").Value)
                            d.Lote = NoNulos(GV.Rows(i).Cells("LOTE").Value)
                        End If

                        d.PedidoSr = ""
                        d.PedidoNr = 0
                        d.Total = d.Base + d.IIva + d.IReq


                        ' OrigenAcceso "E" attaches the line to the existing order's date, series
                        ' and number. Any other origin uses today's date as dd/MM/yyyy and no
                        ' order number.
                        If OrigenAcceso = "E" Then
                            d.F_Pedido = PedidoFecha
                            d.PedidoSr = PedidoSr
                            d.PedidoNr = PedidoNR
                        Else
                            d.F_Pedido = Format(Now, "dd/MM/yyyy")
                            d.PedidoSr = ""
                            d.PedidoNr = 0
                        End If
                        ' The upsert result must start with "OK". Any other result is shown, and
                        ' the row is skipped without being reset, so it stays marked with its
                        ' quantities.
                        m = DAO.DAOPedidos.ReservasTMP_UPSETLinea(d)
                        Progreso.AvanceL(i, String.Format("Cargando ...{0}", d.Articulo))
                        If Mid(m, 1, 2) <> "OK" Then
                            MsgBox(m, MsgBoxStyle.Exclamation)
                            Continue For
                        End If

                        ' A saved row is unmarked and its entry columns are cleared. Which columns
                        ' are cleared depends on the mode: DTO_HOY and PROMO survive when
                        ' vRejillaActual is "A", and IMPORTE_VENTA is cleared only if that column
                        ' exists.
                        GV.Rows(i).Cells("(_)").Value = 0
                        GV.Rows(i).Cells("VENTA_HOY").Value = 0
                        GV.Rows(i).Cells("TU").Value = ""
                        If btnVPModulo.Tag = "." Then

                        ElseIf (cboEscalado.Tag = ".") Then
                            GV.Rows(i).Cells("IMPORTE_VENTA").Value = 0


                        Else

                            GV.Rows(i).Cells("C_BONIF").Value = 0
                            GV.Rows(i).Cells("C_TOTAL").Value = 0
                            GV.Rows(i).Cells("PRECIO_HOY").Value = 0
                            If vRejillaActual <> "A" Then
                                GV.Rows(i).Cells("DTO_HOY").Value = 0
                                GV.Rows(i).Cells("PROMO").Value = ""
                            End If
                            If _hayImporteVenta = True Then GV.Rows(i).Cells("IMPORTE_VENTA").Value = 0
                        End If

                    End If
                Next
                Progreso.Ocultar()

                ' Reloads the cart grid once all the reservations are stored. This only happens
                ' when GV had rows.
                CargarRejillaCompra()
            End If
            grid.Tag = ""

            SumarFooter()
        Catch ex As Exception
            ' Hides the progress display even if the error was thrown in the middle of the row
            ' loop.
            Progreso.Ocultar()
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub QuitarFiltro()
        ' btnLimpiar.Tag "." makes the TextChanged handler return early, so clearing both boxes
        ' does not refilter twice.
        btnLimpiar.Tag = "."
        txtCodigo.Clear()
        txtDescripcion.Clear()
        dv.RowFilter = ""
        btnLimpiar.Tag = ""
        GV.DataSource = dv


    End Sub

    Private Sub btnLimpiar_Click(sender As Object, e As EventArgs) Handles btnLimpiar.Click
        QuitarFiltro()
    End Sub

    Private Sub txtCodigo_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo.GotFocus, txtDescripcion.GotFocus

        ' sender is late-bound, so BackColor and selectall are resolved at run time on whichever
        ' text box raised the event.
        sender.BackColor = vvvColorF
        sender.selectall()

    End Sub

    Private Sub txtCodigo_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo.LostFocus, txtDescripcion.LostFocus
        sender.BackColor = vvvColorE

    End Sub



    Private Sub txtDescripcion_TextChanged(sender As Object, e As EventArgs) Handles txtDescripcion.TextChanged, txtCodigo.TextChanged
        ' Ignores the changes caused by QuitarFiltro. txtCodigo.Tag is "." only while FiltroGV1
        ' runs.
        If btnLimpiar.Tag = "." Then Exit Sub
        txtCodigo.Tag = "."
        FiltroGV1()
        txtCodigo.Tag = ""

    End Sub

    Private Sub grid_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles grid.CellEnter

    End Sub

    Private Sub FiltroGV1()
        ' Filtering requires a non-empty source table: rc in the articles view and rcWS otherwise.
        ' Without one, the current filter is left unchanged.
        If btnVPArticulos.Tag = "." Then
            If IsNothing(rc) Then Exit Sub
            If rc.Rows.Count <= 0 Then Exit Sub
        Else
            If IsNothing(rcWS) Then Exit Sub
            If rcWS.Rows.Count <= 0 Then Exit Sub
        End If

        Dim filtro As String
        filtro = ""
        ' Only in order mode without btnPedidos2, and only when vvvURIWSCH is set, are the rows
        ' also limited to the current order reference.
        If btnPedido.Tag = "." And btnPedidos2.Tag <> "." Then

            If vvvURIWSCH.Length > 0 Then
                If _RefPedido.Length > 0 Then
                    filtro = String.Format("Ref_Pedido = '{0}'", _RefPedido)
                End If
            End If
        End If

        ' The code box takes precedence: it matches codes that start with the text. The
        ' description box is used only when the code box is empty, and it matches the text
        ' anywhere. Quotes are doubled for the DataView filter syntax.
        If txtCodigo.Text.Length > 0 Then
            If filtro.Length > 0 Then filtro = filtro & " and "
            filtro = filtro & String.Format("Artículo like '{0}%'", Replace(txtCodigo.Text, "'", "''"))
        ElseIf txtDescripcion.Text <> "" Then
            If filtro.Length > 0 Then filtro = filtro & " and "
            filtro = filtro & String.Format("Descripción like '%{0}%'", Replace(txtDescripcion.Text, "'", "''"))
        End If

        ' Rebinding GV to dv makes the grid show the newly filtered rows.
        dv.RowFilter = filtro
        GV.DataSource = dv

    End Sub
    Private Sub CalcularPostLecturaPedido()
        If GV.Rows.Count > 0 Then


            Dim dt As String

            Dim radc As NorviNor.CRM.DTO.DTOTarifaCampanaClteArt = New NorviNor.CRM.DTO.DTOTarifaCampanaClteArt
            Dim art As String

            Dim pcI As Single
            Dim cI As Double
            Dim pI As Double

            ' For each row, the client's tariff for the article fills the unit type, units per
            ' box, box price and tax type columns.
            For i = 0 To GV.Rows.Count - 1
                art = NoNulos(GV.Rows(i).Cells("Artículo").Value.ToString)
                radc = NorviNor.CRM.DAO.DAOArticulos.GetTarifaClienteArticulo(Me.Nemonico.ToString, art)
                GV.Rows(i).Cells("TUA").Value = NoNulos(radc.TipoUD)
                GV.Rows(i).Cells("UD_CAJA").Value = NoNulosN(radc.UniCaja)
                GV.Rows(i).Cells("PRECIO_CAJA").Value = NoNulosN(radc.Precio)
                GV.Rows(i).Cells("TIVA").Value = NoNulos(radc.TipoIVA)

                dt = NoNulos(GV.Rows(i).Cells("Unidad").Value.ToString)
                ' TU is forced to "C" here, so the check below takes the box branch and PRECIO_HOY
                ' receives the box price cI. The per-unit price pI is the box price divided by
                ' units per box, with 0 units treated as 1 box.
                GV.Rows(i).Cells("TU").Value = "C"
                pcI = NoNulosN(radc.UniCaja)
                cI = NoNulosN(radc.Precio)
                If pcI = 0 Then
                    pcI = 1
                    GV.Rows(i).Cells("UD_CAJA").Value = 1
                End If
                If cI <> 0 Then
                    pI = cI / pcI
                Else
                    pI = 0
                End If

                If NoNulos(GV.Rows(i).Cells("TU").Value) = "C" Then
                    GV.Rows(i).Cells("PRECIO_HOY").Value = cI
                Else
                    GV.Rows(i).Cells("PRECIO_HOY").Value = pI
                End If

                ' The current cell is moved to each row's PRECIO_HOY in turn and ends on the last
                ' row.
                GV.CurrentCell = GV.Rows(i).Cells("PRECIO_HOY")

            Next
        End If

        ' Clears the wait notice, which runs even when the grid is empty.
        AvisoEspera("")

        DimensionarGV()
    End Sub
    Private Sub CargarPedido()
        Try
            ' Puts the form in order mode, which FiltroGV1 and btnNuevoCarrito_Click both read
            ' from btnPedido.Tag.
            btnPedido.Tag = "."
            Dim filtro As String
            filtro = ""
            AvisoEspera("Obteniendo datos del ERP")
            ' The order reference is joined to the code or description filter with "and". The same
            ' rule applies as in FiltroGV1.
            If _RefPedido.Length > 0 Then
                filtro = String.Format("Ref_Pedido = '{0}'", _RefPedido)
            End If


            If txtCodigo.Text.Length > 0 Then
                If filtro.Length > 0 Then filtro = filtro & " and "
                filtro = filtro & String.Format("Artículo like '{0}%'", Replace(txtCodigo.Text, "'", "''"))
            ElseIf txtDescripcion.Text <> "" Then
                If filtro.Length > 0 Then filtro = filtro & " and "
                filtro = filtro & String.Format("Descripción like '%{0}%'", Replace(txtDescripcion.Text, "'", "''"))
            End If

            dv.RowFilter = filtro
            LimpiarGV()

            GV.DataSource = dv


            If GV.Rows.Count > 0 Then
                ' The history columns are prepared from the column count of rcWS, not of GV.
                Dim ncols As Integer = rcWS.Columns.Count
                If ncols > 0 Then
                    BC.BCPedidos.PrepararColumnasHistorico(ncols, GV, _hayImporteVenta)
                End If
            Else
                ' No rows after filtering: the grid is unbound, its columns are dropped and an
                ' info notice is shown. CalcularPostLecturaPedido then only clears the notice and
                ' resizes.
                GV.DataSource = Nothing
                GV.Columns.Clear()
                Progreso.Ocultar()
                BC.Avisos.Info("No se localizan pedidos con el filtro aplicado", "NO HAY PEDIDOS")

            End If

            CalcularPostLecturaPedido()

        Catch ex As Exception

            Progreso.Ocultar()
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub CargarPedidoCTMK()

        Try
            btnPedido.Tag = "."
            Dim filtro As String
            filtro = ""
            Dim rcwsCTMK As New DataTable
            ' Loads the lines of the order identified by vSR and vNr, and this table becomes the
            ' new dv.
            rcwsCTMK = NorviNor.CRM.DAO.DAOPedidos.Pedidos_GetForCarro2(vSR, vNr)

            GV.DataSource = Nothing
            GV.Columns.Clear()
            dv = rcwsCTMK.DefaultView
            ' GV is hidden while it is rebuilt and shown again after both the found and not-found
            ' paths. An exception skips the step that shows it.
            GV.Visible = False
            AvisoEspera("Cargando Pedido...")

            If rcwsCTMK.Rows.Count > 0 Then
                dv = rcwsCTMK.DefaultView

                If txtCodigo.Text.Length > 0 Then
                    If filtro.Length > 0 Then filtro = filtro & " and "
                    filtro = filtro & String.Format("Artículo like '{0}%'", Replace(txtCodigo.Text, "'", "''"))
                ElseIf txtDescripcion.Text <> "" Then
                    If filtro.Length > 0 Then filtro = filtro & " and "
                    filtro = filtro & String.Format("Descripción like '%{0}%'", Replace(txtDescripcion.Text, "'", "''"))
                End If

                dv.RowFilter = filtro
                LimpiarGV()

                GV.DataSource = dv

                If GV.Rows.Count > 0 Then
                    BC.Formaters.CarroCompra2GridHistoricoPedidosCTMKWidthAndFormat(GV)

                    Dim ncols As Integer = GV.Columns.Count
                    If ncols > 0 Then
                        BC.BCPedidos.PrepararColumnasHistorico(ncols, GV, _hayImporteVenta)
                    End If
                Else
                    BC.Avisos.Info("No se localizan pedidos con el filtro aplicado", "NO HAY PEDIDOS")

                End If
                CalcularPostLecturaPedido()
                DimensionarGV()

                ' Puts the cursor on the first row's VENTA_HOY so that quantities can be typed at
                ' once.
                If GV.Rows.Count > 0 Then
                    GV.CurrentCell = GV.Rows(0).Cells("VENTA_HOY")
                End If
                AvisoEspera("")

            Else
                AvisoEspera("")
                GV.DataSource = Nothing
                ' An empty result for the order unbinds the grid and warns that the order was not
                ' found.
                BC.Avisos.Exclamacion("Pedido No encontrado", "ATENCIÓN")
            End If
            GV.Visible = True
        Catch ex As Exception
            Progreso.Ocultar()
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub CargarLineasHistoricoPedidoCTMKByContactoID()

        Try
            btnPedido.Tag = "."
            Dim filtro As String
            filtro = ""
            Dim rcwsCTMK As New DataTable
            ' Loads the order history lines for the current ContactoID, with the same filtering
            ' and formatting as CargarPedidoCTMK, but without hiding the grid.
            rcwsCTMK = NorviNor.CRM.DAO.DAOPedidos.Pedidos_GetForCarro2ByContactoID(Me.ContactoID)

            GV.DataSource = Nothing
            GV.Columns.Clear()
            dv = rcwsCTMK.DefaultView

            If rcwsCTMK.Rows.Count > 0 Then
                dv = rcwsCTMK.DefaultView

                If txtCodigo.Text.Length > 0 Then
                    If filtro.Length > 0 Then filtro = filtro & " and "
                    filtro = filtro & String.Format("Artículo like '{0}%'", Replace(txtCodigo.Text, "'", "''"))
                ElseIf txtDescripcion.Text <> "" Then
                    If filtro.Length > 0 Then filtro = filtro & " and "
                    filtro = filtro & String.Format("Descripción like '%{0}%'", Replace(txtDescripcion.Text, "'", "''"))
                End If

                dv.RowFilter = filtro
                LimpiarGV()


                GV.DataSource = dv

                If GV.Rows.Count > 0 Then
                    BC.Formaters.CarroCompra2GridHistoricoPedidosCTMKWidthAndFormat(GV)

                    Dim ncols As Integer = GV.Columns.Count
                    If ncols > 0 Then
                        BC.BCPedidos.PrepararColumnasHistorico(ncols, GV, _hayImporteVenta)
                    End If
                Else
                    BC.Avisos.Info("No se localizan pedidos con el filtro aplicado", "NO HAY PEDIDOS")

                End If
                CalcularPostLecturaPedido()
            Else
                ' With no history the grid is simply unbound, and no notice is shown.
                GV.DataSource = Nothing
            End If
            AvisoEspera("")
            DimensionarGV()

        Catch ex As Exception
            Progreso.Ocultar()
            MsgBox(ex.Message)
        End Try
    End Sub


End Class

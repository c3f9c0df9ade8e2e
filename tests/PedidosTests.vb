Imports NorviNor.CRM.BC
Imports NorviNor.CRM.DAO
Imports NorviNor.CRM.DTO

Public Class PedidosTests
    ''' <summary>
    ''' lista falls between 1000 and 900999. cliente adds 5,000,000, so it can never equal a lista
    ''' value: for example, lista 123456 gives cliente 5123456.
    ''' </summary>
    Private ReadOnly lista As Integer = CInt(DateTime.Now.Ticks Mod 900000) + 1000, cliente As Integer = lista + 5000000

    Public Sub New()
        ' The es-ES culture fixes the dd/MM/yyyy dates and the currency formats compared below.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-ES")
        Db.Conectar()
        vvvUsuCampana = "CP" & lista : MiRutaGD = IO.Path.GetTempPath() : MiRutaAplicacion = MiRutaGD
        EjecutaBD(String.Format("INSERT INTO Clientes (ID, Codigo, Nombre, TipoRE) VALUES ({0}, 'C{0}', 'Cliente {0}', 'S')", cliente), False)
    End Sub

    ' A cart line priced as the cart prices it (BC.Venta): gross, discount, base at the net price, VAT and surcharge on the base.
    Private Function Linea(art As String, cant As Double, precio As Double, pDto As Double, pIva As Double, pReq As Double) As DTOReserva
        Dim d As New DTOReserva With {.IdLista = lista, .ContactoID = cliente, .ContactoTipo = "C", .Articulo = art, .CantidadV = cant, .Venta = precio, .pDto = pDto, .pIva = pIva, .pReq = pReq,
            .PrecioNeto = Venta.NetoDesdepDto(precio, pDto), .F_Pedido = Now.ToString("dd/MM/yyyy")}
        ' For A1 at 3 × 10 with a 10 % discount, Bruto is 30, IDto 3, PrecioNeto 9 and Base 27.
        d.Bruto = cant * precio : d.IDto = Venta.IDTOdesdepDto(d.Bruto, pDto) : d.Base = cant * d.PrecioNeto
        ' For A1, VAT at 21 % is 5.67, the surcharge at 5.2 % is 1.404, and Total is 34.074.
        d.IIva = Venta.IIVA(d.Base, pIva) : d.IReq = Venta.IIVA(d.Base, pReq) : d.Total = d.Base + d.IIva + d.IReq
        Return d
    End Function

    ''' <summary>
    ''' Saves two cart lines, then moves the cart into an order. The reply "OK|series-number" has
    ''' its first three characters dropped and is split on "-" into p(0) for the series and p(1) for
    ''' the number.
    ''' </summary>
    Private Function Grabar() As String()
        Assert.StartsWith("OK", DAOPedidos.ReservasTMP_UPSETLinea(Linea("A1", 3, 10, 10, 21, 5.2)))
        Assert.StartsWith("OK", DAOPedidos.ReservasTMP_UPSETLinea(Linea("A2", 2, 5, 0, 10, 1.4)))
        Dim r = DAOPedidos.ReservasTMP_INSERTinReservasbyKEY(lista, cliente, "C", vvvUsuCampana, "L", "admin")
        Assert.StartsWith("OK|", r)
        Return r.Substring(3).Split("-"c)
    End Function

    <Fact>
    Public Sub Cart_order_is_saved_numbered_and_found_with_its_VAT_breakdown()
        Dim p = Grabar()
        ' 3 x 10 at 10 % = 27 + 21 % VAT 5.67 + 5.2 % surcharge 1.404; 2 x 5 = 10 + 10 % VAT 1 + 1.4 % 0.14
        Dim v = DAOPedidos.FindByDateAndText(Now.ToString("dd/MM/yyyy"), "Cliente " & cliente)
        Assert.Equal(1, v.Rows.Count)
        Assert.Equal(p(0), v.Rows(0)("SR").ToString) : Assert.Equal(p(1), v.Rows(0)("Nº").ToString)
        ' A1 totals 34.074 and A2 totals 10 + 1 + 0.14 = 11.14, so together they make 45.214.
        Assert.Equal(45.214, CDbl(v.Rows(0)("Importe")), 3)
        ' Sorting by %IVA descending puts the 21 % band first.
        Dim iva = DAOPedidos.Ventas_GetDesgloseIVAxPedido(Now, p(0), CLng(p(1))).Select("", "[%IVA] DESC")
        Assert.Equal(2, iva.Length)
        Assert.Equal({27, 5.67, 1.404}, {CDbl(iva(0)("Base")), CDbl(iva(0)("IVA")), CDbl(iva(0)("REQ"))})
        ' Saving empties the temporary cart for this key.
        Assert.Equal(0L, CLng(DAOPedidos.ReservasTMP_GetTotalesbyKey(lista, cliente, "C").Rows(0)("NLineas")))
        Assert.Equal(2, DAOPedidos.Reservas_GetbyKey(lista, "C", cliente, "C", "2", "", 0).Rows.Count)
    End Sub

    <Fact>
    Public Sub Cart_totals_and_replacing_a_line_of_the_same_article()
        DAOPedidos.ReservasTMP_UPSETLinea(Linea("A1", 3, 10, 10, 21, 5.2))
        ' A second line for the same article replaces the first one: one line of quantity 4, with
        ' Bruto 40, a discount of 4 and Base 36.
        DAOPedidos.ReservasTMP_UPSETLinea(Linea("A1", 4, 10, 10, 21, 5.2))
        Dim t = DAOPedidos.ReservasTMP_GetTotalesbyKey(lista, cliente, "C").Rows(0)
        Assert.Equal({1, 4, 40, 4, 36}, {CDbl(t("NLineas")), CDbl(t("Cantidad")), CDbl(t("Bruto")), CDbl(t("IDTO")), CDbl(t("Base"))})
        Assert.StartsWith("OK", DAOPedidos.ReservasTMP_DeletebyKEY(lista, cliente, "C"))
        Assert.Equal(0, DAOPedidos.ReservasTMP_GetbyKey(lista, "", cliente, "C", "").Rows.Count)
    End Sub

    <Fact>
    Public Sub Changing_an_order_through_the_cart_replaces_its_lines_and_totals()
        Dim p = Grabar()
        Dim d = Linea("A1", 6, 10, 10, 21, 5.2)
        ' Giving the line an order series and number ties the cart to that existing order.
        d.PedidoSr = p(0) : d.PedidoNr = CLng(p(1))
        DAOPedidos.ReservasTMP_UPSETLinea(d)
        Assert.StartsWith("OK", DAOPedidos.ReservasTMP_UPDATEReservasbyFechaSRNR(lista, cliente, "C", vvvUsuCampana, "L", "admin", Now.ToString("dd/MM/yyyy"), p(0), CLng(p(1))))
        Dim l = DAOPedidos.Pedidos_GetForCarro2(p(0), CLng(p(1)))
        Assert.Equal(1, l.Rows.Count)
        Assert.Equal(6.0, CDbl(l.Rows(0)("Cant Venta")))
        ' Six units at the net price of 9 give a base of 54. Adding 21 % VAT and 5.2 % surcharge
        ' gives 54 × 1.262; A2 is gone from the order.
        Assert.Equal(54 * 1.262, CDbl(DAOPedidos.FindByDateAndText("", "Cliente " & cliente).Rows(0)("Importe")), 3)
    End Sub

    <Fact>
    Public Sub Scaled_discount_follows_the_band_of_the_lot_quantity_and_modules_keep_active_lines()
        Dim e As New DTOEscalados With {.Campana = vvvUsuCampana, .Modulo = "E1", .Lote = "L1", .Articulo = "A1", .Desde = 1, .Hasta = 9, .Dto = 5}
        DAOEscalados.UPSERT_EscaladosByID(e)
        e.Desde = 10 : e.Hasta = 99 : e.Dto = 12
        DAOEscalados.UPSERT_EscaladosByID(e)
        ' A quantity of 9 falls in the band 1–9 (5 %), 10 falls in 10–99 (12 %), and 100 falls in
        ' no band, so the discount is 0.
        Assert.Equal({5.0F, 12.0F, 0F}, {DAOEscalados.GetDtoEscaladosByEscaladoCampana(vvvUsuCampana, "E1", "L1", 9), DAOEscalados.GetDtoEscaladosByEscaladoCampana(vvvUsuCampana, "E1", "L1", 10), DAOEscalados.GetDtoEscaladosByEscaladoCampana(vvvUsuCampana, "E1", "L1", 100)})
        Assert.Equal(1, DAOEscalados.GetEscaladosByCodigoandCampana("E1", True).Rows.Count)
        ' The second promotion is inactive ('N'), so only the first is expected back.
        EjecutaBD(String.Format("INSERT INTO Promociones (Campana, Modulo, Lote, Articulo, Cantidad, Descuento, Activa) VALUES ('{0}', 'M1', 'A', 'A1', 2, 50, 'S'), ('{0}', 'M1', 'B', 'A2', 1, 0, 'N')", vvvUsuCampana), False)
        Dim m = DAOPromociones.GetPromocionesByCodigoandCampana("M1", True)
        Assert.Equal(1, m.Rows.Count)
        Assert.Equal(2.0, CDbl(m.Rows(0)("C_LOTE")))
        Assert.Equal(2.0, Venta.UDBonificadas("3+1", 7))
    End Sub

    ''' <summary>
    ''' The placeholders {codArticulo}, {codCliente} and {token} are left in the string for the code
    ''' under test to fill.
    ''' </summary>
    Private Function Erp(ruta As String) As String
        Return "http://127.0.0.1:18574/" & ruta & "?token={token}"
    End Function

    <Fact>
    Public Sub ERP_stock_history_debt_and_orders_BGR_and_GALVOVEL()
        ' The data file is found four folders above the test binaries.
        Dim s As New ErpStandIn(18574, IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "ERP", "erp-data.json"))
        s.Start()
        Try
            vvvWSpwd = "" : vvvURIWSCS = Erp("stock/{codArticulo}") : vvvURIWSCH = Erp("historico/{codCliente}") : vvvURIWSEF = Erp("deuda/{codCliente}") : vvvURIWSPE = Erp("pedido")
            Assert.Equal("12", WS.ClientesWS.BGRCStock("A001").cjStock)
            ' vvvWSemp chooses the ERP variant used by GetHistorico and by the order posts.
            vvvWSemp = "BGR"
            Dim h = BCClientWSManager.GetHistorico("C001")
            Assert.Equal({"ERP-000007", "A001"}, {h.Rows(0)("Ref_Pedido").ToString, h.Rows(0)("Artículo").ToString})
            Assert.Equal(52.272, CDbl(h.Rows(0)("Importe")), 3)
            Assert.Equal(100.5, CDbl(BCContactos.ControlDeuda("C001").Rows(0)("Deuda")))
            ' An unknown client gives no table at all, not an empty one.
            Assert.Null(BCContactos.ControlDeuda("NADIE"))
            Dim p = Grabar()
            Assert.StartsWith("OK", DAOPedidos.Enviar_Pedido_POST_BGR("", p(0), CLng(p(1)), 0))
            Assert.Equal("ERP-000001", DAOPedidos.FindByDateAndText("", "Cliente " & cliente).Rows(0)("PedidoERP").ToString)
            ' s.Pedidos holds the request bodies received; the first must contain the A2 line.
            Assert.Contains("""Articulo"":""A2""", s.Pedidos(0))
            vvvWSemp = "GALVOVEL" : vvvURIWSCH = Erp("galvovel/historico/{codCliente}")
            ' The second variant reports the same amount rounded to two decimals.
            Assert.Equal(52.27, CDbl(BCClientWSManager.GetHistorico("C001").Rows(0)("Importe")), 3)
            Assert.StartsWith("OK", DAOPedidos.Enviar_Pedido_POST_GALVOVEL("", p(0), CLng(p(1)), 0))
            Assert.Equal("ERP-000002", DAOPedidos.FindByDateAndText("", "Cliente " & cliente).Rows(0)("PedidoERP").ToString)
        Finally
            ' vvvWSemp is reset and the listener stopped, so other tests can use the global and
            ' the port.
            vvvWSemp = "" : s.Stop()
        End Try
    End Sub
    <Fact>
    Public Sub Three_quantities_typed_in_the_cart_give_the_total()
        EjecutaBD("INSERT INTO Campanas (Codigo, Descripcion, Cerrada) VALUES ('" & vvvUsuCampana & "', 'Carro', 0)", False)
        For Each a In {"1", "2", "3"}
            ' Articles K{lista}1 to K{lista}3 are priced 1, 2 and 3 in this campaign.
            EjecutaBD("INSERT INTO Articulos (Codigo, Descripcion, Venta, TipoUni) VALUES ('K" & lista & a & "', 'Artículo " & a & "', " & a & ", 'U')", False)
            EjecutaBD("INSERT INTO CampanasAr (Campana, Articulo, Precio) VALUES ('" & vvvUsuCampana & "', 'K" & lista & a & "', " & a & ")", False)
        Next
        Dim f As New frmCarroCompra With {.IDLista = lista, .ContactoID = cliente, .ContactoTipo = "C", .Nemonico = "C" & cliente, .NombreCliente = "Cliente", .Accion = "C", .OrigenAcceso = "A"}
        f.Show() : f.btnVPArticulos.PerformClick()
        ' Each quantity is typed and left by moving to the next line, as a user does.
        f.GV.CurrentCell = f.GV.Rows(0).Cells("VENTA_HOY")
        For i As Integer = 1 To 3
            f.GV.BeginEdit(True) : f.GV.EditingControl.Text = "2"
            ' i Mod 3 moves to rows 1, 2 and then 0, so the last edit is committed by returning to
            ' the first row.
            f.GV.CurrentCell = f.GV.Rows(i Mod 3).Cells("VENTA_HOY")
        Next
        Assert.Equal("(3)", f.lblFooterL.Text)
        ' Two units of each article: 2 × (1 + 2 + 3) = 12.
        Assert.Equal(FormatCurrency(12, vvvDecimales), f.lblFooterIT.Text)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub The_cart_order_proposal_with_stock_values_the_stock_at_the_unit_price()
        Dim s As New ErpStandIn(18574, IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "ERP", "erp-data.json"))
        s.Start()
        ' The setting is saved here and restored in Finally, because it is a shared global.
        Dim conStock = vvvShowStockShopingCart
        vvvWSemp = "BGR" : vvvWSpwd = "" : vvvURIWSCS = Erp("stock/{codArticulo}") : vvvURIWSCH = Erp("historico/{codCliente}") : vvvShowStockShopingCart = True
        EjecutaBD("INSERT INTO Articulos (Codigo, Descripcion, Venta, TipoUni, UniCaja) VALUES ('A001', 'Crema solar', 2, 'C', 12)", False)
        EjecutaBD("INSERT INTO Tarifas (Campana, Cliente, Articulo, Precio) VALUES ('" & vvvUsuCampana & "', 'C001', 'A001', 24)", False)
        Dim f As New frmCarroCompra With {.IDLista = lista, .ContactoID = cliente, .ContactoTipo = "C", .Nemonico = "C001", .NombreCliente = "Cliente", .Accion = "C", .OrigenAcceso = "A"}
        Try
            ' The ERP's last order of C001 (A001) is loaded, stock is switched on and the order proposed.
            f.Show() : f.btnVerHistorico.PerformClick()
            f.opcSTA.Checked = True : f.btnComprarCU.PerformClick()
            ' 144 units in stock at 24 a box of 12, 2 a unit
            Assert.Equal(Fmt2D(144), f.GV.Rows(0).Cells("STOCK_C").Value)
            Assert.Equal(Fmt2D(288), f.GV.Rows(0).Cells("STOCK_U").Value)
        Finally
            f.Dispose() : vvvWSemp = "" : vvvShowStockShopingCart = conStock : s.Stop()
        End Try
    End Sub

    ' The order editor on this client's orders (the newest shown), a cell of line fila typed and left by moving to the other line, as a user does.
    Private Function Editor(fila As Integer, columna As String, texto As String) As frmEditorPedidos
        Dim f As New frmEditorPedidos
        f.Show() : f.txtBuscarPed.Text = "Cliente " & cliente : f.btnBuscarPed.PerformClick()
        f.grid.CurrentCell = f.grid.Rows(fila).Cells(columna)
        f.grid.BeginEdit(True) : f.grid.EditingControl.Text = texto
        f.grid.CurrentCell = f.grid.Rows(1 - fila).Cells(columna)
        Return f
    End Function

    <Fact>
    Public Sub The_order_editor_shows_the_totals_of_its_lines_after_a_quantity_is_changed()
        Grabar()
        Dim f = Editor(0, "Cantidad", "6")
        ' The header label must equal the sum of the lines' Importe, formatted with two decimals.
        Assert.Equal(FormatCurrency(f.grid.Rows.Cast(Of DataGridViewRow).Sum(Function(r) CDbl(r.Cells("Importe").Value)), 2), f.lblImporteP.Text)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub The_order_editor_writes_the_line_discount_amount()
        Dim p = Grabar()
        Dim f = Editor(0, "Descuento", "15")
        ' 15 % off 3 x 10 is 4,50 (not the line's row id)
        Assert.Equal(4.5, CDbl(DAOPedidos.Datos("SELECT IDto FROM Reservas WHERE PedidoSr=@Sr AND PedidoNr=@Nr AND Articulo='A1'", "@Sr", p(0), "@Nr", CLng(p(1))).Rows(0)(0)), 3)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub Switching_orders_after_a_line_edit_keeps_each_order_header()
        ' Both orders belong to the same client, and only q gets a note, so a header written onto
        ' the wrong order would show up.
        Dim p = Grabar(), q = Grabar()
        DAOPedidos.Ejecuta("UPDATE Ventas SET Nota='Otra' WHERE PedidoSr=@Sr AND PedidoNr=@Nr", "@Sr", q(0), "@Nr", CLng(q(1)))
        Dim f = Editor(0, "Cantidad", "6")
        ' Row 1 of the order list is p, the older order, because the newest is shown first.
        f.gridP.CurrentCell = f.gridP.Rows(1).Cells("Nº")
        Assert.Equal(p(1), f.txtNumero.Text)
        ' p's note must still be empty after the switch, so q's header was not saved onto p.
        Assert.Equal("", DAOPedidos.Datos("SELECT ISNULL(Nota,'') FROM Ventas WHERE PedidoSr=@Sr AND PedidoNr=@Nr", "@Sr", p(0), "@Nr", CLng(p(1))).Rows(0)(0).ToString)
        f.Dispose()
    End Sub
End Class

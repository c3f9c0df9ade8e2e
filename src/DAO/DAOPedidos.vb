Imports System.Data.SqlClient
Imports System.Web.Script.Serialization
Imports NorviNor.CRM.DTO

Namespace DAO
    ''' <summary>Orders: the cart's temporary lines (Reservas_tmp), order lines (Reservas) and headers (Ventas). Status strings start with OK or KO.</summary>
    Public Class DAOPedidos

        ' Runs a parameterised statement; p holds name, value, name, value, ...
        Friend Shared Function Datos(sql As String, ParamArray p() As Object) As DataTable
            ' Unlike Ejecuta, this has no Try, so a failing query throws to the caller instead of
            ' returning a KO string.
            Dim dt As New DataTable
            Using cn As New SqlConnection(strConexion), cmd As New SqlCommand(sql, cn)
                ' Parameters come in name/value pairs; with six elements i takes 0, 2 and 4, and a
                ' seventh unpaired element would be ignored.
                For i = 0 To p.Length - 2 Step 2
                    ' Nothing is turned into DBNull.Value because SqlClient does not send a
                    ' parameter whose Value is Nothing, and the statement would then fail for a
                    ' missing parameter.
                    cmd.Parameters.AddWithValue(p(i), If(p(i + 1), DBNull.Value))
                Next
                ' The connection is never opened here because SqlDataAdapter.Fill opens a closed
                ' connection itself and closes it again afterwards.
                Using da As New SqlDataAdapter(cmd) : da.Fill(dt) : End Using
            End Using
            Return dt
        End Function

        ''' <summary>
        ''' Never throws for SQL errors: it returns "OK|" plus the affected row count, or "KO|" plus
        ''' the exception message, which is why callers test StartsWith("KO").
        ''' </summary>
        Friend Shared Function Ejecuta(sql As String, ParamArray p() As Object) As String
            Try
                Using cn As New SqlConnection(strConexion), cmd As New SqlCommand(sql, cn)
                    For i = 0 To p.Length - 2 Step 2
                        cmd.Parameters.AddWithValue(p(i), If(p(i + 1), DBNull.Value))
                    Next
                    ' ExecuteNonQuery needs an open connection, unlike Fill in Datos.
                    cn.Open()
                    Return "OK|" & cmd.ExecuteNonQuery()
                End Using
            Catch ex As Exception
                Return "KO|" & ex.Message
            End Try
        End Function

        ''' <summary>
        ''' Identifies one cart: a work-list entry plus a contact. The leading space lets it follow
        ''' "WHERE" directly, and ReservasTMP_GetbyKey reshapes it to prefix each column.
        ''' </summary>
        Private Const Clave As String = " IdLista=@IdLista AND ContactoID=@ContactoID AND ContactoTipo=@ContactoTipo"
        ''' <summary>
        ''' Column list and aliases for the cart grid. NULL amounts become 0, UniCaja becomes 1, and
        ''' the stock columns are empty strings. It ends with a space so "FROM ..." can follow, and
        ''' Reservas_GetbyKey reuses it by rewriting "t." to "t0.".
        ''' </summary>
        Private Const LineasCarro As String = "SELECT t.Id AS [ID], t.IdLista AS [IDLista], t.Modulo AS [Módulo], t.Lote AS [Lote], t.Articulo AS [Artículo], ISNULL(t.Descripcion, a.Descripcion) AS [Descripción], " &
            "ISNULL(t.VentaMinima,0) AS [CMinima], ISNULL(t.CantidadV,0) AS [Cantidad], ISNULL(t.CantidadB,0) AS [CBonif], ISNULL(t.CantidadV,0)+ISNULL(t.CantidadB,0) AS [CTotal], " &
            "ISNULL(t.Venta,0) AS [Precio], ISNULL(t.PrecioNeto,0) AS [Precio_Hoy], t.Descuento AS [Descuento], ISNULL(t.pDto,0) AS [%DTO], ISNULL(t.IDto,0) AS [IDTO], ISNULL(t.Bruto,0) AS [Bruto], " &
            "ISNULL(t.IPV,0) AS [IPV], ISNULL(t.IBA,0) AS [IBA], ISNULL(t.Base,0) AS [Base], ISNULL(t.pIva,0) AS [pIVA], ISNULL(t.IIva,0) AS [I_IVA], ISNULL(t.pReq,0) AS [pREQ], ISNULL(t.IReq,0) AS [I_REQ], " &
            "ISNULL(t.Total,0) AS [Importe], t.Promo AS [Promo], t.Orden AS [Orden], t.TipoUni AS [TU], ISNULL(t.UniCaja,1) AS [UD_CAJA], '' AS [Stock_C], '' AS [Stock_U], '' AS [F_Entrada], t.TipoLinea AS [TIPOLINEA], ISNULL(l.Color,0) AS [Color] "

        Public Shared Function ReservasTMP_GetbyKey(idLista As Long, accion As String, contactoID As Long, contactoTipo As String, modulo As String) As DataTable
            ' Trim then Replace turns Clave into "IdLista=@IdLista AND t.ContactoID=@ContactoID
            ' AND t.ContactoTipo=@ContactoTipo", and the leading "t." completes the prefix so no
            ' column is ambiguous with the joined Articulos and Lotes.
            Return Datos(LineasCarro & "FROM Reservas_tmp t LEFT JOIN Articulos a ON t.Articulo=a.Codigo LEFT JOIN Lotes l ON t.Lote=l.Codigo WHERE t." & Clave.Trim.Replace(" AND ", " AND t.") & " ORDER BY t.Id",
                         "@IdLista", idLista, "@ContactoID", contactoID, "@ContactoTipo", contactoTipo)
        End Function

        Public Shared Function ReservasTMP_GetTotalesbyKey(idLista As Long, contactoID As Long, contactoTipo As String) As DataTable
            ' Always returns exactly one row; for an empty cart NLineas is 0 and every SUM is
            ' NULL.
            Return Datos("SELECT COUNT(*) AS NLineas, SUM(ISNULL(CantidadV,0)) AS Cantidad, SUM(ISNULL(CantidadB,0)) AS CBonif, SUM(ISNULL(CantidadV,0)+ISNULL(CantidadB,0)) AS CTotal, " &
                         "SUM(ISNULL(Base,0)) AS Base, SUM(ISNULL(Total,0)) AS Importe, SUM(ISNULL(Bruto,0)) AS Bruto, SUM(ISNULL(IDto,0)) AS IDTO FROM Reservas_tmp WHERE" & Clave,
                         "@IdLista", idLista, "@ContactoID", contactoID, "@ContactoTipo", contactoTipo)
        End Function

        ''' <summary>Adds a cart line, or replaces the line of the same article, module and lot.</summary>
        Public Shared Function ReservasTMP_UPSETLinea(d As DTOReserva) As String
            ' A missing or unparsable order date falls back to the current time.
            Dim f As Object = If(IsDate(d.F_Pedido), CDate(d.F_Pedido), Now)
            ' A missing send date stays Nothing, which Ejecuta sends as NULL.
            Dim fe As Object = If(IsDate(d.F_Envio), CObj(CDate(d.F_Envio)), Nothing)
            ' One array serves both the DELETE and the INSERT, and each statement only reads the
            ' names it uses. Accion falls back to d.TA when d.Accion is Nothing.
            Dim p() As Object = {"@IdLista", d.IdLista, "@ContactoID", d.ContactoID, "@ContactoTipo", d.ContactoTipo, "@Articulo", NoNulos(d.Articulo), "@Modulo", NoNulos(d.Modulo), "@Lote", NoNulos(d.Lote),
                "@FechaPedido", f, "@FechaEnvio", fe, "@Accion", If(d.Accion, d.TA), "@Descripcion", d.Descripcion, "@Colaborador", d.Colaborador, "@Campana", d.Campana, "@Lista", d.Lista,
                "@Coste", d.Coste, "@Venta", d.Venta, "@pDto", d.pDto, "@PrecioNeto", d.PrecioNeto, "@CantidadV", d.CantidadV, "@CantidadB", d.CantidadB, "@Bruto", d.Bruto, "@IDto", d.IDto,
                "@Base", d.Base, "@pIva", d.pIva, "@pReq", d.pReq, "@IIva", d.IIva, "@IReq", d.IReq, "@tIva", d.tIva, "@VentaMinima", d.VentaMinima, "@Descuento", d.Descuento, "@Total", d.Total,
                "@Nota", d.Nota, "@Promo", d.Promo, "@Orden", d.Orden, "@IPV", d.IPV, "@IBA", d.IBA, "@TipoUni", d.TipoUni, "@UniCaja", d.UniCaja, "@PedidoSr", d.PedidoSr, "@PedidoNr", d.PedidoNr,
                "@Recurso", d.Recurso, "@TipoLinea", d.TipoLinea}
            ' Delete-then-insert gives replace semantics. ISNULL(...,'') makes a stored NULL
            ' Modulo or Lote match an empty parameter. The two statements run on separate
            ' connections with no transaction around them.
            Dim r = Ejecuta("DELETE FROM Reservas_tmp WHERE" & Clave & " AND Articulo=@Articulo AND ISNULL(Modulo,'')=@Modulo AND ISNULL(Lote,'')=@Lote", p)
            ' A failed delete stops here with its KO text, so no duplicate line is added.
            If r.StartsWith("KO") Then Return r
            Return Ejecuta("INSERT INTO Reservas_tmp (IdLista, ContactoID, ContactoTipo, Articulo, Modulo, Lote, FechaPedido, FechaEnvio, Accion, Descripcion, Colaborador, Campana, Lista, Coste, Venta, pDto, PrecioNeto, " &
                "CantidadV, CantidadB, Bruto, IDto, Base, pIva, pReq, IIva, IReq, tIva, VentaMinima, Descuento, Total, Nota, Promo, Orden, IPV, IBA, TipoUni, UniCaja, PedidoSr, PedidoNr, Recurso, TipoLinea) VALUES " &
                "(@IdLista, @ContactoID, @ContactoTipo, @Articulo, @Modulo, @Lote, @FechaPedido, @FechaEnvio, @Accion, @Descripcion, @Colaborador, @Campana, @Lista, @Coste, @Venta, @pDto, @PrecioNeto, " &
                "@CantidadV, @CantidadB, @Bruto, @IDto, @Base, @pIva, @pReq, @IIva, @IReq, @tIva, @VentaMinima, @Descuento, @Total, @Nota, @Promo, @Orden, @IPV, @IBA, @TipoUni, @UniCaja, @PedidoSr, @PedidoNr, @Recurso, @TipoLinea)", p)
        End Function

        Public Shared Function ReservasTMP_UpdateLinea(d As DTOReserva) As String
            ' Rewrites only quantities, prices, discounts, taxes and total of one line, keyed by
            ' Id. The Venta column is filled from d.Precio.
            Return Ejecuta("UPDATE Reservas_tmp SET CantidadV=@CantidadV, CantidadB=@CantidadB, Venta=@Precio, PrecioNeto=@PrecioNeto, Bruto=@Bruto, pDto=@pDto, IDto=@IDto, Base=@Base, pIva=@pIva, IIva=@IIva, " &
                "pReq=@pReq, IReq=@IReq, Descuento=@Descuento, Promo=@Promo, Total=@Total WHERE Id=@Id", "@CantidadV", d.CantidadV, "@CantidadB", d.CantidadB, "@Precio", d.Precio, "@PrecioNeto", d.PrecioNeto,
                "@Bruto", d.Bruto, "@pDto", d.pDto, "@IDto", d.IDto, "@Base", d.Base, "@pIva", d.pIva, "@IIva", d.IIva, "@pReq", d.pReq, "@IReq", d.IReq, "@Descuento", d.Descuento, "@Promo", d.Promo, "@Total", d.Total, "@Id", d.Id)
        End Function

        Public Shared Function ReservasTMP_DeletebyID(id As Long) As String
            Return Ejecuta("DELETE FROM Reservas_tmp WHERE Id=@Id", "@Id", id)
        End Function

        Public Shared Function ReservasTMP_DeletebyKEY(idLista As Long, contactoID As Long, contactoTipo As String) As String
            Return Ejecuta("DELETE FROM Reservas_tmp WHERE" & Clave, "@IdLista", idLista, "@ContactoID", contactoID, "@ContactoTipo", contactoTipo)
        End Function

        Public Shared Function ReservasTMP_DeletebyModulo(idLista As Long, contactoID As Long, contactoTipo As String, modulo As String) As String
            Return Ejecuta("DELETE FROM Reservas_tmp WHERE" & Clave & " AND Modulo=@Modulo", "@IdLista", idLista, "@ContactoID", contactoID, "@ContactoTipo", contactoTipo, "@Modulo", modulo)
        End Function

        Public Shared Function ReservasTMP_DeletebyFechaSRNR(fecha As String, sr As String, nr As Long) As String
            ' The range from @F to the next midnight covers the whole order day whatever its time
            ' part. CDate runs before Ejecuta is entered, so a non-date fecha throws instead of
            ' returning KO.
            Return Ejecuta("DELETE FROM Reservas_tmp WHERE FechaPedido>=@F AND FechaPedido<DATEADD(day,1,@F) AND PedidoSr=@Sr AND PedidoNr=@Nr", "@F", CDate(fecha).Date, "@Sr", sr, "@Nr", nr)
        End Function

        ' Copies the cart into Reservas under order sr-nr dated fecha, writes the Ventas header when the order has none, and empties the cart.
        Private Shared Function GrabarPedido(idLista As Long, contactoID As Long, contactoTipo As String, campana As String, lista As String, operador As String, fecha As Date, sr As String, nr As Long) As String
            ' A single parameter array is shared by every statement below; each one picks the
            ' names it needs.
            Dim p() As Object = {"@IdLista", idLista, "@ContactoID", contactoID, "@ContactoTipo", contactoTipo, "@Campana", campana, "@Lista", lista, "@Operador", operador, "@F", fecha, "@Sr", sr, "@Nr", nr}
            ' Copies every line of this cart. The operator goes into Colaborador, the cart's Venta
            ' fills both Precio and Venta, and every line gets the order date @F and number
            ' @Sr/@Nr.
            Dim r = Ejecuta("INSERT INTO Reservas (IdLista, Accion, Articulo, Recurso, Colaborador, Precio, PedidoSr, PedidoNr, ContactoID, ContactoTipo, Campana, Lista, Coste, Venta, pDto, PrecioNeto, CantidadV, CantidadB, " &
                "Bruto, IDto, Base, pIva, pReq, IIva, IReq, tIva, VentaMinima, Descuento, Total, Nota, Fecha, Promo, FechaEnvio, Orden, Modulo, Lote, IPV, IBA, TipoUni, UniCaja, Stock, TipoLinea) " &
                "SELECT IdLista, Accion, Articulo, Recurso, @Operador, Venta, @Sr, @Nr, ContactoID, ContactoTipo, @Campana, @Lista, Coste, Venta, pDto, PrecioNeto, CantidadV, CantidadB, " &
                "Bruto, IDto, Base, pIva, pReq, IIva, IReq, tIva, VentaMinima, Descuento, Total, Nota, @F, Promo, FechaEnvio, Orden, Modulo, Lote, IPV, IBA, TipoUni, UniCaja, Stock, TipoLinea FROM Reservas_tmp WHERE" & Clave, p)
            If r.StartsWith("KO") Then Return r
            ' The header is created only once per series and number, so when
            ' ReservasTMP_UPDATEReservasbyFechaSRNR rebuilds an order, its existing Ventas row is
            ' kept and only re-totalled.
            If Datos("SELECT Id FROM Ventas WHERE PedidoSr=@Sr AND PedidoNr=@Nr", p).Rows.Count = 0 Then
                ' The CASE has no ELSE, so IDCliente is NULL unless the contact type is 'C'; the
                ' header's Accion is always 'PV'.
                r = Ejecuta("INSERT INTO Ventas (IdLista, PedidoSr, PedidoNr, PedidoFe, IDCliente, Campana, Lista, Colaborador, Accion) VALUES (@IdLista, @Sr, @Nr, @F, CASE WHEN @ContactoTipo='C' THEN @ContactoID END, @Campana, @Lista, @Operador, 'PV')", p)
                If r.StartsWith("KO") Then Return r
            End If
            ' Totals run after the lines are inserted, so they include them.
            r = TotalesVenta(sr, nr)
            If r.StartsWith("KO") Then Return r
            ' The cart is emptied last and its result is ignored. An earlier KO return leaves the
            ' cart intact for another attempt.
            Ejecuta("DELETE FROM Reservas_tmp WHERE" & Clave, p)
            ' For series "A" and number 15 this returns "OK|A-15".
            Return "OK|" & sr & "-" & nr
        End Function

        ' Sums the lines of order sr-nr into its Ventas header.
        Friend Shared Function TotalesVenta(sr As String, nr As Long) As String
            ' Each header column is a subquery over the order's Reservas lines. An order with no
            ' lines gets NULL totals, since SUM over no rows is NULL.
            Return Ejecuta("UPDATE Ventas SET Bruto=(SELECT SUM(ISNULL(Bruto,0)) FROM Reservas WHERE PedidoSr=@Sr AND PedidoNr=@Nr), Base=(SELECT SUM(ISNULL(Base,0)) FROM Reservas WHERE PedidoSr=@Sr AND PedidoNr=@Nr), " &
                "IvaI=(SELECT SUM(ISNULL(IIva,0)) FROM Reservas WHERE PedidoSr=@Sr AND PedidoNr=@Nr), RecI=(SELECT SUM(ISNULL(IReq,0)) FROM Reservas WHERE PedidoSr=@Sr AND PedidoNr=@Nr), " &
                "Importe=(SELECT SUM(ISNULL(Total,0)) FROM Reservas WHERE PedidoSr=@Sr AND PedidoNr=@Nr) WHERE PedidoSr=@Sr AND PedidoNr=@Nr", "@Sr", sr, "@Nr", nr)
        End Function

        ''' <summary>Saves the cart as a new order numbered from the "PV" operation's series.</summary>
        Public Shared Function ReservasTMP_INSERTinReservasbyKEY(idLista As Long, contactoID As Long, contactoTipo As String, campana As String, lista As String, operador As String) As String
            ' An empty cart returns "OK|0" before any series or number is requested for "PV".
            If Datos("SELECT Id FROM Reservas_tmp WHERE" & Clave, "@IdLista", idLista, "@ContactoID", contactoID, "@ContactoTipo", contactoTipo).Rows.Count = 0 Then Return "OK|0"
            ' A new order is dated now.
            Return GrabarPedido(idLista, contactoID, contactoTipo, campana, lista, operador, Now, ObtenerSrOperacion("PV"), ObtenerNrOperacion("PV"))
        End Function

        ''' <summary>Replaces the lines of order fecha/sr/nr with the cart's.</summary>
        Public Shared Function ReservasTMP_UPDATEReservasbyFechaSRNR(idLista As Long, contactoID As Long, contactoTipo As String, campana As String, lista As String, operador As String, fecha As String, sr As String, nr As Long) As String
            ' Old lines for that day, series and number are removed, then the cart is saved under
            ' the same number. GrabarPedido receives the full CDate(fecha), time part included.
            Dim r = Ejecuta("DELETE FROM Reservas WHERE Fecha>=@F AND Fecha<DATEADD(day,1,@F) AND PedidoSr=@Sr AND PedidoNr=@Nr", "@F", CDate(fecha).Date, "@Sr", sr, "@Nr", nr)
            If r.StartsWith("KO") Then Return r
            Return GrabarPedido(idLista, contactoID, contactoTipo, campana, lista, operador, CDate(fecha), sr, nr)
        End Function

        Public Shared Function Pedidos_GetForCarro2(sr As String, nr As Long) As DataTable
            ' Matches series and number only, whatever the order date.
            Return Datos(BC.BCPedidos.QueryLineasHistorico() & " WHERE t0.PedidoSr=@Sr AND t0.PedidoNr=@Nr ORDER BY t0.Id", "@Sr", sr, "@Nr", nr)
        End Function

        Public Shared Function Pedidos_GetForCarro2ByContactoID(contactoID As Long) As DataTable
            ' Rows with NULL or 0 PedidoNr are excluded, which leaves only numbered orders; the
            ' newest order comes first.
            Return Datos(BC.BCPedidos.QueryLineasHistorico() & " WHERE t0.ContactoID=@Id AND ISNULL(t0.PedidoNr,0)<>0 ORDER BY t0.Fecha DESC, t0.Id", "@Id", contactoID)
        End Function

        ''' <summary>Articles the contact has ordered, one row each, with the cart's working columns and an empty Color, which the cart paints lots by.</summary>
        Public Shared Function Pedidos_GetSumArticulos(contactoID As Long) As DataTable
            Dim dt = Datos(BC.BCPedidos.QueryHistoricoArticulos() & " WHERE t0.ContactoID=@Id AND ISNULL(t0.PedidoNr,0)<>0", "@Id", contactoID)
            ' Color is appended as a Long column with no values in any row.
            dt.Columns.Add("Color", GetType(Long))
            Return dt
        End Function

        ''' <summary>
        ''' Ends with a WHERE clause that already keeps only numbered orders, so callers append "
        ''' AND ...". The LEFT JOIN keeps headers whose IDCliente has no Clientes row.
        ''' </summary>
        Private Const Cabeceras As String = "SELECT v.PedidoFe AS [Fecha], v.PedidoSr AS [SR], v.PedidoNr AS [Nº], c.Codigo AS [codigo], c.Nombre AS [Nombre], c.Provincia AS [provincia], v.Importe AS [Importe], " &
            "v.Fp AS [fp], v.Campana AS [CAMPAÑA], v.Lista AS [lista], v.Colaborador AS [colaborador], v.Mayorista AS [Mayorista], v.PedidoERP AS [PedidoERP], v.ruta AS [INFORME] " &
            "FROM Ventas v LEFT JOIN Clientes c ON v.IDCliente=c.ID WHERE ISNULL(v.PedidoNr,0)<>0"

        ''' <summary>Order headers of a day (empty fecha: any day) whose customer, code, series or reference holds texto.</summary>
        Public Shared Function FindByDateAndText(fecha As String, texto As String) As DataTable
            ' texto is wrapped in %, so an empty texto matches any header where at least one of
            ' the five columns is not NULL.
            Dim s = Cabeceras & " AND (c.Nombre LIKE @T OR c.Codigo LIKE @T OR v.PedidoSr LIKE @T OR v.RefVenta LIKE @T OR v.PedidoERP LIKE @T)"
            If IsDate(fecha) Then s &= " AND v.PedidoFe>=@F AND v.PedidoFe<DATEADD(day,1,@F)"
            ' @F is always passed so the parameter list stays fixed; when fecha is not a date it
            ' is NULL and the query does not use it.
            Return Datos(s & " ORDER BY v.PedidoFe DESC, v.PedidoNr DESC", "@T", "%" & texto & "%", "@F", If(IsDate(fecha), CObj(CDate(fecha).Date), Nothing))
        End Function

        Public Shared Function Pedidos_GetForEditor(fecha As Date, controlfecha As Boolean, filtro As String) As DataTable
            ' With controlfecha False the date becomes "", which fails IsDate in FindByDateAndText
            ' and so searches every day.
            Return FindByDateAndText(If(controlfecha, fecha.ToString, ""), filtro)
        End Function

        ''' <summary>As Pedidos_GetForEditor, only orders not yet sent to the ERP.</summary>
        Public Shared Function Pedidos_GetForEditorVerify(fecha As Date, controlfecha As Boolean, filtro As String) As DataTable
            Dim dt = Pedidos_GetForEditor(fecha, controlfecha, filtro)
            ' ISNULL in the filter keeps rows whose PedidoERP is NULL or empty; ToTable copies
            ' only the rows the view shows.
            dt.DefaultView.RowFilter = "ISNULL(PedidoERP,'')=''"
            Return dt.DefaultView.ToTable
        End Function

        Public Shared Function HistoricoArticulosSumaTotales(sql As String) As DataTable
            Return ObtenerDatos(sql)
        End Function

        ' Lines of order sr-nr or, with no number given, the lines ordered in this call (work-list entry) by the contact.
        Private Shared Function FiltroReservas(nr As Long) As String
            ' nr 0 selects the lines saved from this work-list entry and contact; any other nr
            ' selects the numbered order, comparing a NULL series as "".
            Return If(nr <> 0, " WHERE ISNULL(t0.PedidoSr,'')=@Sr AND t0.PedidoNr=@Nr", " WHERE t0.IdLista=@IdLista AND t0.ContactoID=@ContactoID AND t0.ContactoTipo=@ContactoTipo")
        End Function

        Public Shared Function Reservas_GetbyKey(idLista As Long, accion As String, contactoID As Long, contactoTipo As String, carro As String, sr As String, nr As Long) As DataTable
            ' The description Replace must run first, because it matches the "t." spelling before
            ' the general "t." to "t0." rewrite. All five parameters are passed even though
            ' FiltroReservas uses only two or three of them.
            Return Datos(LineasCarro.Replace("ISNULL(t.Descripcion, a.Descripcion)", "a.Descripcion").Replace("t.", "t0.") & ", ISNULL(t0.pIva,0) AS [%IVA], ISNULL(ti.Indice,0) AS [GIVA] FROM Reservas t0 LEFT JOIN Articulos a ON t0.Articulo=a.Codigo LEFT JOIN Lotes l ON t0.Lote=l.Codigo LEFT JOIN TiposIva ti ON t0.tIva=ti.Codigo" & FiltroReservas(nr) & " ORDER BY t0.Id",
                         "@IdLista", idLista, "@ContactoID", contactoID, "@ContactoTipo", contactoTipo, "@Sr", NoNulos(sr), "@Nr", nr)
        End Function

        ''' <summary>
        ''' Grouped per rate pair; for example, lines at 21/0 and 10/1.4 give two rows, each with
        ''' the summed base, VAT, surcharge and total.
        ''' </summary>
        Private Const Desglose As String = "SELECT ISNULL(t0.pIva,0) AS [%IVA], ISNULL(t0.pReq,0) AS [%REQ], SUM(ISNULL(t0.Base,0)) AS [Base], SUM(ISNULL(t0.IIva,0)) AS [IVA], SUM(ISNULL(t0.IReq,0)) AS [REQ], SUM(ISNULL(t0.Total,0)) AS [Total] FROM Reservas t0"

        ''' <summary>VAT breakdown of a saved order: one row per VAT and surcharge rate.</summary>
        Public Shared Function Ventas_GetDesgloseIVAxPedido(fecha As Date, sr As String, nr As Long) As DataTable
            ' Filters only on series and number; NULL series compare as "".
            Return Datos(Desglose & " WHERE ISNULL(t0.PedidoSr,'')=@Sr AND t0.PedidoNr=@Nr GROUP BY ISNULL(t0.pIva,0), ISNULL(t0.pReq,0)", "@Sr", NoNulos(sr), "@Nr", nr)
        End Function

        Public Shared Function Reservas_GetDesgloseIVAxPedido(fecha As Date, sr As String, nr As Long, campana As String, lista As String, idLista As Long, contactoID As Long, contactoTipo As String) As DataTable
            ' The same filter as Reservas_GetbyKey, so the breakdown matches the lines shown for
            ' the same arguments.
            Return Datos(Desglose & FiltroReservas(nr) & " GROUP BY ISNULL(t0.pIva,0), ISNULL(t0.pReq,0)",
                         "@IdLista", idLista, "@ContactoID", contactoID, "@ContactoTipo", contactoTipo, "@Sr", NoNulos(sr), "@Nr", nr)
        End Function

        ''' <summary>Moves the cart and order lines of a work-list entry to another contact.</summary>
        Public Shared Sub UpdateContact(contactoTipo As String, contactoID As Long, idLista As Long)
            ' Matches on IdLista alone, so every cart line of the entry moves, whichever contact
            ' it had. The KO results of both updates are ignored.
            Ejecuta("UPDATE Reservas_tmp SET ContactoID=@Id, ContactoTipo=@Tipo WHERE IdLista=@IdLista", "@Id", contactoID, "@Tipo", contactoTipo, "@IdLista", idLista)
            Ejecuta("UPDATE Reservas SET ContactoID=@Id, ContactoTipo=@Tipo WHERE IdLista=@IdLista", "@Id", contactoID, "@Tipo", contactoTipo, "@IdLista", idLista)
        End Sub

        ' Copies the row's values into the properties of o that share a column's name.
        Private Shared Function Rellenar(Of T As New)(r As DataRow) As T
            ' Fills only writable, non-array properties with a matching, non-NULL column. Name
            ' matching is case-insensitive (DataColumnCollection.Contains), so the lower-case
            ' aliases still map. Convert.ChangeType throws if a value cannot convert.
            Dim o As New T
            For Each pr In GetType(T).GetProperties()
                If r.Table.Columns.Contains(pr.Name) AndAlso Not IsDBNull(r(pr.Name)) AndAlso pr.CanWrite AndAlso Not pr.PropertyType.IsArray Then
                    pr.SetValue(o, If(pr.PropertyType Is GetType(String), CStr(r(pr.Name)), Convert.ChangeType(r(pr.Name), pr.PropertyType)))
                End If
            Next
            Return o
        End Function

        Private Shared Function Pedido(sr As String, nr As Long, ByRef lineas As DataTable) As DataRow
            ' The aliases rename header columns to the property names the ERP request classes
            ' expect, so Rellenar can map them by name.
            Dim c = Datos("SELECT c.*, v.PedidoFe AS Fecha, v.FechaEnvio, v.PedidoSr, v.PedidoNr, v.Campana, v.Lista, v.ruta AS Ruta, v.Bruto, v.pDto1, v.Pdto2 AS pDto2, v.IDto1 AS iDto1, v.IDto2 AS iDto2, " &
                "v.IPV AS iPVE, v.IBA AS iBA, v.Base AS iBases, v.IvaI AS iIVA, v.RecI AS iREQ, v.Importe, v.Fp AS FP, v.Tarjeta, v.Validez, v.autorizacion AS Autorizacion, v.IBAN1, v.IBAN2, v.IBAN3, v.IBAN4, " &
                "v.IBAN5, v.IBAN6, v.RefVenta AS Referencia, v.PedidoERP, v.Nota FROM Ventas v LEFT JOIN Clientes c ON v.IDCliente=c.ID WHERE v.PedidoSr=@Sr AND v.PedidoNr=@Nr", "@Sr", sr, "@Nr", nr)
            ' Lines come back through the ByRef argument, ordered as they were inserted; Total is
            ' renamed Importe.
            lineas = Datos("SELECT Modulo, Lote, TipoUni AS TipoUD, Articulo, CantidadV, CantidadB, Venta, Bruto, pDto, IDto, IPV, IBA, Base, tIva, Total AS Importe FROM Reservas WHERE PedidoSr=@Sr AND PedidoNr=@Nr ORDER BY Id", "@Sr", sr, "@Nr", nr)
            ' Nothing when the order has no Ventas header; lineas is filled either way.
            Return If(c.Rows.Count > 0, c.Rows(0), Nothing)
        End Function

        ''' <summary>Sends order sr-nr to the BGR ERP (endpoint IPedido) and stores the ERP's reference in Ventas.PedidoERP.</summary>
        Public Shared Function Enviar_Pedido_POST_BGR(fecha As String, sr As String, nr As Long, reintento As Integer) As String
            ' Without a configured endpoint it returns at once, before any query.
            If vvvURIWSPE = "" Then Return "KO Sin End Point"
            Dim lineas As DataTable = Nothing
            Dim r = Pedido(sr, nr, lineas)
            If r Is Nothing Then Return "KO Pedido no encontrado"
            Dim p = Rellenar(Of DTOPedidoBGR.Pedido)(r)
            ' Each line row is mapped separately, and the results become the request's Lineas
            ' array.
            p.Lineas = lineas.Rows.Cast(Of DataRow).Select(Function(x) Rellenar(Of DTOPedidoBGR.Linea)(x)).ToArray()
            Try
                Dim js As New JavaScriptSerializer()
                ' The request is the JSON of p, sent to a URL built from the endpoint and the
                ' customer's Codigo; the JSON reply is deserialized into the BGR response type.
                Dim res = js.Deserialize(Of WS.DTO.DTOPOSTPedidoResponseBGR)(WS.ClientesWS.Llamar(WS.ClientesWS.Url(vvvURIWSPE, p.Codigo), js.Serialize(p)))
                If res Is Nothing OrElse res.response Is Nothing Then Return "KO Respuesta vacía"
                ' The returned refPedido is stored even when codResultado reports an error.
                Ejecuta("UPDATE Ventas SET PedidoERP=@Ref WHERE PedidoSr=@Sr AND PedidoNr=@Nr", "@Ref", res.response.refPedido, "@Sr", sr, "@Nr", nr)
                ' A reply with codResultado 0 and refPedido "R1" gives "OK codResultado:(0)
                ' refPedido:(R1)". These strings use "OK "/"KO " rather than Ejecuta's "|" form.
                Return String.Format("{0} codResultado:({1}) refPedido:({2})", If(res.response.codResultado = 0, "OK", "KO"), res.response.codResultado, res.response.refPedido)
            Catch ex As Exception
                Return "KO " & ex.Message
            End Try
        End Function

        ''' <summary>Sends order sr-nr to the GALVOVEL ERP through POST_Pedido_GALVOVEL.</summary>
        Public Shared Function Enviar_Pedido_POST_GALVOVEL(fecha As String, sr As String, nr As Long, reintento As Integer) As String
            Dim lineas As DataTable = Nothing
            Dim r = Pedido(sr, nr, lineas)
            If r Is Nothing Then Return "KO Pedido no encontrado"
            ' Header and lines are mapped by column name into the request object.
            Dim m As New DTORequestPedidoGALVOVEL.MiPedido With {.Cabecera = Rellenar(Of DTORequestPedidoGALVOVEL.Pedido)(r)}
            m.Lineas = lineas.Rows.Cast(Of DataRow).Select(Function(x) Rellenar(Of DTORequestPedidoGALVOVEL.Linea)(x)).ToArray()
            ' There is no Try here, so mapping errors from Rellenar reach the caller; the result
            ' string comes straight from POST_Pedido_GALVOVEL.Enviar.
            Return WS.POST_Pedido_GALVOVEL.Enviar(m)
        End Function

        ''' <summary>Sends the customer's record to the BGR ERP (endpoint IClte).</summary>
        Public Shared Function Enviar_Contacto_POST_BGR(contactoID As Long) As String
            ' Without a configured endpoint it returns at once, before reading the customer.
            If vvvURIWSCC = "" Then Return "KO Sin End Point"
            Dim c = Datos("SELECT * FROM Clientes WHERE ID=@Id", "@Id", contactoID)
            If c.Rows.Count = 0 Then Return "KO Cliente no encontrado"
            ' Every Clientes column that matches a property name is copied into the request.
            Dim cl = Rellenar(Of ClienteResponseBGR)(c.Rows(0))
            Try
                Dim js As New JavaScriptSerializer()
                Dim res = js.Deserialize(Of WS.DTO.Response)(WS.ClientesWS.Llamar(WS.ClientesWS.Url(vvvURIWSCC, cl.codigo), js.Serialize(cl)))
                ' OK only when a reply was deserialized and its codResultado is 0.
                Return If(res IsNot Nothing AndAlso res.codResultado = 0, "OK", "KO")
            Catch ex As Exception
                Return "KO " & ex.Message
            End Try
        End Function

    End Class
End Namespace

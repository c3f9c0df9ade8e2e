Imports NorviNor.CRM.DTO

Namespace DAO
    ''' <summary>Order headers (Ventas) and the contact's sales history.</summary>
    Public Class DAOVentas

        ''' <summary>Writes the payment, delivery and note fields of order v.PedidoSr-v.PedidoNr.</summary>
        Public Shared Function Ventas_UPDATE(v As DTOAccionFull) As String
            ' A non-date FechaEnvio is passed as Nothing rather than converted, so an empty or
            ' malformed text does not raise here. Every other field is written exactly as the DTO
            ' holds it. The order is matched on both PedidoSr and PedidoNr, so the same number in
            ' another series is left untouched.
            Return DAOPedidos.Ejecuta("UPDATE Ventas SET Nota=@Nota, FechaEnvio=@FechaEnvio, ruta=@Ruta, Fp=@Fp, Tarjeta=@Tarjeta, Validez=@Validez, autorizacion=@Aut, CCV=@CCV, IBAN1=@I1, IBAN2=@I2, IBAN3=@I3, " &
                "IBAN4=@I4, IBAN5=@I5, IBAN6=@I6, Mayorista=@May, CodMay=@CodMay, Portes=@Portes, RefVenta=@Ref, Campana=@Campana, Lista=@Lista, Colaborador=@Col, IDCliente=@IDCliente WHERE PedidoSr=@Sr AND PedidoNr=@Nr",
                "@Nota", v.Nota, "@FechaEnvio", If(IsDate(v.FechaEnvio), CObj(CDate(v.FechaEnvio)), Nothing), "@Ruta", v.Ruta, "@Fp", v.FP, "@Tarjeta", v.Tarjeta, "@Validez", v.Validez, "@Aut", v.Autorizacion,
                "@CCV", v.CCV, "@I1", v.IBAN1, "@I2", v.IBAN2, "@I3", v.IBAN3, "@I4", v.IBAN4, "@I5", v.IBAN5, "@I6", v.IBAN6, "@May", v.Mayorista, "@CodMay", v.CodMayorista, "@Portes", v.Portes,
                "@Ref", v.RefPedido, "@Campana", v.Campana, "@Lista", v.Lista, "@Col", v.Colaborador, "@IDCliente", v.IDCliente, "@Sr", v.PedidoSr, "@Nr", v.PedidoNr)
        End Function

        ''' <summary>Fills grid with the contact's ordered lines, filtered by date, series, number, article code and description.</summary>
        Public Shared Sub LeerHistoricoVentas(grid As DataGridView, fecha As String, sr As String, nr As String, codigo As String, texto As String, contactoTipo As String, contactoID As Long)
            ' Only order lines are listed: rows with a null or zero PedidoNr are dropped. The
            ' ISNULL wrappers on Articulo and Descripcion let an empty code or text, sent as "%%",
            ' still match lines whose article is missing from Articulos. The LEFT JOIN to Ventas
            ' only adds Mayorista and keeps lines whose header row is missing.
            Dim s = "SELECT t0.Id AS [ID], t0.Fecha, t0.PedidoSr AS [SR], t0.PedidoNr AS [Nº Pedido], t0.Articulo AS [Código], t1.Descripcion AS [Descripción], ISNULL(t0.CantidadV,0) AS [Cantidad], " &
                "ISNULL(t0.CantidadB,0) AS [C Bonif], ISNULL(t0.CantidadV,0)+ISNULL(t0.CantidadB,0) AS [CTotal], ISNULL(t0.Venta,0) AS [Venta], t0.Descuento AS [Descuento], ISNULL(t0.IDto,0) AS [I DTO.], " &
                "ISNULL(t0.Total,0) AS [Importe], t0.Modulo AS [Módulo], t0.Lote AS [Lote], ve.Mayorista FROM Reservas t0 LEFT JOIN Articulos t1 ON t0.Articulo=t1.Codigo " &
                "LEFT JOIN Ventas ve ON t0.PedidoSr=ve.PedidoSr AND t0.PedidoNr=ve.PedidoNr WHERE ISNULL(t0.PedidoNr,0)<>0 AND t0.ContactoID=@Id AND t0.ContactoTipo=@Tipo " &
                "AND ISNULL(t0.Articulo,'') LIKE @Cod AND ISNULL(t1.Descripcion,'') LIKE @Txt"
            ' The date filter is a one-day window from midnight of the given day up to, but not
            ' including, midnight of the next day. This catches every time of day without applying
            ' a function to t0.Fecha.
            If IsDate(fecha) Then s &= " AND t0.Fecha>=@F AND t0.Fecha<DATEADD(day,1,@F)"
            If sr <> "" Then s &= " AND t0.PedidoSr=@Sr"
            ' A non-numeric number adds no filter. Its parameter below is still sent as 0, but the
            ' query text never references it.
            If IsNumeric(nr) Then s &= " AND t0.PedidoNr=@Nr"
            grid.Tag = "."
            ' All parameters are passed every time, even when their clause was not appended. Only
            ' the clauses added above decide the filtering. @F is truncated to the date so the
            ' window starts at midnight.
            grid.DataSource = DAOPedidos.Datos(s & " ORDER BY t0.Fecha DESC, t0.Articulo", "@Id", contactoID, "@Tipo", contactoTipo, "@Cod", "%" & codigo & "%", "@Txt", "%" & texto & "%",
                "@F", If(IsDate(fecha), CObj(CDate(fecha).Date), Nothing), "@Sr", sr, "@Nr", If(IsNumeric(nr), CLng(nr), 0))
        End Sub
    End Class

    ''' <summary>Promotion modules of the session's campaign.</summary>
    Public Class DAOPromociones
        ''' <summary>Lines of module codigo (active ones only when soloActivas) priced from the article, in the cart's module grid layout.</summary>
        Public Shared Function GetPromocionesByCodigoandCampana(codigo As String, soloActivas As Boolean) As DataTable
            ' @Todas is 1 when soloActivas is False, so every line of the module is returned.
            ' Otherwise a line must not have Activa 'N' (NULL counts as active), and today must
            ' fall between Desde and Hasta, where a NULL end counts as open. PRECIO_HOY divides by
            ' 100.0 so an integer Descuento is not cut to 0 by integer division: price 10 with 15
            ' gives 10*(1-0.15)=8.5. The campaign always comes from the session's vvvUsuCampana.
            Return DAOPedidos.Datos("SELECT p.ID AS [ID], p.Modulo AS [Módulo], p.Lote AS [LOTE], p.Articulo AS [Artículo], a.Descripcion AS [Descripción], CAST(0 AS BIT) AS [(_)], 0.0 AS [VENTA_HOY], " &
                "0.0 AS [C_BONIF], 0.0 AS [C_TOTAL], ISNULL(p.Cantidad,0) AS [C_LOTE], p.Tipo AS [TIPO], ISNULL(p.TipoUni, a.TipoUni) AS [TU], ISNULL(a.UniCaja,1) AS [UD_CAJA], " &
                "ISNULL(p.Precio, a.Venta) AS [PRECIO], ISNULL(p.Precio, a.Venta)*(1-ISNULL(p.Descuento,0)/100.0) AS [PRECIO_HOY], ISNULL(p.Descuento,0) AS [DTO_HOY], ISNULL(a.Promo,'') AS [PROMO], " &
                "ISNULL(p.Cantidad,0) AS [MIN_REQ], ISNULL(p.Cantidad,0) AS [MAX_OPC], a.TipoIVA AS [tIVA], ISNULL(a.IPV,0) AS [IPV], ISNULL(a.IBA,0) AS [IBA], ISNULL(i.Iva,0) AS [%IVA], ISNULL(i.Recargo,0) AS [%REQ], '' AS [STOCK_C], '' AS [STOCK_U], '' AS [F_ENTRADA], ISNULL(l.Color,0) AS [Color] " &
                "FROM Promociones p LEFT JOIN Articulos a ON p.Articulo=a.Codigo LEFT JOIN Lotes l ON p.Lote=l.Codigo LEFT JOIN TiposIva i ON a.TipoIVA=i.Codigo WHERE p.Campana=@Campana AND p.Modulo=@Modulo " &
                "AND (@Todas=1 OR (ISNULL(p.Activa,'S')<>'N' AND ISNULL(p.Desde,GETDATE())<=GETDATE() AND ISNULL(p.Hasta,GETDATE())>=GETDATE())) ORDER BY p.Lote, p.ID",
                "@Campana", vvvUsuCampana, "@Modulo", codigo, "@Todas", If(soloActivas, 0, 1))
        End Function
    End Class

    ''' <summary>Scaled discounts (Escalados): the discount of a lot grows with the quantity bought.</summary>
    Public Class DAOEscalados
        Private Const Lineas As String = "FROM Escalados e LEFT JOIN Articulos a ON e.Articulo=a.Codigo LEFT JOIN Lotes l ON e.Lote=l.Codigo WHERE e.Campana=@Campana AND e.Modulo=@Escalado"

        ''' <summary>Articles of scale escalado (one row each), in the cart's grid layout.</summary>
        Public Shared Function GetEscaladosByCodigoandCampana(escalado As String, soloActivos As Boolean) As DataTable
            ' Escalados holds one row per quantity band, so grouping collapses an article's bands
            ' into one cart row. MIN(e.ID) gives that row an ID, and the MAX aggregates pick
            ' single values for the tax and colour columns. Price comes from the article, while
            ' the discount, quantity and amount columns start at 0 for the cart to fill.
            Return DAOPedidos.Datos("SELECT MIN(e.ID) AS [ID], e.Modulo AS [Módulo], e.Lote AS [LOTE], e.Articulo AS [Artículo], a.Descripcion AS [Descripción], CAST(0 AS BIT) AS [(_)], 0.0 AS [VENTA_HOY], " &
                "ISNULL(a.Venta,0) AS [PRECIO], 0.0 AS [DTO_HOY], 0.0 AS [PRECIO_HOY], 0.0 AS [IMPORTE_VENTA], 0.0 AS [C_BONIF], 0.0 AS [C_TOTAL], ISNULL(a.TipoUni,'') AS [TU], ISNULL(a.UniCaja,1) AS [UD_CAJA], " &
                "'' AS [PROMO], a.TipoIVA AS [tIVA], MAX(ISNULL(a.IPV,0)) AS [IPV], MAX(ISNULL(a.IBA,0)) AS [IBA], MAX(ISNULL(i.Iva,0)) AS [%IVA], MAX(ISNULL(i.Recargo,0)) AS [%REQ], MAX(ISNULL(l.Color,0)) AS [Color] " &
                Lineas.Replace(" WHERE", " LEFT JOIN TiposIva i ON a.TipoIVA=i.Codigo WHERE") & " GROUP BY e.Modulo, e.Lote, e.Articulo, a.Descripcion, a.Venta, a.TipoUni, a.UniCaja, a.TipoIVA ORDER BY e.Lote, e.Articulo",
                "@Campana", vvvUsuCampana, "@Escalado", escalado)
        End Function

        ''' <summary>Discount for cantidad units of lote in scale escalado: the band DesdeUd..HastaUd holding it, 0 outside every band.</summary>
        Public Shared Function GetDtoEscaladosByEscaladoCampana(campana As String, escalado As String, lote As String, cantidad As Double) As Single
            ' Both band ends are inclusive. A NULL DesdeUd counts as 0 and a NULL HastaUd as
            ' 999999999, and a NULL lot matches an empty lote. Example: with bands 1-9 at 5 and
            ' 10-49 at 10, cantidad 12 gives 10 and cantidad 50 gives nothing. When bands overlap,
            ' MAX takes the higher discount.
            Dim dt = DAOPedidos.Datos("SELECT MAX(ISNULL(Dto,0)) AS Dto FROM Escalados WHERE Campana=@Campana AND Modulo=@Escalado AND ISNULL(Lote,'')=@Lote AND @Cant>=ISNULL(DesdeUd,0) AND @Cant<=ISNULL(HastaUd,999999999)",
                                      "@Campana", campana, "@Escalado", escalado, "@Lote", NoNulos(lote), "@Cant", cantidad)
            ' An aggregate without GROUP BY always yields one row, holding NULL when no band
            ' matches. Reading it through NoNulosN turns that case into the documented 0.
            Return If(dt.Rows.Count > 0, CSng(NoNulosN(dt.Rows(0)("Dto"))), 0)
        End Function

        ''' <summary>
        ''' Maintenance list of the raw band rows, one per band, unlike the grouped cart view above.
        ''' </summary>
        Public Shared Function GetEscaladosList(escalado As String, campana As String) As DataTable
            ' An empty escalado turns the module filter into a no-op, listing every scale of the
            ' campaign. Ordering by DesdeUd shows each lot's bands in ascending quantity.
            Return DAOPedidos.Datos("SELECT e.ID, e.Modulo, e.Lote, e.Tipo, e.Articulo, a.Descripcion, e.DesdeUd, e.HastaUd, e.Dto " & Lineas.Replace("e.Modulo=@Escalado", "(@Escalado='' OR e.Modulo=@Escalado)") & " ORDER BY e.Modulo, e.Lote, e.DesdeUd",
                                    "@Campana", campana, "@Escalado", NoNulos(escalado))
        End Function

        Public Shared Function UPSERT_EscaladosByID(e As DTOEscalados) As String
            Dim p() As Object = {"@ID", e.ID, "@Campana", e.Campana, "@Modulo", e.Modulo, "@Lote", e.Lote, "@Articulo", e.Articulo, "@Desde", e.Desde, "@Hasta", e.Hasta, "@Dto", e.Dto}
            ' A positive ID means an existing row, which is rewritten in full. Zero or a negative
            ' ID falls through to the insert.
            If e.ID > 0 Then Return DAOPedidos.Ejecuta("UPDATE Escalados SET Campana=@Campana, Modulo=@Modulo, Lote=@Lote, Articulo=@Articulo, DesdeUd=@Desde, HastaUd=@Hasta, Dto=@Dto WHERE ID=@ID", p)
            Return DAOPedidos.Ejecuta("INSERT INTO Escalados (Campana, Modulo, Lote, Articulo, DesdeUd, HastaUd, Dto) VALUES (@Campana, @Modulo, @Lote, @Articulo, @Desde, @Hasta, @Dto)", p)
        End Function
    End Class
End Namespace

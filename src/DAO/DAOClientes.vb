' Queries customer data for three purposes: a customer list filtered by delivery day, route and
' free text; a customer's order history within the current campaign; and the lines of one order
' enriched with today's pricing. All three build SQL text with single quotes doubled and run it
' through ObtenerDatos. GetHistoricoDetail then calls DAOArticulos.GetArticulosCampanaClte once
' per order line and writes the result into placeholder columns that its query created. Failures
' are written with GrabarLog and return Nothing; the two history methods also show a message box.
Imports System.Data
Imports System.Data.SqlClient
Imports NorviNor.CRM.BC


Namespace DAO
Public Class DAOClientes

    ''' <summary>
    ''' Lists customers whose enviodia text contains _dia, optionally narrowed by an exact route and
    ''' by a case-insensitive substring of name, alias or code. Example: _dia "L", _ruta "", _filtro
    ''' "ana" gives where enviodia like '%L%' and (UPPER(nombre) like '%ANA%' or ...).
    ''' </summary>
    Public Shared Function FindByDayAndItinerary(ByVal _dia As String, ByVal _ruta As String, ByVal _filtro As String) As DataTable
        Dim strSQL As String

        Try
            strSQL = String.Format("select ID,c.Codigo as [Código], c.Nombre, c.Alias, r.descripcion as [Ruta]
                                        from clientes c left join rutas r on c.ruta=r.codigo
                                        where enviodia like '%{0}%'", Replace(_dia, "'", "''"))
            ' In Visual Basic a Nothing string compares equal to "", so both Nothing and an empty
            ' route skip this filter.
            If _ruta <> "" Then
                strSQL &= String.Format(" and ruta='{0}'", Replace(_ruta, "'", "''"))
            End If
            If _filtro <> "" Then
                ' The filter is uppercased before it goes into the query and each column is
                ' wrapped in UPPER, so matching ignores case whatever the database collation.
                strSQL &= String.Format(" and (UPPER(nombre) like '%{0}%' or UPPER(alias) like '%{0}%' or UPPER(c.codigo) like '%{0}%' )", Replace(_filtro.ToUpper, "'", "''"))
            End If
            Return ObtenerDatos(strSQL)

        Catch ex As Exception
            ' Errors are only logged here; callers get Nothing and must check for it.
            GrabarLog("DAOClientes", "Catch: FindByDayAndItinerary", ex.Message)
            Return Nothing
        Finally

        End Try
    End Function

    ''' <summary>
    ''' Returns the distinct orders of customer _c in campaign vvvUsuCampana, newest first, skipping
    ''' reservations that have an empty serie or a number of 0.
    ''' </summary>
    Public Shared Function GetHistorico(ByVal _c As String) As DataTable
        Dim strSQL As String
        Dim dt As New DataTable
        Try
            ' Placeholder {0} is the customer id and {1} the campaign, in the order of the
            ' arguments at the end. Fecha appears twice: style 103 gives dd/mm/yyyy text for
            ' display, and style 102 gives yyyy.mm.dd text in FechaO, whose text order matches
            ' date order and so drives the ORDER BY.
            strSQL = String.Format("  SELECT DISTINCT 
                                          v.Campana as [Campaña],
	                                      convert(nvarchar(10),Fecha,103) As [Fecha],
	                                      v.PedidoSR As [SR], 
	                                      v.PedidoNR As [Nº],  
                                          co.nombre as [Mayorista],
	                                      v.Colaborador,  
	                                      fp.descripcion as [Forma de Pago],                 
	                                      v.Lista as [Lista],
	                                      convert(nvarchar(10),Fecha,102) As [FechaO]
                                      FROM Reservas v 
	                                      left join clientes t1 On v.ContactoID=t1.id  
	                                      left join TiposFP fp on t1.fp=fp.codigo  
	                                      left join Ventas ve on v.pedidosr=ve.pedidosr and v.pedidonr=ve.pedidonr 
                                          left join Colaboradores co on ve.mayorista=co.codigo
                                      WHERE  
                                          isnull(v.PedidoSr,'')<>'' and v.campana='{1}'
                                          and isnull(v.PedidoNr,0)<>0 
                                          and v.ContactoID='{0}'
                                      ORDER BY
                                          convert(nvarchar(10),Fecha,102) DESC,
                                          v.PedidoSR DESC,
                                          v.PedidoNR DESC", Replace(_c, "'", "''"), Replace(vvvUsuCampana, "'", "''"))
            Return ObtenerDatos(strSQL)

        Catch ex As Exception
            GrabarLog("BCClientes", "GetHistorico", ex.Message)
            ' After logging, the message is also shown in a modal box, so this path waits until
            ' the user closes it.
            MsgBox(ex.Message)
            Return Nothing
        Finally
            If Not IsNothing(dt) Then dt.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Returns the lines of order _Serie-_Numero with current pricing for _Cliente filled in. The
    ''' query emits constant placeholder columns that the loop overwrites for each row, so their SQL
    ''' types decide what may be stored: PRECIO_HOY and DTO_MAX are float, while DTO_HOY is text.
    ''' </summary>
    Public Shared Function GetHistoricoDetail(ByVal _Fecha As Date, ByVal _Serie As String, ByVal _Numero As Long, ByVal _Cliente As String) As DataTable
        Dim strSQL As String
        Dim dt As New DataTable
        Dim d As New DataTable
        Try

            strSQL = "select t0.id as [ID],
                    t0.Modulo as [Módulo],
                    t0.Lote as [Lote],
                    t0.Orden as [Orden],
                    t0.Articulo as [Artículo], 
                    t1.Descripcion as [Descripción],
                    cast(0 as bit) as [(_)],
                    0 as [VENTA_HOY], 
                    '' as [TU],
                    0 as [C_BONIF],
                    '' as [DTO_HOY], 
                    0 as [PRECIO_CAJA],
                    cast(0 as float) as [PRECIO_HOY],
                    '' as [PROMO],
                    cast(0 as float) as [DTO_MAX],
                    '' as [TUA], 
                    0 as [UD_CAJA],
                    --
                    '' as STOCK_C,
                    '' as STOCK_U,
                    '' as F_ENTRADA,
                    --
                    isnull(ti.Iva,0)  as [% IVA],
                    isnull(t0.IPV,0) as [Imp IPV],
                    isnull(t0.IBA,0) as [Imp IBA],
                    isnull(ti.recargo,0) as [% REQ],
                    '' as [DTO_TIPO],
                    isnull(t0.[CantidadV],0) + isnull(t0.[CantidadB],0) as [C_TOTAL],
                    --
                    T0.Fecha as F_Pedido,
                    T0.FechaEnvio AS F_Envío,
                    t0.PedidoSR + '-' + cast(PedidoNR as nvarchar(10)) as Ref_Pedido,
                    t0.[CantidadV] as [Cant Venta],
                    t0.[CantidadB] as [Cant Bonif],
                    case t0.[TipoUni] 
                    when 'B' THEN 'Cajas'
                    else 'Unidades' 
                    end  as [Unidad],
                    t0.[Bruto] as [Imp Bruto],
                    t0.[pDto] as [% Dto],
                    t0.[IDto] as [Imp Dto],
                    isnull(t0.[Bruto],0)-isnull(t0.[IDto],0) as [Imp Neto],
                    isnull(t0.[Base],0) as [Imp Base],
                    isnull(t0.[Iiva],0) as [Imp IVA],
                    isnull(t0.IREq,0) as [IREQ], 
                    isnull(t0.Total,0) as [Importe],
                    t0.tIva as [TIVA], 
                    PedidoSR as [SR], PedidoNR as [Nº Pedido],ti.indice,ti.incluido 
                FROM ((Reservas as t0 left join Articulos as t1 on t0.articulo=t1.codigo)  
                    left join TiposIVA as ti on t1.TipoIva=ti.codigo) 
                    left join AccionesTipo as ta on t0.Accion=ta.codigo  
                WHERE "

            ' _Numero is a Long and goes into the query unquoted; only the serie needs its quotes
            ' doubled.
            strSQL &= String.Format(" PedidoSr='{0}' and PedidoNr={1} ", Replace(_Serie, "'", "''"), _Numero)

            d = ObtenerDatos(strSQL)
            Dim _PrecioHoy As Double
            Dim _DTO_HOY As Double
            Dim _DTO_MAX As Double
            Dim _DTO_TIPO As String

            ' Each line triggers one GetArticulosCampanaClte call with that line's article and
            ' _Cliente, so the number of lookups grows with the number of lines.
            For Each dr As DataRow In d.Rows

                dt = DAOArticulos.GetArticulosCampanaClte(dr("Artículo").ToString, "", _Cliente)
                ' When the article lookup returns no rows, the line gets a zero price, zero
                ' discounts and DTO_TIPO "A".
                If dt.Rows.Count > 0 Then
                    _PrecioHoy = NoNulosN(dt.Rows(0)("PRECIO_HOY"))
                    Dim s = NoNulos(dt.Rows(0)("DTO_HOY"))
                    ' CSng parses with the current culture, so the dot is replaced by a comma
                    ' first: "12.5" becomes "12,5" and converts to twelve and a half where the
                    ' comma is the decimal separator.
                    s = s.Replace(".", ",")
                    _DTO_HOY = CSng(s)
                    _DTO_MAX = NoNulosN(dt.Rows(0)("DTO_MAX"))
                    _DTO_TIPO = NoNulos(dt.Rows(0)("DTO_TIPO"))
                Else
                    _PrecioHoy = 0
                    _DTO_HOY = 0
                    _DTO_MAX = 0
                    _DTO_TIPO = "A"
                End If
                dr("VENTA_HOY") = 0
                dr("PRECIO_HOY") = _PrecioHoy
                ' DTO_HOY is stored as text because the query created that column as an empty
                ' string.
                dr("DTO_HOY") = _DTO_HOY.ToString
                dr("DTO_MAX") = _DTO_MAX
                dr("DTO_TIPO") = _DTO_TIPO
                ' Both stock columns are set to 0 here rather than read from any stock data.
                dr("STOCK_C") = 0
                dr("STOCK_U") = 0

            Next

            dt.Dispose()

            Return d

        Catch ex As Exception
            ' Any failure ends here and discards the whole result, including a Nothing table from
            ' the article lookup (whose Rows access throws) or a DTO_HOY value that CSng cannot
            ' parse. The error is logged and shown before Nothing is returned.
            GrabarLog("BCClientes", "GetHistorico", ex.Message)
            MsgBox(ex.Message)
            Return Nothing
        Finally
            If Not IsNothing(dt) Then dt.Dispose()
        End Try

    End Function

End Class
End Namespace

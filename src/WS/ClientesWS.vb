Imports System.Net
Imports System.Web.Script.Serialization
Imports NorviNor.CRM.WS.DTO

Namespace WS
    ''' <summary>Client of the ERP's customer endpoints (Configuracion IStock, IClte, IHistorico, IHistorico2; PARAMETRICA WSESTADOSFRAS).
    ''' Each endpoint is a URL template holding {usuario}, {token} and {codArticulo} or {codCliente}; the answer is JSON.</summary>
    Public Class ClientesWS

        ''' <summary>
        ''' Each placeholder gets its escaped value, and one codigo fills both {codArticulo} and
        ''' {codCliente}, so a template holds whichever it needs; for example codigo "A B" goes in
        ''' as "A%20B".
        ''' </summary>
        Friend Shared Function Url(plantilla As String, codigo As String) As String
            Dim c = Uri.EscapeDataString(NoNulos(codigo))
            Return plantilla.Replace("{usuario}", Uri.EscapeDataString(NoNulos(vvvWSusu))).Replace("{token}", Uri.EscapeDataString(NoNulos(vvvWSpwd))).Replace("{codArticulo}", c).Replace("{codCliente}", c)
        End Function

        ''' <summary>GET (or POST of json) to url; the answer's text.</summary>
        Friend Shared Function Llamar(url As String, Optional json As String = Nothing) As String
            ' The answer is decoded as UTF-8; with no json the url is fetched by GET, otherwise
            ' the json is POSTed with a JSON content type, and network or HTTP errors reach the
            ' caller.
            Using w As New WebClient()
                w.Encoding = Text.Encoding.UTF8
                If json Is Nothing Then Return w.DownloadString(url)
                w.Headers(HttpRequestHeader.ContentType) = "application/json"
                Return w.UploadString(url, "POST", json)
            End Using
        End Function

        Private Shared Function Leer(Of T)(plantilla As String, codigo As String) As T
            ' An endpoint with no configured template gives Nothing without any request.
            If NoNulos(plantilla) = "" Then Return Nothing
            Try
                ' Any failure of the call or of the JSON parse is logged under the template and
                ' becomes Nothing, so callers test for Nothing instead of catching.
                Return New JavaScriptSerializer().Deserialize(Of T)(Llamar(Url(plantilla, codigo)))
            Catch ex As Exception
                GrabarLog("ClientesWS", plantilla, ex.Message)
                Return Nothing
            End Try
        End Function

        Public Shared Function BGRCStock(articulo As String) As StockResponseBGR
            Return Leer(Of StockResponseBGR)(vvvURIWSCS, articulo)
        End Function

        Public Shared Function BGRCCliente(cliente As String) As ClienteResponseBGR
            Return Leer(Of ClienteResponseBGR)(vvvURIWSCC, cliente)
        End Function

        ' The columns the cart works in beside the ERP's own (see BCPedidos.QueryLineasHistorico).
        Friend Shared Function TablaCarro(ParamArray cols() As String) As DataTable
            ' Types come from the names: those starting Imp, Cant, % or PRECIO, plus Importe,
            ' VENTA_HOY, C_BONIF, C_TOTAL and UD_CAJA, are Double; "(_)" is Boolean; the rest
            ' String. "Cant Venta" is Double, while "Ult_%_Dto" stays String because only a
            ' leading % counts.
            Dim dt As New DataTable
            For Each c In cols
                dt.Columns.Add(c, If(c.StartsWith("Imp") Or c.StartsWith("Cant") Or c.StartsWith("%") Or c.StartsWith("PRECIO") Or c = "Importe" Or c = "VENTA_HOY" Or c = "C_BONIF" Or c = "C_TOTAL" Or c = "UD_CAJA", GetType(Double), If(c = "(_)", GetType(Boolean), GetType(String))))
            Next
            ' The cart's working columns are appended after the caller's, skipping any already
            ' given, so positional Rows.Add values fill the caller's columns and these stay empty
            ' until set by name.
            For Each c In {"(_)", "VENTA_HOY", "C_BONIF", "C_TOTAL", "PRECIO", "PRECIO_CAJA", "PRECIO_HOY", "DTO_HOY", "PROMO", "TU", "TUA", "UD_CAJA", "TIVA", "DTO_MAX", "DTO_TIPO", "STOCK_C", "STOCK_U", "F_ENTRADA"}
                If Not dt.Columns.Contains(c) Then dt.Columns.Add(c, If(c = "(_)", GetType(Boolean), If(c.StartsWith("PRECIO") Or c = "VENTA_HOY" Or c = "C_BONIF" Or c = "C_TOTAL" Or c = "UD_CAJA", GetType(Double), GetType(String))))
            Next
            Return dt
        End Function

        ''' <summary>Order lines the customer bought (endpoint IHistorico), one row per line; Nothing when there are none.</summary>
        Public Shared Function BGRCHCliente(cliente As String) As DataTable
            Dim r = Leer(Of HistoricoPedidosResponseBGR)(vvvURIWSCH, cliente)
            ' A failed call, a missing list and an empty list all give Nothing.
            If r Is Nothing OrElse r.historico Is Nothing OrElse r.historico.Length = 0 Then Return Nothing
            Dim dt = TablaCarro("F_Pedido", "Ref_Pedido", "F_Viaje", "Artículo", "Descripción", "Cant Venta", "Cant Bonif", "Unidad", "Imp Bruto", "% Dto", "Imp Dto", "Imp Neto", "Imp IPV", "Imp IBA", "Imp Base", "% IVA", "Imp IVA", "Importe")
            For Each h In r.historico
                Dim neto = h.bruto - h.iDto
                ' The VAT rate is read from TiposIva with one query per line; when no row matches,
                ' FirstOrDefault yields Nothing and NoNulosN decides the rate.
                Dim piva = NoNulosN(ObtenerDatos("SELECT Iva FROM TiposIva WHERE Codigo=" & preTexto(NoNulos(h.tIva))).Rows.Cast(Of DataRow).Select(Function(x) x(0)).FirstOrDefault())
                ' Imp IVA comes from BC.Venta.IIVA on the base and that rate, and Importe is the
                ' base plus that VAT.
                dt.Rows.Add(h.fecha, h.refPedido, h.fViaje, h.articulos, h.descripcion, h.cantidadV, h.cantidadB, h.unidad, h.bruto, h.pDto, h.iDto, neto, h.IPV, h.IBA, h.base, piva, BC.Venta.IIVA(h.base, piva), h.base + BC.Venta.IIVA(h.base, piva))
                ' PROMO is one of the appended cart columns, so it is set by name on the row just
                ' added.
                dt.Rows(dt.Rows.Count - 1)("PROMO") = h.promo
            Next
            Return dt
        End Function

        ''' <summary>Quantities the customer bought per article (endpoint IHistorico2); Nothing when there are none.</summary>
        Public Shared Function BGRCH2Cliente(cliente As String) As DataTable
            Dim r = Leer(Of Historico2ResponseBGR)(vvvURIWSCH2, cliente)
            If r Is Nothing OrElse r.historicoAcum Is Nothing OrElse r.historicoAcum.Length = 0 Then Return Nothing
            Dim dt = TablaCarro("Artículo", "Descripción", "Cajas_Venta", "Cajas_Regalo", "Unid_Venta", "Unid_Regalo", "Ult_%_Dto", "Unidad")
            For Each h In r.historicoAcum
                ' Every accumulated row gets Unidad "C".
                dt.Rows.Add(h.articulos, h.descripcion, h.cantiCV, h.cantiCB, h.cantiBV, h.cantiBB, h.pDto, "C")
                dt.Rows(dt.Rows.Count - 1)("PROMO") = h.promo
            Next
            Return dt
        End Function

        ''' <summary>Unpaid invoices of the customer (PARAMETRICA WSESTADOSFRAS); Nothing when it owes nothing.</summary>
        Public Shared Function ControlDeudaAsync(cliente As String) As DataTable
            Dim r = Leer(Of EstadosFacturas)(vvvURIWSEF, cliente)
            If r Is Nothing OrElse r.cartera Is Nothing Then Return Nothing
            Dim dt As New DataTable
            ' The first four columns take the default String type; the amounts are Double.
            For Each c In {"Factura", "Fecha Fact.", "Fecha Venc.", "FP"} : dt.Columns.Add(c) : Next
            For Each c In {"Importe", "Gastos", "Cobrado", "Deuda"} : dt.Columns.Add(c, GetType(Double)) : Next
            ' Only invoices with a non-zero debt are kept, so negative balances are listed too.
            For Each f In r.cartera.Where(Function(x) x.deuda <> 0)
                dt.Rows.Add(f.fact, f.fFact, f.fVenc, f.fpg, f.imp, f.gastos, f.cob, f.deuda)
            Next
            ' An answer whose invoices are all settled gives Nothing, the same as a failed call.
            Return If(dt.Rows.Count > 0, dt, Nothing)
        End Function
    End Class

    ''' <summary>Certificate check of the GALVOVEL endpoints.</summary>
    Public Class galvovel_Validacion
        ''' <summary>Accepts a certificate the system trusts; any other is refused.</summary>
        Public Shared Function ValidarCertificado(sender As Object, certificado As System.Security.Cryptography.X509Certificates.X509Certificate, cadena As System.Security.Cryptography.X509Certificates.X509Chain, errores As System.Net.Security.SslPolicyErrors) As Boolean
            ' Any SSL policy error, such as a name mismatch or a broken chain, makes the answer
            ' False.
            Return errores = System.Net.Security.SslPolicyErrors.None
        End Function
    End Class

    ''' <summary>Turns the GALVOVEL history answers into the cart's history tables.</summary>
    Public Class WS_GALVOVEL_ResponseJSONtoTable
        Public Shared Function WS_GALVOVEL_Historico(json As String, cliente As String) As DataTable
            ' Unlike Leer, nothing is caught here: an exception from Deserialize reaches the
            ' caller.
            Dim r = New JavaScriptSerializer().Deserialize(Of DTO_GALVOVEL_Historico_response)(json)
            If r Is Nothing OrElse r.response Is Nothing OrElse r.response.historico Is Nothing OrElse r.response.historico.Length = 0 Then Return Nothing
            Dim dt = ClientesWS.TablaCarro("F_Pedido", "Ref_Pedido", "F_Viaje", "Artículo", "Descripción", "Cant Venta", "Cant Bonif", "Unidad", "Imp Bruto", "% Dto", "Imp Dto", "Imp Neto", "Imp IPV", "Imp IBA", "Imp Base", "% IVA", "Imp IVA", "Importe")
            For Each h In r.response.historico
                ' Imp Neto is bruto minus iDto, and % IVA is IIVA*100/base rounded to two places,
                ' 0 when the base is 0; base 200 with IIVA 42 gives 21.
                dt.Rows.Add(h.fecha, h.refPedido, h.fViaje, h.articulos, h.descripcion, h.cantidadV, h.cantidadB, h.unidad, h.bruto, h.pDto, h.iDto, h.bruto - h.iDto, h.IPV, h.IBA, h.base,
                            If(h.base <> 0, Math.Round(h.IIVA * 100 / h.base, 2), 0), h.IIVA, h.base + h.IIVA)
            Next
            Return dt
        End Function

        ''' <summary>The history added up per article.</summary>
        Public Shared Function WS_GALVOVEL_HistoricoAcumulado(json As String, cliente As String) As DataTable
            ' Built from the per-line table, so it gives Nothing in the same cases.
            Dim h = WS_GALVOVEL_Historico(json, cliente)
            If h Is Nothing Then Return Nothing
            Dim dt = ClientesWS.TablaCarro("Artículo", "Descripción", "Cant Venta", "Cant Bonif", "Unidad", "Importe")
            ' Lines are grouped by article; description and unit come from the group's first line
            ' and quantities and Importe are summed, so Cant Venta 3 and 2 on one article give one
            ' row with 5.
            For Each g In h.Rows.Cast(Of DataRow).GroupBy(Function(x) CStr(x("Artículo")))
                dt.Rows.Add(g.Key, g.First()("Descripción"), g.Sum(Function(x) CDbl(x("Cant Venta"))), g.Sum(Function(x) CDbl(x("Cant Bonif"))), g.First()("Unidad"), g.Sum(Function(x) CDbl(x("Importe"))))
            Next
            Return dt
        End Function
    End Class
End Namespace

' Stand-in for the customer's ERP web services (BGR / GALVOVEL): an HTTP server on 127.0.0.1 that answers the endpoints the
' program's Configuracion names (IStock, IClte, IHistorico, IHistorico2, IPedido; PARAMETRICA WSESTADOSFRAS) from its own JSON data
' file: stock per article, customer records, order history, unpaid invoices; it accepts orders and answers with a new reference.
' Paths: GET /stock/{art}, /cliente/{cli}, /historico/{cli}, /historico2/{cli}, /deuda/{cli}, /galvovel/historico/{cli},
' /galvovel/historico2/{cli}; POST /pedido, /cliente/{cli}. A "token" in the data must match the query's token=.
Imports System.Net
Imports System.Web.Script.Serialization

Public Class ErpStandIn
    Private ReadOnly http As New HttpListener
    Private ReadOnly datos As Dictionary(Of String, Object)
    Private ReadOnly js As New JavaScriptSerializer With {.MaxJsonLength = Integer.MaxValue}
    Public ReadOnly Pedidos As New List(Of String)

    Public Sub New(puerto As Integer, ficheroDatos As String)
        datos = js.Deserialize(Of Dictionary(Of String, Object))(IO.File.ReadAllText(ficheroDatos))
        http.Prefixes.Add("http://127.0.0.1:" & puerto & "/")
    End Sub

    Public Sub Start()
        http.Start()
        Threading.Tasks.Task.Run(Sub()
                                     While http.IsListening
                                         Try
                                             Atender(http.GetContext())
                                         Catch ex As Exception
                                         End Try
                                     End While
                                 End Sub)
    End Sub

    Public Sub [Stop]()
        http.Stop()
    End Sub

    Private Function Tabla(nombre As String, clave As String) As Object
        Dim t As Object = Nothing
        If datos.TryGetValue(nombre, t) AndAlso CType(t, Dictionary(Of String, Object)).TryGetValue(clave, t) Then Return t
        Return Nothing
    End Function

    Private Sub Atender(c As HttpListenerContext)
        Dim partes = c.Request.Url.AbsolutePath.Trim("/"c).Split("/"c).Select(Function(x) Uri.UnescapeDataString(x)).ToArray()
        Dim clave = partes.Last()
        Dim r As Object
        Dim token As Object = Nothing
        If datos.TryGetValue("token", token) AndAlso c.Request.QueryString("token") <> CStr(token) Then
            r = New With {.codResultado = 401, .response = New With {.codResultado = 401, .textoResultado = "Token no válido"}}
        ElseIf c.Request.HttpMethod = "POST" Then
            Dim cuerpo = New IO.StreamReader(c.Request.InputStream, Text.Encoding.UTF8).ReadToEnd()
            If partes(0) = "pedido" Then
                SyncLock Pedidos
                    Pedidos.Add(cuerpo)
                    Dim ref = "ERP-" & Pedidos.Count.ToString("000000")
                    r = New With {.response = New With {.codResultado = 0, .textoResultado = "Pedido recibido", .refPedido = ref}}
                End SyncLock
            Else
                r = New With {.codResultado = 0}
            End If
        Else
            Dim lista As Object
            Select Case String.Join("/", partes.Take(partes.Length - 1))
                Case "stock" : r = If(Tabla("stock", clave), New With {.codResultado = 1})
                Case "cliente" : r = If(Tabla("clientes", clave), New With {.codResultado = 1})
                Case "historico" : lista = Tabla("historico", clave) : r = New With {.codResultado = If(lista Is Nothing, 1, 0), .historico = lista}
                Case "historico2" : lista = Tabla("historico2", clave) : r = New With {.codResultado = If(lista Is Nothing, 1, 0), .historicoAcum = lista}
                Case "deuda" : r = New With {.codResultado = 0, .cartera = If(Tabla("deuda", clave), New Object() {})}
                Case "galvovel/historico" : lista = Tabla("historico", clave) : r = New With {.response = New With {.codResultado = If(lista Is Nothing, 1, 0), .textoResultado = "", .historico = lista}}
                Case Else : c.Response.StatusCode = 404 : r = New With {.codResultado = 404}
            End Select
        End If
        Dim b = Text.Encoding.UTF8.GetBytes(js.Serialize(r))
        c.Response.ContentType = "application/json; charset=utf-8"
        c.Response.OutputStream.Write(b, 0, b.Length)
        c.Response.Close()
    End Sub
End Class

Module Programa
    ' ErpStandIn.exe --port N --data file.json
    Sub Main(args As String())
        Dim a = args.ToList()
        Dim s As New ErpStandIn(CInt(a(a.IndexOf("--port") + 1)), a(a.IndexOf("--data") + 1))
        s.Start()
        Console.WriteLine("listening")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Module

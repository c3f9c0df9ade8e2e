' Stand-in for the SMS gateways the program calls (Esendex through stubs/esendex, Mensatek through its
' HTTP GET): listens on 127.0.0.1:PORT, keeps every message it accepts (in memory and, one JSON line each,
' in the --store file) and answers as each caller expects:
'   GET  /<any path>?Destinatarios=..&Mensaje=..&Remitente=..   (Mensatek)  -> {"Res":1,"Id":n}
'   POST /esendex/messages  {"to","body","from","account"}       (Esendex)   -> {"batchid":"guid"}
'   GET  /esendex/messages?page=p&count=c                                    -> {"total":n,"messages":[...]}
' Start: dotnet SmsGatewayStandIn.dll --port 18090 [--store FILE]
Imports System.Net
Imports System.Text.Json

Module Gateway
    Private ReadOnly Enviados As New List(Of Dictionary(Of String, String))

    Sub Main(args As String())
        Dim port As String = "18090", store As String = Nothing
        For i As Integer = 0 To args.Length - 2
            If args(i) = "--port" Then port = args(i + 1)
            If args(i) = "--store" Then store = args(i + 1)
        Next
        Dim http As New HttpListener
        http.Prefixes.Add("http://127.0.0.1:" & port & "/")
        http.Start()
        Console.WriteLine("listening on 127.0.0.1:" & port)
        Do
            Dim c As HttpListenerContext = http.GetContext()
            Dim respuesta As String
            Try
                respuesta = Atender(c.Request, store)
            Catch ex As Exception
                c.Response.StatusCode = 400 : respuesta = "{""error"":" & JsonSerializer.Serialize(ex.Message) & "}"
            End Try
            Dim b() As Byte = Text.Encoding.UTF8.GetBytes(respuesta)
            c.Response.ContentType = "application/json"
            c.Response.OutputStream.Write(b, 0, b.Length)
            c.Response.Close()
        Loop
    End Sub

    Private Function Atender(r As HttpListenerRequest, store As String) As String
        If r.Url.AbsolutePath.TrimEnd("/"c) = "/esendex/messages" AndAlso r.HttpMethod = "GET" Then
            Dim page As Integer = Math.Max(1, CInt(Val(r.QueryString("page")))), count As Integer = Math.Max(1, CInt(Val(r.QueryString("count"))))
            SyncLock Enviados
                Dim lista = Enviados.Where(Function(x) x("provider") = "esendex").Reverse().Skip((page - 1) * count).Take(count).ToList()
                Return JsonSerializer.Serialize(New With {.total = Enviados.Where(Function(x) x("provider") = "esendex").Count(), .messages = lista})
            End SyncLock
        End If
        Dim m As New Dictionary(Of String, String)
        If r.Url.AbsolutePath.TrimEnd("/"c) = "/esendex/messages" Then
            Dim d As Dictionary(Of String, String)
            Using sr As New IO.StreamReader(r.InputStream)
                d = JsonSerializer.Deserialize(Of Dictionary(Of String, String))(sr.ReadToEnd())
            End Using
            m("provider") = "esendex" : m("to") = d("to") : m("body") = d("body") : m("from") = d("from") : m("account") = d("account")
            m("id") = Guid.NewGuid().ToString()
        Else
            m("provider") = "mensatek" : m("to") = r.QueryString("Destinatarios") : m("body") = r.QueryString("Mensaje")
            m("from") = r.QueryString("Remitente") : m("account") = r.QueryString("Correo")
        End If
        If String.IsNullOrEmpty(m("to")) Then Throw New ArgumentException("no recipient")
        ' Every accepted message is stored as Delivered straight away, whereas a real gateway
        ' reports delivery later, once the network confirms it.
        m("sentAt") = DateTime.Now.ToString("s") : m("status") = "Delivered"
        SyncLock Enviados
            Enviados.Add(m)
            If m("provider") = "mensatek" Then m("id") = Enviados.Count.ToString()
            If store IsNot Nothing Then IO.File.AppendAllText(store, JsonSerializer.Serialize(m) & Environment.NewLine)
        End SyncLock
        If m("provider") = "esendex" Then Return "{""batchid"":""" & m("id") & """}"
        Return "{""Res"":1,""Id"":" & m("id") & "}"
    End Function
End Module

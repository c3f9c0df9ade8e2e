' Stand-in for com.esendex.sdk (Esendex SMS service): the remote service is not to be had here, so
' messages go to the SMS gateway stand-in (stubs/SmsGateway) at NORVINOR_SMS_GATEWAY
' (default http://127.0.0.1:18090/), which keeps them and lists them back.
Imports Newtonsoft.Json.Linq

Namespace Global.com.esendex.sdk
    Friend Module Gateway
        Friend Function Url(path As String) As String
            Return If(Environment.GetEnvironmentVariable("NORVINOR_SMS_GATEWAY"), "http://127.0.0.1:18090/").TrimEnd("/"c) & path
        End Function
    End Module
End Namespace

Namespace Global.com.esendex.sdk.messaging
    Public Class SmsMessage
        Public Property Recipients As String
        Public Property Body As String
        Public Property AccountReference As String
        Public Property Originator As String
        Public Sub New(recipients As String, body As String, accountReference As String)
            Me.Recipients = recipients : Me.Body = body : Me.AccountReference = accountReference
        End Sub
    End Class
    Public Class MessageResult
        Public Property BatchId As Guid
    End Class
    Public Class MessagingService
        Private ReadOnly Usuario As String, Pwd As String
        Public Sub New(username As String, password As String)
            Usuario = username : Pwd = password
        End Sub
        Public Function SendMessage(message As SmsMessage) As MessageResult
            Dim datos As New JObject From {{"to", message.Recipients}, {"body", message.Body}, {"from", If(message.Originator, "")}, {"account", message.AccountReference}}
            Using w As New Net.WebClient With {.Encoding = Text.Encoding.UTF8}
                w.Credentials = New Net.NetworkCredential(Usuario, Pwd)
                w.Headers(Net.HttpRequestHeader.ContentType) = "application/json"
                Return New MessageResult With {.BatchId = Guid.Parse(JObject.Parse(w.UploadString(Gateway.Url("/esendex/messages"), datos.ToString()))("batchid").ToString())}
            End Using
        End Function
    End Class
End Namespace

Namespace Global.com.esendex.sdk.sent
    Public Class Contact
        Public Property PhoneNumber As String
    End Class
    Public Class SentMessage
        Public Property Id As Guid
        Public Property DeliveredAt As DateTime?
        Public Property Summary As String
        Public Property Recipient As Contact
        Public Property Status As String
    End Class
    Public Class SentMessageCollection
        Public Property TotalItems As Integer
        Public Property Messages As New List(Of SentMessage)
    End Class
    Public Class SentService
        Private ReadOnly Usuario As String, Pwd As String
        Public Sub New(username As String, password As String)
            Usuario = username : Pwd = password
        End Sub
        Public Function GetMessages(pageNumber As Integer, pageSize As Integer) As SentMessageCollection
            Using w As New Net.WebClient With {.Encoding = Text.Encoding.UTF8}
                w.Credentials = New Net.NetworkCredential(Usuario, Pwd)
                Dim j As JObject = JObject.Parse(w.DownloadString(Gateway.Url("/esendex/messages?page=" & pageNumber & "&count=" & pageSize)))
                Dim r As New SentMessageCollection With {.TotalItems = j("total")}
                For Each m As JObject In j("messages")
                    ' DeliveredAt is filled from the gateway's sentAt, so here it is never null,
                    ' while in the Esendex SDK it stays empty until the message is delivered.
                    r.Messages.Add(New SentMessage With {.Id = Guid.Parse(m("id").ToString()), .DeliveredAt = DateTime.Parse(m("sentAt").ToString()), .Summary = m("body").ToString(),
                                                         .Recipient = New Contact With {.PhoneNumber = m("to").ToString()}, .Status = m("status").ToString()})
                Next
                Return r
            End Using
        End Function
    End Class
End Namespace

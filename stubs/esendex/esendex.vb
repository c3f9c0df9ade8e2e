' Stand-in for com.esendex.sdk (Esendex SMS service): the remote service is not to be had here,
' so the sent list comes back empty and sending throws "not available here".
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
        Public Sub New(username As String, password As String)
        End Sub
        Public Function SendMessage(message As SmsMessage) As MessageResult
            Throw New NotSupportedException("Esendex is not available here.")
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
        Public Sub New(username As String, password As String)
        End Sub
        Public Function GetMessages(pageNumber As Integer, pageSize As Integer) As SentMessageCollection
            Return New SentMessageCollection()
        End Function
    End Class
End Namespace

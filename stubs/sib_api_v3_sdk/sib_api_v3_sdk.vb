' Stand-in for sib_api_v3_sdk (Sendinblue/Brevo email service): the remote service is not to be
' had here: no templates, an account with 0 credits, and sending refused for want of credits, as the service answers an unpaid account.
Imports sib_api_v3_sdk.Model

Namespace Global.sib_api_v3_sdk.Client
    Public Class Configuration
        Public Shared ReadOnly Property [Default] As New Configuration
        Public ReadOnly Property ApiKey As New Dictionary(Of String, String)
    End Class
End Namespace

Namespace Global.sib_api_v3_sdk.Api
    Public Class TransactionalEmailsApi
        Public Function GetSmtpTemplates(Optional templateStatus As Boolean? = Nothing, Optional limit As Long? = Nothing, Optional offset As Long? = Nothing, Optional sort As String = Nothing) As GetSmtpTemplates
            Return New GetSmtpTemplates()
        End Function
        Public Function SendTransacEmail(sendSmtpEmail As SendSmtpEmail) As CreateSmtpEmail
            ' The library reports a failed call with its ApiException, but this stub throws a
            ' plain Exception, so a Catch that filters on ApiException will not catch this
            ' refusal.
            Throw New Exception("Error calling SendTransacEmail: not enough credits")
        End Function
    End Class
    Public Class AccountApi
        Public Function GetAccount() As GetAccount
            Return New GetAccount With {.Plan = New List(Of GetAccountPlan) From {New GetAccountPlan With {.Type = "free", .Credits = 0}}}
        End Function
    End Class
End Namespace

Namespace Global.sib_api_v3_sdk.Model
    Public Class SendSmtpEmailSender
        Public Property Name As String
        Public Property Email As String
        Public Sub New(Optional name As String = Nothing, Optional email As String = Nothing)
            Me.Name = name : Me.Email = email
        End Sub
    End Class
    Public Class SendSmtpEmailTo
        Public Property Email As String
        Public Property Name As String
        Public Sub New(email As String, Optional name As String = Nothing)
            Me.Email = email : Me.Name = name
        End Sub
    End Class
    Public Class SendSmtpEmailCc
        Inherits SendSmtpEmailTo
        Public Sub New(email As String, Optional name As String = Nothing)
            MyBase.New(email, name)
        End Sub
    End Class
    Public Class SendSmtpEmailBcc
        Inherits SendSmtpEmailTo
        Public Sub New(email As String, Optional name As String = Nothing)
            MyBase.New(email, name)
        End Sub
    End Class
    Public Class SendSmtpEmailAttachment
        Public Property Url As String
        Public Property Content As Byte()
        Public Property Name As String
        Public Sub New(Optional url As String = Nothing, Optional content As Byte() = Nothing, Optional name As String = Nothing)
            Me.Url = url : Me.Content = content : Me.Name = name
        End Sub
    End Class
    Public Class SendSmtpEmail
        ''' <summary>
        ''' The body is empty, so every argument is dropped and nothing passed in can be read back,
        ''' unlike the library's model, whose constructor stores each argument in a property of the
        ''' same name.
        ''' </summary>
        Public Sub New(Optional sender As SendSmtpEmailSender = Nothing, Optional [to] As List(Of SendSmtpEmailTo) = Nothing, Optional bcc As List(Of SendSmtpEmailBcc) = Nothing,
                       Optional cc As List(Of SendSmtpEmailCc) = Nothing, Optional htmlContent As String = Nothing, Optional textContent As String = Nothing, Optional subject As String = Nothing,
                       Optional replyTo As Object = Nothing, Optional attachment As List(Of SendSmtpEmailAttachment) = Nothing, Optional headers As Object = Nothing,
                       Optional templateId As Long? = Nothing, Optional params As Object = Nothing)
        End Sub
    End Class
    Public Class CreateSmtpEmail
        Public Property MessageId As String
        Public Function ToJson() As String
            Return Newtonsoft.Json.JsonConvert.SerializeObject(Me)
        End Function
    End Class
    Public Class GetSmtpTemplateOverview
        Public Property Id As Long
        Public Property Name As String
        Public Property Subject As String
        Public Property HtmlContent As String
        Public Property Sender As SendSmtpEmailSender
    End Class
    Public Class GetSmtpTemplates
        Public Property Templates As New List(Of GetSmtpTemplateOverview)
    End Class
    Public Class GetAccountPlan
        Public Property Type As String
        Public Property Credits As Single?
    End Class
    Public Class GetAccount
        Public Property Plan As New List(Of GetAccountPlan)
    End Class
End Namespace

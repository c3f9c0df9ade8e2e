' Stand-in for Google.Apis.Auth (Google's OAuth 2.0 sign-in): Google's sign-in service and its browser consent
' can't be had here, so the broker signs the given user in at once, with no browser, and keeps no token.
Imports Google.Apis.Http
Imports Google.Apis.Util.Store

Namespace Global.Google.Apis.Auth.OAuth2
    Public Class ClientSecrets
        Public Property ClientId As String
        Public Property ClientSecret As String
    End Class

    Public Class UserCredential
        Implements IConfigurableHttpClientInitializer
        Public ReadOnly Property UserId As String
        Public Sub New(userId As String)
            Me.UserId = userId
        End Sub
        Public Sub Initialize(httpClient As ConfigurableHttpClient) Implements IConfigurableHttpClientInitializer.Initialize
        End Sub
    End Class

    Public Class GoogleWebAuthorizationBroker
        Public Shared Function AuthorizeAsync(clientSecrets As ClientSecrets, scopes As IEnumerable(Of String), user As String, taskCancellationToken As Threading.CancellationToken,
                                              Optional dataStore As IDataStore = Nothing, Optional codeReceiver As Object = Nothing) As Task(Of UserCredential)
            Return Task.FromResult(New UserCredential(user))
        End Function
    End Class
End Namespace

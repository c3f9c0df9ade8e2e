' Stand-in for Google.Apis.Calendar.v3 (Google Calendar service): the remote calendar is not to
' be had here, so building events works and executing a request throws "not available here".
Imports Google.Apis.Services

Namespace Global.Google.Apis.Calendar.v3
    Public Class CalendarService
        Public Class Scope
            Public Const Calendar As String = "https://www.googleapis.com/auth/calendar"
        End Class
        Public ReadOnly Property Events As EventsResource
        Public Sub New(initializer As BaseClientService.Initializer)
            Events = New EventsResource()
        End Sub
    End Class

    Public Class EventsResource
        Public Function Insert(body As Data.Event, calendarId As String) As InsertRequest
            Return New InsertRequest()
        End Function
        Public Class InsertRequest
            Public Function Execute() As Data.Event
                Throw New NotSupportedException("Google Calendar is not available here.")
            End Function
        End Class
    End Class
End Namespace

Namespace Global.Google.Apis.Calendar.v3.Data
    Public Class EventDateTime
        Public Property DateTime As DateTime?
        Public Property TimeZone As String
    End Class
    Public Class EventReminder
    End Class
    Public Class [Event]
        Public Property Id As String
        Public Property Summary As String
        Public Property Description As String
        Public Property Location As String
        Public Property Start As EventDateTime
        Public Property [End] As EventDateTime
        Public Property Organizer As OrganizerData
        Public Property Reminders As RemindersData
        Public Class OrganizerData
            Public Property DisplayName As String
            Public Property Email As String
        End Class
        Public Class RemindersData
            Public Property UseDefault As Boolean?
        End Class
    End Class
End Namespace

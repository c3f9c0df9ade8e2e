' Stand-in for Google.Apis.Calendar.v3 (Google Calendar service): the remote calendar is not to
' be had here, so an inserted event is kept as a text file under the user's profile
' (GoogleCalendar/<calendar id>/<event id>.txt) and comes back with its new id.
Imports Google.Apis.Services

Namespace Global.Google.Apis.Calendar.v3
    Public Class CalendarService
        Public Class Scope
            Public Const Calendar As String = "https://www.googleapis.com/auth/calendar"
        End Class
        Public ReadOnly Property Events As EventsResource
        ''' <summary>
        ''' The initializer is ignored in this stub, so no credentials or HTTP client are used; the
        ''' real service sends its requests through them.
        ''' </summary>
        Public Sub New(initializer As BaseClientService.Initializer)
            Events = New EventsResource()
        End Sub
    End Class

    Public Class EventsResource
        Public Function Insert(body As Data.Event, calendarId As String) As InsertRequest
            Return New InsertRequest With {.Body = body, .CalendarId = calendarId}
        End Function
        Public Class InsertRequest
            Friend Body As Data.Event, CalendarId As String
            Public Function Execute() As Data.Event
                ' Sets the id on the caller's own Event and returns that same object, whereas the
                ' real Execute returns a new Event read from Google's response.
                Body.Id = Guid.NewGuid().ToString("N")
                Dim d As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "GoogleCalendar", CalendarId)
                IO.Directory.CreateDirectory(d)
                IO.File.WriteAllText(IO.Path.Combine(d, Body.Id & ".txt"), "Summary: " & Body.Summary & vbCrLf & "Start: " & Body.Start?.DateTime?.ToString("s") & " " & Body.Start?.TimeZone & vbCrLf &
                                     "End: " & Body.End?.DateTime?.ToString("s") & vbCrLf & "Location: " & Body.Location & vbCrLf & "Organizer: " & Body.Organizer?.DisplayName & " <" & Body.Organizer?.Email & ">" & vbCrLf &
                                     "Reminders: " & If(Body.Reminders?.UseDefault, "") & vbCrLf & vbCrLf & Body.Description)
                Return Body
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

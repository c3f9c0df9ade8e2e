' Creates Google Calendar events through the Calendar v3 API. Each method gets an OAuth user
' credential from GoogleWebAuthorizationBroker, with tokens cached in a FileDataStore folder, and
' builds a CalendarService. It then fills an Event in the Europe/Madrid zone whose start and end
' are the same instant. The event goes into the collaborator's calendar, or into the authorizing
' account's "primary" calendar when no calendar email is stored. The first method takes its fields
' from parameters; the second reads them from an action record and returns the calendar and the
' new event ID through ByRef arguments. Both show a wait cursor during the work and report
' failures in a message box instead of raising them.
Imports System.Threading

Imports Google
Imports Google.Apis
Imports Google.Apis.Calendar.v3
Imports Google.Apis.Calendar.v3.Data
Imports Google.Apis.Auth
Imports Google.Apis.Auth.OAuth2
Imports Google.Apis.Util.Store
Imports Google.Apis.Services

Imports NorviNor.CRM.DTO
Imports NorviNor.CRM.DAO
Imports NorviNor.CRM.Utils

Namespace BC
Public Class BCGoogle

#Region "Google Calendar"

    ''' <summary>
    ''' Returns "" on success. On any exception it shows a message box and exits without setting a
    ''' result, so the caller receives Nothing. _fecha must be parseable by CDate in the current
    ''' culture.
    ''' </summary>
    Public Shared Function InsertEventGoogleCalendarAPIV3(_colaborador As String, _fecha As String, _asunto As String, _cuerpo As String, _direccion As String, Optional _duracion As Short = 0, Optional _recordatorio As Boolean = False) As String
        Dim fueOK As String
        Dim cCal As New List(Of modFunciones.citasGoogleCalendar)
        Dim clCal As New List(Of modFunciones.calendariosGoogleCalendar)
        Dim Scopes As IList(Of String) = New List(Of String)
        Dim _calendarID As String

        Try
            Cursor.Current = Cursors.WaitCursor
            Scopes.Add(CalendarService.Scope.Calendar)

            Dim cs As New Colaboradores
            cs = DAOColaboradores.GetColaboradorAgenda(_colaborador)

            ' The user key "user_" plus the collaborator name keeps a separate stored token for
            ' each collaborator in the FileDataStore. Calling .Result blocks the UI thread until
            ' authorization completes.
            Dim credential As UserCredential = GoogleWebAuthorizationBroker.AuthorizeAsync(
            New ClientSecrets With {
                .ClientId = CriptoUtil.Desencriptar("ENCRYPTED_GOOGLE_CLIENT_ID"),
                .ClientSecret = CriptoUtil.Desencriptar("ENCRYPTED_GOOGLE_CLIENT_SECRET")
            },
            Scopes, "user_" + _colaborador,
            CancellationToken.None, New FileDataStore("CallaRiaTelemarketing.Calendar.V3", True),
            Nothing).Result

            ' Create Google Calendar API service.
            Dim service = New CalendarService(New BaseClientService.Initializer() With {
                .HttpClientInitializer = credential,
                .ApplicationName = "CallaRiaTelemarketing"
            })

            Dim ev As New [Event]()
            Dim evStart As New EventDateTime()
            'Comprobar las notificaciones
            Dim reminder As EventReminder = New EventReminder()
            Dim hora As String
            Dim fecha As Date


            evStart.TimeZone = "Europe/Madrid"
            fecha = CDate(_fecha)

            Dim organizer As [Event].OrganizerData = New [Event].OrganizerData
            organizer.DisplayName = MiNombreCial
            organizer.Email = MiEmail
            ' The date is turned into text in the current culture and parsed back before it
            ' becomes the event start.
            hora = fecha.ToString
            evStart.DateTime = CDate(hora)

            ev.Start = evStart
            ev.Organizer = organizer
            ' End shares the Start object, so the event has zero length.
            ev.End = evStart
            ev.Summary = _asunto
            ev.Description = _cuerpo
            ev.Location = _direccion
            ' Reminders is set only when requested; otherwise the event is sent without reminder
            ' data.
            If _recordatorio Then
                If ev.Reminders Is Nothing Then ev.Reminders = New [Event].RemindersData()
                ev.Reminders.UseDefault = True
            End If

            'Aquí compruebo el calendario del Colaborador
            If cs.EmailCalendario = "" Then
                _calendarID = "primary"
            Else
                _calendarID = cs.EmailCalendario
            End If
            service.Events.Insert(ev, _calendarID).Execute()

            Cursor.Current = Cursors.Default
            fueOK = ""

        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MsgBox("Se ha producido un error al intentar insertar un evento en Google Calendar: " & vbCrLf & vbCrLf & ex.Message, vbExclamation)
            Exit Function

        End Try

        Return fueOK

    End Function
    ''' <summary>
    ''' Fills _calendarID and _eventID for the caller. The action is loaded before the Try, so a
    ''' failure there propagates to the caller. A later failure shows a message box and leaves
    ''' _eventID unchanged, although _calendarID is already set if the error came from the insert
    ''' itself.
    ''' </summary>
    Public Shared Sub InsertEventGoogleCalendarFromAccionAPIV3(_accionID As Long, ByRef _calendarID As String, ByRef _eventID As String, Optional _duracion As Short = 0, Optional _recordatorio As Boolean = False)
        Dim accion As New DTOAccionesFullContact

        accion = DAOAcciones.Acciones_Get_ByID(_accionID)

        Dim cCal As New List(Of modFunciones.citasGoogleCalendar)
        Dim clCal As New List(Of modFunciones.calendariosGoogleCalendar)
        Dim Scopes As IList(Of String) = New List(Of String)

        Try
            Cursor.Current = Cursors.WaitCursor
            Scopes.Add(CalendarService.Scope.Calendar)

            ' The fixed key "user" means every call shares one stored authorization, whichever
            ' collaborator the action belongs to.
            Dim credential As UserCredential = GoogleWebAuthorizationBroker.AuthorizeAsync(
            New ClientSecrets With {
                .ClientId = CriptoUtil.Desencriptar("ENCRYPTED_GOOGLE_CLIENT_ID"),
                .ClientSecret = CriptoUtil.Desencriptar("ENCRYPTED_GOOGLE_CLIENT_SECRET")
            },
            Scopes, "user",
            CancellationToken.None, New FileDataStore("CallaRiaTelemarketing.Calendar.V3", True),
            Nothing).Result

            ' Create Google Calendar API service.
            Dim service = New CalendarService(New BaseClientService.Initializer() With {
                .HttpClientInitializer = credential,
                .ApplicationName = "CallaRiaTelemarketing"
            })

            Dim ev As New [Event]()
            Dim evStart As New EventDateTime()
            'Comprobar las notificaciones
            Dim reminder As EventReminder = New EventReminder()
            Dim hora As String
            Dim fecha As Date

            evStart.TimeZone = "Europe/Madrid"
            fecha = accion.Fecha

            hora = fecha.ToString


            evStart.DateTime = CDate(hora)
            ev.Start = evStart
            ev.End = evStart
            ' The summary is the first letter of Resultado in brackets, then the contact name,
            ' then the action's short date in brackets. For example, Resultado "Cita" gives the
            ' prefix "[C] ".
            ev.Summary = "[" & Mid(accion.Resultado, 1, 1) & "] " & accion.NOMBRE & " [" & accion.Fecha.ToShortDateString & "]"
            ev.Description = BCAcciones.TextoCuerpoCitaByAccionID(_accionID)
            ' Location joins the address parts with ", ". DIRECCIONL1 is trimmed and the other
            ' parts are used as stored.
            ev.Location = accion.DIRECCION & ", " & accion.DIRECCIONL1.Trim & ", " & accion.CP & ", " & accion.POBLACION & ", " & accion.PROVINCIA
            ' Reminders is always created here and UseDefault follows _recordatorio, so False
            ' explicitly turns default reminders off.
            If ev.Reminders Is Nothing Then ev.Reminders = New [Event].RemindersData()
            ev.Reminders.UseDefault = _recordatorio

            'Aquí compruebo el calendario del Colaborador
            If accion.COLABORADORIDEMAIL = "" Then
                _calendarID = "primary"
            Else
                _calendarID = accion.COLABORADORIDEMAIL
            End If

            Dim creado As [Event] = service.Events.Insert(ev, _calendarID).Execute()

            ' The ID is read from the event returned by the insert, because the local ev has no ID
            ' before the call.
            _eventID = creado.Id.ToString

            Cursor.Current = Cursors.Default

        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MsgBox("Se ha producido un error al intentar insertar un evento en Google Calendar: " & vbCrLf & vbCrLf & ex.Message, vbExclamation)
            Exit Sub

        End Try

    End Sub
#End Region

End Class
End Namespace

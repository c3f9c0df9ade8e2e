' Builds the text of an appointment notice and books it in the local Outlook calendar through COM
' interop. Callers take the HTML or plain-text template, which share the placeholders {0} to {8},
' fill it with MergePantillaHTML and pass the result to AddEventOutlook. That method looks up the
' collaborator and picks a calendar subfolder named after their account e-mail, or a fixed
' fallback name. It creates the subfolder under the default calendar when the search finds none,
' then sends a one-hour meeting request to the collaborator. Success is reported as "OK"; any
' failure shows a message box and returns "KO".
Imports DAO
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop.Outlook

Imports System.Data.SqlClient

Namespace BC
Public Class BCOutlook
    ''' <summary>
    ''' Scans only the direct subfolders and stops at the first whose Name equals calendario. On a
    ''' match it stores that folder in MiCalendario and returns True; otherwise it returns False and
    ''' leaves MiCalendario as it was.
    ''' </summary>
    Private Shared Function FindCalendarPrimaryFolder(ByRef primaryCalendar As MAPIFolder, calendario As String, ByRef MiCalendario As MAPIFolder) As Boolean
        For Each subFolder As MAPIFolder In primaryCalendar.Folders
            If subFolder.Name = calendario Then
                MiCalendario = subFolder
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Same scan as FindCalendarPrimaryFolder, applied to whichever folder is passed as
    ''' sharedCalendar.
    ''' </summary>
    Private Shared Function FindCalendarSharedFolder(ByRef sharedCalendar As MAPIFolder, calendario As String, ByRef MiCalendario As MAPIFolder) As Boolean
        For Each subFolder As MAPIFolder In sharedCalendar.Folders
            If subFolder.Name = calendario Then
                MiCalendario = subFolder
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Placeholders follow the headings: {0} campaign, {1} list, {2} and {3} the collaborator's
    ''' bracketed code and name, {4} action, {5} reason, {6} phones, {7} e-mail and {8} note. The
    ''' CSS blocks hold literal braces, so String.Format would reject this template; it is filled
    ''' with MergePantillaHTML instead.
    ''' </summary>
    Public Shared Function GetPlantillaHTML() As String
        Dim strBody As String = "<!DOCTYPE html>" & vbCrLf & _
                                "<html lang = ""en"" xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf & _
                                "<head>" & vbCrLf & _
                                "    <meta charset=""utf-8"" />" & vbCrLf & _
                                "    <title></title>" & vbCrLf & _
                                "    <style type=""text/css"">" & vbCrLf & _
                                "    h1 {" & vbCrLf & _
                                "        font-family: Arial, Helvetica, sans-serif;" & vbCrLf & _
                                "        font-size: 1.5em;" & vbCrLf & _
                                "        font-weight: bold;" & vbCrLf & _
                                "    }" & vbCrLf & _
                                "    h2 {" & vbCrLf & _
                                "        font-family: Arial, Helvetica, sans-serif;" & vbCrLf & _
                                "        font-size: 1.2em;" & vbCrLf & _
                                "        font-weight: bold;" & vbCrLf & _
                                vbCrLf & _
                                "    }" & vbCrLf & _
                                "    p {" & vbCrLf & _
                                "        font-family: Arial, Helvetica, sans-serif;" & vbCrLf & _
                                "        font-size: 1em;" & vbCrLf & _
                                "    }" & vbCrLf & _
                                "    div {" & vbCrLf & _
                                "        border-radius: 10px 10px 10px 10px;" & vbCrLf & _
                                "-moz-border-radius: 10px 10px 10px 10px;" & vbCrLf & _
                                "-webkit-border-radius: 10px 10px 10px 10px;" & vbCrLf & _
                                "border: 1px solid #000000;" & vbCrLf & _
                                "padding-left: 0.5em;" & vbCrLf & _
                                "padding-right: 0.5em;" & vbCrLf & _
                                "    }" & vbCrLf & _
                                "    </style>" & vbCrLf & _
                                "</head>" & vbCrLf & _
                                "<body>" & vbCrLf & _
                                "<h1>Cita concertada</h1>" & vbCrLf & _
                                "<hr>" & vbCrLf & _
                                "<h2>Origen</h2>" & vbCrLf & _
                                "<div>" & vbCrLf & _
                                    "<p>Campaña ({0}) Lista ({1})</p>" & vbCrLf & _
                                "</div>" & vbCrLf & _
                                "<h2>Colaborador</h2>" & vbCrLf & _
                                "<div>" & vbCrLf & _
                                    "<p>({2}) {3}</p>" & vbCrLf & _
                                "</div>" & vbCrLf & _
                                "<h2>Acción</h2>" & vbCrLf & _
                                "<div>" & vbCrLf & _
                                    "<p>{4}</p>" & vbCrLf & _
                                "</div>" & vbCrLf & _
                                "<h2>Motivo</h2>" & vbCrLf & _
                                "<div>" & vbCrLf & _
                                    "<p>{5}</p>" & vbCrLf & _
                                "</div>" & vbCrLf & _
                                "<h2>Teléfonos</h2>" & vbCrLf & _
                                "<div>" & vbCrLf & _
                                    "<p>{6}</p>" & vbCrLf & _
                                "</div>" & vbCrLf & _
                                "<h2>Email</h2>" & vbCrLf & _
                                "<div>" & vbCrLf & _
                                    "<p>{7}</p>" & vbCrLf & _
                                "</div>" & vbCrLf & _
                                "<h2>Nota</h2>" & vbCrLf & _
                                "<hr>" & vbCrLf & _
                                "<div><p>{8}</p></div>" & vbCrLf & _
                                "</body>" & vbCrLf & _
                                "</html>"
        Return strBody
    End Function
    ''' <summary>
    ''' Plain-text counterpart of GetPlantillaHTML with the same nine placeholders in the same
    ''' meaning, preceded by a line break.
    ''' </summary>
    Public Shared Function GetPlantillaText() As String
        Dim strBody As String = vbCrLf & _
                            "Origen: Campaña ({0}) Lista ({1})" & vbCrLf & _
                            "Colaborador: ({2}) {3}" & vbCrLf & _
                            "Acción: {4}" & vbCrLf & _
                            "Motivo: {5}" & vbCrLf & _
                            "Teléfonos: {6}" & vbCrLf & _
                            "Email: {7}" & vbCrLf & _
                            "Nota: {8}"
        Return strBody
    End Function

    ''' <summary>
    ''' Substitutes only the exact tokens {0} to {8}, so the CSS braces survive. Values go in
    ''' verbatim, in order from {0} to {8}, on the growing string. A value that itself contains a
    ''' later token, such as "{5}" inside p2, is therefore replaced as well.
    ''' </summary>
    Public Shared Function MergePantillaHTML(ByVal body As String, ByVal p0 As String, ByVal p1 As String, ByVal p2 As String, ByVal p3 As String, _
                                            ByVal p4 As String, ByVal p5 As String, ByVal p6 As String, _
                                            ByVal p7 As String, ByVal p8 As String) As String
        body = body.Replace("{0}", p0)
        body = body.Replace("{1}", p1)
        body = body.Replace("{2}", p2)
        body = body.Replace("{3}", p3)
        body = body.Replace("{4}", p4)
        body = body.Replace("{5}", p5)
        body = body.Replace("{6}", p6)
        body = body.Replace("{7}", p7)
        body = body.Replace("{8}", p8)
        Return body
    End Function

    ''' <summary>
    ''' nombre becomes the subject, direccion the location and body the text. fecha is the start and
    ''' must parse in the current culture. Every exception, including a missing Outlook window or an
    ''' unparsable date, ends as "KO".
    ''' </summary>
    Public Shared Function AddEventOutlook(ByVal colaborador As String, ByVal nombre As String, ByVal direccion As String, ByVal body As String, ByVal fecha As String) As String
        Try

            ' The wait cursor is reset in the Catch before the message box, and again in Finally
            ' for the success path.
            Cursor.Current = Cursors.WaitCursor
            Dim _cola As New Colaboradores
            _cola = NorviNor.CRM.DAO.DAOColaboradores.GetColaboradorAgenda(colaborador)
            Dim calendario As String
            ' Only a Nothing account e-mail falls back to "Comerciales"; an empty string is used
            ' as the folder name as it is.
            If IsNothing(_cola.EmailCta) Then
                calendario = "Comerciales"
            Else
                calendario = _cola.EmailCta
            End If
            Dim miCalendario As MAPIFolder
            Dim app As New Microsoft.Office.Interop.Outlook.Application()
            ' ActiveExplorer needs an open Outlook window. Without one, reading Session fails and
            ' the method ends in the Catch.
            Dim primaryCalendar As Microsoft.Office.Interop.Outlook.MAPIFolder = app.ActiveExplorer().Session.GetDefaultFolder(Outlook.OlDefaultFolders.olFolderCalendar)

            Dim wEncontrado As Boolean = False
            wEncontrado = FindCalendarPrimaryFolder(primaryCalendar, calendario, miCalendario)
            If Not wEncontrado Then
                ' Creates the missing subfolder as a calendar and searches again to obtain it. If
                ' that search still finds nothing, miCalendario stays Nothing and Items.Add below
                ' throws into the Catch.
                primaryCalendar.Folders.Add(calendario, Outlook.OlDefaultFolders.olFolderCalendar)
                FindCalendarPrimaryFolder(primaryCalendar, calendario, miCalendario)
            End If
            Dim oAppCita As AppointmentItem
            oAppCita = miCalendario.Items.Add(OlItemType.olAppointmentItem)

            oAppCita.Subject = nombre
            oAppCita.Body = body
            oAppCita.Location = direccion
            oAppCita.ForceUpdateToAllAttendees = True
            ' A fecha meaning 10:00 on some day gives a start of 10:00 and an end of 11:00.
            Dim fechaInicio As DateTime = DateTime.Parse(fecha, System.Globalization.CultureInfo.CurrentCulture)
            Dim fechaFin As DateTime = DateAdd(DateInterval.Hour, 1, fechaInicio)
            fechaFin = DateTime.Parse(fechaFin, System.Globalization.CultureInfo.CurrentCulture)
            ' The collaborator's own e-mail is the only recipient, which makes Send deliver a
            ' meeting request.
            oAppCita.Recipients.Add(_cola.Email)

            oAppCita.Start = Convert.ToDateTime(fechaInicio)
            oAppCita.End = Convert.ToDateTime(fechaFin)
            oAppCita.ReminderSet = True
            oAppCita.ReminderMinutesBeforeStart = 30
            oAppCita.BusyStatus = OlBusyStatus.olBusy
            oAppCita.IsOnlineMeeting = False
            oAppCita.Send()
            oAppCita.Save()
            ' No Quit is called, so the Outlook instance stays running.
            app = Nothing
            oAppCita = Nothing
            AddEventOutlook = "OK"
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MsgBox("Se ha producido un error. Por favor compruebe que Óutlook está funcionando" & vbCrLf & vbCrLf, MsgBoxStyle.Exclamation, "Añadiendo cita en Outlook")
            AddEventOutlook = "KO"
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Function

End Class

End Namespace

' Stand-in for Microsoft.Office.Interop.Outlook (the Outlook host program): Outlook is not to
' be had here, so what it would send or file is written as text files under %TEMP%/Outlook
' (Outbox for mails, Calendar for appointments).
Imports System.Runtime.InteropServices

Namespace Global.Microsoft.Office.Interop.Outlook
    Public Enum OlDefaultFolders
        olFolderCalendar = 9
    End Enum
    Public Enum OlItemType
        olMailItem = 0
        olAppointmentItem = 1
    End Enum
    Public Enum OlBusyStatus
        olFree = 0
        olTentative = 1
        olBusy = 2
        olOutOfOffice = 3
    End Enum

    <ProgId("Outlook.Application")>
    Public Class Application
        Public Function ActiveExplorer() As Explorer
            Return New Explorer
        End Function
        ''' <summary>
        ''' Any type other than a mail item gives an AppointmentItem. Outlook also creates contacts,
        ''' tasks, notes and other kinds of item.
        ''' </summary>
        Public Function CreateItem(type As OlItemType) As Object
            If type = OlItemType.olMailItem Then Return New MailItem
            Return New AppointmentItem
        End Function
        Friend Shared Sub Archivar(carpeta As String, texto As String, Optional nombre As String = Nothing)
            Dim d As String = IO.Path.Combine(IO.Path.GetTempPath(), "Outlook", carpeta)
            IO.Directory.CreateDirectory(d)
            IO.File.WriteAllText(IO.Path.Combine(d, If(nombre, Guid.NewGuid().ToString()) & ".txt"), texto)
        End Sub
    End Class
    Public Class Explorer
        Public ReadOnly Property Session As New [NameSpace]
    End Class
    Public Class [NameSpace]
        Private Shared ReadOnly Calendario As New MAPIFolder With {.Name = "Calendar"}
        ''' <summary>
        ''' The folderType is ignored, and the one shared Calendar folder is returned for any value.
        ''' Outlook returns the folder that was asked for.
        ''' </summary>
        Public Function GetDefaultFolder(folderType As OlDefaultFolders) As MAPIFolder
            Return Calendario
        End Function
    End Class
    Public Enum OlImportance
        olImportanceLow = 0
        olImportanceNormal = 1
        olImportanceHigh = 2
    End Enum
    Public Class MailItem
        Public Property [To] As String
        Public Property CC As String
        Public Property BCC As String
        Public Property Subject As String
        Public Property Body As String
        Public Property HTMLBody As String
        Public Property Importance As OlImportance = OlImportance.olImportanceNormal
        Public Property ReadReceiptRequested As Boolean
        Public ReadOnly Property Attachments As New List(Of String)
        Public Sub Send()
            Application.Archivar("Outbox", "To: " & [To] & vbCrLf & "CC: " & CC & vbCrLf & "BCC: " & BCC & vbCrLf & "Subject: " & Subject & vbCrLf &
                                 "Importance: " & Importance.ToString() & vbCrLf & "Attachments: " & String.Join(";", Attachments) & vbCrLf & vbCrLf & If(HTMLBody, Body))
        End Sub
    End Class
    Public Class MAPIFolder
        Public Property Name As String
        Public ReadOnly Property Folders As New Folders
        Public ReadOnly Property Items As New Items
    End Class
    Public Class Folders
        Inherits List(Of MAPIFolder)
        Public Overloads Function Add(name As String, Optional type As Object = Nothing) As MAPIFolder
            Dim f As New MAPIFolder With {.Name = name}
            MyBase.Add(f)
            Return f
        End Function
    End Class
    Public Class Items
        Inherits List(Of Object)
        Public Overloads Function Add(Optional type As Object = Nothing) As Object
            Dim item As New AppointmentItem
            MyBase.Add(item)
            Return item
        End Function
    End Class
    Public Class Recipients
        Inherits List(Of String)
        Public Overloads Function Add(name As String) As String
            MyBase.Add(name)
            Return name
        End Function
    End Class
    Public Class AppointmentItem
        Public Property Subject As String
        Public Property Body As String
        Public Property Location As String
        Public Property Start As DateTime
        Public Property [End] As DateTime
        Public Property BusyStatus As OlBusyStatus
        Public Property ReminderSet As Boolean
        Public Property ReminderMinutesBeforeStart As Integer
        Public Property IsOnlineMeeting As Boolean
        Public Property ForceUpdateToAllAttendees As Boolean
        Public ReadOnly Property Recipients As New Recipients
        Private ReadOnly Id As String = Guid.NewGuid().ToString() ' one item, one file: a later Send or Save rewrites it
        Public Sub Send()
            Save()
        End Sub
        Public Sub Save()
            Application.Archivar("Calendar", "Subject: " & Subject & vbCrLf & "Start: " & Start.ToString("s") & vbCrLf & "End: " & [End].ToString("s") & vbCrLf &
                                 "Location: " & Location & vbCrLf & "Recipients: " & String.Join(";", Recipients) & vbCrLf & vbCrLf & Body, Id)
        End Sub
    End Class
End Namespace

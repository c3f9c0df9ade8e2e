' Stand-in for Microsoft.Office.Interop.Outlook (the Outlook host program): Outlook is not to
' be had here, so the application has no open window (ActiveExplorer is Nothing).
Imports System.Runtime.InteropServices

Namespace Global.Microsoft.Office.Interop.Outlook
    Public Enum OlDefaultFolders
        olFolderCalendar = 9
    End Enum
    Public Enum OlItemType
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
            Return Nothing
        End Function
    End Class
    Public Class Explorer
        Public ReadOnly Property Session As [NameSpace]
    End Class
    Public Class [NameSpace]
        Public Function GetDefaultFolder(folderType As OlDefaultFolders) As MAPIFolder
            Return Nothing
        End Function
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
        Public Sub Send()
            Throw New NotSupportedException("Outlook is not available here.")
        End Sub
        Public Sub Save()
            Throw New NotSupportedException("Outlook is not available here.")
        End Sub
    End Class
End Namespace

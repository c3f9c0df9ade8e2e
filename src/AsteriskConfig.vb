''' <summary>
''' Carries settings as plain auto-properties with no validation; values like Timeout and Priority
''' are Strings, so callers must parse them.
''' </summary>
Public Class AsteriskConfig
    Public Property IdParametrica As Long
    Public Property Server As String
    Public Property UserName As String
    Public Property Secret As String
    Public Property Timeout As String
    Public Property Async As String
    Public Property BaseChannel As String
    Public Property Context As String
    Public Property Exten As String
    Public Property DialMode As String
    Public Property Priority As String
    Public Property Queues As String
    ''' <summary>
    ''' Starts as Nothing and is not filled from Queues here; both are set separately.
    ''' </summary>
    Public Property QueuesList As List(Of String)
    Public Property MaxCallsWaiting As Integer
    Public Property MaxTimeWainting As Long
    Public Property AmiHost As String
    Public Property AmiPort As String
End Class

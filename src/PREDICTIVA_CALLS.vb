' Holds one call record as auto-implemented properties with no logic or validation, so keeping its
' timestamps and durations consistent is up to the code that fills it.
Namespace Model
Public Class PREDICTIVA_CALLS
    ''' <summary>
    ''' As a plain Long, this defaults to 0 until assigned, unlike the Nullable fields.
    ''' </summary>
    Public Property PREDICTIVA_CALLS_ID As Long
    Public Property ID_LISTA As Nullable(Of Long)
    Public Property CALLERIDNUM As String
    Public Property CHANNEL As String
    Public Property UNIQUEID As String
    Public Property EXTEN As String
    ''' <summary>
    ''' Nullable(Of Integer) keeps a missing value (Nothing) distinct from a recorded zero; this
    ''' class sets no unit.
    ''' </summary>
    Public Property RingTime As Nullable(Of Integer)
    Public Property HoldTime As Nullable(Of Integer)
    Public Property TalkTime As Nullable(Of Integer)
    Public Property Reason As String
    ''' <summary>
    ''' Each Nullable(Of Date) stays Nothing until assigned, so an unset step is not mistaken for a
    ''' real date.
    ''' </summary>
    Public Property DateTimeRing As Nullable(Of Date)
    Public Property DateTimeResponse As Nullable(Of Date)
    Public Property DateTimeInQeue As Nullable(Of Date)
    Public Property DateTimeAbandon As Nullable(Of Date)
    Public Property DateTimeInAgent As Nullable(Of Date)
    Public Property DateTimeEndCall As Nullable(Of Date)
    ''' <summary>
    ''' String properties default to Nothing, not an empty string.
    ''' </summary>
    Public Property Llamadas As String
    Public Property Resultados As String
    Public Property Eventos As String
    Public Property DialStatus As String
    Public Property LastDialStatus As String
    Public Property DialBegin As Nullable(Of Date)
    Public Property DialEnd As Nullable(Of Date)
    Public Property QueueBegin As Nullable(Of Date)
    Public Property QueueEnd As Nullable(Of Date)
    Public Property QueueWait As Nullable(Of Integer)
    Public Property QueuePosition As Nullable(Of Integer)
    Public Property QueueOriginalPosition As Nullable(Of Integer)
    Public Property QueueHold As Nullable(Of Integer)
    Public Property AgentExt As String
    Public Property AgentBegin As Nullable(Of Date)
    Public Property AgentEnd As Nullable(Of Date)
End Class
End Namespace

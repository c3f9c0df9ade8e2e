' Stand-in for Phoner (COM softphone): the softphone is not to be had here, so no call is ever
' placed or received; call info is never found and OnChangeState is never raised.
Namespace Global.Phoner
    Public Enum TCallState
        Idle = 0
        Offering
        Connecting
        Connected
        Disconnecting
        Disconnected
        Hold
        Holding
        Unholding
        Parked
        Conferenced
    End Enum
    Public Enum TDirection
        Incoming = 0
        Outgoing
    End Enum

    Public Class CPhoner
        Public Event OnChangeState(CallID As Integer)

        ' The softphone's last status text ("code:text") of a call; there are no calls here.
        Default Public ReadOnly Property Item(CallID As Integer) As String
            Get
                Return ""
            End Get
        End Property
        Public Function MakeCall(number As String) As Integer
            Return 0
        End Function
        Public Sub AnswerCall(CallID As Integer)
        End Sub
        Public Sub DisconnectCall(CallID As Integer)
        End Sub
        Public Function GetCallInfo(CallID As Integer, ByRef State As TCallState, ByRef Direction As TDirection, ByRef CallerID As String, ByRef CalledID As String) As Boolean
            Return False
        End Function
        Public Function GetRecordedWAVE(CallID As Integer, FileName As String) As Boolean
            Return False
        End Function
    End Class
End Namespace

Imports Phoner

Namespace Clases
    Public Class clsPhoner

        ''' <summary>
        ''' WithEvents lets Handles clauses receive its events; one instance per clsPhoner.
        ''' </summary>
        Public WithEvents myPhoner As New Phoner.CPhoner
        Public Status As TCallState
        Public Direction As TDirection
        Public CallerID As String
        Public CalledID As String

        Public AnnahmeID As Long = 0
        Public vIDllamadaActiva As String


    End Class

End Namespace

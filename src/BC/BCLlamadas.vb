' Wraps the call blacklist: adding a number, and checking a number while hanging up the active
' call if it is listed.
Imports NorviNor.CRM.DTO
Imports NorviNor.CRM.DAO
Imports NorviNor.CRM.Dialer

Namespace BC
Public Class BCLlamadas

    Public Shared Function AddNumberAtBlackList(number As String, motivo As String, user As String) As Object
        Return DAOLlamadas.AddNumberAtBlackList(number, motivo, user)
    End Function
    ''' <summary>
    ''' The hang-up is best effort: dialer errors are discarded so the blacklist result is still
    ''' returned.
    ''' </summary>
    Public Shared Function CheckIfNumberInBlackList(number As String) As Boolean
        Dim v As Boolean

        v = DAOLlamadas.CheckIfNumberInBlackList(number)
        Try
            If v Then
                Dim dl As New clsDialer
                clsDialer.Colgar(vvvCentralitaActiva)
            End If
        Catch ex As Exception

        End Try


        Return v
    End Function


End Class
End Namespace

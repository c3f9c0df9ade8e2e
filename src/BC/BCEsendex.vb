' Reads sent SMS history and sends single SMS through the Esendex SDK, using credentials and a
' licence taken from shared application settings. GetSmsEnviadosAll fetches pages of sent
' messages. ConvertMsgsToTable appends each message that passes the ValidateFecha date filter as a
' row, creating the five text columns the first time it runs. SmsEsendexSend submits one message
' and returns its batch identifier.
Imports com.esendex.sdk
Imports com.esendex.sdk.messaging
Imports com.esendex.sdk.sent
Imports NorviNor.CRM.Definiciones
Imports NorviNor.CRM.DTO
Imports NorviNor.CRM.DAO


Namespace BC
Public Class BCEsendex
#Region "SMS"

    ''' <summary>
    ''' If p is below zero, every page is fetched starting at page 1; otherwise only page p is
    ''' fetched, and 0 is treated as 1. A registros value of 0 or less means 100 per page. ts
    ''' returns the service's total item count, and the function returns Nothing when that count is
    ''' negative.
    ''' </summary>
    Public Shared Function GetSmsEnviadosAll(registros As Integer, p As Integer, ByRef ts As Long, desde As String, hasta As String) As DataTable
        Dim total As Double
        Dim bucle As Boolean = False

        If p < 0 Then bucle = True
        If p <= 0 Then p = 1
        If registros <= 0 Then registros = 100
        GetSmsEnviadosAll = New DataTable

        Dim sentservice = New SentService(Definiciones.Definiciones.vvvEsendexUser, Definiciones.Definiciones.vvvEsendexPwd)
        Dim messages = sentservice.GetMessages(p, registros)
        ts = messages.TotalItems

        If ts < 0 Then
            Return Nothing
        End If

        ConvertMsgsToTable(GetSmsEnviadosAll, messages, desde, hasta)

        If ts <= registros Or Not bucle Then Exit Function

        ' Example: ts 250 with registros 100 gives Ceiling(2.5) = 3, so pages 2 and 3 are fetched
        ' after page 1.
        total = Math.Ceiling(ts / registros)

        For c As Double = 2 To total
            messages = sentservice.GetMessages(CInt(c), registros)
            ConvertMsgsToTable(GetSmsEnviadosAll, messages, desde, hasta)
        Next

        Return GetSmsEnviadosAll
    End Function
    Private Shared Sub CreateTable(ByRef t As DataTable)
        t.Columns.Add("Fecha", GetType(String))
        t.Columns.Add("Teléfono", GetType(String))
        t.Columns.Add("Texto", GetType(String))
        t.Columns.Add("ID", GetType(String))
        t.Columns.Add("Resultado", GetType(String))
    End Sub
    Private Shared Sub ConvertMsgsToTable(ByRef t As DataTable, sentMessages As SentMessageCollection, desde As String, hasta As String)
        ' Columns are added only to an empty table, so later pages append rows to the same schema.
        If t.Columns.Count = 0 Then CreateTable(t)

        For Each s In sentMessages.Messages
            ' The filter receives the delivery date as yyyy/MM/dd text. An undelivered message
            ' passes "", which sorts before any date.
            If ValidateFecha(desde, hasta, If(s.DeliveredAt.HasValue, s.DeliveredAt.Value.ToString("yyyy/MM/dd"), "")) Then
                Dim r As DataRow = t.NewRow
                r("ID") = s.Id.ToString
                r("Fecha") = If(s.DeliveredAt.HasValue, s.DeliveredAt.Value.ToString("dd/MM/yyyy HH:mm:ss"), "")
                r("Texto") = s.Summary
                r("Teléfono") = s.Recipient.PhoneNumber
                r("Resultado") = s.Status.ToString
                t.Rows.Add(r)
            End If
        Next
    End Sub
    ''' <summary>
    ''' The comparison is textual, so the bounds must also be in yyyy/MM/dd form for text order to
    ''' match date order. Two empty bounds accept everything. Two valid dates require fecha to fall
    ''' inside the inclusive range. A single valid bound checks only that side. Anything else is
    ''' rejected.
    ''' </summary>
    Private Shared Function ValidateFecha(desde As String, hasta As String, fecha As String) As Boolean

        If desde = "" And hasta = "" Then
            Return True
        End If

        If IsDate(desde) And IsDate(hasta) Then
            If fecha >= desde And fecha <= hasta Then
                Return True
            Else
                Return False
            End If
        End If

        If IsDate(desde) Then
            If fecha >= desde Then Return True
        End If

        If IsDate(hasta) Then
            If fecha <= hasta Then Return True
        End If

        Return False
    End Function
    Public Shared Function SmsEsendexSend(addressee As String, body As String) As String
        Dim license As String = Definiciones.Definiciones.vvvEsendexLicense
        Dim messagingService = New MessagingService(Definiciones.Definiciones.vvvEsendexUser, Definiciones.Definiciones.vvvEsendexPwd)

        'Message to be sent
        Dim message As SmsMessage = New SmsMessage(addressee, body, license)

        'Send SMS
        Dim result As MessageResult = messagingService.SendMessage(message)

        Return result.BatchId.ToString
    End Function
#End Region

End Class
End Namespace

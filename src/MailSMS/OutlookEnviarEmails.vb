Imports Outlook = Microsoft.Office.Interop.Outlook

Namespace OutlookEnviarEmails
''' <summary>Sends one e-mail through Outlook (MiEmailPuerto = "OutL"); returns "" when Outlook took it, else the error text.</summary>
Public Class Envia
    Public Shared Function EnviarEmailOutLook(ByRef vAplicacion As String, ByRef vNombre As String, ByRef vEmail As String, ByRef vCC As String, ByRef vCCO As String, ByRef vRemitente As String, ByRef vRemitenteNombre As String, ByRef vAsunto As String, ByRef vAdjuntos As String, ByRef vTexto As Object, ByRef vHTML As String, ByRef vPrioridad As String, ByRef vLectura As Boolean) As String
        Try
            ' Creates or attaches to the running Outlook via COM, so Outlook must be installed on
            ' this machine.
            Dim app As New Outlook.Application
            Dim m As Outlook.MailItem = app.CreateItem(Outlook.OlItemType.olMailItem)
            ' The addresses are handed to Outlook as given, so semicolon-separated lists work
            ' here.
            m.To = vEmail : m.CC = vCC : m.BCC = vCCO : m.Subject = vAsunto
            Dim t As String = If(TypeOf vTexto Is Control, vTexto.Text, NoNulos(vTexto))
            ' As in the SMTP path, "H" selects HTML and priority "A" or "B" sets high or low
            ' importance.
            If vHTML = "H" Then m.HTMLBody = t Else m.Body = t
            If vPrioridad = "A" Then m.Importance = Outlook.OlImportance.olImportanceHigh
            If vPrioridad = "B" Then m.Importance = Outlook.OlImportance.olImportanceLow
            m.ReadReceiptRequested = vLectura
            For Each d As String In Split(NoNulos(vAdjuntos), ";")
                If Trim(d) <> "" Then m.Attachments.Add(Trim(d))
            Next
            ' Send hands the item to Outlook; "" means only that Outlook accepted it.
            m.Send()
            Return ""
        Catch ex As Exception
            ' Failures, including Outlook not being available, are logged and returned as the
            ' error text.
            GrabarLog(vAplicacion, "EnviarEmailOutLook", vEmail & " " & ex.Message)
            Return ex.Message
        End Try
    End Function
End Class
End Namespace

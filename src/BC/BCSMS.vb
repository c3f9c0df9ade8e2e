Imports com.esendex.sdk.messaging
Imports System.Net

Namespace BC
''' <summary>
''' Sends SMS through two providers using the shared vvvSMSConfigWS settings. Every error is shown
''' in a message box and turned into False or "".
''' </summary>
Public Class BCSMS

    'esendex
    Public Shared Function EsendexEnviarSMS(ByVal telefono As String, ByVal texto As String) As Boolean
        Try
            'Nuestro usuario y contraseña
            Dim account As String = vvvSMSConfigWS.Licencia

            'Usamos la clase MessageService para enviar el mensaje
            Dim service As New MessagingService(vvvSMSConfigWS.Usuario, vvvSMSConfigWS.PWD)

            ' Licencia is passed as the account reference; Usuario and PWD authenticate the
            ' service.
            Dim msg As New SmsMessage(telefono, texto, account)

            'El originador es un campo flexible, cualquier cadena de hasta 11 caracteres
            'válida. Si no se proporciona una, el sistema completará un valor predeterminado.

            msg.Originator = vvvSMSConfigWS.Remitente
            ' The sender is cut to 10 characters, so a 14-character Remitente keeps only its first
            ' 10.
            If msg.Originator.Length > 10 Then
                msg.Originator = msg.Originator.Substring(0, 10)
            End If
            'Se envía el mensaje.
            service.SendMessage(msg)
            ' True means SendMessage returned without an exception; delivery is not confirmed
            ' here.
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
    End Function

    'mensatek medio
    Public Shared Function MensatekEnviarSMS(ByVal telefono As String, ByVal texto As String) As String
        Try
            Using _GetHtml As New System.Net.WebClient
            _GetHtml.Headers.Add("user-agent", "Mozilla/4.0 (compatible; MSIE 6.0; Windows NT 5.2; .NET CLR 1.0.3705;)")
            _GetHtml.QueryString.Add("Correo", vvvSMSConfigWS.Usuario)      'add keys after url
            _GetHtml.QueryString.Add("Passwd", vvvSMSConfigWS.PWD)
            _GetHtml.QueryString.Add("Remitente", vvvSMSConfigWS.Remitente)
            _GetHtml.QueryString.Add("Destinatarios", telefono)
            _GetHtml.QueryString.Add("Mensaje", Uri.EscapeDataString(texto))
            _GetHtml.QueryString.Add("Descuento", "0")
            _GetHtml.QueryString.Add("Resp", "JSON")                        'JSON - XML - TXT

            ' Servidor and Enviar are joined as they stand, so their slashes must line up.
            Dim _Url As String = vvvSMSConfigWS.Servidor & vvvSMSConfigWS.Enviar

            Using _OpenUrl As IO.Stream = _GetHtml.OpenRead(_Url)           'prepares to open the designated URL
            Dim _SReader As New IO.StreamReader(_OpenUrl)                   'reads data in the stream
            Dim _DownloadedHtml As String = _SReader.ReadToEnd              'dumps all the read data to _DownloadedHtml
            _OpenUrl.Close()                                                'close all the open stuff
            _SReader.Close()
            _SReader.Dispose()

            Return _DownloadedHtml
            End Using
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
            Return ""
        End Try
    End Function

    'mensatek certificado
    Public Shared Function MensatekEnviarSMSCertificado(ByVal telefono As String, ByVal texto As String) As String
        Try
            Dim c As SMSConfigWS = vvvSMSConfigWS
            Using _GetHtml As New System.Net.WebClient
            _GetHtml.Headers.Add("user-agent", "Mozilla/5.0")
            _GetHtml.QueryString.Add("Correo", c.Usuario)      'add keys after url
            _GetHtml.QueryString.Add("Passwd", c.PWD)
            _GetHtml.QueryString.Add("Remitente", c.Remitente)
            _GetHtml.QueryString.Add("Destinatarios", telefono)
            _GetHtml.QueryString.Add("Mensaje", Uri.EscapeDataString(texto))
            _GetHtml.QueryString.Add("Descuento", "0")
            _GetHtml.QueryString.Add("Resp", "JSON")                        'JSON - XML - TXT
            ' Report fields are sent only when REPORT_TYPE is "1" and REPORT_EMAIL is not empty;
            ' otherwise both are left out.
            If c.REPORT_TYPE = "1" And c.REPORT_EMAIL <> "" Then
                _GetHtml.QueryString.Add("Report", c.REPORT_TYPE)
                _GetHtml.QueryString.Add("EmailReport", c.REPORT_EMAIL)
            End If
            ' Unicode is always sent, and any value other than "1" becomes "0". Links below
            ' follows the same rule.
            If c.IS_UNICODE = "1" Then
                _GetHtml.QueryString.Add("Unicode", c.IS_UNICODE)
            Else
                _GetHtml.QueryString.Add("Unicode", "0")
            End If

            _GetHtml.QueryString.Add("Contacto", c.CERT_NOMBRE)
            _GetHtml.QueryString.Add("TelContacto", c.CERT_TELEFONO)
            _GetHtml.QueryString.Add("CifContacto", c.CERT_CIF)
            If c.REDUCE_LINKS = "1" Then
                _GetHtml.QueryString.Add("Links", c.REDUCE_LINKS)
            Else
                _GetHtml.QueryString.Add("Links", "0")
            End If
            ' An empty or "0" contract type is sent as "0"; any other value passes through
            ' unchanged.
            If c.CERT_TIPO_CONTRATO = "" Or c.CERT_TIPO_CONTRATO = "0" Then
                _GetHtml.QueryString.Add("TipoContrato", "0")
            Else
                _GetHtml.QueryString.Add("TipoContrato", c.CERT_TIPO_CONTRATO)
            End If

            Dim _Url As String = vvvSMSConfigWS.Servidor & vvvSMSConfigWS.EnviarVerbo

            Using _OpenUrl As IO.Stream = _GetHtml.OpenRead(_Url)           'prepares to open the designated URL
            Dim _SReader As New IO.StreamReader(_OpenUrl)                   'reads data in the stream
            Dim _DownloadedHtml As String = _SReader.ReadToEnd              'dumps all the read data to _DownloadedHtml
            _OpenUrl.Close()                                                'close all the open stuff
            _SReader.Close()
            _SReader.Dispose()

            Return _DownloadedHtml
            End Using
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
            Return ""
        End Try
    End Function

End Class
End Namespace

' Picks where customer sales history comes from based on vvvWSemp. The values "BGR" and "GALVOVEL"
' go to ERP web-service wrappers, and other values go to BCClientes or, for the accumulated
' history, to no source at all. Each lookup first shows a wait notice through AvisoEspera. The
' class also sends an HTTP request to a caller-built URL and returns the response body as text.
Imports NorviNor.CRM.WS


Namespace BC
Public Class BCClientWSManager

#Region "Mostradores"

    ''' <summary>
    ''' vvvWSemp selects the source: "BGR" or "GALVOVEL" use the ERP web services, and any other value
    ''' uses the local database.
    ''' </summary>
    Public Shared Function GetHistorico(ByVal cliente As String) As DataTable
        Select Case vvvWSemp
            Case "BGR"
                AvisoEspera("Obteniendo datos del ERP")
                Return NorviNor.CRM.WS.ClientesWS.BGRCHCliente(cliente)
            Case "GALVOVEL"
                AvisoEspera("Obteniendo datos del ERP")
                Return NorviNor.CRM.WS.WS_GALVOVEL_WS.GALVOVEL_GetHistorico(cliente)
            Case Else
                AvisoEspera("Obteniendo datos...")
                Return BCClientes.GetHistorico(cliente)
        End Select
    End Function
    ''' <summary>
    ''' For any value other than "BGR" or "GALVOVEL" this returns Nothing, so callers must check for it.
    ''' </summary>
    Public Shared Function GetHistoricoAcumulado(ByVal cliente As String) As DataTable
        ' The wait notice appears even when the value leads to Nothing.
        AvisoEspera("Obteniendo datos del ERP")
        Dim DT As DataTable
        Select Case vvvWSemp
            Case "BGR"
                DT = ClientesWS.BGRCH2Cliente(cliente)
            Case "GALVOVEL"
                DT = WS.WS_GALVOVEL_WS.GALVOVEL_GetHistoricoAcum(cliente)
            Case Else
                DT = Nothing
        End Select
        Return DT
    End Function


    ''' <summary>
    ''' peticion is the full request URL, including any query string; any failure returns "", so
    ''' callers cannot tell a failed request from an empty body.
    ''' </summary>
    Public Shared Function InsertEmailEnviado(ByVal peticion As String) As String
        Dim httpRequest As System.Net.HttpWebRequest
        Dim httpResponse As System.Net.HttpWebResponse = Nothing
        Dim streamReader As System.IO.StreamReader = Nothing
        Dim result As String
        Try
            ' This changes a process-wide setting, so every later request in the process is
            ' limited to TLS 1.2.
            System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
            httpRequest = CType(System.Net.WebRequest.Create(peticion), System.Net.HttpWebRequest)
            httpResponse = CType(httpRequest.GetResponse(), System.Net.HttpWebResponse)
            httpResponse = CType(httpRequest.GetResponse(), System.Net.HttpWebResponse)
            streamReader = New IO.StreamReader(httpResponse.GetResponseStream())
            result = streamReader.ReadToEnd()
        Catch
            result = ""
        Finally
            ' Response and reader are closed in Finally, so they are released on both success and
            ' failure.
            If httpResponse IsNot Nothing Then httpResponse.Close()
            If streamReader IsNot Nothing Then streamReader.Dispose()
        End Try
        Return result
    End Function

#End Region
End Class
End Namespace

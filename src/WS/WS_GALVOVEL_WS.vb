' Fetches one customer's history from a web service and turns the text response into a DataTable,
' in a plain and an accumulated form. Each function checks its endpoint setting, installs the
' certificate validation callback, calls the service with a URL built from that endpoint and the
' customer, and passes any non-empty response to the matching converter. Every failure path
' returns Nothing.
Imports NorviNor.CRM.BC


Namespace WS
    Public Class WS_GALVOVEL_WS


        Public Shared Function GALVOVEL_GetHistorico(cliente As String) As DataTable
            Try
                ' A Nothing setting throws on Trim, lands in the Catch and still returns Nothing.
                If vvvURIWSCH.Trim.Length = 0 Then
                    Avisos.Exclamacion("NO SE HA DEFINIDO END URL DEL SERVICIO", "GALVOVEL_GetHistorico")
                    Return Nothing
                End If

                Dim resultado2 As String = ""

                ' The callback is process-wide, so it also governs every later HTTPS request in
                ' the process. It is set before the call so this request uses it.
                System.Net.ServicePointManager.ServerCertificateValidationCallback = (AddressOf galvovel_Validacion.ValidarCertificado)
                resultado2 = ClientesWS.Llamar(ClientesWS.Url(vvvURIWSCH, cliente))


                ' An empty response returns Nothing with no message, unlike a blank endpoint.
                If resultado2.Length > 0 Then
                    Return WS_GALVOVEL_ResponseJSONtoTable.WS_GALVOVEL_Historico(resultado2, cliente)
                End If

                Return Nothing
            Catch ex As Exception
                ' Callers get Nothing here, as they do for no data, so they cannot tell the two
                ' apart.
                MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error Catch in ws_GALVOVEL_WS_GetHistorico")
                Return Nothing
            Finally

            End Try
        End Function

        ''' <summary>
        ''' Same contract as GALVOVEL_GetHistorico, but checks vvvURIWSCH2 and builds the accumulated
        ''' table.
        ''' </summary>
        Public Shared Function GALVOVEL_GetHistoricoAcum(cliente As String) As DataTable
            Try
                If vvvURIWSCH2.Trim.Length = 0 Then
                    Avisos.Exclamacion("NO SE HA DEFINIDO END URL DEL SERVICIO", "GALVOVEL_GetHistoricoAcum")
                    Return Nothing
                End If

                Dim resultado2 As String = ""

                System.Net.ServicePointManager.ServerCertificateValidationCallback = (AddressOf galvovel_Validacion.ValidarCertificado)
                resultado2 = ClientesWS.Llamar(ClientesWS.Url(vvvURIWSCH2, cliente))

                If resultado2.Length > 0 Then
                    Return WS_GALVOVEL_ResponseJSONtoTable.WS_GALVOVEL_HistoricoAcumulado(resultado2, cliente)
                End If

                Return Nothing
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error Catch in WS_GALVOVEL_WS_GetHistorico")
                Return Nothing
            Finally

            End Try
        End Function


    End Class
End Namespace

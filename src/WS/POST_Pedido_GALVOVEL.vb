' Sends one order to a remote web service as JSON and records the outcome. The order is
' serialized, and a timestamped copy is written under the PedidosJSON folder of MiRutaGD. The JSON
' is then posted through ClientesWS.Llamar to the endpoint in vvvURIWSPE. The reply is
' deserialized, and its refPedido, when present, is written back to the VENTAS row matching the
' order's series and number. Every path returns a string beginning with OK or KO, so callers can
' branch on that prefix.
Imports System.Web.Script.Serialization
Imports System.Net
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates
Imports NorviNor.CRM.DTO.DTORequestPedidoGALVOVEL
Imports NorviNor.CRM.DAO
Imports NorviNor.CRM.WS.DTO

Namespace WS
Public Class POST_Pedido_GALVOVEL

    Public Shared Function Enviar(MiPedido As MiPedido) As String


        Try

            ' This check runs before any serialization or file write, so a missing endpoint leaves
            ' no JSON copy behind.
            If vvvURIWSPE = "" Then
                MsgBox("End Point no definido... No se puede enviar el pedido", vbExclamation, "ATENCIÓN: FALTA END POINT WS")
                Return "KO Sin End Point"
            End If

            Dim sResul As String
            Dim sResul2 As String

            ' Serializa el objeto JSON
            Dim MiJSON As String = New JavaScriptSerializer().Serialize(MiPedido)

            Dim postArray = System.Text.Encoding.UTF8.GetBytes(MiJSON)

            ' ***** DEBUG
            ' Guarda copia de lo que se envia
            Dim NomFileJSON As String = MiRutaGD & "PedidosJSON\" & Format(Now, "yyyyMMddHHmmss") & "_" & MiPedido.Cabecera.PedidoSr & "_" & Format(MiPedido.Cabecera.PedidoNr, "000000000") & ".json"
            If Not IO.Directory.Exists(MiRutaGD & "PedidosJSON\") Then IO.Directory.CreateDirectory(MiRutaGD & "PedidosJSON\")
            IO.File.WriteAllText(NomFileJSON, MiJSON & vbCrLf & vbCrLf)

            ' Obtiene text
            Dim MiResult As String = ""

            ' The callback is assigned to the process-wide ServicePointManager, so it also governs
            ' HTTPS calls made afterwards elsewhere in this process.
            ServicePointManager.ServerCertificateValidationCallback = New RemoteCertificateValidationCallback(AddressOf galvovel_Validacion.ValidarCertificado)

            'ENVIO AL WS
            AvisoEspera("Enviando Pedido a ERP")
            MiResult = ClientesWS.Llamar(ClientesWS.Url(vvvURIWSPE, ""), MiJSON)
            GrabarLog("POST_Pedido_GALVOVEL", "CrearActualizarPedido: Response", MiResult)
            AvisoEspera("")

            Dim MiResultado As NorviNor.CRM.WS.DTO.DTOPOSTPedidoResponseGALVOVEL = New JavaScriptSerializer().Deserialize(Of NorviNor.CRM.WS.DTO.DTOPOSTPedidoResponseGALVOVEL)(MiResult)

            ' A reply that deserializes to nothing, or that lacks its response member, falls
            ' through to the generic KO message.
            If Not IsNothing(MiResultado) AndAlso Not IsNothing(MiResultado.response) Then

                ' Any non-zero codResultado counts as KO, but refPedido, when present, is still saved below.
                If MiResultado.response.codResultado <> 0 Then
                    sResul2 = String.Format("KO codResultado:({0}) textoResultado:({1}) refPedido:({2}) ", MiResultado.response.codResultado, MiResultado.response.textoResultado, MiResultado.response.refPedido)
                Else
                    sResul2 = String.Format("OK codResultado:({0}) textoResultado:({1}) refPedido:({2}) ", MiResultado.response.codResultado, MiResultado.response.textoResultado, MiResultado.response.refPedido)
                End If

                If Not IsNothing(MiResultado.response.refPedido) Then
                    ' PedidoNr is inserted unquoted as a number, while refPedido and PedidoSr have
                    ' their single quotes doubled inside the quoted literals.
                    Dim sSql As String = String.Format("UPDATE VENTAS SET PedidoERP='{0}' WHERE PEDIDOSR='{1}' AND PEDIDONR={2}", Replace(MiResultado.response.refPedido.ToString, "'", "''"), Replace(MiPedido.Cabecera.PedidoSr, "'", "''"), MiPedido.Cabecera.PedidoNr.ToString)
                    EjecutaBD(sSql, False)
                End If

                Return sResul2
            Else
                sResul = "KO Error en GambaServiceClient (no identificado)"

                Return sResul
            End If

        Catch ex As Exception
            ' Any exception, including a failed JSON copy write or a failed deserialization, is
            ' returned as a KO string instead of being rethrown.
            Return "KO Error Catch en GambaServiceClient: " & ex.Message
        End Try


    End Function


End Class
End Namespace

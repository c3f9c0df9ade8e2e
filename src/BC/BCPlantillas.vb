' Picks the email template file name and the subject line for an order or appointment
' confirmation. Both template functions ask CompruebaSiHayPlantilla for a file named after the
' result and fall back to a fixed default name. AsuntoSegunResultado builds a default subject,
' then swaps in a configured one keyed by the result code.
Namespace BC
Public Class BCPlantillas
    Public Shared Function PlantillaPedidoSegunResultado(ByVal resultado As String) As String
        Dim def As String = "Confirmacion Pedido.txt"
        If NoNulos(resultado) = "" Then
            Return def
        End If

        ' Runs only for a non-empty result; a "" from the lookup means no matching file exists, so
        ' the default below is returned.
        Dim res As String = CompruebaSiHayPlantilla(resultado)
        If res <> "" Then Return res

        Return def
    End Function

    Public Shared Function PlantillaCitaSegunResultado(ByVal resultado As String) As String
        Dim def As String = "Confirmacion cita.txt"
        If NoNulos(resultado) = "" Then
            Return def
        End If

        Dim res As String = CompruebaSiHayPlantilla(resultado)
        If res <> "" Then Return res

        Return def
    End Function

    Public Shared Function AsuntoSegunResultado(ByVal resultado As String, ByVal codresultado As String, ByVal tipo As String, ByVal fecha As String, ByVal sr As String, ByVal numero As Long) As String
        Dim res As String

        If tipo = "L" Then
            res = MiNombreCial & " / Confirmación de Cita " & fecha
        Else
            res = MiNombreCial & " / Confirmación de Pedido " & sr & " " & numero
        End If

        ' The result is only tested for emptiness; codresultado alone keys the lookup, so "7"
        ' reads parameter "AsuntoR|7".
        If NoNulos(resultado) = "" Or NoNulos(codresultado) = "" Then Return res

        Dim asu As String = NoNulos(Base.LeeParametro(String.Format("AsuntoR|{0}", codresultado), "S"))
        If asu <> "" Then
            ' Placeholders are replaced literally; with sr "A" and numero 15, "{sr}-{num}" becomes
            ' "A-15".
            asu = asu.Replace("{emp}", MiNombreCial)
            asu = asu.Replace("{fecha}", fecha)
            asu = asu.Replace("{sr}", sr)
            asu = asu.Replace("{num}", CStr(numero))
            Return asu
        End If

        Return res
    End Function

    Public Shared Function CompruebaSiHayPlantilla(ByVal resultado As String) As String
        ' Spaces are removed first, so "Venta Cerrada" looks for "VentaCerrada.html" and then
        ' "VentaCerrada.txt". The .html file wins when both exist, and only the bare file name is
        ' returned, not the path.
        resultado = resultado.Replace(" ", String.Empty)
        Dim electEMail As String = String.Format("{0}PlantillasEmails\{1}", MiRutaAplicacion, resultado)
        If System.IO.File.Exists(electEMail & ".html") Then
            Return System.IO.Path.GetFileName(electEMail & ".html")
        ElseIf System.IO.File.Exists(electEMail & ".txt") Then
            Return System.IO.Path.GetFileName(electEMail & ".txt")
        End If

        Return ""
    End Function
End Class
End Namespace

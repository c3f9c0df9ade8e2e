' Reads application settings from the PARAMETRICA key/value table and a Configuracion row through
' shared data-access helpers, then returns those values or copies them into shared global
' variables. Each shared function works independently, and the DataTables they query are disposed
' once read. The functions cover a purchase-cart check against an encrypted stored value,
' action-button settings filtered by user, and a column's maximum length from information_schema.
Imports NorviNor.CRM.Utils
Imports NorviNor.CRM.Definiciones.Definiciones

Namespace DAO
Public Class DAOConfiguracion
    ''' <summary>
    ''' Returns True only when the encrypted form of "licencia-carro" exactly equals the stored
    ''' CARRO_COMPRA value. For example, licencia "L1" and carro "C2" encrypt the text "L1-C2".
    ''' </summary>
    Public Shared Function ControlCarroCompra(_licencia As String, _carro As String) As Boolean
        Dim s As String = _licencia & "-" & _carro
        Dim s1, s2, s3 As String

        s1 = CriptoUtil.Encriptar(s)
        s2 = s1
        s3 = modAccesoDatos.LeeCampo(String.Format("clave='{0}'", "CARRO_COMPRA"), "PARAMETRICA", "VALOR")


        If s2 = s3 Then
            Return True
        End If
        Return False
    End Function
    Public Shared Function MostrarVencidas() As Boolean
        Dim dtUsu As New DataTable
        Dim sSql As String
        Dim mostrar As Boolean
        ' An empty connection string runs CompruebaRegistro before the query, which needs that
        ' step first.
        If strConexion = "" Then
            CompruebaRegistro(vvvIsInbound)
        End If

        sSql = "select MostrarVencidas " _
        & " from Configuracion where id=1"
        dtUsu = modFunciones.ObtenerDatos(sSql)
        ' When no Configuracion row has id=1, the result is False.
        If dtUsu.Rows.Count > 0 Then
            mostrar = NoNulosBool(dtUsu.Rows(0)("MostrarVencidas"))
        Else
            mostrar = False
        End If
        dtUsu.Dispose()
        Return mostrar

    End Function
    Public Shared Function GetParametricaString(_clave As String) As String
        Dim sValor As String = ""
        sValor = NoNulos(modAccesoDatos.LeeCampo(String.Format("clave='{0}'",
                    _clave), "PARAMETRICA", "VALOR"))
        Return sValor
    End Function
    ''' <summary>
    ''' Saves the on/off text in the application's settings under section Avisos, key Activos.
    ''' </summary>
    Public Shared Function OnOffAdv(onoff As String) As String

        SaveSetting(vvvAplicacion, "Avisos", "Activos", onoff)

    End Function
    Public Shared Function GetConfBotonesAcciones() As String
        ' función que obtine los datos de los botones de las
        ' acciones. Los botones en la parametrica tienen el prefijo
        ' AccBtnX y los datos se almacenan en el campo VALOR delimitado
        ' por pipe con el formato Label|Texto|color

        Dim dtView As DataTable
        Try
            ' The LIKE pattern matches any key that starts with AccBtn, such as AccBtn12, but only
            ' AccBtn1 to AccBtn5 are used below.
            Dim sSql = String.Format("select * from Parametrica where " & _
                                     "Clave like 'AccBtn%'")
            dtView = ObtenerDatos(sSql)
            If dtView.Rows.Count > 0 Then
                For Each row As DataRow In dtView.Rows
                    Dim val As String
                    val = NoNulos(row("Clave"))
                    ' Keys have the form button|user, so "AccBtn2|*" splits into AccBtn2 and * and
                    ' applies to every user. A key without a pipe is skipped.
                    Dim dbClave() As String = val.Split("|")
                    If dbClave.Length > 1 Then
                        If dbClave(1) = "*" Or dbClave(1) = vvvUsuCampana Then
                            ' es para todos los usuarios o para el usuario actual
                            val = NoNulos(row("Valor"))
                            Dim dbValor() As String = val.Split("|")
                            ' The value needs exactly three parts. For example, "Ok|Send|Red" sets
                            ' label Ok, text Send and color Red, and any other count leaves the
                            ' globals unchanged.
                            If dbValor.Length = 3 Then

                                ' When several rows match the same button, the last row read
                                ' overwrites the values from earlier rows.
                                Select Case dbClave(0)
                                    Case "AccBtn1"
                                        vvvAccBtnL1 = dbValor(0)
                                        vvvAccBtnT1 = dbValor(1)
                                        vvvAccBtnC1 = dbValor(2)
                                    Case "AccBtn2"
                                        vvvAccBtnL2 = dbValor(0)
                                        vvvAccBtnT2 = dbValor(1)
                                        vvvAccBtnC2 = dbValor(2)
                                    Case "AccBtn3"
                                        vvvAccBtnL3 = dbValor(0)
                                        vvvAccBtnT3 = dbValor(1)
                                        vvvAccBtnC3 = dbValor(2)
                                    Case "AccBtn4"
                                        vvvAccBtnL4 = dbValor(0)
                                        vvvAccBtnT4 = dbValor(1)
                                        vvvAccBtnC4 = dbValor(2)
                                    Case "AccBtn5"
                                        vvvAccBtnL5 = dbValor(0)
                                        vvvAccBtnT5 = dbValor(1)
                                        vvvAccBtnC5 = dbValor(2)
                                    Case Else
                                        ' no se hace nada más

                                End Select

                            End If
                        End If
                    End If
                Next
            End If

        Catch ex As Exception
            ' Errors are logged and not rethrown, so globals assigned before the failure keep
            ' their new values.
            GrabarLog("DAOConfiguracion", "Catch:GetConfBotonesAcciones", ex.Message)
        Finally
            If Not IsNothing(dtView) Then
                dtView.Dispose()
            End If
        End Try

    End Function
    Public Shared Function GetAnchoCampoTabla(tabla As String, campo As String) As Long
        Dim dtView As DataTable
        Dim sSql As String
        Dim _anchoMax As Long = 0
        Try
            ' Reads every column of the table and matches the name in code, ignoring case.
            sSql = "Select  column_name as campo,character_maximum_length as L from information_schema.columns WHERE TABLE_NAME="
            sSql = sSql & preTexto(tabla)
            dtView = ObtenerDatos(sSql)
            If dtView.Rows.Count > 0 Then
                For r = 0 To dtView.Rows.Count - 1
                    sSql = dtView.Rows(r)("campo")
                    If sSql.ToUpper = campo.ToUpper Then
                        ' When no column name matches, the width stays 0.
                        _anchoMax = NoNulosN(dtView.Rows(r)("L"))
                    End If
                Next
            End If
            Return _anchoMax
        Catch ex As Exception
            ' After a logged error the Return in Try is skipped, so the function ends with the
            ' Long default of 0.
            GrabarLog("DAOConfiguracion", "Catch: GetAnchoCampo", ex.Message)
        Finally
            If Not IsNothing(dtView) Then
                dtView.Dispose()
            End If
        End Try

    End Function
End Class
End Namespace

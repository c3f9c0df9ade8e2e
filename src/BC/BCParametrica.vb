' Works with the Parametrica table: a pass-through for its CRUD operation, defaults for inbound
' calls, and a check that call recording is configured. The inbound defaults come from a
' pipe-separated parameter, with the current user's campaign, list and code as fallbacks. The
' recording check reads a file|section|key entry and verifies that the key points to an existing
' directory. The result is a status code, which the Boolean overload turns into a message box.
Imports NorviNor.CRM.BC
Imports NorviNor.CRM.DAO
Imports System.IO

Namespace BC
Public Class BCParametrica
    Public Shared Function Parametrica_CRUD(ByVal operacion As String, ByVal clave As String, ByVal valor As String, ByVal valorbool As Boolean, ByVal valornum As Long) As String
        Return DAOParametrica.Parametrica_CRUD(operacion, clave, valor, valorbool, valornum)
    End Function
    ''' <summary>
    ''' Parses CONFIG-INBOUND as campaign|list|operator|action|result; empty or "*" in the first
    ''' three fields takes the user's values. Fields the value lacks keep the caller's input unless
    ''' it is empty. For example, "C1|*||LL" gives C1, the user's list, the user's code, LL, and NA
    ''' for an empty result. Errors are logged and shown.
    ''' </summary>
    Public Shared Sub Parametrica_GetConfInbound(ByRef campana As String, ByRef lista As String, ByRef operador As String, _
                                                 ByRef accion As String, ByRef resultado As String)
        Try
            Dim cfg As String = NoNulos(Base.LeeParametro("CONFIG-INBOUND", "S"))
            ' The user must be loaded before CargarCampanaListaColaborador and the fallbacks below
            ' read vvvUsu.
            If IsNothing(vvvUsu) Or vvvUsu = "" Then
                LeerConfiguracionUSU(False)
            End If
            modAccesoDatos.CargarCampanaListaColaborador(vvvUsu)
            If cfg.Length > 0 Then
                Dim wempresas = cfg.Split("|")
                If wempresas.Length >= 1 Then campana = wempresas(0)
                If wempresas.Length >= 2 Then lista = wempresas(1)
                If wempresas.Length >= 3 Then operador = wempresas(2)
                If wempresas.Length >= 4 Then accion = wempresas(3)
                If wempresas.Length >= 5 Then resultado = wempresas(4)
                If campana = "" Or campana = "*" Then campana = vvvUsuCampana
                If lista = "" Or lista = "*" Then lista = vvvUsuLista
                If operador = "" Or operador = "*" Then operador = vvvUsu
                If accion = "" Then accion = "TI"
                If resultado = "" Then resultado = "NA"
            Else
                campana = vvvUsuCampana
                lista = vvvUsuLista
                operador = vvvUsu
                accion = "TI"
                resultado = "NA"
            End If
        Catch ex As Exception
            GrabarLog("BCParametrica", "Parametrica_GetConfInbound", ex.Message)
            Avisos.Exclamacion(ex.Message, "Parametrica_GetConfInbound")
        End Try
    End Sub
    ''' <summary>
    ''' A missing entry ("NOC") counts as valid alongside "OK|OK"; any other code is shown and
    ''' yields False.
    ''' </summary>
    Public Shared Function ParametricaCheckValidConfigRecorgCalls(ByVal operador As String) As Boolean


        Dim cfgRC As String = ParametricaCheckValidConfigRecorgCalls(operador, "")
        If cfgRC = "OK|OK" Or cfgRC = "NOC" Then
            Return True
        Else
            MsgBox(String.Format("Configuración incorrecta ({0}). Solicite soporte", cfgRC), vbOKOnly + MsgBoxStyle.Critical, "CONFIGURACIÓN DE GRABACIONES")
            Return False
        End If
    End Function
    Public Shared Function ParametricaCheckValidConfigRecorgCalls(ByVal operador As String, ByVal noseusa As String) As String
        '1. Existe entrada en Parametrica
        Dim sql As String = String.Format("Select Clave,Valor from Parametrica where clave='RecordCallsActive|{0}' or clave='RecordCallsActive|*'", Replace(operador, "'", "''"))
        Dim dtpr As New DataTable, val As String = ""
        dtpr = ObtenerDatos(sql)
        sql = ""
        If dtpr.Rows.Count > 0 Then
            '31/03/2022 ahora puede alcanzar todos lo operadores con el *
            If dtpr.Rows.Count > 1 Then
                For r = 0 To dtpr.Rows.Count - 1
                    If NoNulos(dtpr.Rows(r).Item("Clave")) = $"RecordCallsActive|{operador}" Then
                        val = NoNulos(dtpr.Rows(r).Item("Valor"))
                    End If
                Next
            Else
                val = NoNulos(dtpr.Rows(0).Item("Valor"))
            End If

        Else
            Return "NOC"
        End If
        If val = "" Then Return "NVC"
        Dim par() = val.Split("|")
        '2. El primer parametro es un fichero de configuración

        If par.Length <> 3 Then Return "ERC"
        Dim fc_cfg As String = par(0), ct_cfg As String = par(1), pv_cfg As String = par(2)
        If Not compruebaFichero(fc_cfg) Then Return "FNF|" & fc_cfg

        Dim sr As StreamReader
        sr = My.Computer.FileSystem.OpenTextFileReader(fc_cfg)
        Dim encontrado As Boolean = False, fila As String = ""
        Dim dir As String = ""
        '3. El fichero contiene la línea de sección indicada y la ruta valida
        While Not sr.EndOfStream
            fila = sr.ReadLine
            ' The section line may appear anywhere in the file. The key matches by containment on
            ' any line, and the last such line sets dir. "PATH=X" gives "OK" only if directory X
            ' exists.
            If fila.Trim.ToUpper = ct_cfg.Trim.ToUpper Then encontrado = True
            If fila.Trim.ToUpper.Contains(pv_cfg.Trim.ToUpper) Then
                par = fila.Split("=")
                If par.Length <> 2 Then
                    dir = "NO2"
                Else
                    If compruebaDirectorio(par(1)) Then
                        dir = "OK"
                    Else
                        dir = "KO"
                    End If
                End If
            End If
        End While
        sr.Close() : sr.Dispose()
        ' A missing section gives "KO|KO" regardless of dir. A found section with the key never
        ' seen also gives "OK|KO".
        If encontrado And dir = "OK" Then
            Return "OK|OK"
        ElseIf encontrado And dir <> "OK" Then
            Return "OK|KO"
        Else
            Return "KO|KO"
        End If

    End Function
End Class
End Namespace

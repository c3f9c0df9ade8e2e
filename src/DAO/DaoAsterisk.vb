' Keeps the predictive-dialer settings for Asterisk and for the dialer campaign as pipe-delimited
' strings in two parametric entries, and converts them to and from typed objects. Each writer
' joins fields in a fixed order and the matching reader assigns them by the same positions, so
' both sides of a pair must change together. The secret field is encrypted on write and decrypted
' on read. Comma-separated queue and extension fields are also expanded into lists.
Imports System.Collections.Generic
Imports System.Linq
Imports NorviNor.CRM.DTO
Imports NorviNor.CRM.DAO
Namespace DAO
Public Class DaoAsterisk
    ''' <summary>
    ''' Reads the AsteriskConfig entry. An absent entry or an empty value both return a new object
    ''' with IdParametrica 0 and nothing else set.
    ''' </summary>
    Public Shared Function GetConfig() As AsteriskConfig
        Dim ac As New AsteriskConfig
        Dim resultado As Model.Parametrica
        resultado = DAOParametrica.GetValueByKeyReturnParametrica("AsteriskConfig", "S")

        If resultado.Id = 0 Or resultado.Valor = "" Then
            ac.IdParametrica = 0
            Return ac
        End If

        ' Positions are fixed: 0 server, 1 user, 2 encrypted secret, 3 timeout, then async, base
        ' channel, context, exten, dial mode, priority, queues, MaxCallsWaiting, MaxTimeWainting,
        ' AMI host, and AMI port at 14. A field containing "|" would shift every later field.
        Dim listParam() As String = resultado.Valor.Split("|")


        ac.Server = IIf(listParam.Length > 0, listParam(0), "")
        ac.UserName = IIf(listParam.Length > 1, listParam(1), "")
        ac.Secret = IIf(listParam.Length > 2, listParam(2), "")
        ' The third field is stored encrypted by InsertUpdateAsterisConfig, so it is passed
        ' through NoNulos and then decrypted here.
        ac.Secret = NorviNor.CRM.Utils.CriptoUtil.Desencriptar(NoNulos(ac.Secret))
        ac.Timeout = IIf(listParam.Length > 3, listParam(3), "")
        ac.Async = IIf(listParam.Length >= 5, listParam(4), "")
        ac.BaseChannel = IIf(listParam.Length >= 6, listParam(5), "")
        ac.Context = IIf(listParam.Length >= 7, listParam(6), "")
        ac.Exten = IIf(listParam.Length >= 8, listParam(7), "")
        ac.DialMode = IIf(listParam.Length >= 9, listParam(8), "")
        ac.Priority = IIf(listParam.Length >= 10, listParam(9), "")
        ac.Queues = IIf(listParam.Length >= 11, listParam(10), "")
        ac.MaxCallsWaiting = IIf(listParam.Length >= 12, listParam(11), "")
        ac.MaxTimeWainting = IIf(listParam.Length >= 13, listParam(12), "")
        ac.AmiHost = IIf(listParam.Length >= 14, listParam(13), "")
        ac.AmiPort = IIf(listParam.Length >= 15, listParam(14), "")
        ' Queues. Pasamos la cadena ("queues1,queue2")  a List<string>

        If Not String.IsNullOrEmpty(ac.Queues) Then
            ' QueuesList is set from every queue in the setting, a single queue included.
            ' A single queue gives a list with one item.
            If ac.Queues.Length > 0 Then
                ' Example: "ventas,soporte" gives a two-item list. A queue name containing a comma
                ' would be split into two entries.
                ac.QueuesList = ac.Queues.Split(",").ToList
            End If
        End If


        Return ac

    End Function

    ''' <summary>
    ''' Reads the AsteriskCampana entry. Unlike GetConfig, only a zero Id returns early, so an empty
    ''' value is still split and mapped.
    ''' </summary>
    Public Shared Function GetConfigCampana() As AsteriskCampana
        Dim ac As New AsteriskCampana
        Dim resultado As Model.Parametrica
        resultado = DAOParametrica.GetValueByKeyReturnParametrica("AsteriskCampana", "S")

        If resultado.Id = 0 Then
            ac.IdParametrica = 0
            Return ac
        End If

        ' Seventeen positions: Campana, Lista, Intentos, Desde, Hasta, start hours HoraI1 to
        ' HoraI4 at 5 to 8, end hours HoraF1 to HoraF4 at 9 to 12, and extension groups Extens1 to
        ' Extens4 at 13 to 16.
        Dim listParam() As String = resultado.Valor.Split("|")


        ac.Campana = IIf(listParam.Length >= 1, listParam(0), "")
        ac.Lista = IIf(listParam.Length >= 2, listParam(1), "")
        ac.Intentos = IIf(listParam.Length >= 3, listParam(2), "")
        ac.Desde = IIf(listParam.Length >= 4, listParam(3), "")
        ac.Hasta = IIf(listParam.Length >= 5, listParam(4), "")
        ac.HoraI1 = IIf(listParam.Length >= 6, listParam(5), "")
        ac.HoraI2 = IIf(listParam.Length >= 7, listParam(6), "")
        ac.HoraI3 = IIf(listParam.Length >= 8, listParam(7), "")
        ac.HoraI4 = IIf(listParam.Length >= 9, listParam(8), "")
        ac.HoraF1 = IIf(listParam.Length >= 10, listParam(9), "")
        ac.HoraF2 = IIf(listParam.Length >= 11, listParam(10), "")
        ac.HoraF3 = IIf(listParam.Length >= 12, listParam(11), "")
        ac.HoraF4 = IIf(listParam.Length >= 13, listParam(12), "")
        ac.Extens1 = IIf(listParam.Length >= 14, listParam(13), "")
        ac.Extens2 = IIf(listParam.Length >= 15, listParam(14), "")
        ac.Extens3 = IIf(listParam.Length >= 16, listParam(15), "")
        ac.Extens4 = IIf(listParam.Length >= 17, listParam(16), "")

        If Not String.IsNullOrEmpty(ac.Extens1) Then
            ' As with the queues, a list is built from every extension, a single one
            ' included. The same applies to the three blocks below.
            If ac.Extens1.Length > 0 Then
                ac.Extens1List = ac.Extens1.Split(",").ToList
            End If
        End If
        If Not String.IsNullOrEmpty(ac.Extens2) Then
            If ac.Extens2.Length > 0 Then
                ac.Extens2List = ac.Extens2.Split(",").ToList
            End If
        End If
        If Not String.IsNullOrEmpty(ac.Extens3) Then
            If ac.Extens3.Length > 0 Then
                ac.Extens3List = ac.Extens3.Split(",").ToList
            End If
        End If
        If Not String.IsNullOrEmpty(ac.Extens4) Then
            If ac.Extens4.Length > 0 Then
                ac.Extens4List = ac.Extens4.Split(",").ToList
            End If
        End If


        Return ac

    End Function

    ''' <summary>
    ''' Builds the 15-field value in the exact order GetConfig reads it, with every field passed
    ''' through NoNulos. The Id copied from IdParametrica is sent with the entry, so a config loaded
    ''' from an absent entry carries 0.
    ''' </summary>
    Public Shared Function InsertUpdateAsterisConfig(ByVal ac As AsteriskConfig) As String
        Dim p As New Parametrica
        Dim valor As String = ""
        ' Formatemos el ValorParametrica:
        p.Clave = "AsteriskConfig"
        p.Id = ac.IdParametrica
        valor &= NoNulos(ac.Server)
        valor &= "|" & NoNulos(ac.UserName)
        ' Encrypted here and decrypted in GetConfig. Changing either side alone breaks the round
        ' trip of the secret.
        valor &= "|" & NorviNor.CRM.Utils.CriptoUtil.Encriptar(NoNulos(ac.Secret))
        valor &= "|" & NoNulos(ac.Timeout)
        valor &= "|" & NoNulos(ac.Async)
        valor &= "|" & NoNulos(ac.BaseChannel)
        valor &= "|" & NoNulos(ac.Context)
        valor &= "|" & NoNulos(ac.Exten)
        valor &= "|" & NoNulos(ac.DialMode)
        valor &= "|" & NoNulos(ac.Priority)
        valor &= "|" & NoNulos(ac.Queues)
        valor &= "|" & NoNulos(ac.MaxCallsWaiting)
        valor &= "|" & NoNulos(ac.MaxTimeWainting)
        valor &= "|" & NoNulos(ac.AmiHost)
        valor &= "|" & NoNulos(ac.AmiPort)
        p.Valor = valor
        p.Descripcion = "Configuración Asterisk para marcado predictivo"
        Return DAOParametrica.InsertUpdate(p, "S")
    End Function

    ''' <summary>
    ''' Writes the 17 campaign fields in the order GetConfigCampana reads them. Extension groups are
    ''' stored as their comma strings; the derived lists are not written.
    ''' </summary>
    Public Shared Function InsertUpdateAsterisCampana(ByVal ac As AsteriskCampana) As String
        Dim p As New Parametrica
        Dim valor As String = ""
        ' Formatemos el ValorParametrica:
        p.Clave = "AsteriskCampana"
        p.Id = ac.IdParametrica
        valor &= NoNulos(ac.Campana)
        valor &= "|" & NoNulos(ac.Lista)
        valor &= "|" & NoNulos(ac.Intentos)
        valor &= "|" & NoNulos(ac.Desde)
        valor &= "|" & NoNulos(ac.Hasta)
        valor &= "|" & NoNulos(ac.HoraI1)
        valor &= "|" & NoNulos(ac.HoraI2)
        valor &= "|" & NoNulos(ac.HoraI3)
        valor &= "|" & NoNulos(ac.HoraI4)
        valor &= "|" & NoNulos(ac.HoraF1)
        valor &= "|" & NoNulos(ac.HoraF2)
        valor &= "|" & NoNulos(ac.HoraF3)
        valor &= "|" & NoNulos(ac.HoraF4)
        valor &= "|" & NoNulos(ac.Extens1)
        valor &= "|" & NoNulos(ac.Extens2)
        valor &= "|" & NoNulos(ac.Extens3)
        valor &= "|" & NoNulos(ac.Extens4)
        p.Valor = valor
        p.Descripcion = "Configuración Campaña para marcado predictivo"
        Return DAOParametrica.InsertUpdate(p, "S")
    End Function

End Class
End Namespace

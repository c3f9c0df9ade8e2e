' Fills a PREDICTIVA_LISTAS record with defaults for a new campaign list: first round, a date
' range of today only, four attempts, empty time slots and zeroed counters. Only the campaign,
' list and contact counts come from the caller.
Namespace BC
Public Class BCPredictivasListas
    Public Shared Sub SetNew(ByRef vPredictiva_listas As PREDICTIVA_LISTAS, ByVal vcampana As String, ByVal vlista As String, ByVal vcontactos As Long, ByVal vcontactados As Long)

        Dim i As PREDICTIVA_LISTAS = vPredictiva_listas

        i.ID_LISTA = 0
        i.RONDA = 1
        i.CAMPANA = vcampana
        i.LISTA = vlista
        ' Taking the date part drops the time of day, so DESDE and HASTA both hold today.
        i.DESDE = Now.Date
        i.HASTA = Now.Date
        i.INTENTOS = 4
        ' Each of the four slots, T1 to T4, has DESDE, HASTA and EXTENS text fields, and all of
        ' them start empty.
        i.T1_DESDE = ""
        i.T1_HASTA = ""
        i.T1_EXTENS = ""
        i.T2_DESDE = ""
        i.T2_HASTA = ""
        i.T2_EXTENS = ""
        i.T3_DESDE = ""
        i.T3_HASTA = ""
        i.T3_EXTENS = ""
        i.T4_DESDE = ""
        i.T4_HASTA = ""
        i.T4_EXTENS = ""
        i.MAX_CALLS_COLA = 4
        i.MAX_TIEMPO_ESPERA = 5
        i.CONTACTOS = vcontactos
        i.CONTACTADOS = vcontactados
        ' Every statistic from SR down to MAX_CALL_PARALLEL starts at zero; CONTACTOS and
        ' CONTACTADOS above are the only counts taken from the caller.
        i.SR = 0
        i.ATENDIDOS_SIN_ESPERA = 0
        i.EN_COLA = 0
        i.ABANDONOS_COLA = 0
        i.ATENDIDOS_COLA = 0
        i.ATENDIDOS_TOTALES = 0
        i.VENTAS = 0
        i.LEADS = 0
        i.AGENDADOS_SR = 0
        i.AGENDADOS_ABANDONOS = 0
        i.AGENDADOS_OCUPADO = 0
        i.NO_INTERESA = 0
        i.ERROR_NUMERO = 0
        i.ERROR_FAX = 0
        i.ROBINSON = 0
        i.T_MEDIO_ENTRE_LLAMADAS = 0
        i.T_MEDIO_ESPERA = 0
        i.T_MEDIO_LLAMADA = 0
        i.T_MEDIO_VENTA = 0
        i.T_MEDIO_LEAD = 0
        i.T_MEDIO_VOLVER_LLAMAR = 0
        i.T_MEDIO_NO = 0
        i.MAX_CALL_PARALLEL = 0
        i.VIEW_STATE = True

    End Sub
End Class
End Namespace

' Plain classes made only of auto-implemented properties, with no methods, validation or shared
' state, so they only carry values between whatever code fills and reads them. In each class the
' first property is a non-nullable Long and most of the other value-type properties are nullable,
' so an unset value reads as Nothing rather than zero.
Namespace Model
Public Class PREDICTIVA_LISTAS
    ''' <summary>
    ''' The only non-nullable member here, so it defaults to 0 when not assigned.
    ''' </summary>
    Public Property PRE_LISTAS_ID As Long
    Public Property ID_LISTA As Long?
    Public Property CAMPANA As String
    Public Property LISTA As String
    Public Property DESDE As DateTime?
    Public Property HASTA As DateTime?
    Public Property INTENTOS As Short?
    ''' <summary>
    ''' The four T1 to T4 groups store their DESDE, HASTA and EXTENS values as String, so no time or
    ''' number parsing happens in this class and bad formats are not caught here.
    ''' </summary>
    Public Property T1_DESDE As String
    Public Property T1_HASTA As String
    Public Property T1_EXTENS As String
    Public Property T2_DESDE As String
    Public Property T2_HASTA As String
    Public Property T2_EXTENS As String
    Public Property T3_DESDE As String
    Public Property T3_HASTA As String
    Public Property T3_EXTENS As String
    Public Property T4_DESDE As String
    Public Property T4_HASTA As String
    Public Property T4_EXTENS As String
    Public Property MAX_CALLS_COLA As Integer?
    Public Property MAX_TIEMPO_ESPERA As Integer?
    ''' <summary>
    ''' Counters and averages are Long?, so a count of zero and a missing count stay
    ''' distinguishable; callers must check HasValue before doing arithmetic.
    ''' </summary>
    Public Property CONTACTOS As Long?
    Public Property CONTACTADOS As Long?
    Public Property SR As Long?
    Public Property ATENDIDOS_SIN_ESPERA As Long?
    Public Property EN_COLA As Long?
    Public Property ABANDONOS_COLA As Long?
    Public Property ATENDIDOS_COLA As Long?
    Public Property ATENDIDOS_TOTALES As Long?
    Public Property VENTAS As Long?
    Public Property LEADS As Long?
    Public Property AGENDADOS_SR As Long?
    Public Property AGENDADOS_ABANDONOS As Long?
    Public Property AGENDADOS_OCUPADO As Long?
    Public Property NO_INTERESA As Long?
    Public Property ERROR_NUMERO As Long?
    Public Property ERROR_FAX As Long?
    Public Property ROBINSON As Long?
    Public Property T_MEDIO_ENTRE_LLAMADAS As Long?
    Public Property T_MEDIO_ESPERA As Long?
    Public Property T_MEDIO_LLAMADA As Long?
    Public Property T_MEDIO_VENTA As Long?
    Public Property T_MEDIO_LEAD As Long?
    Public Property T_MEDIO_VOLVER_LLAMAR As Long?
    Public Property T_MEDIO_NO As Long?
    Public Property RONDA As Short?
    Public Property MAX_CALL_PARALLEL As Integer?
    Public Property VIEW_STATE As Boolean?
End Class

Public Class PREDICTIVA_OPE
    Public Property PREDICTIVA_OPE_ID As Long
    Public Property PREDICTIVA_OPE_USU As String
    Public Property PREDICTIVA_OPE_TEL As String
    ''' <summary>
    ''' Holds the list identifier as a nullable Long, so a row need not reference any list.
    ''' </summary>
    Public Property PREDICTIVA_OPE_IDLISTA As Long?
    Public Property PREDICTIVA_OPE_STATUS As String
    Public Property PREDICTIVA_OPE_FECHA As DateTime?
    Public Property PREDICTIVA_OPE_IDACCION As Long?
    Public Property PREDICTIVA_CALLS_ID As Long?
    Public Property PREDICTIVA_CALLS_CHANNEL As String
End Class

Public Class PREDICTIVA_QUEUES
    Public Property PREDICTIVA_QUEUES_ID As Long
    Public Property QUEUE As String
    ''' <summary>
    ''' COUNT is Integer?, so Nothing means no count was set, unlike an explicit 0.
    ''' </summary>
    Public Property COUNT As Integer?
    Public Property DATE_UPDATE As DateTime?
    Public Property CHANNEL As String
    Public Property UNIQUEID As String
End Class
End Namespace

' Carries one row of values as plain auto-properties with no logic, so a total such as ViajeTotal
' is stored as given and is not computed from IdaTotal, TareaTotal and VueltaTotal.
Namespace Model
Public Class Intervenciones
    Public Property IDCaso As String
    Public Property IDtarea As String
    Public Property Ingeniero As String
    Public Property Service As String
    Public Property Cliente As String
    Public Property Zona As String
    Public Property DiaInicio As Date?
    Public Property DiaFinal As DateTime?
    ''' <summary>
    ''' IdaInicio, TareaInicio, TareaFinal and VueltaFinal are Strings while the totals are numbers,
    ''' so any arithmetic on them needs parsing first.
    ''' </summary>
    Public Property IdaInicio As String
    ''' <summary>
    ''' IdaTotal is Single while the other totals are Double, so sums that mix them widen to Double.
    ''' </summary>
    Public Property IdaTotal As Single?
    Public Property TareaInicio As String
    Public Property TareaFinal As String
    Public Property TareaTotal As Double?
    Public Property VueltaFinal As String
    Public Property VueltaTotal As Double?
    Public Property ViajeTotal As Double?
    Public Property Comida As Double?
    Public Property TiempoFra As Double?
    Public Property Guardia As Boolean?
    Public Property Motivo As String
    Public Property Tipo As String
    Public Property Nota As String
    ''' <summary>
    ''' ID is a non-nullable Integer and reads 0 until set, unlike the String IDCaso and IDtarea.
    ''' </summary>
    Public Property ID As Integer
    Public Property NSerie As String
    Public Property Modelo As String
    Public Property SLA As String
    Public Property Recibido As Date?
    Public Property CZ As String
    Public Property DHInicioT As DateTime?
    Public Property DHLlegada As DateTime?
    Public Property nFra As String
    Public Property Respuesta As Single?
    Public Property Fichero As String
    ''' <summary>
    ''' DELETED is Boolean?, so it can be True, False or Nothing.
    ''' </summary>
    Public Property DELETED As Boolean?
End Class
End Namespace

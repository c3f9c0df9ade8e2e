Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data
Imports Google.Apis.Calendar.v3
Imports Google.Apis.Calendar.v3.Data
Imports Google.Apis.Auth.OAuth2
Imports Google.Apis.Services
Imports System.Security.Cryptography
Imports Google.Apis.Auth
Imports System.util
Imports System.Net.Http.Headers
Imports Microsoft.Office.Interop
Imports Google.Apis.Sheets.v4
Imports NorviNor

Partial Public Class frmAccionesDetalle
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' CallInboundID is a 64-bit Long while CallID is a 32-bit Integer, so an ID above
    ''' 2,147,483,647 fits only the first; converting such a value into CallID raises
    ''' OverflowException.
    ''' </summary>
    Public CallInboundID As Long
    Public CallID As Integer
    Public IdPredictivaOpe As Long
    Public vChanel As String
    Public vPredictivaOpeId As Long
    ''' <summary>
    ''' These Public fields can be set by any caller, typically before the form is shown; until then
    ''' Booleans read False, numbers read 0 and vChanel reads Nothing.
    ''' </summary>
    Public IsModal As Boolean

    ''' <summary>
    ''' String fields start as Nothing, so calling an instance method such as Trim on them before
    ''' assignment throws NullReferenceException.
    ''' </summary>
    Private TelefonoActual As String
    Private vMiExt As String

    Private vTarjetaNueva As Boolean, vCuentaNueva As Boolean

    ''' <summary>
    ''' Holds Nothing until a CalendarService instance is assigned, so any calendar call made
    ''' earlier fails.
    ''' </summary>
    Private service As CalendarService

    ''' <summary>
    ''' Chrono is Nothing until a Stopwatch is assigned, so timing calls made earlier would throw.
    ''' </summary>
    Private SWProcesoInicial As Boolean

    Private vMarcar As Boolean
    Private vSalir As Boolean

    ''' <summary>
    ''' The amount and commission fields are Double and start at 0 until assigned.
    ''' </summary>
    Private vImporte As Double
    Private vComisionOV As Double
    Private vComisionOL As Double
    Private vComisionSV As Double
    Private vComisionSL As Double
    Private vComisionO As Double
    Private vComisions As Double
    Private vTipoIva As String
    Private vContactoDia As String
    Private vContactoOrden As String
    Private vContactoEnvio As String

    '-- Nueva operacion de StreamLine
    Public vIDAccionNueva As Long
    ''' <summary>
    ''' Dim at class level declares Private fields, the same as the neighbouring Private lines.
    ''' </summary>
    Dim IsVenta As Boolean, IsLed As Boolean
    ''' <summary>
    ''' rcR is only a DataTable reference and stays Nothing until a table is assigned to it.
    ''' </summary>
    Private vPorcien As Boolean, vVenta As Boolean, vLed As Boolean, rcR As DataTable, vIDCliente As Long

    Private vMinuto As Long, vSegundo As Long, vMarcado As Boolean
    Private vNota As String, vPedidoSR As String, vPedidoNR As Long, vBloqueado As Boolean, vRobinson As Boolean, vClteREQ As String

    Private vInspector As String
    Private vIDLista As Long, vIDLlamada As Long, vIDContacto As Long, vTipoContacto As String, vUsuario As String, vCampana As String, vLista As String, vAdjuntos As String

    Private vTelefonoMarcado As String, vTipoNumeroTelefono As String

    Private vImprimirVenta As Boolean, vImprimirLead As Boolean, vArchivarVenta As Boolean, vArchivarLead As Boolean, vEnviarVenta As Boolean, vEnviarLeadColaborador As Boolean, vEnviarLeadCliente As Boolean, vSMSVEntaCliente As Boolean, vSMSLeadColaborador As Boolean, vSMSLeadCliente As Boolean
    Private vLeadAgenda As Boolean, vLeadCalendar As Boolean, vLeadOutLook As Boolean, vPedirFechaEnvio As Boolean, vMotivoUnico As String, vchkMotivoU As Boolean
    ''' <summary>
    ''' Date fields hold Date.MinValue until assigned.
    ''' </summary>
    Private vFechaInicio As Date, vProxima As Date, vProximaA As String, vMovilColaborador As String, vEmailColaborador As String, vSupervisor As String
    Private vIDNuevaAccion As Long
    Private vOperacion As String

    Dim vIDLLamadaActiva As Long

    ''' <summary>
    ''' A Byte holds only 0 to 255; going past that raises OverflowException while integer overflow
    ''' checks are on.
    ''' </summary>
    Private BelegteKanele As Byte
    ''' <summary>
    ''' These underscored fields are separate from vUsuario, vCampana and vLista above; assigning
    ''' one does not change its counterpart.
    ''' </summary>
    Private _Usuario As String
    Private _Campana As String
    Private _Lista As String

    '-------------- Editar llamadas pasadas

End Class

' Declares the controls and class-level state of a Windows Forms window that sets up and monitors
' a predictive dialing run. Text boxes hold queue and call-timing parameters, track bars pair with
' text boxes for refresh and call speed, three timers drive periodic work, and a grid lists
' extensions with in-call and in-pause flags. The Dim fields are private to the class and shared
' by every partial part of it, so any event handler can read or change the campaign, list,
' counters, extension arrays and Asterisk event tags.
Imports System.Data.SqlClient
Imports AsterNET
Imports System.Threading
Imports System.ComponentModel
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmPredictivaConfig
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cboTodos As System.Windows.Forms.ComboBox
    Friend WithEvents cboPagina As System.Windows.Forms.ComboBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents btnGrabarDatosLista As System.Windows.Forms.Button
    ''' <summary>
    ''' Declared WithEvents so that Handles clauses in any part of this partial class can bind to
    ''' these controls' events.
    ''' </summary>
    Friend WithEvents txtT_MEDIO_ENTRE_LLAMADAS As System.Windows.Forms.TextBox
    Friend WithEvents txtMAX_TIEMPO_ESPERA As System.Windows.Forms.TextBox
    Friend WithEvents txtT_MEDIO_LLAMADA As System.Windows.Forms.TextBox
    Friend WithEvents txtMAX_CALLS_COLA As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblERROR_FAX As System.Windows.Forms.Label
    Friend WithEvents lblROBINSON As System.Windows.Forms.Label
    Friend WithEvents lblT_MEDIO_ESPERA As System.Windows.Forms.Label
    Friend WithEvents GroupBox22 As System.Windows.Forms.GroupBox
    Friend WithEvents tbVelocidadRefresco As System.Windows.Forms.TrackBar
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, so their handlers can update controls
    ''' directly without Invoke; the three timers run independently of each other.
    ''' </summary>
    Friend WithEvents TimerRefresco As System.Windows.Forms.Timer
    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtVelCalls As System.Windows.Forms.TextBox
    Friend WithEvents tbLlamadas As System.Windows.Forms.TrackBar
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtVelRefreso As System.Windows.Forms.TextBox
    Friend WithEvents TimerNop As System.Windows.Forms.Timer
    Friend WithEvents btnInicioPredictiva As System.Windows.Forms.Button
    Friend WithEvents txtRonda As System.Windows.Forms.TextBox
    Friend WithEvents gpProgreso As System.Windows.Forms.GroupBox
    Friend WithEvents Avance As System.Windows.Forms.ProgressBar
    Friend WithEvents btnVerLogsAdmin As System.Windows.Forms.Button
    Friend WithEvents GroupBox26 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox24 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' InCall and InPause are checkbox columns, so their cells hold true/false state while Exten
    ''' and Estado hold text.
    ''' </summary>
    Friend WithEvents gExtens As System.Windows.Forms.DataGridView
    Friend WithEvents Exten As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Estado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InCall As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents InPause As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents chkVerExtens As System.Windows.Forms.CheckBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TimerLaunch As System.Windows.Forms.Timer
    Friend WithEvents GroupBox25 As System.Windows.Forms.GroupBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents tbTEstLLamada As System.Windows.Forms.TrackBar
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtMaxCallsParalell As System.Windows.Forms.TextBox
    Friend WithEvents txtExtenRegistered As System.Windows.Forms.TextBox
    Friend WithEvents chkLogs As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox27 As System.Windows.Forms.GroupBox
    Friend WithEvents btnVerLogsAgentes As System.Windows.Forms.Button
    Friend WithEvents FechaLogs As System.Windows.Forms.DateTimePicker

    'Variables-atributos de la campaña y la lista que se esta Usando 
    Dim vCampana As String
    Dim vLista As String
    ''' <summary>
    ''' Int16 caps the value at 32767; assigning a larger number raises an OverflowException.
    ''' </summary>
    Dim vIntentos As Int16
    Dim vDesde As Date
    Dim vHasta As Date


    ''' <summary>
    ''' Long gives 64-bit range, so counters and IDs stored here do not overflow as a 32-bit Integer
    ''' would.
    ''' </summary>
    Dim vPRE_LISTAS_ID As Long
    Dim vPredictiva_listas As PREDICTIVA_LISTAS
    Dim vContactos As Long
    Dim vContactados As Long
    Dim vIdLista As Long
    ''' <summary>
    ''' Starts as False until some handler sets it.
    ''' </summary>
    Dim vWaitForStatusQueue As Boolean

    Dim vCallsInQueue As Long

    Dim vTurnoActual As String
    ''' <summary>
    ''' Both arrays have no size here and stay Nothing until ReDim or an assignment, so indexing
    ''' either one first throws a NullReferenceException; nothing here keeps their lengths in step.
    ''' </summary>
    Dim vExtActuales() As String
    Dim vTimesExtens() As Date
    ''' <summary>
    ''' Starts at Date.MinValue until it is assigned.
    ''' </summary>
    Dim vTimeToResponse As Date


    'Manager_ Etiquetas de los eventos que genera el servicio AMI de Asterisk
    Dim manager_DialBeginEventTag As String
    Dim manager_DialEndEventTag As String
    Dim manager_DialEventTag As String
    Dim manager_QueueEntryTag As String
    Dim manager_QueueCallerAbandonTag As String
    Dim manager_QueueCallerLeaveTag As String
    Dim manager_QueueCallerJoinTag As String
    Dim manager_AgentConnectEventTag As String
    Dim manager_AgentCompleteEventTag As String
    Dim manager_QueueStatusCompleteTag As String

End Class

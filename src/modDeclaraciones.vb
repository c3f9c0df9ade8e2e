' Declares program-wide shared state and holds no logic of its own: configuration values, flags,
' counters, credentials, process settings and a few shared objects. Any code in the project can
' read and write them without qualification. Fields with initializers get their values when the
' module is first used; all others keep their type defaults until some other code assigns them.
' Nothing here synchronizes access, so callers must set values before reading them.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports CrystalDecisions.[Shared]
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource

Module modDeclaraciones
    ''' <summary>
    ''' These strings start as "" while most String fields below start as Nothing. Both compare
    ''' equal to "" in VB, but calling a member such as Length on a Nothing field throws.
    ''' </summary>
    Public vvvContactC As String = ""
    Public vvvContactP As String = ""
    Public vvvContactS As String = ""
    Public vvvContactCL As String = ""
    Public vvvMostrarFRMVencidas As Boolean = False
    Public FlagMostrarVencidas As Boolean = False

    Public INBcampana As String
    Public INBlista As String
    Public INBoperador As String
    Public INBaccion As String
    Public INBresultado As String

    Public vvvOrderCallsRamdom As Boolean = False
    Public vvvAutoClick As Boolean
    Public vvvAutoClickEscalados As Boolean
    Public vvvAnchoCampoLibre As Integer
    Public vvvChkEmailCT As Boolean
    Public vvvChkSMSCT As Boolean
    Public vvvChkCalendarCT As Boolean
    Public vvvChkOutLookCT As Boolean
    ''' <summary>
    ''' Stays Nothing until some code assigns a list, so calling Add before that throws
    ''' NullReferenceException.
    ''' </summary>
    Public vvvEscalados As List(Of String)
    Public vvvCampaingDefaultActions As String
    Public vvvListDefaultActions As String
    Public vvvEmailsCC As String
    ''' <summary>
    ''' Each license counter starts at zero and changes only when other code assigns it.
    ''' </summary>
    Public vvvLicEmpresas As Integer = 0
    Public vvvLicSupervisores As Integer = 0
    Public vvvLicDirComerciales As Integer = 0
    Public vvvLicDirTecnicos As Integer = 0
    Public vvvLicOperadores As Integer = 0
    Public vvvLicComerciales As Integer = 0
    Public vvvLicTecnicos As Integer = 0
    Public vvvLicRecepcion As Integer = 0
    Public vvvLicPreAdmin As Integer = 0
    Public vvvLicPreAgent As Integer = 0
    Public vvvLicCallariaFac As Integer = 0
    Public vvvLicCallariaSat As Integer = 0
    Public vvvFieldsImportsShoppingCart As String
    Public vvvFieldsUnitsShoppingCart As String
    Public vvvFiltro As String
    Public vvvFiltroU As String
    Public vvvShowByDefaultInBuscador As String
    Public vvvSeparadorCaracteristicas As String
    ''' <summary>
    ''' Value type, so assigning it copies both strings instead of sharing one instance.
    ''' </summary>
    Public Structure IDEventoGoogleCalendar
        Public CalendarID As String
        Public EventID As String
    End Structure
    ''' <summary>
    ''' Both start-info objects are created once, so property changes made for one launch stay in
    ''' place for every later use.
    ''' </summary>
    Public vvvDialerPSD As ProcessStartInfo = New ProcessStartInfo()
    Public vvvDialerPSH As ProcessStartInfo = New ProcessStartInfo()
    Public vvvDialerTipo As String
    Public vvvDialerRuta As String
    Public vvvDialerDial As String
    Public vvvDialerHang As String
    Public vvvDialerShow As String
    ''' <summary>
    ''' Nothing until a process is assigned, so any use must check for Nothing first.
    ''' </summary>
    Public vvvDialerProcess As Process
    Public vvvHideAskIdTributario As Boolean
    Public vvvBlockTypeWhenContactChanged As String
    Public vvvOpcImport As String
    Public vvvDispositivo As String
    Public vvvUserSO As String
    Public vvvVerSO As String
    ''' <summary>
    ''' Entries are separated by pipes, and the string ends with a pipe. Searching for "|" &amp;
    ''' name &amp; "|" therefore matches whole entries only.
    ''' </summary>
    Public vvvHideFieldShoppingCart As String = " |DTO_MAX|TUA|UD_CAJA|STOCK_C|STOCK_U|F_ENTRADA|IPV|IBA|TIVA|PRECIO_CAJA|UNIDAD|TU|UC|COLOR|C_LOTE|DTO_TIPO|F_ENVÍO|UNIDAD|MÍNIMO|COSTE|DESCUENTO|IMP IPV|IMP IBA|ORDEN1|DESCRIPCION|ORDEN|"
    ''' <summary>
    ''' Created once at module initialization and shared by every caller.
    ''' </summary>
    Public vvvSMSConfigWS As SMSConfigWS = New SMSConfigWS()


    ''' <summary>
    ''' Starts with no columns or rows until other code fills it.
    ''' </summary>
    Public rcShops As DataTable = New DataTable
    Public vvvRutaConfiguracion As String
    Public vvvFieldsLeadRequired As String
    Public vvvHideNotesDetail As Boolean
    Public vvvFieldsRequiredInVenta As String
    Public vvvSendEmailToShopIfSale As String
    Public vvvTeleoperadorFindType As String
    Public vvvShowAdvRecordingInSale As String
    Public vvvChecksInSale As String
    Public vvvEmailAccreditationsSale As String
    Public vvvPathAccreditationsSale As String
    Public vvvFicheroGrabacionVenta As String
    Public vvvShowAliasWihtName As Boolean
    Public vvvHideOpc As String
    Public vvvUseMailColaborador As Boolean
    Public vvvColEmail As String
    Public vvvColEmailRemitente As String
    Public vvvColEmailPwd As String
    Public vvvColEmailCal As String
    ''' <summary>
    ''' The port is numeric and defaults to 0, while vvvFTPport below is a String that needs
    ''' converting before numeric use.
    ''' </summary>
    Public vvvColEmailPuerto As Long
    Public vvvColEmailServidor As String
    Public vvvColEmailSSl As Boolean
    Public vvvNombreFicheroPedido As String
    Public vvvCampanaSector As String
    Public vvvSalesFTPConfig As String
    Public vvvFTPServer As String
    Public vvvFTPUser As String
    Public vvvFTPpwd As String
    Public vvvFTPport As String
    Public vvvFTPpath As String
    Public vvvPanelEnergia As String
    Public vvvPanelEnergiaRequeridos As String
    Public vvvPanelEnergiaValidate As String
    Public vvvMostrarBotonContactosAV As String
    Public vvvOcultarBotonNewContactinAction As Boolean
    Public vvvOcultarBotonContactinAction As Boolean
    Public vvvOcultarBotonEnviartoERPinAction As Boolean
    Public vvvOcultarBotonPersonasinAction As Boolean
    Public vvvOcultarBotonColgarinAction As Boolean
    Public vvvInteropEmails As String
    Public vvvCopyPNToClipboard As Boolean
End Module

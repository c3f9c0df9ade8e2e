' Holds a flat set of configuration values as public auto-implemented properties in the Model
' namespace. It has no methods, constructors or validation, so every value is stored and returned
' exactly as assigned, and any reading, saving or interpretation of these values happens in code
' outside this class. Every value-type property except Id is declared Nullable, so it can hold
' Nothing as well as a value.
Namespace Model
''' <summary>
''' The class has no explicit constructor, so New gives an instance where every String and every
''' Nullable property is Nothing and Id is 0 until assigned.
''' </summary>
Public Class Configuracion_old
    ''' <summary>
    ''' Id is the only non-nullable value-type property, so an unassigned instance reports 0 and
    ''' that cannot be told apart from a real 0 by this value alone.
    ''' </summary>
    Public Property Id As Integer
    ''' <summary>
    ''' String properties start as Nothing, not as an empty string, so callers that call members
    ''' such as Length or Trim on them must check for Nothing first.
    ''' </summary>
    Public Property usCIF As String
    Public Property usNombreCial As String
    Public Property usRazonSocial As String
    Public Property usDireccion1 As String
    Public Property usDireccion2 As String
    Public Property usCPostal As String
    Public Property usPoblacion As String
    Public Property usProvincia As String
    Public Property usTelefono1 As String
    Public Property usTelefono2 As String
    Public Property usFax As String
    Public Property usMail As String
    Public Property usWeb As String
    ''' <summary>
    ''' A Boolean? has three states: True, False and Nothing, and an If on its value treats Nothing
    ''' as not True, so code that needs the unset case must test HasValue.
    ''' </summary>
    Public Property ExploradorDefecto As Boolean?
    Public Property Logo As String
    Public Property usNSerie As String
    Public Property usIDSerie As String
    Public Property usVersionCompra As String
    ''' <summary>
    ''' Integer? values have no range check, so zero or negative numbers are accepted and kept as
    ''' given; assigning -1 reads back as -1.
    ''' </summary>
    Public Property usEmpresas As Integer?
    Public Property usEmpresasA As Integer?
    Public Property usSupervisores As Integer?
    Public Property usSupervisoresA As Integer?
    Public Property usUsuarios As Integer?
    Public Property usUsuariosA As Integer?
    ''' <summary>
    ''' Date? holds both a date and a time of day, so two values for the same day compare as unequal
    ''' when their times differ; Nothing means no value was assigned.
    ''' </summary>
    Public Property usFecActivacion As Date?
    Public Property usFecCompra As Date?
    Public Property usFecContrato As Date?
    Public Property usFecValido As Date?
    Public Property usContratoTipo As String
    Public Property usIDContrato As String
    Public Property bdTipo As String
    Public Property bd64bit As Boolean?
    Public Property bdServidor As String
    Public Property bdConexion As String
    Public Property bdNombreBD As String
    Public Property bdUsuario As String
    Public Property bdContrasena As String
    Public Property bdRutaAplicacion As String
    Public Property bdRutaBD As String
    Public Property bdRutaInformes As String
    Public Property bdRutaFotos As String
    Public Property bdRutaDNI As String
    Public Property bdRutaLOPD As String
    Public Property bdRutaContratosRH As String
    Public Property bdRutaCuestionarios As String
    Public Property bdRutaFacturas As String
    Public Property bdRutaGD As String
    Public Property bdExtDNI As String
    Public Property bdExtCuestionarios As String
    Public Property bdExtFotos As String
    Public Property bdDNIAmbasCaras As Boolean?
    Public Property VisorPDF As String
    Public Property cfColorFondo As Integer?
    Public Property cfColorFoco As Integer?
    Public Property cfGrabaAuto As Boolean?
    ''' <summary>
    ''' Single keeps about seven significant digits, so a value such as 0.15 is stored as roughly
    ''' 0.150000006, and results computed from it may need rounding before display or comparison.
    ''' </summary>
    Public Property cfIRPF As Single?
    Public Property cfComodin As String
    Public Property EmailUsu As String
    Public Property EmailDireccion As String
    Public Property EmailCta As String
    Public Property EmailPwd As String
    Public Property EmailServidor As String
    Public Property EmailPuerto As String
    Public Property EmailSSL As Boolean?
    Public Property stPerfilSup As String
    Public Property MinutosSR As Integer?
    Public Property CueOp1 As String
    Public Property CueOp2 As String
    Public Property CueOp3 As String
    Public Property CueOp4 As String
    Public Property TextoOp1 As String
    Public Property TextoOp2 As String
    Public Property TextoOp3 As String
    Public Property TextoOp4 As String
    Public Property AgendarSR As Boolean?
    Public Property AgendarLEAD As Boolean?
    Public Property NotaAccion As String
    Public Property NuevaAccion As Boolean?
    Public Property Prefijo As String
    Public Property Categoria1 As String
    Public Property Categoria2 As String
    Public Property Categoria3 As String
    Public Property Categoria4 As String
    Public Property TipoVenta As String
    Public Property bdRutaGrabaciones As String
    Public Property CMigracion As String
    Public Property AdminLlamadas As Boolean?
    Public Property EmailsCC As String
    Public Property SrFra As String
    Public Property NrFra As Integer?
    Public Property Entidad As String
    Public Property BIC As String
    Public Property IBAN1 As String
    Public Property IBAN2 As String
    Public Property IBAN3 As String
    Public Property IBAN4 As String
    Public Property IBAN5 As String
    Public Property IBAN6 As String
    Public Property ORDENANTE As String
    Public Property FichaContactos As String
    Public Property SrRem As String
    Public Property NrRem As Integer?
    Public Property UMR1 As String
    Public Property UMR2 As String
    Public Property MSGID1 As String
    Public Property MSGID2 As String
    Public Property litSaldo As String
    Public Property litInfP1 As String
    Public Property litInfP2 As String
    Public Property litInfP3 As String
    Public Property litInfP4 As String
    Public Property litInfP5 As String
    Public Property MostrarVencidas As Boolean?
    Public Property MostrarHVencidas As Boolean?
    Public Property MostrarPanelE As Boolean?
    Public Property MostrarPanelA As Boolean?
    Public Property ReqTelefono As Boolean?
    Public Property ReqNombre As Boolean?
    Public Property ReqDireccion As Boolean?
    Public Property ReqCPostal As Boolean?
    Public Property ReqPoblacion As Boolean?
    Public Property ReqCIF As Boolean?
    Public Property ReqTarjeta As Boolean?
    Public Property ReqIBAN As Boolean?
    Public Property Avisos As Boolean?
    Public Property URLAvisos As String
    Public Property IClave As String
    Public Property IUsuario As String
    Public Property IToken As String
    Public Property IStock As String
    Public Property IClte As String
    Public Property IHistorico As String
    Public Property IPedido As String
    ''' <summary>
    ''' Int16? limits the value to -32768 through 32767, so a wider Integer needs a narrowing
    ''' conversion before it can be stored here.
    ''' </summary>
    Public Property DecPrecio As Int16?
    Public Property VistaDefectoArt As String
    Public Property CarroCompra As String
    ''' <summary>
    ''' This property shares the Int16? type and range of DecPrecio, and it too reads as Nothing
    ''' until assigned.
    ''' </summary>
    Public Property decCant As Int16?
    Public Property EmailAvisos As String
    Public Property IHistorico2 As String
    Public Property AgenteEditor As Boolean?
    Public Property ArgImport As String
    ''' <summary>
    ''' This Integer? follows the same rules as the other Nullable counters: no range check, and
    ''' Nothing when unset.
    ''' </summary>
    Public Property DIA As Integer?
    Public Property ImportCampanaDefault As String
    Public Property ImportListaDefault As String
    Public Property ImportAgenteDefault As String
    Public Property AgentInbound As String
    Public Property HoraDefectiva As String
    ''' <summary>
    ''' Like every String property in the class, this one is Nothing until assigned, with no default
    ''' or format check.
    ''' </summary>
    Public Property TipoIvaPortes As String
End Class
End Namespace

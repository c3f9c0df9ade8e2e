Namespace Model
''' <summary>
''' Any caller can read and set every property, and nothing ties one property to another, so the
''' code that assigns related values must keep them consistent.
''' </summary>
Public Class Configuracion
    ''' <summary>
    ''' Id is the only non-nullable member, so it cannot express absence: an unset instance reports
    ''' 0, which looks the same as a stored 0.
    ''' </summary>
    Public Property Id As Integer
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
    ''' Nullable(Of Boolean) flags have three states: Nothing, True and False. Reading .Value while
    ''' the flag is Nothing throws InvalidOperationException, whereas GetValueOrDefault() turns
    ''' Nothing into False, so each reader decides how an unset flag counts.
    ''' </summary>
    Public Property ExploradorDefecto As Nullable(Of Boolean)
    Public Property Logo As String
    Public Property usNSerie As String
    Public Property usIDSerie As String
    Public Property usVersionCompra As String
    ''' <summary>
    ''' These counts accept any Integer, including zero and negatives, or Nothing when unset; no
    ''' member here checks one count against another.
    ''' </summary>
    Public Property usEmpresas As Nullable(Of Integer)
    Public Property usEmpresasA As Nullable(Of Integer)
    Public Property usSupervisores As Nullable(Of Integer)
    Public Property usSupervisoresA As Nullable(Of Integer)
    Public Property usUsuarios As Nullable(Of Integer)
    Public Property usUsuariosA As Nullable(Of Integer)
    ''' <summary>
    ''' An unset date is Nothing rather than Date.MinValue. A VB comparison with a Nothing operand
    ''' yields Nothing, which an If treats as not True.
    ''' </summary>
    Public Property usFecActivacion As Nullable(Of Date)
    Public Property usFecCompra As Nullable(Of Date)
    Public Property usFecContrato As Nullable(Of Date)
    Public Property usFecValido As Nullable(Of Date)
    Public Property usContratoTipo As String
    Public Property usIDContrato As String
    Public Property bdTipo As String
    Public Property bd64bit As Nullable(Of Boolean)
    Public Property bdServidor As String
    ''' <summary>
    ''' The bd path and connection properties are plain strings with no format or existence check,
    ''' and an empty string and Nothing remain distinct values.
    ''' </summary>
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
    Public Property bdDNIAmbasCaras As Nullable(Of Boolean)
    Public Property VisorPDF As String
    Public Property cfColorFondo As Nullable(Of Integer)
    Public Property cfColorFoco As Nullable(Of Integer)
    Public Property cfGrabaAuto As Nullable(Of Boolean)
    ''' <summary>
    ''' cfIRPF is a Single, a binary float with about seven significant digits, so 0.15 is stored as
    ''' roughly 0.150000006 and exact equality against a decimal literal can fail.
    ''' </summary>
    Public Property cfIRPF As Nullable(Of Single)
    Public Property cfComodin As String
    Public Property EmailUsu As String
    Public Property EmailDireccion As String
    Public Property EmailCta As String
    Public Property EmailPwd As String
    Public Property EmailServidor As String
    ''' <summary>
    ''' EmailPuerto is text, so a value such as "587", or an empty string, is kept as given; nothing
    ''' here converts it to a number.
    ''' </summary>
    Public Property EmailPuerto As String
    Public Property EmailSSL As Nullable(Of Boolean)
    Public Property stPerfilSup As String
    Public Property MinutosSR As Nullable(Of Integer)
    Public Property CueOp1 As String
    Public Property CueOp2 As String
    Public Property CueOp3 As String
    Public Property CueOp4 As String
    Public Property TextoOp1 As String
    Public Property TextoOp2 As String
    Public Property TextoOp3 As String
    Public Property TextoOp4 As String
    Public Property AgendarSR As Nullable(Of Boolean)
    Public Property AgendarLEAD As Nullable(Of Boolean)
    Public Property NotaAccion As String
    Public Property NuevaAccion As Nullable(Of Boolean)
    Public Property Prefijo As String
    Public Property Categoria1 As String
    Public Property Categoria2 As String
    Public Property Categoria3 As String
    Public Property Categoria4 As String
    Public Property TipoVenta As String
    Public Property bdRutaGrabaciones As String
    Public Property CMigracion As String
    Public Property AdminLlamadas As Nullable(Of Boolean)
    Public Property EmailsCC As String
    Public Property SrFra As String
    Public Property NrFra As Nullable(Of Integer)
    Public Property Entidad As String
    Public Property BIC As String
    ''' <summary>
    ''' Six IBAN strings are separate properties rather than a collection, so code that handles all
    ''' of them must name each one, and none is format-checked.
    ''' </summary>
    Public Property IBAN1 As String
    Public Property IBAN2 As String
    Public Property IBAN3 As String
    Public Property IBAN4 As String
    Public Property IBAN5 As String
    Public Property IBAN6 As String
    Public Property ORDENANTE As String
    Public Property FichaContactos As String
    Public Property SrRem As String
    ''' <summary>
    ''' NrRem, like NrFra, has no increment logic here; adding 1 while it is Nothing gives Nothing,
    ''' because VB lifts + over nullable operands.
    ''' </summary>
    Public Property NrRem As Nullable(Of Integer)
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
    Public Property MostrarVencidas As Nullable(Of Boolean)
    Public Property MostrarHVencidas As Nullable(Of Boolean)
    Public Property MostrarPanelE As Nullable(Of Boolean)
    Public Property MostrarPanelA As Nullable(Of Boolean)
    Public Property ReqTelefono As Nullable(Of Boolean)
    Public Property ReqNombre As Nullable(Of Boolean)
    Public Property ReqDireccion As Nullable(Of Boolean)
    Public Property ReqCPostal As Nullable(Of Boolean)
    Public Property ReqPoblacion As Nullable(Of Boolean)
    Public Property ReqCIF As Nullable(Of Boolean)
    Public Property ReqTarjeta As Nullable(Of Boolean)
    Public Property ReqIBAN As Nullable(Of Boolean)
    Public Property Avisos As Nullable(Of Boolean)
    Public Property URLAvisos As String
    Public Property IClave As String
    Public Property IUsuario As String
    Public Property IToken As String
    Public Property IStock As String
    Public Property IClte As String
    Public Property IHistorico As String
    Public Property IPedido As String
    ''' <summary>
    ''' DecPrecio and decCant are Nullable(Of Short), limited to -32768 through 32767; converting a
    ''' larger Integer such as 40000 into them raises OverflowException.
    ''' </summary>
    Public Property DecPrecio As Nullable(Of Short)
    Public Property VistaDefectoArt As String
    Public Property CarroCompra As String
    Public Property decCant As Nullable(Of Short)
    Public Property EmailAvisos As String
    Public Property IHistorico2 As String
    Public Property AgenteEditor As Nullable(Of Boolean)
    Public Property ArgImport As String
    Public Property DIA As Nullable(Of Integer)
    Public Property ImportCampanaDefault As String
    Public Property ImportListaDefault As String
    Public Property ImportAgenteDefault As String
    Public Property AgentInbound As String
    Public Property HoraDefectiva As String
    Public Property TipoIvaPortes As String
    Public Property UMB1 As String
    Public Property UMB2 As String

End Class
End Namespace

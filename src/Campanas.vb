' Holds one Campanas record as public auto-properties with no logic of its own, so callers read
' and write each field directly. Any validation, or consistency between related fields, has to
' happen in the code that fills or uses an instance.
Namespace Model
''' <summary>
''' A new instance starts with Id at 0, every String at Nothing and every nullable property with no
''' value. Id is the only value-type property that cannot be Nothing.
''' </summary>
Public Class Campanas
    Public Property Id As Integer
    Public Property Codigo As String
    Public Property IDClte As Integer?
    Public Property Empresa As String
    Public Property Sucursal As String
    ''' <summary>
    ''' As a Boolean? it has three states: True, False and Nothing. Reading .Value while it holds
    ''' Nothing throws InvalidOperationException, so check HasValue or use GetValueOrDefault first.
    ''' </summary>
    Public Property Cerrada As Boolean?
    Public Property Descripcion As String
    Public Property Orden As String
    Public Property Desde As Date?
    Public Property Hasta As Date?
    ''' <summary>
    ''' Byte? only holds 0 to 255. With the default overflow checking, converting an Integer such as
    ''' 256 into it throws OverflowException.
    ''' </summary>
    Public Property DiasS As Byte?
    Public Property Dias As Integer?
    Public Property Posiciones As Integer?
    Public Property Intentos As Integer?
    ''' <summary>
    ''' The Single properties keep about seven significant digits, whereas ImPresupuesto and
    ''' ImFactura below use Double.
    ''' </summary>
    Public Property MLL As Single?
    Public Property HorasDia As Single?
    Public Property PrecioM As Single?
    Public Property PrecioH As Single?
    Public Property TipoPrecio As String
    ''' <summary>
    ''' Seven groups of five String properties follow, with prefixes L, M, X, J, V, S and D and
    ''' suffixes I1, I2, F1, F2 and H. Nothing here checks their format.
    ''' </summary>
    Public Property LI1 As String
    Public Property LI2 As String
    Public Property LF1 As String
    Public Property LF2 As String
    Public Property LH As String
    Public Property MI1 As String
    Public Property MI2 As String
    Public Property MF1 As String
    Public Property MF2 As String
    Public Property MH As String
    Public Property XI1 As String
    Public Property XI2 As String
    Public Property XF1 As String
    Public Property XF2 As String
    Public Property XH As String
    Public Property JI1 As String
    Public Property JI2 As String
    Public Property JF1 As String
    Public Property JF2 As String
    Public Property JH As String
    Public Property VI1 As String
    Public Property VI2 As String
    Public Property VF1 As String
    Public Property VF2 As String
    Public Property VH As String
    Public Property SI1 As String
    Public Property SI2 As String
    Public Property SF1 As String
    Public Property SF2 As String
    Public Property SH As String
    Public Property DI1 As String
    Public Property DI2 As String
    Public Property DF1 As String
    Public Property DF2 As String
    Public Property DH As String
    Public Property LLMin As Integer?
    Public Property MD As Integer?
    Public Property MS As Integer?
    Public Property MM As Integer?
    Public Property MC As Integer?
    Public Property LLH As Integer?
    Public Property LLD As Integer?
    Public Property LLS As Integer?
    Public Property LLM As Integer?
    Public Property LLC As Integer?
    Public Property HD As Single?
    Public Property HS As Single?
    Public Property HM As Single?
    Public Property HC As Single?
    Public Property SCampana As Single?
    Public Property MCampana As Single?
    Public Property SrPresupuesto As String
    Public Property NrPresupuesto As Integer?
    Public Property FePresupuesto As Date?
    Public Property ImPresupuesto As Double?
    Public Property SrFactura As String
    Public Property NrFactura As Integer?
    Public Property FeFactura As Date?
    Public Property ImFactura As Double?
    Public Property Aceptada As Boolean?
    Public Property Facturada As Boolean?
    Public Property Pagada As Boolean?
    Public Property FP As String
    ''' <summary>
    ''' Iban through Cuenta are Strings, so any leading zeros are kept exactly as given, which a
    ''' numeric type would drop.
    ''' </summary>
    Public Property Iban As String
    Public Property Entidad As String
    Public Property Oficina As String
    Public Property DC As String
    Public Property Cuenta As String
    Public Property chkMotivoU As Boolean?
    Public Property MotivoUnico As String
    Public Property FechaEnvio As Boolean?
    Public Property VerArtCampanaC2 As Boolean?
    Public Property TDA As Integer?
    Public Property AutoClickEscalados As Boolean?
    Public Property Sector As String
End Class
End Namespace

' Declares two plain property classes with no methods or validation: AccionesH, a wide record of
' dates, contact, order and follow-up fields, and AccionesTipo, a catalogue row with a code, a
' description, an order and nullable flags. Callers set and read the properties directly, and no
' code here links AccionesH.Tipo to AccionesTipo.
Namespace Model
''' <summary>
''' Every value-type property except Id is Nullable, so an unset date, number or flag reads as
''' Nothing instead of zero or False.
''' </summary>
Public Class AccionesH
    Public Property Id As Integer
    Public Property Fecha As Nullable(Of DateTime)
    Public Property Campana As String
    Public Property Lista As String
    Public Property Operador As String
    Public Property Supervisor As String
    Public Property Extension As String
    Public Property Accion As String
    ''' <summary>
    ''' Single keeps about seven significant digits, so long or fractional durations may round.
    ''' </summary>
    Public Property Duracion As Nullable(Of Single)
    Public Property Tipo As String
    Public Property ContactoID As Nullable(Of Integer)
    Public Property ContactoTipo As String
    Public Property Resultado As String
    Public Property Situacion As String
    Public Property IdLista As Nullable(Of Integer)
    Public Property Articulo As String
    Public Property Cuestionario As String
    ''' <summary>
    ''' Venta, LED and the Liq flags have three states, and reading .Value when HasValue is False
    ''' throws InvalidOperationException.
    ''' </summary>
    Public Property Venta As Nullable(Of Boolean)
    Public Property LED As Nullable(Of Boolean)
    Public Property Nota As String
    Public Property PedidoSr As String
    Public Property PedidoNr As Nullable(Of Integer)
    Public Property Localizador As String
    Public Property Adjuntos As String
    Public Property Origen As String
    Public Property IDMail As Nullable(Of Integer)
    Public Property Liqs As Nullable(Of Boolean)
    Public Property LiqO As Nullable(Of Boolean)
    Public Property LiqsSr As String
    Public Property LiqOSr As String
    Public Property LiqSNr As Nullable(Of Integer)
    Public Property LiqONr As Nullable(Of Integer)
    Public Property Categoria As String
    Public Property Prioridad As String
    Public Property Etiqueta As String
    Public Property CalendarID As String
    Public Property EventID As String
    Public Property UUIDMSG As String
    ''' <summary>
    ''' The three PROXIMA fields are independent, and nothing here requires a date when an action is
    ''' set.
    ''' </summary>
    Public Property PROXIMA_ACCION As String
    Public Property PROXIMA_FECHA As Nullable(Of DateTime)
    Public Property PROXIMA_COLABORADOR As String
    Public Property FECHA_HISTORICO As Nullable(Of DateTime)
End Class

Public Class AccionesTipo
    Public Property ID As Integer
    Public Property Codigo As String
    Public Property Descripcion As String
    ''' <summary>
    ''' Orden is text, so ordering by it is lexical: "10" sorts before "9".
    ''' </summary>
    Public Property Orden As String
    Public Property Llamada As Nullable(Of Boolean)
    Public Property Email As Nullable(Of Boolean)
    Public Property Sms As Nullable(Of Boolean)
    Public Property Visita As Nullable(Of Boolean)
    Public Property Operador As Nullable(Of Boolean)
    Public Property Agente As Nullable(Of Boolean)
    Public Property Supervisor As Nullable(Of Boolean)
    Public Property Empresa As Nullable(Of Boolean)
    Public Property Minutos As Nullable(Of Short)
End Class
End Namespace

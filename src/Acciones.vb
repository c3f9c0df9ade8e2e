' Holds one record as a flat set of read-write auto-properties with no logic, validation or
' defaults of its own, so each value is whatever a caller last assigned.
Namespace Model
Public Partial Class Acciones
    ''' <summary>
    ''' A plain Integer, so a new instance starts at zero rather than Nothing, unlike the nullable
    ''' value fields below.
    ''' </summary>
    Public Property Id As Integer
    ''' <summary>
    ''' Nullable, so Nothing marks an unset date as distinct from any real date.
    ''' </summary>
    Public Property Fecha As Date?
    Public Property Campana As String
    Public Property Lista As String
    Public Property Operador As String
    Public Property Supervisor As String
    Public Property Extension As String
    Public Property Accion As String
    ''' <summary>
    ''' Single keeps only about seven significant digits, so large or precise durations are rounded.
    ''' </summary>
    Public Property Duracion As Single?
    Public Property Tipo As String
    Public Property ContactoID As Integer?
    Public Property ContactoTipo As String
    Public Property Resultado As String
    Public Property Situacion As String
    Public Property IdLista As Nullable(Of Integer)
    Public Property Articulo As String
    Public Property Cuestionario As String
    ''' <summary>
    ''' Three-state flag: True, False, or Nothing when unset.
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
    ''' String properties stay Nothing until assigned, so callers must check them before use.
    ''' </summary>
    Public Property PROXIMA_ACCION As String
    Public Property PROXIMA_FECHA As Date?
    Public Property PROXIMA_COLABORADOR As String
    Public Property OFICINA As String
    Public Property Status1 As Nullable(Of Boolean)

    ''' <summary>
    ''' Boolean? is the same Nullable(Of Boolean) type as the flags above, written in shorthand.
    ''' </summary>
    Public Property INSHOP As Boolean?
    Public Property MODELO As String
    Public Property ESTADO As String
    Public Property CUOTA As String

End Class
End Namespace

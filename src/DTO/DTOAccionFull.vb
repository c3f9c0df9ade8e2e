Namespace DTO
''' <summary>
''' A plain data carrier made only of auto-implemented read/write properties. It holds no logic,
''' checks no values and keeps no rule between fields, so the code that fills it must keep any
''' consistency between them. A new instance starts with every String as Nothing, every Long, Single
''' and Double as 0, and every Boolean as False.
''' </summary>
Public Class DTOAccionFull
    ''' <summary>
    ''' An instance built without setting the Long identifiers carries 0 rather than Nothing, so 0
    ''' cannot be told apart from an unset value here.
    ''' </summary>
    Public Property IDCliente As Long
    Public Property ContactoID As Long
    Public Property ContactoTipo As String
    Public Property IDLista As Long
    Public Property IDAccion As Long
    Public Property TipoID As String
    Public Property Codigo As String
    Public Property CIf As String
    Public Property Nombre As String
    Public Property ContactoAlias As String
    Public Property ContactoCargo As String
    Public Property Contacto As String
    Public Property ContactoExt As String
    Public Property Tratamiento As String
    Public Property NombrePropio As String
    Public Property Telefono1 As String
    Public Property Telefono2 As String
    Public Property Movil As String
    Public Property Fax As String
    Public Property Email As String
    Public Property TipoVia As String
    Public Property Direccion As String
    Public Property DireccionL1 As String
    Public Property Poblacion As String
    Public Property CP As String
    Public Property Provincia As String
    Public Property Pais As String
    ''' <summary>
    ''' An unset flag reads False, the same as one explicitly cleared.
    ''' </summary>
    Public Property LOPD As Boolean
    Public Property Correspondencia As Boolean
    Public Property SMS As Boolean
    Public Property Emails As Boolean
    Public Property AceptaFax As Boolean
    Public Property Robinson As Boolean
    Public Property ENIF As Boolean
    Public Property Bloqueo As Boolean
    Public Property Actividad As String
    Public Property Origen As String
    Public Property TipoClte As String
    Public Property Zona As String
    Public Property Oficina As String
    Public Property Colaborador As String
    Public Property Orden As String
    Public Property TipoRE As String
    ''' <summary>
    ''' String values such as these are stored exactly as given, with no parsing or format check, so
    ''' writers and readers must agree on the text format themselves.
    ''' </summary>
    Public Property Desde As String
    Public Property Hasta As String
    Public Property Desde2 As String
    Public Property Hasta2 As String
    Public Property Alta As String
    Public Property Nacimiento As String
    Public Property Nota As String
    Public Property Fecha As String
    Public Property FechaEnvio As String
    Public Property PedidoSr As String
    Public Property PedidoNr As Long
    Public Property Campana As String
    Public Property Lista As String
    Public Property Accion As String
    Public Property Resultado As String
    Public Property Bruto As Double
    ''' <summary>
    ''' pDto1 and pDto2 are Single while the neighbouring amounts are Double. Mixed arithmetic
    ''' widens to Double, but assigning a Double back here needs an explicit narrowing under Option
    ''' Strict On and keeps only about seven significant digits.
    ''' </summary>
    Public Property pDto1 As Single
    Public Property pDto2 As Single
    Public Property iDto1 As Double
    Public Property iDto2 As Double
    Public Property iPVE As Double
    Public Property iBA As Double
    Public Property iBases As Double
    Public Property iIVA As Double
    Public Property iREQ As Double
    Public Property Importe As Double
    Public Property FP As String
    Public Property Tarjeta As String
    Public Property Validez As String
    Public Property Autorizacion As String
    Public Property Titular As String
    Public Property CCV As String
    ''' <summary>
    ''' The class neither joins nor validates these six parts; they are kept as six separate
    ''' strings.
    ''' </summary>
    Public Property IBAN1 As String
    Public Property IBAN2 As String
    Public Property IBAN3 As String
    Public Property IBAN4 As String
    Public Property IBAN5 As String
    Public Property IBAN6 As String
    Public Property Mayorista As String
    Public Property CodMayorista As String
    Public Property CampoLibre As String
    Public Property RefPedido As String
    Public Property Portes As Double
    Public Property Ruta As String
    Public Property FecVacDesde As String
    Public Property FecVacHasta As String
End Class

End Namespace

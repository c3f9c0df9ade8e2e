' Plain data containers with no behaviour: the outer class only groups two nested classes, an
' order header and its lines. The header holds customer, contact, address, flag, amount and
' payment fields, and reaches its lines through an array property. Nothing here computes or checks
' any value, so the code that fills or reads these objects must keep header totals and lines
' consistent.
Namespace DTO
Public Class DTOPedidoBGR
    ''' <summary>
    ''' Order header. Date-like fields such as Alta, Nacimiento, Fecha and FechaEnvio are typed as
    ''' String, so any parsing or format rule belongs to the code that sets or reads them.
    ''' </summary>
    Public Class Pedido
        Public Property ID As Long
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
        ''' The eight Boolean flags default to False, so an object whose flag was never set reads
        ''' the same as one explicitly set to False.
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
        ''' <summary>
        ''' Header amounts are Double and the two p-prefixed fields are Single; no rounding or
        ''' summing happens in this class.
        ''' </summary>
        Public Property Bruto As Double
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

        ''' <summary>
        ''' The value is split across six String parts with no length or format checks here.
        ''' </summary>
        Public Property IBAN1 As String
        Public Property IBAN2 As String
        Public Property IBAN3 As String
        Public Property IBAN4 As String
        Public Property IBAN5 As String
        Public Property IBAN6 As String

        ''' <summary>
        ''' Lineas stays Nothing until assigned, so readers must handle Nothing as well as an empty
        ''' array.
        ''' </summary>
        Public Property Lineas As DTOPedidoBGR.Linea()
    End Class

    ''' <summary>
    ''' One order line: quantities are Single and money values Double, matching the header's types,
    ''' while tIva is a String rather than a number.
    ''' </summary>
    Public Class Linea
        Public Property Modulo As String
        Public Property Lote As String
        Public Property TipoUD As String
        Public Property Articulo As String
        Public Property CantidadV As Single
        Public Property CantidadB As Single
        Public Property Venta As Double
        Public Property Bruto As Double
        Public Property pDto As Single
        Public Property IDto As Double
        Public Property IPV As Double
        Public Property IBA As Double
        Public Property Base As Double
        Public Property tIva As String
        Public Property Importe As Double
    End Class
End Class
End Namespace

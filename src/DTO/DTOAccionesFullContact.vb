' Holds one action record with its contact, collaborator, campaign, list and item details as flat
' auto-implemented properties; there is no logic or validation, so each value is whatever the
' caller assigns.
Namespace DTO
    Public Class DTOAccionesFullContact
        ''' <summary>
        ''' Until assigned, Long and Double properties hold 0, Boolean properties hold False and
        ''' String properties hold Nothing, so an Id of 0 looks the same as one never set.
        ''' </summary>
        Public Property Id As Long
        Public Property Fecha As Date
        Public Property Oficina As String
        Public Property Campana As String
        Public Property Lista As String
        Public Property Operador As String
        Public Property Supervisor As String
        Public Property Extension As String
        Public Property Accion As String
        ''' <summary>
        ''' Duracion is a Double, so it can carry fractional values, but the class fixes no unit for
        ''' it.
        ''' </summary>
        Public Property Duracion As Double
        Public Property Tipo As String
        Public Property ContactoID As Long
        Public Property ContactoTipo As String
        Public Property Resultado As String
        Public Property Situacion As String
        Public Property IdLista As Long
        Public Property Articulo As String
        Public Property Cuestionario As String
        ''' <summary>
        ''' Venta and LED default to False, which can't be told apart from an explicit False.
        ''' </summary>
        Public Property Venta As Boolean
        Public Property LED As Boolean
        Public Property Nota As String
        ''' <summary>
        ''' PedidoSr and PedidoNr form a text and number pair, split the same way as the Liq pairs
        ''' further down.
        ''' </summary>
        Public Property PedidoSr As String
        Public Property PedidoNr As Long
        Public Property Localizador As String
        Public Property Adjuntos As String
        Public Property Origen As String
        Public Property IDMail As Long
        Public Property Liqs As Boolean
        Public Property LiqO As Boolean
        Public Property LiqsSr As String
        Public Property LiqOSr As String
        Public Property LiqSNr As Long
        Public Property LiqONr As Long
        Public Property Categoria As String
        Public Property Prioridad As String
        Public Property Etiqueta As String
        Public Property CalendarID As String
        Public Property EventID As String
        Public Property NOMBRE As String 'CLIENTE
        Public Property DIRECCION As String
        Public Property DIRECCIONL1 As String
        Public Property POBLACION As String
        Public Property PROVINCIA As String
        Public Property CP As String
        Public Property Telefono1 As String
        Public Property Telefono2 As String
        Public Property MOVIL As String
        Public Property Email As String
        Public Property ContactoCargo As String
        Public Property Contacto As String
        Public Property COLABORADORNOMBRE As String
        Public Property COLABORADORTEL1 As String
        Public Property COLABORADORTEL2 As String
        Public Property COLABORADOREMAIL As String
        Public Property COLABORADORIDEMAIL As String
        ''' <summary>
        ''' These sit beside Campana, Lista, Articulo and Accion, and the class never keeps them in
        ''' step, so the caller must fill both.
        ''' </summary>
        Public Property CAMPANANOMBRE As String 'CAMPAÑA
        Public Property LISTANOMBRE As String
        Public Property ARTICULODES As String
        Public Property ACCIONDES As String
        Public Property ACCIONRES As String
        Public Property Status1 As Boolean
        Public Property inShop As Boolean
        Public Property UUIDMSG As String
        ''' <summary>
        ''' CategoriaDes, PrioridadDes and EtiquetaDes pair with Categoria, Prioridad and Etiqueta
        ''' in the same way, with nothing linking them.
        ''' </summary>
        Public Property CategoriaDes As String
        Public Property PrioridadDes As String
        Public Property EtiquetaDes As String
        Public Property Modelo As String
        Public Property Estado As String
        ''' <summary>
        ''' Cuota is a String, so a consumer needing a number must parse it.
        ''' </summary>
        Public Property Cuota As String
    End Class
End Namespace

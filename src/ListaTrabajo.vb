' Declares two data-only classes made entirely of auto-implemented properties: a base record
' holding contact, scheduling, outcome-flag and queue/agent fields, and a subclass adding two
' strings. Nothing here validates or computes values, so whatever fills an instance sets each
' property directly.
Namespace Model
Public Class ListaTrabajo

    ''' <summary>
    ''' Id is a plain Integer, so a new instance starts at 0, and zero can't be told apart from an
    ''' unset Id.
    ''' </summary>
    Public Property Id As Integer
    Public Property Campana As String
    Public Property Lista As String
    Public Property Operador As String
    ''' <summary>
    ''' Each Date? property holds Nothing until a date is assigned, rather than the minimum Date a
    ''' plain Date would default to.
    ''' </summary>
    Public Property Fecha As Date?
    Public Property Proxima As Date?
    Public Property ProximaA As String
    ''' <summary>
    ''' Unlike Id, ContactoID is nullable, so an entry can carry no contact at all.
    ''' </summary>
    Public Property ContactoID As Integer?
    Public Property ContactoTipo As String
    Public Property Nombre As String
    Public Property Direccion As String
    Public Property DireccionL1 As String
    Public Property CP As String
    Public Property Poblacion As String
    Public Property Provincia As String
    Public Property Telefono1 As String
    Public Property Telefono2 As String
    Public Property Movil As String
    Public Property Fax As String
    Public Property CIF As String
    Public Property Email As String
    Public Property TA As String
    Public Property Resultado As String
    Public Property Articulo As String
    ''' <summary>
    ''' Every Boolean? flag has three states; an If on Nothing behaves as False, so code that must
    ''' tell unset from False has to test HasValue.
    ''' </summary>
    Public Property Contactado As Boolean?
    Public Property NoInteresa As Boolean?
    Public Property SinRespuesta As Boolean?
    Public Property Robinson As Boolean?
    Public Property Agenda As Boolean?
    Public Property Venta As Boolean?
    Public Property Led As Boolean?
    Public Property ErrorFax As Boolean?
    Public Property ErrorNumero As Boolean?
    Public Property Cerrado As Boolean?
    Public Property Intentos As Integer?
    Public Property LOPD As Boolean?
    Public Property SMS As Boolean?
    Public Property Emails As Boolean?
    Public Property Correspondencia As Boolean?
    Public Property Duracion As Single?
    Public Property Nota As String
    Public Property PedidoSr As String
    Public Property PedidoNr As Integer?
    Public Property AceptaFax As Boolean?
    Public Property Asignado As String
    Public Property Codigo As String
    Public Property DIA As Integer?
    Public Property ORDEN As String
    Public Property ULTOPERADOR As String
    Public Property QueueIn As Boolean?
    Public Property QueueAbandon As Boolean?
    Public Property QueueJoin As Boolean?
    Public Property AgentIn As Boolean?
    Public Property AgentExt As String
    Public Property AgentComplete As Boolean?
    Public Property AgentReason As String
    Public Property Alta As Date?
    Public Property LRDate As Date?
    Public Property LRFirma As String
End Class
''' <summary>
''' The subclass inherits every base property, so an instance can be passed wherever a ListaTrabajo
''' is expected.
''' </summary>
Public Class ListaTrabajoPlus
    Inherits ListaTrabajo

    Public Property Inspector As String
    Public Property Contactar As String
End Class
End Namespace

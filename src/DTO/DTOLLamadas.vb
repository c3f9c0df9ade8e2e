' IDTipoContacto exposes a contact number and type through properties backed by private fields.
' DTOLlamada holds one record as auto-implemented properties with no logic between them.
Namespace DTO
''' <summary>
''' Tipo de contacto: Identificados de CRM!
''' </summary>
Public Class IDTipoContacto
    ''' <summary>
    ''' These backing fields are reached only through ID and Tipo, whose setters accept any value,
    ''' including zero or Nothing.
    ''' </summary>
    Private vContactoID As Long
    Private vContactoTipo As String

    ''' <summary>
    ''' ID has no access modifier, which makes it Public in a VB class, the same as Tipo and the
    ''' properties of DTOLlamada.
    ''' </summary>
    Property ID As Long
        Get
            Return vContactoID
        End Get
        Set(value As Long)
            vContactoID = value
        End Set
    End Property

    Public Property Tipo As String
        Get
            Return vContactoTipo
        End Get
        Set(value As String)
            vContactoTipo = value
        End Set
    End Property
End Class


Public Class DTOLlamada
    Property ID As Long
    Property operacion As String
    Property idllamada As Long
    Property direccion As String
    Property status As String
    Property telefono As String
    Property tipo As String
    Property nombre As String
    Property contactoID As Long
    Property contactoTipo As String
    Property callerID As String
    Property calledID As String
    ''' <summary>
    ''' Ring, Inicio and Final stay at the Date minimum if never set. Espera and Duracion are stored
    ''' Longs, so nothing derives Duracion from Inicio and Final.
    ''' </summary>
    Property Ring As Date
    Property Espera As Long
    Property Inicio As Date
    Property Final As Date
    Property Duracion As Long
    Property campana As String
    Property lista As String
    Property operador As String
    Property accion As String
    Property resultado As String
End Class

End Namespace

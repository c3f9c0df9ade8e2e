' Plain data-holding classes made only of auto-implemented properties, with no constructors,
' methods or validation. Any values, including inconsistent ones, can be assigned in any order,
' and no state is shared between instances.
Namespace Model
''' <summary>
''' Optional fields are Nullable, so Nothing can be told apart from False, zero or a real date.
''' ROBINSON_ID is a plain Long and stays 0 until it is assigned.
''' </summary>
Public Class Robinson
    Public Property ROBINSON_ID As Long
    ''' <summary>
    ''' Phone numbers are held as five separate string properties, TELEFONO1 to TELEFONO5, rather
    ''' than as a collection.
    ''' </summary>
    Public Property TELEFONO1 As String
    Public Property Motivo As String
    Public Property Fecha As Nullable(Of DateTime)
    Public Property Email As String
    Public Property Alta As Nullable(Of DateTime)
    Public Property Campana As String
    Public Property Lista As String
    Public Property Operador As String
    Public Property Ultimo_Update As Nullable(Of DateTime)
    Public Property ContactoTipo As String
    Public Property ContactoID As Nullable(Of Long)
    Public Property TELEFONO2 As String
    Public Property TELEFONO3 As String
    Public Property TELEFONO4 As String
    Public Property TELEFONO5 As String
    ''' <summary>
    ''' These flags have three states: Nothing, True and False. Reading them needs care, for example
    ''' GetValueOrDefault() turns Nothing into False.
    ''' </summary>
    Public Property NoTelefono As Nullable(Of Boolean)
    Public Property NoCorreo As Nullable(Of Boolean)
    Public Property NoSMS As Nullable(Of Boolean)
    Public Property NoEmail As Nullable(Of Boolean)
    Public Property NIF As String
    Public Property Nacimiento As Nullable(Of DateTime)
    Public Property Nombre As String
    Public Property Apellido1 As String
    Public Property Apellido2 As String
    Public Property Sectores As String
    Public Property Deleted As Nullable(Of Boolean)
    Public Property IdLista As Nullable(Of Integer)
End Class
Public Class Rutas
    Public Property ID_RUTA As Integer
    Public Property Codigo As String
    Public Property Descripcion As String
    ''' <summary>
    ''' Orden is a String, so sorting by it compares text: "10" comes before "2".
    ''' </summary>
    Public Property Orden As String
End Class
Public Class RutasExcepciones
    Public Property ID_RUTA_CHANGE As Long
    Public Property Dia As String
    Public Property CLienteID As Nullable(Of Long)
    Public Property Ruta As String
    Public Property Alternativa As String
End Class
Public Class RutasModificadas
    Public Property ID_RUTA_CHANGE As Long
    Public Property Fecha As Nullable(Of DateTime)
    Public Property Ruta As String
    Public Property Alternativa As String
End Class
Public Class Services
    Public Property Codigo As String
    Public Property Nombre As String
    Public Property Email As String
    Public Property CC As String
    Public Property ID As Integer
End Class

Public Class SESION
    Public Property SESION_ID As Long
    Public Property USER_CODE As String
    Public Property USER_IP As String
    Public Property USER_DISPOSITIVO As String
    ''' <summary>
    ''' FECHA is not nullable, so an unset value reads as DateTime.MinValue rather than Nothing.
    ''' </summary>
    Public Property FECHA As DateTime
    Public Property ACTION As String
    Public Property CAMPANA As String
    Public Property LISTA As String
End Class
Public Class Servicios
    Public Property Id As Integer
    Public Property Codigo As String
    Public Property Descripcion As String
    Public Property Orden As String
    ''' <summary>
    ''' Precio is a nullable Single, which holds only about seven significant digits.
    ''' </summary>
    Public Property Precio As Nullable(Of Single)
End Class
Public Class Situaciones
    Public Property Id As Integer
    Public Property Codigo As String
    Public Property Descripcion As String
    ''' <summary>
    ''' Porcentaje uses the same nullable Single type as Precio, with the same precision limit.
    ''' </summary>
    Public Property Porcentaje As Nullable(Of Single)
    Public Property Grupo As String
    Public Property Orden As String
End Class
End Namespace

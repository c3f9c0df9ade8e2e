' Plain data classes made only of auto-implemented properties, with no logic, shared state or
' required call order.
Namespace Model
''' <summary>
''' Every Long?, Integer? and Date? property here can hold Nothing, so readers must check HasValue
''' before using Value; the string properties also start as Nothing.
''' </summary>
Public Class Llamadas
  Public Property ID As Long
  Public Property IDLlamada As Long?
  Public Property Direccion As String
  Public Property Status As String
  Public Property Telefono As String
  Public Property Tipo As String
  Public Property Nombre As String
  Public Property ContactoID As Long?
  Public Property ContactoTipo As String
  Public Property CallerID As String
  Public Property CalledID As String
  ''' <summary>
  ''' Inicio, Final and Duracion are set independently; nothing in this class keeps Duracion equal
  ''' to the gap between Inicio and Final.
  ''' </summary>
  Public Property Inicio As Date?
  Public Property Final As Date?
  Public Property Duracion As Integer?
  Public Property Campana As String
  Public Property Lista As String
  Public Property Operador As String
  Public Property Accion As String
  Public Property Resultado As String
  Public Property Ring As Date?
  Public Property Espera As Integer?
  Public Property IDAccion As Long?
  Public Property IDLista As Long?
End Class
''' <summary>
''' Has the same properties and types as LogCalls except Type and Result, so copying a LogCalls into
''' it drops those two values.
''' </summary>
Public Class LogCalls_BCK
  Public Property ID As Integer
  Public Property Telefono As String
  Public Property Origen As String
  Public Property Resultado As String
  ''' <summary>
  ''' Inicio is a non-nullable Date, so an unset value reads as Date's default of 1/1/0001 rather
  ''' than Nothing, unlike Final.
  ''' </summary>
  Public Property Inicio As Date
  Public Property Final As Date?
  Public Property Grabacion As String
  Public Property Nemonico As String
  Public Property Destino As String
  Public Property Tiempo As Integer?
  Public Property Ubicacion As String
End Class
Public Class LogCalls
  Public Property ID As Integer
  Public Property Telefono As String
  Public Property Origen As String
  Public Property Resultado As String
  Public Property Inicio As Date
  Public Property Final As Date?
  Public Property Grabacion As String
  Public Property Nemonico As String
  Public Property Destino As String
  Public Property Tiempo As Integer?
  Public Property Ubicacion As String
  ''' <summary>
  ''' Type and Result are separate from Resultado; nothing here keeps them in step.
  ''' </summary>
  Public Property Type As String
  Public Property Result As String
End Class
Public Class Lotes
  Public Property ID As Integer
  Public Property Codigo As String
  Public Property Descripcion As String
  Public Property Orden As String
  ''' <summary>
  ''' Nullable, so an unset Color (Nothing) stays distinct from a stored 0.
  ''' </summary>
  Public Property Color As Integer?
End Class
End Namespace

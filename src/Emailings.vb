' Plain data holder made only of auto-implemented properties, with no logic, validation or shared
' state, so code that fills or reads it must enforce any rules itself.
Namespace Model
Public Class Emailings
   Public Property Id As Integer
   ''' <summary>
   ''' Each Date?, Integer? and Boolean? property defaults to Nothing rather than zero or False, so
   ''' readers should check HasValue first.
   ''' </summary>
   Public Property Fecha As Date?
   Public Property Localizador As String
   Public Property Inicio As Date?
   Public Property Final As Date?
   Public Property Tiempo As Integer?
   Public Property SegEmail As Integer?
   Public Property Campana As String
   Public Property Lista As String
   Public Property Motivo As String
   Public Property Colaborador As String
   Public Property Descripcion As String
   Public Property Asunto As String
   Public Property CCO As String
   Public Property Plantilla As String
   Public Property Prioridad As String
   Public Property HTML As Boolean?
   Public Property Entrega As Boolean?
   Public Property Lectura As Boolean?
   Public Property Adjuntos As String
   ''' <summary>
   ''' These counters are independent; nothing here checks that CEnviados, SinError and ConError add
   ''' up or stay within CLista.
   ''' </summary>
   Public Property CLista As Integer?
   Public Property CEnviar As Integer?
   Public Property CEnviados As Integer?
   Public Property Duplicados As Integer?
   Public Property SinError As Integer?
   Public Property ConError As Integer?
   Public Property Planificador As Boolean?
   Public Property FHPlanificada As Date?
   Public Property Remitente As String
   Public Property Email As String
   Public Property Cuenta As String
   Public Property PWD As String
   ''' <summary>
   ''' Ports are strings, so no numeric range applies; code converting them must handle empty or
   ''' non-numeric text.
   ''' </summary>
   Public Property Puerto As String
   Public Property Servidor As String
   Public Property SSL As Boolean?
   ''' <summary>
   ''' R1 through R20 are twenty separate string properties with no indexer, so code treating them
   ''' as a sequence must name each one.
   ''' </summary>
   Public Property R1 As String
   Public Property R2 As String
   Public Property R3 As String
   Public Property R4 As String
   Public Property R5 As String
   Public Property R6 As String
   Public Property R7 As String
   Public Property R8 As String
   Public Property R9 As String
   Public Property R10 As String
   Public Property R11 As String
   Public Property R12 As String
   Public Property R13 As String
   Public Property R14 As String
   Public Property R15 As String
   Public Property R16 As String
   Public Property R17 As String
   Public Property R18 As String
   Public Property R19 As String
   Public Property R20 As String
   Public Property ServidorIMAP As String
   Public Property PuertoImap As String
   Public Property SSLImap As Boolean?
   Public Property FHPlanificador As Date?
   Public Property Limite As Integer?
End Class
End Namespace

' Carries one customer record as public fields with no methods or checks, so each value is
' whatever the filling code assigned. Unset fields keep the language defaults: Nothing for
' strings, zero for numbers and False for flags. Nothing ties one field to another.
Namespace DTO
''' <summary>
''' Objeto de transferencia de datos Cliente.
''' </summary>
Public Class DTOCliente
    Public ID As Int64
    Public Tipo As String
    Public TipoID As String
    Public CIF As String
    Public Nombre As String
    Public Contacto As String
    Public Telefono1 As String
    Public Telefono2 As String
    Public Movil As String
    Public Fax As String
    Public TipoVia As String
    Public Direccion As String
    Public DireccionL1 As String
    Public Poblacion As String
    Public CP As String
    Public Provincia As String
    Public Actividad As String
    Public Origen As String
    Public TipoClte As String
    Public Zona As String
    Public Email As String
    Public Web As String
    Public Facebook As String
    Public Twitter As String
    Public Skype As String
    Public Talk As String
    ''' <summary>
    ''' These four flags, like Robinson, ENIF, AceptaFax and Bloqueo, are Booleans, so a record
    ''' built without them reads as False rather than unknown.
    ''' </summary>
    Public LOPD As Boolean
    Public Correspondencia As Boolean
    Public SMS As Boolean
    Public Emails As Boolean
    Public FP As String
    Public Nota As String
    ''' <summary>
    ''' Alta, Nacimiento and the Fecha and Fec fields are Strings, so no date format or range is
    ''' enforced here.
    ''' </summary>
    Public Alta As String
    Public Oficina As String
    Public Tarjeta As String
    Public Validez As String
    Public ENIF As Boolean
    Public Colaborador As String
    Public Nacimiento As String
    ''' <summary>
    ''' Edad is stored rather than computed from Nacimiento, and EdadA is a separate Integer, so
    ''' nothing keeps them in step.
    ''' </summary>
    Public Edad As Integer
    Public Robinson As Boolean
    Public Desde As String
    Public Hasta As String
    Public ContactoCargo As String
    Public ContactoTel1 As String
    Public ContactoTel2 As String
    Public ContactoMovil As String
    Public ContactoExt As String
    Public ContactoEmail As String
    Public CarneC As String
    Public CarneM As String
    Public FechaC As String
    Public FechaM As String
    Public Sexo As String
    Public ECivil As String
    Public AliasC As String
    Public Pais As String
    Public EdadA As Integer
    Public Codigo As String
    Public Descripcion As String
    Public Orden As String
    ''' <summary>
    ''' Saldo, Facturacion, Capital and the other numeric fields default to zero, so a zero cannot
    ''' be told apart from a value never loaded.
    ''' </summary>
    Public Saldo As Double
    Public DatosAno As Integer
    Public Facturacion As Double
    Public Empleados As Integer
    Public Capital As Double
    Public Ebitda As Double
    Public Resultado As Double
    Public PatrimonioNeto As Double
    Public VA As Double
    Public SPS As String
    Public CNAE As String
    ''' <summary>
    ''' These are six fixed slots rather than a collection, so reading every IBAN means checking
    ''' each field, and unused ones stay Nothing.
    ''' </summary>
    Public IBAN1 As String
    Public IBAN2 As String
    Public IBAN3 As String
    Public IBAN4 As String
    Public IBAN5 As String
    Public IBAN6 As String
    Public AceptaFax As Boolean
    Public Tratamiento As String
    Public NombrePropio As String
    Public FecUFra As String
    Public Adeudo As String
    Public FecMandato As String
    Public Deudor As String
    Public FMandato As String
    Public DiaP As Integer
    Public UltimaA As String
    Public UltimoR As String
    Public UltimaC As String
    Public UltimaL As String
    Public UltimaF As String
    Public UltimaN As String
    ''' <summary>
    ''' Bloqueo is independent of BloqueoM, BloqueoF and BloqueoU, so changing the flag leaves those
    ''' Strings as they were.
    ''' </summary>
    Public Bloqueo As Boolean
    Public BloqueoM As String
    Public BloqueoF As String
    Public Latitud As String
    Public Longitud As String
    Public UltimaFR As String
    Public Desde2 As String
    Public Hasta2 As String
    Public BloqueoU As String
    Public IDRelacion As Int64
    Public TipoRelacion As String
    Public TipoRE As String
    ''' <summary>
    ''' pDto1, pDto2 and Portes are Single, which holds about seven significant digits, fewer than
    ''' the Double fields above.
    ''' </summary>
    Public pDto1 As Single
    Public pDto2 As Single
    Public Portes As Single
    Public CCC As String
    Public Categoria As String
    Public Prioridad As String
    Public CampoLibre As String
    Public Periodicidad As String
    Public ContactoDia As String
    Public ContactoOrden As String
    Public EnvioDia As String
    Public UltimoO As String
    Public ruta As String
    Public Fecvacdesde As String
    Public Fecvachasta As String
End Class
End Namespace

' Holds one client record as a flat set of auto-implemented properties with no behavior,
' validation or defaults of its own, so every rule about the values lives in the code that fills
' or reads an instance. Most value-type fields are nullable so that an absent value stays distinct
' from zero, False or a default date; ID and Fecha are the exceptions.
Namespace Model
Public Class Clientes_H
    ''' <summary>
    ''' Not nullable, so a new instance reads 0 here until a caller assigns a value.
    ''' </summary>
    Public Property ID As Integer
    Public Property Tipo As String
    Public Property TipoID As String
    Public Property CIF As String
    Public Property Nombre As String
    Public Property Contacto As String
    Public Property Telefono1 As String
    Public Property Telefono2 As String
    Public Property Movil As String
    Public Property Fax As String
    Public Property TipoVia As String
    Public Property Direccion As String
    Public Property DireccionL1 As String
    Public Property Poblacion As String
    Public Property CP As String
    Public Property Provincia As String
    Public Property Actividad As String
    Public Property Origen As String
    Public Property TipoClte As String
    Public Property Zona As String
    Public Property Email As String
    Public Property Web As String
    Public Property Facebook As String
    Public Property Twitter As String
    Public Property Skype As String
    Public Property Talk As String
    ''' <summary>
    ''' These flags are Boolean? and so have three states: Nothing means unset, which is separate
    ''' from an explicit False.
    ''' </summary>
    Public Property LOPD As Boolean?
    Public Property Correspondencia As Boolean?
    Public Property SMS As Boolean?
    Public Property Emails As Boolean?
    Public Property FP As String
    Public Property Nota As String
    Public Property Alta As Date?
    Public Property Oficina As String
    Public Property Tarjeta As String
    Public Property Validez As String
    Public Property ENIF As Boolean?
    Public Property Colaborador As String
    Public Property Nacimiento As Date?
    ''' <summary>
    ''' Edad is stored rather than computed from Nacimiento, so the two can disagree unless the
    ''' caller keeps them in step.
    ''' </summary>
    Public Property Edad As Short?
    Public Property Robinson As Boolean?
    Public Property Desde As String
    Public Property Hasta As String
    Public Property ContactoCargo As String
    Public Property ContactoTel1 As String
    Public Property ContactoTel2 As String
    Public Property ContactoMovil As String
    Public Property ContactoExt As String
    Public Property ContactoEmail As String
    Public Property CarneC As String
    Public Property CarneM As String
    Public Property FechaC As Date?
    Public Property FechaM As Date?
    Public Property Sexo As String
    Public Property ECivil As String
    ''' <summary>
    ''' The brackets are required because Alias is a reserved word in Visual Basic; callers can
    ''' still write obj.Alias after the dot.
    ''' </summary>
    Public Property [Alias] As String
    Public Property Pais As String
    Public Property EdadA As Short?
    Public Property Codigo As String
    Public Property Descripcion As String
    Public Property Orden As String
    ''' <summary>
    ''' Saldo is a Double while the monetary amounts below are Decimal, so arithmetic that mixes
    ''' them needs an explicit conversion, and Saldo can carry binary rounding error.
    ''' </summary>
    Public Property Saldo As Double?
    Public Property DatosAno As Integer?
    Public Property Facturacion As Decimal?
    Public Property Empleados As Integer?
    Public Property Capital As Decimal?
    Public Property Ebitda As Decimal?
    Public Property Resultado As Decimal?
    Public Property PatrimonioNeto As Decimal?
    Public Property VA As Decimal?
    Public Property SPS As String
    Public Property CNAE As String
    ''' <summary>
    ''' Six fixed slots rather than a collection, so code that handles several accounts must address
    ''' each property by name.
    ''' </summary>
    Public Property IBAN1 As String
    Public Property IBAN2 As String
    Public Property IBAN3 As String
    Public Property IBAN4 As String
    Public Property IBAN5 As String
    Public Property IBAN6 As String
    Public Property AceptaFax As Boolean?
    Public Property Tratamiento As String
    Public Property NombrePropio As String
    Public Property FecUFra As Date?
    Public Property Adeudo As String
    Public Property FecMandato As Date?
    Public Property Deudor As String
    Public Property FMandato As String
    Public Property DiaP As Byte?
    Public Property UltimaA As String
    Public Property UltimoR As String
    Public Property UltimaC As String
    Public Property UltimaL As String
    Public Property UltimaF As Date?
    Public Property UltimaN As String
    Public Property Bloqueo As Boolean?
    Public Property BloqueoM As String
    Public Property BloqueoF As Date?
    ''' <summary>
    ''' Coordinates are kept as text, so any numeric use needs parsing by the caller.
    ''' </summary>
    Public Property Latitud As String
    Public Property Longitud As String
    Public Property UltimaFR As Date?
    Public Property Desde2 As String
    Public Property Hasta2 As String
    Public Property BloqueoU As String
    Public Property IDRelacion As Integer?
    Public Property TipoRelacion As String
    Public Property TipoRE As String
    Public Property pDto1 As Single?
    Public Property pDto2 As Single?
    Public Property Portes As Single?
    Public Property ccc As String
    ''' <summary>
    ''' Unlike the other dates this one is not nullable, so an unassigned value reads as
    ''' Date.MinValue (1 January 0001) rather than Nothing.
    ''' </summary>
    Public Property Fecha As Date
    Public Property Usuario As String
    Public Property Categoria As String
    Public Property Prioridad As String
    Public Property CampoLibre As String
    Public Property Periodicidad As String
    Public Property ContactoDia As String
    Public Property ContactoOrden As String
    Public Property EnvioDia As String
    Public Property ultimoO As String
    Public Property ruta As String
    ''' <summary>
    ''' Nullable dates, unlike the string-typed Desde/Hasta and Desde2/Hasta2 pairs above.
    ''' </summary>
    Public Property fecvacdesde As Date?
    Public Property fecvachasta As Date?
End Class
End Namespace

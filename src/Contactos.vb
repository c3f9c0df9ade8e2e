' Holds one record as a flat set of auto-implemented properties, with no methods, validation or
' derived values. Each property is read and written independently, so callers must keep related
' fields consistent. Reference types start as Nothing and value types as their defaults, which is
' what a freshly constructed instance exposes until a caller assigns values.
Namespace Model
Public Class Contactos
    ''' <summary>
    ''' Plain Integer, not nullable, so an unassigned instance reports 0 here rather than Nothing;
    ''' code that tests for a missing key has to treat 0 as unset.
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
    ''' These flags are Nullable(Of Boolean), so there are three states: True, False and Nothing. A
    ''' caller that converts them with CBool or If(x, ...) must decide how Nothing maps, because it
    ''' is not the same as False.
    ''' </summary>
    Public Property LOPD As Nullable(Of Boolean)
    Public Property Correspondencia As Nullable(Of Boolean)
    Public Property SMS As Nullable(Of Boolean)
    Public Property Emails As Nullable(Of Boolean)
    Public Property FP As String
    Public Property Nota As String
    Public Property Alta As Nullable(Of DateTime)
    Public Property Colaborador As String
    Public Property Oficina As String
    Public Property Tarjeta As String
    Public Property Validez As String
    Public Property ENIF As Nullable(Of Boolean)
    Public Property Nacimiento As Nullable(Of DateTime)
    ''' <summary>
    ''' Neither age value is computed from Nacimiento; each is stored as given, so they can disagree
    ''' with the birth date unless the caller sets them together. Short limits the range to -32768
    ''' through 32767.
    ''' </summary>
    Public Property Edad As Nullable(Of Short)
    Public Property Robinson As Nullable(Of Boolean)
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
    Public Property FechaC As Nullable(Of DateTime)
    Public Property FechaM As Nullable(Of DateTime)
    Public Property Sexo As String
    Public Property ECivil As String
    ''' <summary>
    ''' Brackets are required because Alias is a reserved word in Visual Basic; other code refers to
    ''' the property as .Alias without brackets.
    ''' </summary>
    Public Property [Alias] As String
    Public Property Pais As String
    Public Property EdadA As Nullable(Of Short)
    Public Property Codigo As String
    Public Property Descripcion As String
    Public Property Orden As String
    ''' <summary>
    ''' The numeric properties use different types: Double here, Decimal for the following amounts,
    ''' and Single for pDto1, pDto2 and Portes. Arithmetic that mixes them needs explicit
    ''' conversions under Option Strict.
    ''' </summary>
    Public Property Saldo As Nullable(Of Double)
    Public Property DatosAno As Nullable(Of Integer)
    Public Property Facturacion As Nullable(Of Decimal)
    Public Property Empleados As Nullable(Of Integer)
    Public Property Capital As Nullable(Of Decimal)
    Public Property Ebitda As Nullable(Of Decimal)
    Public Property Resultado As Nullable(Of Decimal)
    Public Property PatrimonioNeto As Nullable(Of Decimal)
    Public Property VA As Nullable(Of Decimal)
    Public Property SPS As String
    Public Property CNAE As String
    ''' <summary>
    ''' Six separate string slots instead of a collection. Code that loops over them must name each
    ''' property, and a seventh value has nowhere to go.
    ''' </summary>
    Public Property IBAN1 As String
    Public Property IBAN2 As String
    Public Property IBAN3 As String
    Public Property IBAN4 As String
    Public Property IBAN5 As String
    Public Property IBAN6 As String
    Public Property AceptaFax As Nullable(Of Boolean)
    Public Property Tratamiento As String
    Public Property NombrePropio As String
    Public Property Adeudo As String
    Public Property FecMandato As Nullable(Of DateTime)
    Public Property Deudor As String
    Public Property FMandato As String
    Public Property FecUFra As Nullable(Of DateTime)
    Public Property UltimaA As String
    Public Property UltimoR As String
    Public Property UltimaC As String
    Public Property UltimaL As String
    Public Property UltimaF As Nullable(Of DateTime)
    Public Property UltimaN As String
    Public Property Bloqueo As Nullable(Of Boolean)
    Public Property BloqueoM As String
    Public Property BloqueoF As Nullable(Of DateTime)
    ''' <summary>
    ''' Stored as text, so any numeric use has to parse them, and the format is whatever the caller
    ''' assigned.
    ''' </summary>
    Public Property Latitud As String
    Public Property Longitud As String
    Public Property UltimaFR As Nullable(Of DateTime)
    Public Property Desde2 As String
    Public Property Hasta2 As String
    Public Property BloqueoU As String
    ''' <summary>
    ''' Nullable(Of Byte) allows values from 0 to 255 or Nothing. Assigning a larger Integer raises
    ''' an overflow exception on conversion.
    ''' </summary>
    Public Property DiaP As Nullable(Of Byte)
    Public Property IDRelacion As Nullable(Of Integer)
    Public Property TipoRelacion As String
    Public Property Categoria As String
    Public Property Prioridad As String
    Public Property CampoLibre As String
    Public Property TipoRE As String
    Public Property pDto1 As Nullable(Of Single)
    Public Property pDto2 As Nullable(Of Single)
    Public Property Portes As Nullable(Of Single)
    Public Property Periodicidad As String
    Public Property ContactoDia As String
    Public Property ContactoOrden As String
    Public Property EnvioDia As String
    Public Property UltimoO As String
    Public Property ruta As String
    Public Property FECVACDESDE As Nullable(Of DateTime)
    Public Property FECVACHASTA As Nullable(Of DateTime)
    ''' <summary>
    ''' Non-nullable like ID, so it defaults to 0. Nothing in this class links the two values.
    ''' </summary>
    Public Property Contacto_ID As Integer
    Public Property CCC As String
End Class
End Namespace

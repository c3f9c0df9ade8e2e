' A plain data holder with one public auto-property per field and no methods, constructors or
' validation, so any value of the declared type can be assigned and is read back unchanged. String
' properties start as Nothing. Properties declared as System.Nullable start with no value, while
' ID starts at 0. Callers fill and read the fields directly, and nothing ties one property to
' another.
Namespace Model
Public Class Clientes_backup
    ''' <summary>
    ''' ID is the only non-nullable value-type property, so an instance that was never assigned an
    ''' ID still reports 0 instead of "no value"; code that needs to tell new records from stored
    ''' ones can't rely on HasValue here.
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
    ''' These Nullable(Of Boolean) flags have three states: True, False and no value. A check such
    ''' as If x.LOPD Then treats no value like False in Visual Basic, so test HasValue explicitly
    ''' when "unknown" must be handled differently.
    ''' </summary>
    Public Property LOPD As System.Nullable(Of Boolean)
    Public Property Correspondencia As System.Nullable(Of Boolean)
    Public Property SMS As System.Nullable(Of Boolean)
    Public Property Emails As System.Nullable(Of Boolean)
    Public Property FP As String
    Public Property Nota As String
    Public Property Alta As System.Nullable(Of Date)
    Public Property Oficina As String
    Public Property Tarjeta As String
    Public Property Validez As String
    Public Property ENIF As System.Nullable(Of Boolean)
    Public Property Colaborador As String
    Public Property Nacimiento As System.Nullable(Of Date)
    ''' <summary>
    ''' Edad and EdadA are Nullable(Of Short), which holds -32768 to 32767. Assigning a larger
    ''' Integer raises an OverflowException at conversion.
    ''' </summary>
    Public Property Edad As System.Nullable(Of Short)
    Public Property Robinson As System.Nullable(Of Boolean)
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
    Public Property FechaC As System.Nullable(Of Date)
    Public Property FechaM As System.Nullable(Of Date)
    Public Property Sexo As String
    Public Property ECivil As String
    ''' <summary>
    ''' The brackets escape Alias, a Visual Basic keyword. Callers still write obj.Alias without
    ''' brackets.
    ''' </summary>
    Public Property [Alias] As String
    Public Property Pais As String
    Public Property EdadA As System.Nullable(Of Short)
    Public Property Codigo As String
    Public Property Descripcion As String
    Public Property Orden As String
    ''' <summary>
    ''' Saldo uses Double, while the money-like figures below use Decimal. Mixing them in arithmetic
    ''' needs an explicit conversion, and Double can't hold every decimal fraction exactly: 0.1 +
    ''' 0.2 gives 0.30000000000000004.
    ''' </summary>
    Public Property Saldo As System.Nullable(Of Double)
    Public Property DatosAno As System.Nullable(Of Integer)
    Public Property Facturacion As System.Nullable(Of Decimal)
    Public Property Empleados As System.Nullable(Of Integer)
    Public Property Capital As System.Nullable(Of Decimal)
    Public Property Ebitda As System.Nullable(Of Decimal)
    Public Property Resultado As System.Nullable(Of Decimal)
    Public Property PatrimonioNeto As System.Nullable(Of Decimal)
    Public Property VA As System.Nullable(Of Decimal)
    Public Property SPS As String
    Public Property CNAE As String
    ''' <summary>
    ''' Six separate string slots rather than a collection, so code that loops over them must name
    ''' each property. The values are not checked for format or duplicates.
    ''' </summary>
    Public Property IBAN1 As String
    Public Property IBAN2 As String
    Public Property IBAN3 As String
    Public Property IBAN4 As String
    Public Property IBAN5 As String
    Public Property IBAN6 As String
    Public Property AceptaFax As System.Nullable(Of Boolean)
    Public Property Tratamiento As String
    Public Property NombrePropio As String
    Public Property FecUFra As System.Nullable(Of Date)
    Public Property Adeudo As String
    Public Property FecMandato As System.Nullable(Of Date)
    Public Property Deudor As String
    Public Property FMandato As String
    ''' <summary>
    ''' DiaP is Nullable(Of Byte), range 0 to 255. Assigning 256 or a negative number overflows, and
    ''' values such as 0 or 40 are accepted with no check.
    ''' </summary>
    Public Property DiaP As System.Nullable(Of Byte)
    Public Property UltimaA As String
    Public Property UltimoR As String
    Public Property UltimaC As String
    Public Property UltimaL As String
    Public Property UltimaF As System.Nullable(Of Date)
    Public Property UltimaN As String
    Public Property Bloqueo As System.Nullable(Of Boolean)
    Public Property BloqueoM As String
    Public Property BloqueoF As System.Nullable(Of Date)
    Public Property Latitud As String
    Public Property Longitud As String
    Public Property UltimaFR As System.Nullable(Of Date)
    Public Property Desde2 As String
    Public Property Hasta2 As String
    Public Property BloqueoU As String
    Public Property IDRelacion As System.Nullable(Of Integer)
    Public Property TipoRelacion As String
    Public Property TipoRE As String
    ''' <summary>
    ''' pDto1, pDto2 and Portes are Single, which keeps only about 7 significant digits. A value
    ''' like 12345.678 is stored as roughly 12345.68.
    ''' </summary>
    Public Property pDto1 As System.Nullable(Of Single)
    Public Property pDto2 As System.Nullable(Of Single)
    Public Property Portes As System.Nullable(Of Single)
    Public Property ccc As String
    Public Property Categoria As String
    Public Property Prioridad As String
    Public Property CampoLibre As String
    Public Property Periodicidad As String
    Public Property ContactoDia As String
    Public Property ContactoOrden As String
    Public Property EnvioDia As String
    Public Property UltimoO As String
    Public Property ruta As String
    ''' <summary>
    ''' These two are typed as dates, while the similarly paired Desde/Hasta and Desde2/Hasta2 are
    ''' strings. The string pairs accept any text and need parsing before any date comparison.
    ''' </summary>
    Public Property FECVACDESDE As System.Nullable(Of Date)
    Public Property FECVACHASTA As System.Nullable(Of Date)
End Class
End Namespace

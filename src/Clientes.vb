' Holds one client record as a flat set of auto-implemented properties with no behaviour of its
' own, so callers fill and read them directly and no call order is imposed. Value-type fields that
' may be absent are declared Nullable, so Nothing marks a missing value apart from False or zero,
' while the two Integer members always carry a number.
Namespace Model
''' <summary>
''' Every property is independent: setting one never changes another and no validation runs, so any
''' string, including Nothing or an empty one, is stored exactly as given.
''' </summary>
Public Class Clientes
    ''' <summary>
    ''' ID is a plain Integer, so a freshly created instance holds 0 here until it is assigned.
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
    ''' Nullable(Of Boolean) flags such as this one have three states, Nothing, True and False;
    ''' reading .Value while it is Nothing throws InvalidOperationException, so readers test
    ''' HasValue or use GetValueOrDefault.
    ''' </summary>
    Public Property LOPD As Nullable(Of Boolean)

    Public Property Correspondencia As Nullable(Of Boolean)

    Public Property SMS As Nullable(Of Boolean)

    Public Property Emails As Nullable(Of Boolean)

    Public Property FP As String

    Public Property Nota As String

    Public Property Alta As Nullable(Of Date)

    Public Property Oficina As String

    Public Property Tarjeta As String

    Public Property Validez As String

    Public Property ENIF As Nullable(Of Boolean)

    Public Property Colaborador As String

    ''' <summary>
    ''' Nacimiento and Edad are stored separately and nothing here derives one from the other, so
    ''' they agree only if whoever sets them keeps them in step.
    ''' </summary>
    Public Property Nacimiento As Nullable(Of Date)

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

    Public Property FechaC As Nullable(Of Date)

    Public Property FechaM As Nullable(Of Date)

    Public Property Sexo As String

    Public Property ECivil As String

    ''' <summary>
    ''' The brackets escape the Visual Basic keyword Alias so that it can serve as a property name.
    ''' </summary>
    Public Property [Alias] As String

    Public Property Pais As String

    Public Property EdadA As Nullable(Of Short)

    Public Property Codigo As String

    Public Property Descripcion As String

    Public Property Orden As String

    ''' <summary>
    ''' Saldo is a binary floating-point Double, whereas the figures below are Decimal and hold
    ''' base-10 values exactly, so sums mixing them may pick up rounding.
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
    ''' The six IBAN slots are separate strings rather than a collection, so code that handles every
    ''' account must address each one by name.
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

    Public Property FecUFra As Nullable(Of Date)
    Public Property Adeudo As String
    Public Property FecMandato As Nullable(Of Date)
    Public Property Deudor As String
    Public Property FMandato As String
    ''' <summary>
    ''' As a Nullable(Of Byte), DiaP can only hold Nothing or a whole number from 0 to 255.
    ''' </summary>
    Public Property DiaP As Nullable(Of Byte)
    Public Property UltimaA As String
    Public Property UltimoR As String
    Public Property UltimaC As String
    Public Property UltimaL As String
    Public Property UltimaF As Nullable(Of Date)
    Public Property UltimaN As String
    Public Property Bloqueo As Nullable(Of Boolean)
    Public Property BloqueoM As String
    Public Property BloqueoF As Nullable(Of Date)
    Public Property Latitud As String
    Public Property Longitud As String
    ''' <summary>
    ''' DateTime here and Date elsewhere name the same System.DateTime type in Visual Basic, so
    ''' these date properties hold values alike.
    ''' </summary>
    Public Property UltimaFR As Nullable(Of DateTime)
    Public Property Desde2 As String
    Public Property Hasta2 As String
    Public Property BloqueoU As String
    Public Property IDRelacion As Nullable(Of Integer)
    Public Property TipoRelacion As String
    Public Property TipoRE As String
    ''' <summary>
    ''' pDto1, pDto2 and Portes use Single, which keeps only about seven significant digits.
    ''' </summary>
    Public Property pDto1 As Nullable(Of Single)
    Public Property pDto2 As Nullable(Of Single)
    Public Property Portes As Nullable(Of Single)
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
    Public Property fecvacdesde As Nullable(Of Date)
    Public Property fecvachasta As Nullable(Of Date)
    ''' <summary>
    ''' Contacto_ID, like ID, is a non-nullable Integer starting at 0, and nothing in this class
    ''' links it to the string property Contacto.
    ''' </summary>
    Public Property Contacto_ID As Integer

End Class
End Namespace

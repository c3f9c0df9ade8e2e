' Defines the serializable shape of an order request. Pedido is the header: customer identity and
' contact data, consent and status flags, and order totals and payment data. Linea is one order
' line. MiPedido joins one header to an array of lines. With DataContract serializers, only
' members marked DataMember are written or read, and each is named after its property because no
' Name is given.
Imports System.Runtime.Serialization

Namespace DTO
    ''' <summary>
    ''' The outer class has no DataMember of its own, so serializing it alone gives an empty object;
    ''' it only scopes the three nested contracts.
    ''' </summary>
    <DataContract()> Public Class DTORequestPedidoSOLMEDEX

        <DataContract()> Public Class Pedido
            ''' <summary>
            ''' No member sets IsRequired, so an absent ID is read back as 0, absent booleans as
            ''' False and absent strings as Nothing.
            ''' </summary>
            <DataMember> Property ID As Long
            <DataMember> Property TipoID As String
            <DataMember> Property Codigo As String
            <DataMember> Property CIf As String
            <DataMember> Property Nombre As String
            <DataMember> Property ContactoAlias As String
            <DataMember> Property ContactoCargo As String
            <DataMember> Property Contacto As String
            <DataMember> Property ContactoExt As String
            <DataMember> Property Tratamiento As String
            <DataMember> Property NombrePropio As String
            <DataMember> Property Telefono1 As String
            <DataMember> Property Telefono2 As String
            <DataMember> Property Movil As String
            <DataMember> Property Fax As String
            <DataMember> Property Email As String
            <DataMember> Property TipoVia As String
            <DataMember> Property Direccion As String
            <DataMember> Property DireccionL1 As String
            <DataMember> Property Poblacion As String
            <DataMember> Property CP As String
            <DataMember> Property Provincia As String
            <DataMember> Property Pais As String
            <DataMember> Property LOPD As Boolean
            <DataMember> Property Correspondencia As Boolean
            <DataMember> Property SMS As Boolean
            <DataMember> Property Emails As Boolean
            <DataMember> Property AceptaFax As Boolean
            <DataMember> Property Robinson As Boolean
            <DataMember> Property ENIF As Boolean
            <DataMember> Property Bloqueo As Boolean
            <DataMember> Property Actividad As String
            <DataMember> Property Origen As String
            <DataMember> Property TipoClte As String
            <DataMember> Property Zona As String
            <DataMember> Property Oficina As String
            <DataMember> Property Colaborador As String
            <DataMember> Property Orden As String
            <DataMember> Property TipoRE As String
            ''' <summary>
            ''' Time and date values in this class are kept as strings, so the contract neither
            ''' checks nor converts their format; whoever fills them decides it.
            ''' </summary>
            <DataMember> Property Desde As String
            <DataMember> Property Hasta As String
            <DataMember> Property Desde2 As String
            <DataMember> Property Hasta2 As String
            <DataMember> Property Alta As String
            <DataMember> Property Nacimiento As String
            <DataMember> Property Nota As String


            ''' <summary>
            ''' Order header fields live in the same class as the customer block, so one Pedido
            ''' object carries both the customer and the order.
            ''' </summary>
            <DataMember> Property Fecha As String
            <DataMember> Property FechaEnvio As String
            <DataMember> Property PedidoSr As String
            <DataMember> Property PedidoNr As Long
            <DataMember> Property Campana As String
            <DataMember> Property Lista As String
            ''' <summary>
            ''' Amounts, discounts and Importe are stored values only; nothing here derives one from
            ''' another, so whoever builds the request must keep them consistent.
            ''' </summary>
            <DataMember> Property Bruto As Double
            <DataMember> Property pDto1 As Single
            <DataMember> Property pDto2 As Single
            <DataMember> Property iDto1 As Double
            <DataMember> Property iDto2 As Double
            <DataMember> Property iPVE As Double
            <DataMember> Property iBA As Double
            <DataMember> Property iBases As Double
            <DataMember> Property iIVA As Double
            <DataMember> Property iREQ As Double
            <DataMember> Property Importe As Double
            <DataMember> Property FP As String
            <DataMember> Property Tarjeta As String
            <DataMember> Property Validez As String
            <DataMember> Property Autorizacion As String
            ''' <summary>
            ''' The account number is spread over six separate strings that the contract never joins
            ''' or checks.
            ''' </summary>
            <DataMember> Property IBAN1 As String
            <DataMember> Property IBAN2 As String
            <DataMember> Property IBAN3 As String
            <DataMember> Property IBAN4 As String
            <DataMember> Property IBAN5 As String
            <DataMember> Property IBAN6 As String
            <DataMember> Property Referencia As String
            <DataMember> Property PedidoERP As String
            <DataMember> Property FecVacDesde As String
            <DataMember> Property FecVacHasta As String
        End Class

        ''' <summary>
        ''' A Linea holds one line's article, quantities and amounts; like the header, it computes
        ''' nothing itself.
        ''' </summary>
        <DataContract()> Public Class Linea
            <DataMember> Property Modulo As String
            <DataMember> Property Lote As String
            <DataMember> Property TipoUD As String
            <DataMember> Property Articulo As String
            ''' <summary>
            ''' Both quantities are Single, so fractional quantities are allowed.
            ''' </summary>
            <DataMember> Property CantidadV As Single
            <DataMember> Property CantidadB As Single
            <DataMember> Property Venta As Double
            <DataMember> Property Bruto As Double
            <DataMember> Property pDto As Single
            <DataMember> Property IDto As Double
            <DataMember> Property IPV As Double
            <DataMember> Property IBA As Double
            <DataMember> Property Base As Double
            ''' <summary>
            ''' The tax field is a string while the line amounts are Double.
            ''' </summary>
            <DataMember> Property tIva As String
            <DataMember> Property Importe As Double
        End Class

        ''' <summary>
        ''' This is the composite sent as a whole: one header and its lines.
        ''' </summary>
        <DataContract()> Public Class MiPedido
            <DataMember> Property Cabecera As Pedido
            ''' <summary>
            ''' If the lines are missing from the input, this stays Nothing rather than an empty
            ''' array, so check it before iterating.
            ''' </summary>
            <DataMember> Property Lineas() As Linea()
        End Class
    End Class
End Namespace

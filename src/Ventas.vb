' Holds one sale record as a flat set of auto-implemented properties with no logic of their own,
' so every value is set and read by callers.
Namespace Model
Public Class Ventas

    ''' <summary>
    ''' Id is the only non-nullable value, so a new instance starts with Id 0 while every other
    ''' numeric, date and Boolean property starts as Nothing.
    ''' </summary>
    Public Property Id As Integer

    Public Property IdLista As Integer?
    Public Property IdAccion As Integer?

    ''' <summary>
    ''' Importe and the other Double? and Single? values are binary floating point, and arithmetic
    ''' with a Nothing operand yields Nothing rather than treating it as zero.
    ''' </summary>
    Public Property Importe As Double?

    Public Property TipoIva As String
    Public Property IvaP As Single?
    Public Property IvaI As Double?

    Public Property RecP As Single?
    Public Property RecI As Double?

    Public Property Base As Double?
    Public Property Fp As String
    Public Property CCCE As String
    Public Property CCCO As String
    Public Property CCCD As String
    Public Property CCCC As String
    Public Property Tarjeta As String
    Public Property Validez As String

    ''' <summary>
    ''' Boolean? has three states, so a check must handle Nothing separately from False.
    ''' </summary>
    Public Property LiqO As Boolean?
    Public Property ComOImp As Double?
    Public Property LiqOSr As String
    Public Property LiqONr As Integer?
    Public Property LiqS As Boolean?
    Public Property ComSImp As Double?
    Public Property LiqSSr As String
    Public Property LiqSNr As Integer?

    Public Property Porcien As Boolean?
    Public Property IDLqCol As Integer?

    Public Property RefVenta As String

    Public Property PedidoSr As String
    Public Property PedidoNr As Integer?
    Public Property PedidoFe As Date?

    Public Property IBAN1 As String
    Public Property IBAN2 As String
    Public Property IBAN3 As String
    Public Property IBAN4 As String
    Public Property IBAN5 As String
    Public Property IBAN6 As String

    Public Property Nota As String
    Public Property Mayorista As String
    Public Property CodMay As String

    Public Property IDCliente As Integer?
    Public Property Campana As String
    Public Property Lista As String
    Public Property Accion As String
    Public Property Colaborador As String
    Public Property FechaEnvio As Date?

    Public Property Titular As String

    Public Property IPV As Decimal?
    Public Property IBA As Decimal?

    Public Property CampoLibre As String

    ''' <summary>
    ''' These amounts are Decimal?, and under Option Strict On combining them with the Double?
    ''' fields needs an explicit conversion because Double to Decimal is narrowing.
    ''' </summary>
    Public Property Bruto As Decimal?
    Public Property IDTOSL As Decimal?
    Public Property pDto1 As Single?
    Public Property Pdto2 As Single?
    Public Property IDto1 As Decimal?
    Public Property IDto2 As Decimal?
    Public Property Neto As Decimal?
    Public Property Portes As Decimal?
    Public Property autorizacion As String
    Public Property CCV As String
    Public Property ruta As String
    Public Property PedidoERP As String

End Class
End Namespace

' Holds one record of values as public auto-properties with no logic or validation, so members can
' be set in any order. Every property but Id is a String or a Nullable value that stays Nothing
' until set, while Id starts at 0.
Namespace Model
Public Class VentasCabeceras

#Region "Propiedades"

    Public Property Id As Integer
    Public Property Fecha As Nullable(Of Date)
    Public Property Tienda As String
    Public Property Caja As String
    Public Property Colaborador As String
    Public Property Campana As String
    Public Property TipoOp As String
    Public Property Sr As String
    Public Property Numero As Nullable(Of Integer)
    Public Property Modo As Nullable(Of Byte)
    Public Property IDCliente As Nullable(Of Integer)
    Public Property Bruto As Nullable(Of Double)
    Public Property Pdt1 As Nullable(Of Single)
    Public Property Pdt2 As Nullable(Of Single)
    Public Property PdtA As Nullable(Of Single)
    Public Property Idt1 As Nullable(Of Double)
    Public Property Idt2 As Nullable(Of Integer)
    Public Property IdtA As Nullable(Of Integer)
    ''' <summary>
    ''' Base, Iva and Recargo are Single while Bruto, Idt1 and Total are Double, so assigning a
    ''' Double to them needs a narrowing conversion and keeps only about seven significant digits.
    ''' </summary>
    Public Property Base As Nullable(Of Single)
    Public Property Iva As Nullable(Of Single)
    Public Property Recargo As Nullable(Of Single)
    Public Property TipoIva As String
    Public Property Incluido As Nullable(Of Boolean)
    Public Property Total As Nullable(Of Double)
    Public Property Tarifa As String
    Public Property Tarjeta As Nullable(Of Boolean)
    Public Property Recurso As String
    Public Property Promocion As Nullable(Of Boolean)
    ''' <summary>
    ''' Each Sr and number pair here is a String plus a nullable Integer set independently, so
    ''' either half may be present without the other.
    ''' </summary>
    Public Property PedSr As String
    Public Property PedNumero As Nullable(Of Integer)
    Public Property AlbSr As String
    Public Property AlbNumero As Nullable(Of Integer)
    Public Property FraSr As String
    Public Property FraNumero As Nullable(Of Integer)
    Public Property Integrada As Nullable(Of Boolean)
    Public Property TicketImpreso As Nullable(Of Boolean)
    Public Property Reimpresion As Nullable(Of Boolean)
    Public Property Imprimir As Nullable(Of Boolean)
    Public Property Nota As String
    Public Property RemesaSr As String
    Public Property RemesaNr As Nullable(Of Integer)
    Public Property RemesaFec As Nullable(Of Date)
    Public Property RemesaAbo As Nullable(Of Date)

#End Region
End Class
End Namespace

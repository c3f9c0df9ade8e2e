' Declares plain property-only classes with no methods or validation, so each object holds exactly
' what callers assign. Nullable properties start as Nothing and need a HasValue check before
' arithmetic. Non-nullable Integer properties start at 0.
Namespace Model
Public Class VentasLineas
    Property IDCabecera As System.Nullable(Of Integer)
    Property Id As Integer
    Property Fecha As System.Nullable(Of Date)
    Property Tienda As String
    Property Caja As String
    Property Colaborador As String
    Property Campana As String
    Property TipoOp As String
    Property Sr As String
    Property Numero As System.Nullable(Of Integer)
    Property Modo As System.Nullable(Of Byte)
    Property Linea As System.Nullable(Of Integer)
    Property Articulo As String
    Property Serie As String
    Property Color As String
    Property Tallaje As String
    Property Talla As String
    Property Descripcion As String
    ''' <summary>
    ''' Amounts mix Single and Double types. An expression such as Cantidad * PVP is computed as
    ''' Double, so assigning the result to a Single property like Iva or Recargo narrows it and
    ''' needs a conversion.
    ''' </summary>
    Property Cantidad As System.Nullable(Of Single)
    Property PVP As System.Nullable(Of Double)
    Property Pdt1 As System.Nullable(Of Single)
    Property Pdt2 As System.Nullable(Of Single)
    Property PdtA As System.Nullable(Of Single)
    Property Idt1 As System.Nullable(Of Double)
    Property Idt2 As System.Nullable(Of Integer)
    Property IdtA As System.Nullable(Of Integer)
    Property Tarifa As String
    Property Tarjeta As System.Nullable(Of Boolean)
    Property IDCliente As System.Nullable(Of Integer)
    Property TipoIva As String
    Property PIva As System.Nullable(Of Single)
    Property PRe As System.Nullable(Of Single)
    Property Base As System.Nullable(Of Double)
    Property Iva As System.Nullable(Of Single)
    Property Recargo As System.Nullable(Of Single)
    Property Total As System.Nullable(Of Double)
    Property Recurso As String
    Property Promocion As System.Nullable(Of Boolean)

End Class

Public Class VentasPagos
    Property Id As Integer
    Property IdLista As System.Nullable(Of Integer)
    Property IdAccion As System.Nullable(Of Integer)
    Property IdCabecera As System.Nullable(Of Integer)
    Property Importe As System.Nullable(Of Double)
    ''' <summary>
    ''' Account, card and payment reference fields are raw strings with no format or length checks,
    ''' so any content assigned is stored as is.
    ''' </summary>
    Property Fp As String
    Property IBAN As String
    Property CCCE As String
    Property CCCO As String
    Property CCCD As String
    Property CCCC As String
    Property Tarjeta As String
    Property Validez As String
    Property RefPago As String

End Class

Public Class Versiones
    Property Version As String
End Class

Public Class Videos
    Public Property Id As Integer
    Public Property Programa As String
    Public Property Opcion As String
    Public Property Video As String
    Public Property Titulo As String
    ''' <summary>
    ''' Orden is a String, so sorting on it is textual: "10" comes before "9" unless callers pad or
    ''' convert the values.
    ''' </summary>
    Public Property Orden As String
End Class

Public Class Vinculos
    Public Property Id As Integer
    Public Property IDTipo As String
    ''' <summary>
    ''' IDVinculado is a non-nullable Integer, so an unset link reads as 0 rather than Nothing.
    ''' </summary>
    Public Property IDVinculado As Integer
    Public Property IDTipoV As String
    Public Property Relacion As String

End Class

Public Class Zonas
    Public Property Id As Integer
    Public Property Codigo As String
    Public Property Descripcion As String
    ''' <summary>
    ''' As in Videos, Orden here is text and sorts character by character.
    ''' </summary>
    Public Property Orden As String

End Class
End Namespace

' Field-only data classes: a response holding text, a result code, a state and a history list of
' estadoFactura entries.
Namespace Clases
    Public Class responseEstadosFacturas
        Public response As String
        Public codResultado As Int32
        Public estado As String
        ''' <summary>
        ''' No constructor creates this list, so it stays Nothing until a caller assigns one.
        ''' </summary>
        Public historico As List(Of estadoFactura)
    End Class

    Public Class estadoFactura
        Public fecha As String
        Public factura As String
        Public importe As Double
        Public ab As String
    End Class
End Namespace

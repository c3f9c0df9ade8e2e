' Holds one record as plain auto-properties, and nothing here checks them or derives Total from
' the other amounts.
Namespace Model
Public Class LibroIva

    Public Property Id As Integer
    Public Property Libro As String
    Public Property Empresa As String
    Public Property Tipo As String
    Public Property Fecha As Nullable(Of Date)
    Public Property Sr As String
    Public Property Numero As Nullable(Of Integer)
    Public Property TipoIva As String
    Public Property Base As Nullable(Of Double)
    ''' <summary>
    ''' Single, unlike the Double amounts, so it holds fewer significant digits.
    ''' </summary>
    Public Property pIVA As Nullable(Of Single)
    Public Property Iva As Nullable(Of Double)
    Public Property pRec As Nullable(Of Single)
    Public Property Recargo As Nullable(Of Double)
    Public Property Total As Nullable(Of Double)

End Class
End Namespace

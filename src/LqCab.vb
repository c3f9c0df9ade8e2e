' Carries one record's values as auto-implemented properties with no logic of its own, so checks
' and calculations belong to the code that fills or reads it.
Namespace Model
Public Class LqCab

    Public Property Id As Integer
    Public Property Cia As String
    Public Property Sr As String
    ''' <summary>
    ''' Nullable fields hold Nothing when no value is set; read Value only after checking HasValue.
    ''' </summary>
    Public Property Numero As Nullable(Of Integer)
    Public Property Fecha As Nullable(Of Date)
    Public Property txt1 As String
    Public Property txt2 As String
    Public Property txt3 As String
    Public Property txt4 As String
    Public Property txt5 As String
    Public Property txt6 As String
    Public Property Nota As String
    Public Property RefPago As String
    Public Property FP As String
    Public Property FechaPago As Nullable(Of Date)
    ''' <summary>
    ''' Amounts mix Double, Single and Decimal, so combining them needs explicit conversion.
    ''' </summary>
    Public Property Prima As Nullable(Of Double)
    Public Property RecibosP As Nullable(Of Single)
    Public Property RecibosI As Nullable(Of Decimal)
    Public Property ExtornosP As Nullable(Of Single)
    Public Property ExtornosI As Nullable(Of Decimal)
    Public Property AbonoP As Nullable(Of Single)
    Public Property AbonoI As Nullable(Of Decimal)
    Public Property CargoP As Nullable(Of Single)
    Public Property CargoI As Nullable(Of Decimal)
    Public Property IRPFP As Nullable(Of Single)
    Public Property IRPFB As Nullable(Of Decimal)
    Public Property IRPFI As Nullable(Of Decimal)
    ''' <summary>
    ''' Total is not derived from the other amounts here; it holds whatever was assigned.
    ''' </summary>
    Public Property Total As Nullable(Of Decimal)
    Public Property TotalP As Nullable(Of Single)
    Public Property Situacion As String
End Class
End Namespace

' Plain record with no logic; Fecha, Numero, IdCliente and Total are nullable and may be unset.
Namespace Model
Partial Public Class Facturas
    Public Property Id As Integer
    Public Property Empresa As String
    Public Property Fecha As Date?
    Public Property Sr As String
    Public Property Numero As Integer?
    Public Property Campana As String
    Public Property IdCliente As Double?
    Public Property FP As String
    Public Property Total As Double?
    ''' <summary>
    ''' Non-nullable, so a new instance starts as False.
    ''' </summary>
    Public Property Pagada As Boolean
    Public Property Nota As String
End Class
End Namespace

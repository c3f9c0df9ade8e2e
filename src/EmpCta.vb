' Holds one row with Debe, Haber and Saldo amounts as plain auto-properties. Nothing here computes
' Saldo or checks it against the other two.
Namespace Model
Public Class EmpCta

    Public Property Id As Integer
    Public Property Fecha As Date?
    Public Property Empresa As String
    Public Property Operacion As String
    Public Property Sr As String
    Public Property Numero As Integer?
    Public Property IDDocumento As Integer?
    Public Property Tipo As String
    Public Property Descripcion As String
    Public Property Documento As String
    Public Property Debe As Decimal?
    Public Property Haber As Decimal?
    Public Property Saldo As Decimal?

End Class
End Namespace

' Holds one row of a client's account listing as settable properties. Only the two Integer keys
' are non-nullable, and Debe, Haber and Saldo use nullable Decimal.
Namespace Model
Public Class ClientesCta

    Public Property IDCliente As Integer
    Public Property Id As Integer
    Public Property Fecha As Date?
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

    Public Sub New()

    End Sub


End Class
End Namespace

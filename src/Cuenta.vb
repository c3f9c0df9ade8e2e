' Mutable record of a dated entry with nullable Decimal amounts and no logic.
Namespace Model
Public Class Cuenta

    Public Property Id As Integer

    Public Property Fecha As Date?

    Public Property Cia As String

    Public Property Operacion As String

    Public Property Sr As String

    Public Property Numero As Integer?

    Public Property IDDocumento As Integer?

    Public Property Tipo As String

    Public Property Descripcion As String

    Public Property Documento As String

    Public Property Debe As Decimal?

    Public Property Haber As Decimal?

    ''' <summary>
    ''' Stored as assigned; nothing here derives it from Debe and Haber.
    ''' </summary>
    Public Property Saldo As Decimal?

End Class
End Namespace

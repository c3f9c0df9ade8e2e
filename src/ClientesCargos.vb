' Carries one charge line for a client as settable properties with no logic. Every field except
' the key is nullable, so a missing value stays Nothing instead of becoming zero or false.
Namespace Model
Public Class ClientesCargos

    Public Property ID As Integer
    Public Property Linea As Short?
    Public Property IDCliente As Integer?
    Public Property Cargo As String
    Public Property Concepto As String
    Public Property TipoCargo As String
    Public Property Cantidad As Single?
    Public Property Precio As Double?
    Public Property Bruto As Double?
    Public Property pDto As Single?
    Public Property iDto As Double?
    Public Property Base As Double?
    Public Property pIVA As Single?
    Public Property iIVA As Double?
    Public Property pRec As Single?
    Public Property iRec As Double?
    Public Property Importe As Double?
    Public Property indiceIVA As Byte?
    Public Property tIVA As String
    Public Property Recurrente As Boolean?
    Public Property SLEEPING As Boolean?
    Public Property DELETED As Boolean?
    Public Property SLEEPING_TO As Date?
    Public Property RECURENTE_TO As Date?

    ''' <summary>
    ''' The empty constructor sets nothing, so nullable fields start as Nothing and strings start as
    ''' Nothing.
    ''' </summary>
    Public Sub New()

    End Sub

End Class
End Namespace

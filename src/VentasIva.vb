' Holds one record as public auto-properties with no logic; all but Id are String or Nullable and
' stay Nothing until set. IvaP and RecP are Single, while Importe, IvaI, RecI and Base are Double.
Namespace Model
Public Class VentasIva
#Region "Propiedades"

    Public Property Id As Integer
    Public Property IdLista As Nullable(Of Integer)
    Public Property IdAccion As Nullable(Of Integer)
    Public Property IdCabecera As Nullable(Of Integer)
    Public Property Importe As Nullable(Of Double)
    Public Property TipoIva As String
    Public Property IvaP As Nullable(Of Single)
    Public Property IvaI As Nullable(Of Double)
    Public Property RecP As Nullable(Of Single)
    Public Property RecI As Nullable(Of Double)
    Public Property Base As Nullable(Of Double)
    Public Property Sr As String
    Public Property Nr As Nullable(Of Integer)

#End Region
End Class
End Namespace

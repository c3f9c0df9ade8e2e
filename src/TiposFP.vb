' Plain record without logic; its nullable members stay Nothing until they are assigned.
Namespace Model
Public Class TiposFP
    Public Property ID As Integer
    Public Property Codigo As String
    Public Property Descripcion As String
    Public Property Tipo As String
    ''' <summary>
    ''' Byte caps Vencimientos at 255, while the Short day counts below span -32768 to 32767.
    ''' </summary>
    Public Property Vencimientos As Nullable(Of Byte)
    Public Property Dias1V As Nullable(Of Short)
    Public Property Dias2EV As Nullable(Of Short)
    Public Property Orden As String
    Public Property POS As Nullable(Of Boolean)
End Class
End Namespace

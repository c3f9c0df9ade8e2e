' Plain record without logic; its nullable fields stay Nothing until they are set.
Namespace Model
Public Class TiposCargo
    Public Property ID As Integer
    Public Property Codigo As String
    Public Property Descripcion As String
    ''' <summary>
    ''' Byte limits Meses and Dia to the range 0 through 255.
    ''' </summary>
    Public Property Meses As Nullable(Of Byte)
    Public Property Dia As Nullable(Of Byte)
    Public Property Norma As String
    Public Property Recurrente As Nullable(Of Boolean)
End Class
End Namespace

' Plain record with no logic of its own; every field except Id and NoSiExiste is text.
Namespace Model
Partial Public Class Importaciones
    Public Property Id As Integer
    Public Property Plantilla As String
    Public Property Codigo As String
    Public Property Origen As String
    Public Property Destino As String
    Public Property Tipo As String
    Public Property Expediente As String
    ''' <summary>
    ''' Nullable Boolean, so besides True and False it may hold no value.
    ''' </summary>
    Public Property NoSiExiste As Boolean?
    Public Property TipoCampo As String
    Public Property Formato As String
    Public Property Valor1Origen As String
    Public Property Valor1Destino As String
    Public Property Valor2Origen As String
    Public Property Valor2Destino As String
End Class
End Namespace

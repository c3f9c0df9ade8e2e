''' <summary>
''' Logic-free data carrier for one call record; callers set and read its start time, number, state,
''' result and contact fields directly.
''' </summary>
Public Class CallOut
    Public Property CallId As Long
    Public Property TimeStart As DateTime
    Public Property Numero As String
    Public Property IdLista As Long
    Public Property IdAccion As Long
    Public Property State As String
    Public Property Resultado As String
    Public Property Fichero As String
    Public Property ContactoTipo As String
    Public Property ContactoId As Long

End Class

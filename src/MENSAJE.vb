' Plain data class of auto-implemented properties; FECHA is nullable, so it can stay Nothing.
Namespace Model
Public Class MENSAJE

    Public Property MENSAJES_ID As Long
    Public Property DE As String
    Public Property PARA As String
    Public Property FECHA As Nullable(Of Date)
    Public Property TEXTO As String
    Public Property LEIDO As String
    Public Property CATEGORIA As String

End Class
End Namespace

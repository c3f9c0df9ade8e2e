' Logic-free property bag with an integer Id and four String fields that default to Nothing.
Namespace Model
Public Class Parametros
    Public Property Id As Integer
    Public Property Clave As String
    Public Property TipoAccion As String
    Public Property Oportunidad As String
    Public Property Campana As String
End Class
End Namespace

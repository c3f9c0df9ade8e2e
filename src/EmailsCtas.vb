' Holds one account's settings as plain auto-properties. Nothing checks the values or how they
' relate, so both SSL and StartTLS flags can be True at once.
Namespace Model
Public Class EmailsCtas

    Public Property ID As Integer
    Public Property Servidor As String
    ''' <summary>
    ''' Nothing here means unset, not zero.
    ''' </summary>
    Public Property Puerto As Integer?
    Public Property Carpeta As String
    Public Property Destinatario As String
    Public Property Email As String
    Public Property CtaUsuario As String
    Public Property PWD As String
    Public Property SeguridadSSL As Boolean?
    Public Property SeguridadStartTLS As Boolean?
    Public Property TipoPWD As String
    Public Property Campana As String
    Public Property Lista As String
    Public Property Accion As String
    Public Property Resultado As String
    Public Property Limite As Integer?

End Class
End Namespace

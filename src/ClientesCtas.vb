' Holds a client bank account record as string fields around an IBAN, keyed by two integers, with
' a nullable Activa flag.
Namespace Model
Public Class ClientesCtas

    Public Property Cliente As Integer
    Public Property Id As Integer
    Public Property IBAN As String
    Public Property Entidad As String
    Public Property Oficina As String
    Public Property DC As String
    Public Property Cuenta As String
    Public Property Activa As Boolean?
    Public Property IBAN1 As String
    Public Property IBAN2 As String
    Public Property IBAN3 As String
    Public Property IBAN4 As String
    Public Property IBAN5 As String
    Public Property IBAN6 As String

    ''' <summary>
    ''' The constructor sets nothing, so Activa starts as Nothing, neither True nor False.
    ''' </summary>
    Public Sub New()

    End Sub

End Class
End Namespace

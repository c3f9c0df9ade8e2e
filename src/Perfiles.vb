' Holds a profile as an integer Id, text code, description and ordering value, plus a set of
' nullable Boolean flags with no behaviour. Each flag has three states, so Nothing stays distinct
' from False.
Namespace Model
Public Class Perfiles

    Public Property Id As Integer

    Public Property Codigo As String

    Public Property Descripcion As String

    ''' <summary>
    ''' Orden is a String, so sorting on it compares text: "10" comes before "9".
    ''' </summary>
    Public Property Orden As String

    Public Property Empresa As Boolean?

    Public Property Supervisor As Boolean?

    Public Property Operador As Boolean?

    Public Property Comercial As Boolean?

    Public Property Cliente As Boolean?

    Public Property Potencial As Boolean?

    Public Property Contacto As Boolean?

    Public Property Centralita As Boolean?

    ''' <summary>
    ''' System.Nullable(Of Boolean) is the same type as Boolean?, so these flags behave exactly like
    ''' the ones above.
    ''' </summary>
    Public Property Mayorista As System.Nullable(Of Boolean)

    Public Property Proveedor As System.Nullable(Of Boolean)

    Public Property Citifac As Boolean?

    Public Property PredictivaAdmin As System.Nullable(Of Boolean)
    Public Property PredictivaAgent As System.Nullable(Of Boolean)
    Public Property DirectorComercial As System.Nullable(Of Boolean)

End Class
End Namespace

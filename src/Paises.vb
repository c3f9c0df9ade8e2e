' Logic-free property bag whose fields default to Nothing, or to zero for Id.
Namespace Model
Public Class Paises
    Public Property Id As Integer
    Public Property Codigo As String
    Public Property Nombre As String
    Public Property Orden As String
    Public Property Idioma As String
    Public Property Moneda As String
    ''' <summary>
    ''' A nullable Single, so Nothing is distinct from a zero value.
    ''' </summary>
    Public Property Contravalor As Single?
    Public Property IDTributario As String
    Public Property Impuesto As String
    Public Property Prefijo As String

End Class
End Namespace

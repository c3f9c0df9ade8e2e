' Plain data record whose Orden is a String, so ordering by it is textual: "10" sorts before "9".
Namespace Model
Public Class Cuestionarios

    Public Property Id As Integer

    Public Property Codigo As String

    Public Property Descripcion As String

    Public Property Orden As String

    Public Property Definicion As String

    Public Property Serie As String

    Public Property Numero As Integer?

End Class
End Namespace

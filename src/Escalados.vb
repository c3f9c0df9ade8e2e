' Plain record with no logic of its own, keyed by a Long ID.
Namespace Model
Partial Public Class Escalados
    Public Property ID As Long
    Public Property Campana As String
    Public Property Modulo As String
    Public Property Lote As String
    Public Property Tipo As String
    Public Property Articulo As String
    ''' <summary>
    ''' This field and the next two are nullable Single, so each may hold no value.
    ''' </summary>
    Public Property DesdeUd As Single?
    Public Property HastaUd As Single?
    Public Property Dto As Single?
End Class
End Namespace

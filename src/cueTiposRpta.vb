' Describes one answer type by code and description, with a Boolean flag for each value kind and a
' scale code.
Namespace Model
Public Class cueTiposRpta
    Public Property Id As Integer
    Public Property Codigo As String
    Public Property Descripcion As String
    Public Property Fecha As Boolean
    Public Property Escala As Boolean
    Public Property EscalaCodigo As String
    Public Property SiNo As Boolean
    Public Property Texto As Boolean
    Public Property Entero As Boolean
    ''' <summary>
    ''' The brackets let the Visual Basic keyword Decimal serve as the property name.
    ''' </summary>
    Public Property [Decimal] As Boolean
End Class
End Namespace

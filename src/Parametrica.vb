' Logic-free property bag with Clave plus text, nullable Boolean and nullable Double value fields.
Namespace Model
Public Class Parametrica
    Public Property Id As Integer
    Public Property Clave As String
    Public Property Valor As String
    Public Property VALORBOOL As Boolean?
    Public Property VALORNUM As Double?
    Public Property Descripcion As String
End Class
End Namespace

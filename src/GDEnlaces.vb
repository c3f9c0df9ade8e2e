' Plain record with no logic, carrying two Integer identifiers, ContactoID and Id, plus text
' fields and an optional Fecha.
Namespace Model
Partial Public Class GDEnlaces
    Public Property ContactoID As Integer
    Public Property Id As Integer
    Public Property Fecha As Date?
    Public Property Tipo As String
    Public Property CIF As String
    Public Property Contenido As String
    Public Property Version As String
    Public Property Archivo As String
    Public Property ContactoTipo As String
End Class
End Namespace

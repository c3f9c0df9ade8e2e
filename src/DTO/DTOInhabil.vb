' Keeps Fecha as a true Date value, unlike the String date fields in DTOCliente.
Namespace DTO
Public Class DTOInhabil
    Public ID As Int64
    Public Fecha As Date
    Public CP As String
End Class
End Namespace

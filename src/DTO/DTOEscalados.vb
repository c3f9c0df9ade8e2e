' Plain fields for one row. Desde and Hasta are Doubles with no check that Desde is below Hasta,
' and the empty Propiedades and Métodos regions add nothing.
Namespace DTO
Public Class DTOEscalados

#Region "Atributos"
    Public ID As Int64
    Public Campana As String
    Public Modulo As String
    Public Lote As String
    Public Articulo As String
    Public Descripcion As String
    Public Desde As Double
    Public Hasta As Double
    Public Dto As Single
    Public Color As String
#End Region
#Region "Propiedades"

#End Region
#Region "Métodos"

#End Region

End Class
End Namespace

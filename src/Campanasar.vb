' A data record for an Articulo within a Campana. Its nullable fields hold Nothing when there is
' no value.
Namespace Model
Public Class CampanasAr
    Property Id As Integer
    Property Campana As String
    Property Articulo As String
    Property Precio As Double?
    ''' <summary>
    ''' These four fields use Single precision, unlike the Double fields Precio and Coste.
    ''' </summary>
    Property COpeV As Single?
    Property COpeL As Single?
    Property CSupV As Single?
    Property CSupL As Single?
    Property Porcien As Boolean?
    Property GrupoIVA As String
    Property VentaMinima As Integer?
    Property Descuento As String
    Property Coste As Double?
    Property Orden As String
    Property Promo As String
    Property DtoMax As String
End Class
End Namespace

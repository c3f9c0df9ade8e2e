' Mutable record with contact, date and amount properties and no logic; nullable dates and amounts
' may be Nothing.
Namespace Model
Public Class CuestionariosC

    Public Property Id As Integer

    Public Property IdLista As Integer?

    Public Property Localizador As String

    Public Property Cuestionario As String

    ''' <summary>
    ''' Not nullable, so an unset value reads as 0, unlike the nullable IdLista.
    ''' </summary>
    Public Property ContactoID As Integer

    Public Property ContactoTipo As String

    Public Property Campana As String

    Public Property Lista As String

    Public Property Operador As String

    Public Property Ordenante As String

    Public Property Creacion As Date?

    Public Property Desde As Date?

    Public Property Hasta As Date?

    Public Property Situacion As String

    Public Property FecSituacion As Date?

    Public Property Importe As Decimal?

    Public Property Nota As String

    Public Property Archivo As String

    Public Property Prevision As Date?

    ''' <summary>
    ''' A Double, unlike the Decimal Importe, so it is subject to binary floating-point rounding.
    ''' </summary>
    Public Property Recurrente As Double?


End Class
End Namespace

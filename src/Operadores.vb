' Logic-free property bag whose String fields default to Nothing.
Namespace Model
Public Class Operadores
    Public Property Id As Integer
    Public Property Codigo As String
    Public Property Nombre As String
    Public Property Abreviado As String
    Public Property Clave As String
    ''' <summary>
    ''' Desde and Hasta are nullable, so either may stay Nothing.
    ''' </summary>
    Public Property Desde As Date?
    Public Property Hasta As Date?
    Public Property Perfil As String
    Public Property Extension As String
    Public Property Orden As String

End Class
End Namespace

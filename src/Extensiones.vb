' Plain record with no logic; the three Short? fields may be unset, while Grabar always holds a
' Boolean.
Namespace Model
Partial Public Class Extensiones
    Public Property Id As Integer
    Public Property Codigo As String
    Public Property IP As String
    Public Property SMSDispositivo As Short?
    Public Property VozDispositivo As Short?
    Public Property VoIP As Short?
    Public Property Grabar As Boolean
End Class
End Namespace

' Records one response that links a header, a questionnaire line and a contact, with the answer
' stored as text.
Namespace Model
Public Class CuestionariosR
    Public Property Id As Integer
    Public Property IDCabecera As Integer
    Public Property Cuestionario As String
    Public Property IDLinea As Integer
    Public Property ContactoID As Integer
    Public Property ContactoTipo As String
    ''' <summary>
    ''' This field is nullable, so it can stay unset, while the other integer identifiers default to
    ''' zero.
    ''' </summary>
    Public Property IdLista As Integer?
    Public Property Respuesta As String
End Class
End Namespace

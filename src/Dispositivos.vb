' Holds one device's settings as plain properties, most of them text, plus an active flag.
Namespace Model
Public Class Dispositivos
    Public Property Id As Integer
    Public Property Destino As String
    Public Property Fabricante As String
    Public Property Modelo As String
    Public Property Puerto As String
    Public Property PIN As String
    ''' <summary>
    ''' Communication parameters are kept as strings, so no value or range check happens here.
    ''' </summary>
    Public Property BitsSegundo As String
    Public Property Paridad As String
    Public Property Control As String
    Public Property BitsDatos As String
    Public Property BitsParada As String
    ''' <summary>
    ''' The buffer sizes and the wait time are nullable, so they may be unset, unlike Activo, which
    ''' defaults to False.
    ''' </summary>
    Public Property BufferLectura As Integer?
    Public Property BufferEscritura As Integer?
    Public Property TiempoEspera As Integer?
    Public Property Marcar As String
    Public Property Colgar As String
    Public Property GrabarON As String
    Public Property GrabarOff As String
    Public Property Activo As Boolean
End Class
End Namespace

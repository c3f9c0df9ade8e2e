' Plain data holder keyed by AUX_ID and linked to a contact through CONTACTO_TIPO plus
' CONTACTO_ID; it has no logic of its own, so callers set and read its auto-properties directly.
Namespace Model
Public Class AUXILIAR
    Public Property AUX_ID As Integer
    Public Property CONTACTO_TIPO As String
    Public Property CONTACTO_ID As Integer
    ''' <summary>
    ''' The nullable flags and integers can hold Nothing, which is a separate state from False or
    ''' zero.
    ''' </summary>
    Public Property CHK_DIR_1 As Boolean?
    Public Property INTP1 As Integer?
    Public Property INTP2 As Integer?
    Public Property INTP3 As Integer?
    Public Property INTP4 As Integer?
    Public Property INTP5 As Integer?
    Public Property INTP6 As Integer?
    Public Property INTP7 As Integer?
    Public Property INTP8 As Integer?
    Public Property INTP9 As Integer?
    Public Property INTP10 As Integer?
    Public Property CHK_VIV_HAB As Boolean?
    Public Property NOMBRE As String
    Public Property APELLIDO1 As String
    Public Property APELLIDO2 As String
    Public Property EMPRESA As Boolean?
End Class
End Namespace

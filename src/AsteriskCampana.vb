''' <summary>
''' Holds a set of parameters as plain properties, with times, counts and extensions all kept as
''' strings that nothing here parses or checks.
''' </summary>
Public Class AsteriskCampana
    Public Property IdParametrica As Long
    Public Property Campana As String
    Public Property Lista As String
    Public Property Intentos As String
    Public Property Desde As String
    Public Property Hasta As String
    Public Property HoraI1 As String
    Public Property HoraI2 As String
    Public Property HoraI3 As String
    Public Property HoraI4 As String
    Public Property HoraF1 As String
    Public Property HoraF2 As String
    Public Property HoraF3 As String
    Public Property HoraF4 As String
    Public Property Extens1 As String
    Public Property Extens2 As String
    Public Property Extens3 As String
    Public Property Extens4 As String
    ''' <summary>
    ''' These lists start as Nothing and nothing in this class fills them from Extens1 to Extens4,
    ''' so each must be set before use.
    ''' </summary>
    Public Property Extens1List As List(Of String)
    Public Property Extens2List As List(Of String)
    Public Property Extens3List As List(Of String)
    Public Property Extens4List As List(Of String)
End Class

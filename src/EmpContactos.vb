' Holds one contact record as plain auto-properties with no validation.
Namespace Model
Public Class EmpContactos

    Public Property Cia As String
    Public Property Id As Integer
    Public Property Dpto As String
    Public Property Nombre As String
    Public Property Cargo As String
    Public Property Telefono As String
    Public Property Movil As String
    Public Property Fax As String
    Public Property EMail As String
    Public Property Nota As String
    ''' <summary>
    ''' Stored as text, so an ordinal sort on it puts "10" before "9".
    ''' </summary>
    Public Property Orden As String


End Class
End Namespace

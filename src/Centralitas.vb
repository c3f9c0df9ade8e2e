Namespace Model
''' <summary>
''' Plain auto-properties with no validation: every string starts as Nothing and Id as 0 until
''' assigned.
''' </summary>
Public Class Centralitas
    Public Property Id As Integer
    Public Property Sistema As String
    Public Property Version As String
    Public Property IP As String
    Public Property Usuario As String
    Public Property PWD As String
    Public Property Prefijo As String
    Public Property LLamada As String
    Public Property ExtensionON As String
    Public Property ExtensionOFF As String
    Public Property LLamadasExternasON As String
    Public Property LlamadasExternasOFF As String
    Public Property GrabarON As String
    Public Property GrabarOFF As String
    ''' <summary>
    ''' Nullable, so Nothing is a third state besides True and False; check HasValue before reading
    ''' Value.
    ''' </summary>
    Public Property Activa As Boolean?
    Public Property Codigo As String
End Class
End Namespace

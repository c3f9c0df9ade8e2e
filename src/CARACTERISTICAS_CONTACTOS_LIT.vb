' A data holder keyed the same way as CARACTERISTICAS_CONTACTOS.
Namespace Model
Public Class CARACTERISTICAS_CONTACTOS_LIT
    Property CARACTERISTICAS_CONTACTOS_LIT_ID As Long
    Property CONTACTO_TIPO As String
    Property CONTACTO_ID As Long

    ''' <summary>
    ''' Both are single strings, not collections, despite their plural names.
    ''' </summary>
    Property CARACTERISTICAS_CODIGOS As String
    Property CARACTERISTICAS_NOMBRES As String
End Class
End Namespace

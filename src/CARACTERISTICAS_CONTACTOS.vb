' Holds a CARACTERISTICA_CODIGO tied to a CONTACTO_TIPO and CONTACTO_ID pair, with no behaviour.
Namespace Model
Public Class CARACTERISTICAS_CONTACTOS
    Property CARACTERISTICAS_CONTACTOS_ID As Long
    Property CONTACTO_TIPO As String
    Property CONTACTO_ID As Long
    Property CARACTERISTICA_CODIGO As String
End Class
End Namespace

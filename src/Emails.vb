' Holds one email record as plain auto-properties with no logic or validation, so any values,
' including empty strings, are accepted as set.
Namespace Model
Public Class Emails

    ''' <summary>
    ''' Nullable, so Nothing marks an unset value distinct from a real date, number or False.
    ''' </summary>
    Public Property Fecha As Date?
    Public Property IdAccion As Integer?
    Public Property ID As Integer
    Public Property Remitente As String
    Public Property RemitenteNombre As String
    Public Property Destinatario As String
    Public Property DestinatarioNombre As String
    Public Property CC As String
    Public Property CCO As String
    Public Property Asunto As String
    Public Property Cuerpo As String
    Public Property Adjuntos As String
    Public Property Prioridad As String
    Public Property Html As Boolean?
    Public Property Entregado As Boolean?
    Public Property Leido As Boolean?
    Public Property Acuse As Boolean?
    Public Property UUIDMSG As String

End Class
End Namespace

' Holds one attachment row; KNOWLEDGE_ID is nullable, so a row may carry none.
Namespace Model
Public Class KNOWLEDGE_ATTACHEDS
    Public Property KNOWLEDGE_ATTACHEDS_ID As Long
    Public Property KNOWLEDGE_ID As Long?
    Public Property ATTACHED_LINK As String
End Class
End Namespace

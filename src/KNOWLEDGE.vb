' Holds one knowledge entry with three audit pairs for insert, update and delete, each pair a
' nullable date and a user string.
Namespace Model
Public Class KNOWLEDGE
    ''' <summary>
    ''' KNOWLEDGE_ID is a non-nullable Long and reads 0 until set.
    ''' </summary>
    Public Property KNOWLEDGE_ID As Long
    Public Property DESCRIPTION_SMALL As String
    Public Property DESCRIPTION_LARGE As String
    Public Property TAGS As String
    Public Property DELETE_DATE As Date?
    Public Property DELETE_USER As String
    Public Property UPDATE_DATE As Date?
    Public Property UPDATE_USER As String
    Public Property INSERT_DATE As Date?
    Public Property INSERT_USER As String
End Class
End Namespace

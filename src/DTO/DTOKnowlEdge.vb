Namespace DTO
''' <summary>
''' Objeto de transferencia de datos IKnowledge
''' </summary>
Public Class DTOKnowlEdge
    ''' <summary>
    ''' ID
    ''' </summary>
    Public KnowledgeId As Long
    ''' <summary>
    ''' Descripción pequeña
    ''' </summary>
    Public DescriptionSmall As String
    ''' <summary>
    ''' Descripción larga
    ''' </summary>
    Public DescriptionLarge As String
    ''' <summary>
    ''' Tags
    ''' </summary>
    Public Tags As String
    ''' <summary>
    ''' El elemento ha sido borrado
    ''' </summary>
    Public Deleted As Boolean

End Class
End Namespace

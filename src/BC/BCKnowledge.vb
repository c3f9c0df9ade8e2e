Imports NorviNor.CRM.DAO
Imports NorviNor.CRM.DTO

Namespace BC
''' <summary>
''' Thin pass-through to DAOKnowledge with no checks added here.
''' </summary>
Public Class BCKnowledge
    ''' <summary>
    ''' Both filtro and isDeleted go to the DAO, which decides how the text is matched and whether
    ''' deleted entries are included.
    ''' </summary>
    Public Shared Function FindByText(filtro As String, isDeleted As Boolean) As List(Of DTOKnowlEdge)
        Return DAOKnowledge.FindByText(filtro, isDeleted)
    End Function
    ''' <summary>
    ''' The string from DAOKnowledge is returned as is, and Delete below does the same.
    ''' </summary>
    Public Shared Function InsertUpdate(conocimiento As DTOKnowlEdge) As String
        Return DAOKnowledge.InsertUpdate(conocimiento)
    End Function
    Public Shared Function Delete(conocimiento As DTOKnowlEdge) As String
        Return DAOKnowledge.Delete(conocimiento)
    End Function
End Class
End Namespace

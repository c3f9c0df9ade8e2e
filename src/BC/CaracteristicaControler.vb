' Forwards each characteristic operation unchanged to DAOCaracteristicas. It lists all
' characteristics as a list or a table in a given order, and lists, adds, removes or updates the
' characteristics linked to one contact.
Namespace BC
Public Class CaracteristicaControler

    Public Shared Function GetAllCaracteristicas(ByVal orden As String) As List(Of Caracteristicas)
        Return DAOCaracteristicas.GetAllCaracteristicas(orden)
    End Function
    Public Shared Function GetAllCaracteristicasTable(ByVal orden As String) As DataTable
        Return DAOCaracteristicas.GetAllCaracteristicasTable(orden)
    End Function


    ''' <summary>
    ''' Every per-contact call here identifies the contact by the pair of contactoTipo and
    ''' contactoId.
    ''' </summary>
    Public Shared Function GetAllCaracteristicasByContacts(ByVal orden As String, ByVal contactoTipo As String, ByVal contactoId As Long) As DataTable
        Return DAOCaracteristicas.GetAllCaracteristicasByContacts(orden, contactoTipo, contactoId)
    End Function
    ''' <summary>
    ''' One characteristic code is linked per call; the delete below takes the same three values to
    ''' unlink it.
    ''' </summary>
    Public Shared Sub InsertCaracteristicasByContac(ByVal contactoTipo As String, ByVal contactoId As Long, ByVal caracteristicaCodigo As String)
        DAOCaracteristicas.InsertCaracteristicasByContac(contactoTipo, contactoId, caracteristicaCodigo)
    End Sub
    Public Shared Sub DeleteCaracteristicasbyContac(ByVal contactoTipo As String, ByVal contactoId As Long, ByVal caracteristicaCodigo As String)
        DAOCaracteristicas.DeleteCaracteristicasbyContac(contactoTipo, contactoId, caracteristicaCodigo)
    End Sub
    ''' <summary>
    ''' Codes and names arrive as single strings and are passed on without splitting or checking.
    ''' </summary>
    Public Shared Sub UpdateCaracteristicasInContac(ByVal contactoTipo As String, ByVal contactoId As Long, ByVal caracteristicasCodigos As String, ByVal caracteristicasNombres As String)
        DAOCaracteristicas.UpdateCaracteristicasInContac(contactoTipo, contactoId, caracteristicasCodigos, caracteristicasNombres)
    End Sub

End Class
End Namespace

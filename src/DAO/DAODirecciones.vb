Namespace DAO
    ''' <summary>Addresses of a contact (table Direcciones).</summary>
    Public Class DAODirecciones
        ''' <summary>First address of the contact matching the given condition (SQL text from the caller); Nothing when none.</summary>
        Public Shared Function GetFirst(contactoTipo As String, contactoId As Long, where As String) As Direcciones
            Return Primera(Of Direcciones)("SELECT TOP 1 * FROM Direcciones WHERE ContactoTipo=@t AND ContactoID=@id" & If(String.IsNullOrEmpty(where), "", " AND " & where) & " ORDER BY ID",
                                           Prm("@t", contactoTipo), Prm("@id", contactoId))
        End Function
        ''' <summary>Returns the new ID.</summary>
        Public Shared Function Insert(d As Direcciones) As Long
            d.ID = SqlInsert("Direcciones", d, "ID")
            Return d.ID
        End Function
        ''' <summary>Returns the rows updated.</summary>
        Public Shared Function Update(d As Direcciones) As Long
            Return SqlUpdate("Direcciones", d, "ID")
        End Function
    End Class
End Namespace

Namespace DAO
    ''' <summary>Social-security and bank details of a contact (table ContactosSS).</summary>
    Public Class DAOContactosSS
        Public Shared Function GetByTipoAndID(tipo As String, id As Long) As ContactosSS
            Return Primera(Of ContactosSS)("SELECT * FROM ContactosSS WHERE ContactoTipo=@t AND ContactoId=@id", Prm("@t", tipo), Prm("@id", id))
        End Function
        Public Shared Function Update(c As ContactosSS) As Long
            Return SqlUpdate("ContactosSS", c, "ContactoSSId")
        End Function
        ''' <summary>Inserts unless the contact already has a row; returns the row's ID.</summary>
        Public Shared Function InsertIfNotExist(c As ContactosSS) As Long
            Dim existente = GetByTipoAndID(c.ContactoTipo, NoNulosN(c.ContactoId))
            If existente IsNot Nothing Then Return existente.ContactoSSId
            c.ContactoSSId = SqlInsert("ContactosSS", c, "ContactoSSId")
            Return c.ContactoSSId
        End Function
    End Class
End Namespace

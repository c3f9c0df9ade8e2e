Namespace DAO
    ''' <summary>Extra data of a contact for the energy sales panel (table AUXILIAR).</summary>
    Public Class DAOAuxiliar
        Public Shared Function GetByTypeAndId(tipo As String, id As Long) As AUXILIAR
            Return Primera(Of AUXILIAR)("SELECT * FROM AUXILIAR WHERE CONTACTO_TIPO=@t AND CONTACTO_ID=@id", Prm("@t", tipo), Prm("@id", id))
        End Function
        ''' <summary>Returns the new AUX_ID.</summary>
        Public Shared Function Insert(a As AUXILIAR) As Long
            a.AUX_ID = SqlInsert("AUXILIAR", a, "AUX_ID")
            Return a.AUX_ID
        End Function
        Public Shared Function UpdateByContactoTipoAndContactoId(a As AUXILIAR) As Long
            Return SqlUpdate("AUXILIAR", a, "AUX_ID", "CONTACTO_TIPO,CONTACTO_ID")
        End Function
    End Class
End Namespace

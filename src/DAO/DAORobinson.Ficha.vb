Namespace DAO
    Partial Public Class DAORobinson
        ''' <summary>Adds the contact to Robinson (do not contact) unless it is there already; returns its ROBINSON_ID.</summary>
        Public Shared Function InsertIfNotExists(r As Robinson) As Long
            Dim n = EjecutaP("SELECT MAX(ROBINSON_ID) FROM Robinson WHERE ContactoTipo=@p0 AND ContactoID=@p1 AND ISNULL(Deleted,0)=0", r.ContactoTipo, r.ContactoID)
            If Not IsDBNull(n) AndAlso n IsNot Nothing Then Return CLng(n)
            Return CLng(EjecutaP("INSERT INTO Robinson (TELEFONO1, TELEFONO2, TELEFONO3, TELEFONO4, Email, NIF, Nacimiento, ContactoTipo, ContactoID, Sectores, Campana, Lista, Operador, NoTelefono, NoCorreo, NoSMS, Alta, Fecha, Deleted) " &
                "VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12, @p13, @p14, @p15, ISNULL(@p16, GETDATE()), ISNULL(@p17, GETDATE()), 0); SELECT SCOPE_IDENTITY()",
                r.TELEFONO1, r.TELEFONO2, r.TELEFONO3, r.TELEFONO4, r.Email, r.NIF, r.Nacimiento, r.ContactoTipo, r.ContactoID, r.Sectores, r.Campana, r.Lista, r.Operador, r.NoTelefono, r.NoCorreo, r.NoSMS, r.Alta, r.Fecha))
        End Function
    End Class
End Namespace

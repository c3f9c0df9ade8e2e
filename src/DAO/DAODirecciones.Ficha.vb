Namespace DAO
    Partial Public Class DAODirecciones
        ''' <summary>Writes every field of the address over its row (by ID); returns the rows changed.</summary>
        Public Shared Function Update(d As Direcciones) As Long
            EjecutaP("UPDATE Direcciones SET ContactoID=@p0, ContactoTipo=@p1, Tipo=@p2, Nombre=@p3, TipoVia=@p4, D1=@p5, D2=@p6, D3=@p7, D4=@p8, D5=@p9, CP=@p10, Telefono1=@p11, Telefono2=@p12, " &
                "Movil=@p13, Fax=@p14, Email=@p15, checkEN=@p16, checkEF=@p17, checkCN=@p18, checkCF=@p19, checkFac=@p20, Latitud=@p21, Longitud=@p22 WHERE ID=@p23",
                d.ContactoID, d.ContactoTipo, d.Tipo, d.Nombre, d.TipoVia, d.D1, d.D2, d.D3, d.D4, d.D5, d.CP, d.Telefono1, d.Telefono2, d.Movil, d.Fax, d.Email,
                d.checkEN, d.checkEF, d.checkCN, d.checkCF, d.checkFac, d.Latitud, d.Longitud, d.ID)
            Return CLng(EjecutaP("SELECT COUNT(*) FROM Direcciones WHERE ID=@p0", d.ID))
        End Function
    End Class
End Namespace

' Merges a partial address onto an existing one and saves the existing record through
' DAO.DAODirecciones.Update.
Namespace BC

Public Class BCDirecciones

    ''' <summary>
    ''' Each field of nueva that is Nothing keeps the existing value, and any other value replaces
    ''' it; an empty string is not Nothing, so it clears the field. For example, nueva with CP =
    ''' Nothing and Movil = "600" keeps the old CP and sets Movil to "600".
    ''' </summary>
    Public Shared Function UpdateDireccion(ByVal existente As Direcciones, ByVal nueva As Direcciones) As Long
        Dim m As Direcciones = existente
        m.Tipo = IIf(IsNothing(nueva.Tipo), m.Tipo, nueva.Tipo)
        m.Nombre = IIf(IsNothing(nueva.Nombre), m.Nombre, nueva.Nombre)
        m.TipoVia = IIf(IsNothing(nueva.TipoVia), m.TipoVia, nueva.TipoVia)
        m.D1 = IIf(IsNothing(nueva.D1), m.D1, nueva.D1)
        m.D2 = IIf(IsNothing(nueva.D2), m.D2, nueva.D2)
        m.D3 = IIf(IsNothing(nueva.D3), m.D3, nueva.D3)
        m.D4 = IIf(IsNothing(nueva.D4), m.D4, nueva.D4)
        m.D5 = IIf(IsNothing(nueva.D5), m.D5, nueva.D5)
        m.CP = IIf(IsNothing(nueva.CP), m.CP, nueva.CP)
        m.Telefono1 = IIf(IsNothing(nueva.Telefono1), m.Telefono1, nueva.Telefono1)
        m.Telefono2 = IIf(IsNothing(nueva.Telefono2), m.Telefono2, nueva.Telefono2)
        m.Movil = IIf(IsNothing(nueva.Movil), m.Movil, nueva.Movil)
        m.Fax = IIf(IsNothing(nueva.Fax), m.Fax, nueva.Fax)
        m.Email = IIf(IsNothing(nueva.Email), m.Email, nueva.Email)
        m.checkEN = IIf(IsNothing(nueva.checkEN), m.checkEN, nueva.checkEN)
        m.checkEF = IIf(IsNothing(nueva.checkEF), m.checkEF, nueva.checkEF)
        m.checkCN = IIf(IsNothing(nueva.checkCN), m.checkCN, nueva.checkCN)
        m.checkCF = IIf(IsNothing(nueva.checkCF), m.checkCF, nueva.checkCF)
        m.checkFac = IIf(IsNothing(nueva.checkFac), m.checkFac, nueva.checkFac)
        m.Latitud = IIf(IsNothing(nueva.Latitud), m.Latitud, nueva.Latitud)
        m.Longitud = IIf(IsNothing(nueva.Longitud), m.Longitud, nueva.Longitud)

        m = Nothing
        ' Returns whatever Long the DAO update reports.
        Return DAO.DAODirecciones.Update(existente)
    End Function

End Class

End Namespace

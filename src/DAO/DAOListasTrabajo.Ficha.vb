Namespace DAO
    Partial Public Class DAOListasTrabajo
        ''' <summary>Number of work-list rows of this contact in the campaign and list.</summary>
        Public Shared Function ExistContactoAtCampanaLista(campana As String, lista As String, tipo As String, id As Long) As Long
            Return CLng(EjecutaP("SELECT COUNT(*) FROM ListaTrabajo WHERE Campana=@p0 AND Lista=@p1 AND ContactoTipo=@p2 AND ContactoID=@p3", campana, lista, tipo, id))
        End Function

        ''' <summary>Puts the contact on the campaign's list with its card data; returns the new row's id.</summary>
        Public Shared Function InsertNewContactoFromContactoIdAndContactoTipo(tipo As String, id As Long, campana As String, lista As String, operador As String, ta As String, resultado As String, articulo As String) As Long
            Dim sql = "INSERT INTO ListaTrabajo (Campana, Lista, Operador, TA, Resultado, Articulo, Fecha, Alta, ContactoID, ContactoTipo, Nombre, Direccion, DireccionL1, CP, Poblacion, Provincia, Telefono1, Telefono2, Movil, Fax, CIF, Email, Codigo, Cerrado, Intentos) " &
                "SELECT @p0, @p1, @p2, @p3, @p4, @p5, GETDATE(), GETDATE(), ID, @p6, Nombre, Direccion, DireccionL1, CP, Poblacion, Provincia, Telefono1, Telefono2, Movil, Fax, CIF, Email, Codigo, 0, 0 FROM " & TablaContactos(tipo) & " WHERE ID=@p7; SELECT SCOPE_IDENTITY()"
            Return NoNulosN(EjecutaP(sql, campana, lista, operador, ta, resultado, articulo, tipo, id))
        End Function
    End Class
End Namespace

Namespace DAO
    ''' <summary>Social-security and training-contract data of a contact (ContactosSS), one row per ContactoTipo and ContactoId.</summary>
    Public Class DAOContactosSS
        Private Shared ReadOnly Campos() As String = {"RepLegal", "NifRL", "CtaCotizacionSS", "Gestoria", "TitularCta", "CampoLibre", "RLNif", "RLTel", "RLEmail", "RLCargo", "txtmailRL", "IBAN", "BancoContacto", "BancoTel", "BancoEmail", "GestoriaContacto", "GestoriaTel", "GestoriaEmail", "RLT", "RLTNombre", "RLTTel", "RLTEmail", "Notas"}

        Public Shared Function GetByTipoAndID(tipo As String, id As Long) As ContactosSS
            Dim dt = TablaP("SELECT * FROM ContactosSS WHERE ContactoTipo=@p0 AND ContactoId=@p1", tipo, id)
            If dt.Rows.Count = 0 Then Return Nothing
            Dim r = dt.Rows(0), x As New ContactosSS With {.ContactoSSId = r("ContactoSSId"), .ContactoTipo = NoNulos(r("ContactoTipo")), .ContactoId = NoNulosN(r("ContactoId"))}
            For Each c In Campos
                If Not IsDBNull(r(c)) Then GetType(ContactosSS).GetProperty(c).SetValue(x, r(c))
            Next
            Return x
        End Function

        Public Shared Function Update(x As ContactosSS) As Long
            Dim sql = "UPDATE ContactosSS SET ContactoTipo=@p0, ContactoId=@p1"
            For i = 0 To Campos.Length - 1 : sql &= ", " & Campos(i) & "=@p" & (i + 2) : Next
            EjecutaP(sql & " WHERE ContactoSSId=@p" & (Campos.Length + 2), Valores(x, x.ContactoSSId))
            Return x.ContactoSSId
        End Function

        ''' <summary>Inserts the row unless the contact already has one; returns the row's id.</summary>
        Public Shared Function InsertIfNotExist(x As ContactosSS) As Long
            Dim y = GetByTipoAndID(x.ContactoTipo, x.ContactoId)
            If y IsNot Nothing Then Return y.ContactoSSId
            Dim sql = "INSERT INTO ContactosSS (ContactoTipo, ContactoId, " & String.Join(", ", Campos) & ") VALUES (@p0, @p1"
            For i = 0 To Campos.Length - 1 : sql &= ", @p" & (i + 2) : Next
            x.ContactoSSId = CLng(EjecutaP(sql & "); SELECT SCOPE_IDENTITY()", Valores(x)))
            Return x.ContactoSSId
        End Function

        Private Shared Function Valores(x As ContactosSS, ParamArray mas() As Object) As Object()
            Dim v As New List(Of Object) From {x.ContactoTipo, x.ContactoId}
            For Each c In Campos : v.Add(GetType(ContactosSS).GetProperty(c).GetValue(x)) : Next
            v.AddRange(mas)
            Return v.ToArray()
        End Function
    End Class
End Namespace

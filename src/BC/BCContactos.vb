Imports NorviNor.CRM.BC

Namespace BC

''' <summary>
''' Business entry point for contacts. Contact types use the one-letter codes C, P and T throughout.
''' </summary>
Public Class BCContactos


    Public Shared Function ControlDeuda(_c As String) As DataTable
        ControlDeuda = WS.ClientesWS.ControlDeudaAsync(_c)
    End Function

    Public Shared Function BGR_EnviarDatosContacto(_ContactoID As Long) As String
        Return DAO.DAOPedidos.Enviar_Contacto_POST_BGR(_ContactoID)
    End Function

    ''' <summary>
    ''' Retorna un datatable con los resultados a buscar por texto en un modulo
    ''' </summary>
    ''' <param name="_funcion"></param>
    ''' <param name="_entidad"></param>
    ''' <param name="_texto"></param>
    ''' <param name="_registros"></param>
    ''' <returns></returns>
    Public Shared Function FindMulti(ByVal _funcion As String, ByVal _entidad As String, ByVal _texto As String, ByVal _registros As String, _
                                     Optional ByVal colaborador As String = "*") As DataTable
        FindMulti = DAO.DAOContactos.FindMulti(_funcion, _entidad, _texto, _registros, colaborador)
    End Function

    Public Shared Function InsertInListWork(_funcion As String, _entidad As String, _contactoID As Long, _campana As String, _lista As String, _colaborador As String) As String
        InsertInListWork = DAO.DAOContactos.Contactos_CRUD_InsertInListWork(_funcion, _entidad, _contactoID, _campana, _lista, _colaborador)
    End Function

    ''' <summary>
    ''' Retorna el nombre de la entidad donde residen los contactos necesarios
    ''' </summary>
    ''' <param name="ContactoTipo">C=Cliente, P=Potencial, T=Contacto(personal)</param>
    ''' <returns></returns>
    Public Shared Function ReturnTableByContactType(ByVal ContactoTipo As String) As String
        ' Maps a type code to its entity name. Codes other than C, P and T return Nothing, so
        ' callers must handle a missing name.
        Select Case ContactoTipo
            Case "C"
                Return "CLIENTES"
            Case "P"
                Return "POTENCIALES"
            Case "T"
                Return "CONTACTOS"
            Case Else
                Return Nothing
        End Select
    End Function
    ''' <summary>
    ''' Retorna el nombre literal dependiendo del tipo de cliente
    ''' </summary>
    ''' <param name="ContactoTipo"></param>
    ''' <returns></returns>
    Public Shared Function ReturnLiteralByContactType(ByVal ContactoTipo As String) As String
        Select Case ContactoTipo
            Case "C"
                Return "CLIENTE"
            Case "P"
                Return "POTENCIAL"
            Case "T"
                Return "CONTACTO"
            Case Else
                Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' Retornará el tipo de contacto de la plataforma
    ''' </summary>
    ''' <param name="ContactoTipo">Codigo para acceder al dato</param>
    ''' <returns></returns>
    Public Shared Function ReturnContactType(ByVal ContactoTipo As String) As String
        If ContactoTipo = "" Then Return ""
        ' Only the first two letters are compared, ignoring case, so "clientes" and "CLIENTE" both
        ' give "C". An empty code returns "" while other unknown text returns Nothing.
        Select Case Strings.Left(ContactoTipo.ToUpper, 2)
            Case "CL"
                Return "C"
            Case "PO"
                Return "P"
            Case "CO"
                Return "T"
            Case Else
                Return Nothing
        End Select
    End Function
    ''' <summary>
    ''' Retorna el codigo del nuevo contacto a insertar en la respectiva tabla (cliente,potencial, contacto(personal)))
    ''' </summary>
    ''' <param name="ContactoTipo"></param>
    ''' <returns></returns>
    Public Shared Function ReturnNewContactID(ByVal ContactoTipo As String, ByVal Codigo As String) As Long
        ReturnNewContactID = DAO.DAOContactos.ReturnNewContactID(ContactoTipo, Codigo)
    End Function


    Public Shared Function GetByCIF(ByVal _CIF As String, ByVal _tipo As String) As DTO.DTOCliente
        GetByCIF = DAO.DAOContactos.GetByCIF(_CIF, _tipo)
    End Function

    Public Shared Sub BlockContact(ByVal Contactotipo As String, ByVal ContactoID As Long, ByVal Motivo As String, ByVal Nota As String)
        ' Types other than C, P and T are dropped without an error and nothing is blocked.
        If Contactotipo = "C" Or Contactotipo = "P" Or Contactotipo = "T" Then DAO.DAOContactos.BlockContact(Contactotipo, ContactoID, Motivo, Nota)
    End Sub


    ''' <summary>
    ''' Places up to four new numbers into the contact's free phone slots. Empty arguments are
    ''' skipped. The contact is saved only when at least one number was actually added.
    ''' </summary>
    Public Shared Sub AddPhonesIfUpdate(ByVal Contactotipo As String, ByVal ContactoID As Long, ByVal tel1 As String, ByVal tel2 As String, ByVal tel3 As String, ByVal tel4 As String)
        Dim contacto As New DTO.DTOCliente
        Dim _out As String = ""
        Dim res As Long
        contacto = DAO.DAOContactos.GetByIDandType(ContactoID, Contactotipo)
        ' chequeamos cada tel y si hay añadimos
        If tel1 <> "" Then _out += AddPhone(contacto, tel1)
        If tel2 <> "" Then _out += AddPhone(contacto, tel2)
        If tel3 <> "" Then _out += AddPhone(contacto, tel3)
        If tel4 <> "" Then _out += AddPhone(contacto, tel4)
        ' _out joins the slot codes returned by AddPhone, e.g. "15" when one number went to
        ' Telefono1 and another to the note. It stays empty when every number was a duplicate.
        If _out.Length > 0 Then
            res = DAO.DAOContactos.UpdatePhones(contacto, Contactotipo)
        End If
    End Sub

    ''' <summary>
    ''' Writes into ec and returns where telf went: "1" to "4" for Telefono1, Telefono2, Fax and
    ''' Movil, "5" for the note, and "" when telf is already stored.
    ''' </summary>
    Private Shared Function AddPhone(ByRef ec As DTO.DTOCliente, ByVal telf As String) As String
        If telf = NoNulos(ec.Telefono1) Then Return ""              ' Si alguno coincide , no se guarda
        If telf = NoNulos(ec.Telefono2) Then Return ""
        If telf = NoNulos(ec.Fax) Then Return ""
        If telf = NoNulos(ec.Movil) Then Return ""

        ' This is a substring test, so a number counts as present if it appears anywhere in the
        ' note text.
        If NoNulos(ec.Nota).Contains(telf) Then Return ""
        ' Slots are filled in a fixed order, and Fax is used as an ordinary phone slot. Numbers
        ' added earlier in the same call occupy slots before later ones.
        If NoNulos(ec.Telefono1) = "" Then
            ec.Telefono1 = telf
            Return "1"
        ElseIf NoNulos(ec.Telefono2) = "" Then
            ec.Telefono2 = telf
            Return "2"
        ElseIf NoNulos(ec.Fax) = "" Then
            ec.Fax = telf
            Return "3"
        ElseIf NoNulos(ec.Movil) = "" Then
            ec.Movil = telf
            Return "4"
        Else
            ec.Nota = NoNulos(ec.Nota)                   ' Lo ponemos en las notas
            ' Overflow numbers are appended as "-Teléfono|>number<| ", and that marker is what the
            ' note test above finds on later calls.
            ec.Nota &= "-Teléfono|>" & telf & "<| "
            Return "5"
        End If
    End Function

End Class

End Namespace

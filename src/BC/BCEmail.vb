' Builds the text of appointment-confirmation emails: MakeSummaryToColaborador turns a configured
' subject template into a concrete subject, and MergeFieldsInBody fills contact placeholders into
' a message body. Both work by plain string replacement of fixed tokens. A token spelled
' differently in the template, including its accents, stays in the output untouched. The two
' methods share no state and can be called in any order.
Imports NorviNor.CRM.DAO
Imports NorviNor.CRM.DTO

Namespace BC

Public Class BCEmail
    Public Shared Function MakeSummaryToColaborador(ByVal resultado As String,
                                                    ByVal fechap As String,
                                                    ByVal ta As String,
                                                    ByVal nombre As String,
                                                    ByVal telefono1 As String,
                                                    ByVal telefono2 As String,
                                                    ByVal movil As String,
                                                    ByVal fax As String,
                                                    ByVal categoria As String,
                                                    ByVal prioridad As String,
                                                    ByVal etiqueta As String) As String
        ' The subject template comes from the stored parameter. An empty value selects the fixed
        ' fallback subject further down.
        Dim vAsunto As String = Base.LeeParametro("SubjectMeeting", "S")

        If vAsunto.Length > 0 Then
            ' Valores Posibles:
            '   {categoría}
            '   {prioridad}
            '   {etiqueta}
            '   {resultado}
            '   {fecha}
            '   {acción}
            '   {cliente}
            '   {teléfono}

            vAsunto = vAsunto.Replace("{categoría}", categoria)
            vAsunto = vAsunto.Replace("{prioridad}", prioridad)
            vAsunto = vAsunto.Replace("{etiqueta}", etiqueta)
            vAsunto = vAsunto.Replace("{resultado}", resultado)
            vAsunto = vAsunto.Replace("{fecha}", fechap)
            vAsunto = vAsunto.Replace("{acción}", ta)
            vAsunto = vAsunto.Replace("{cliente}", nombre)
            ' Phone numbers are joined with single spaces and each empty one is skipped. With
            ' telefono1 "", telefono2 "600" and movil "700", the token becomes " 600 700", keeping
            ' a leading space because the first slot is empty. All four phone arguments must be
            ' non-Nothing, since their Length is read.
            vAsunto = vAsunto.Replace("{teléfono}", IIf(telefono1.Length > 0, telefono1, "") +
                                                     IIf(telefono2.Length > 0, " " & telefono2, "") +
                                                     IIf(movil.Length > 0, " " & movil, "") +
                                                     IIf(fax.Length > 0, " " & fax, ""))
        Else
            ' Fallback when no template is configured: the commercial name plus the date in
            ' brackets. For example, fechap "X" gives "<name> / Confirmación de Cita [X]".
            vAsunto = MiNombreCial & " / Confirmación de Cita [" & fechap & "]"
        End If

        Return vAsunto

    End Function

    ''' <summary>
    ''' Edits vTexto in place through ByRef. When no contact matches the type and ID, the text comes
    ''' back unchanged.
    ''' </summary>
    Public Shared Sub MergeFieldsInBody(ByRef vTexto As String, ByVal contactoTipo As String, ByVal contactoID As Long)
        Dim contacto As String = BCContactos.ReturnLiteralByContactType(contactoTipo)
        Dim vrContacto As New NorviNor.CRM.DTO.DTOContactoTelefonosEmail
        vrContacto = NorviNor.CRM.DAO.DAOContactos.GetPartialDataByTypeAndID(contactoID, contactoTipo)

        If IsNothing(vrContacto) = False Then
            ' Each token is replaced only when its value is non-empty. A contact without that
            ' field leaves the placeholder visible in the body.
            If NoNulos(vrContacto.Nombre) <> "" Then
                ' Each token is also replaced in its HTML-escaped form, because an HTML body holds
                ' "<" and ">" as "&lt;" and "&gt;". "<Nombre>" never matches inside "<Nombre+>",
                ' so the order of these replacements does not matter.
                vTexto = Replace(vTexto, "<Nombre>", vrContacto.Nombre)
                vTexto = Replace(vTexto, "&lt;Nombre&gt;", vrContacto.Nombre)
            End If
            If NoNulos(vrContacto.ContactoAlias) <> "" Then
                vTexto = Replace(vTexto, "<Nombre+>", vrContacto.ContactoAlias)
                vTexto = Replace(vTexto, "&lt;Nombre+&gt;", vrContacto.ContactoAlias)
            End If
            ' The Contacto value is not a field read from the contact record but the literal that
            ' BCContactos returns for the contact type.
            If NoNulos(contacto) <> "" Then
                vTexto = Replace(vTexto, "<Contacto>", contacto)
                vTexto = Replace(vTexto, "&lt;Contacto&gt;", contacto)
            End If
            If NoNulos(vrContacto.Tratamiento) <> "" Then
                vTexto = Replace(vTexto, "<Tratamiento>", vrContacto.Tratamiento)
                vTexto = Replace(vTexto, "&lt;Tratamiento&gt;", vrContacto.Tratamiento)
            End If
            If NoNulos(vrContacto.NombrePropio) <> "" Then
                vTexto = Replace(vTexto, "<NombrePropio>", vrContacto.NombrePropio)
                vTexto = Replace(vTexto, "&lt;NombrePropio&gt;", vrContacto.NombrePropio)
            End If
        End If

    End Sub
End Class


End Namespace

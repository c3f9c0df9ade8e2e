' Provides two agenda helpers. The first writes a one-hour calendar event to a new .ics file and
' returns its path. It takes subject and body as given, converts the start to UTC, and sets the
' organizer from MiEmail with a single attendee. The second returns the SELECT and FROM part of
' the agenda query, which joins each action to its campaign, list, office, collaborators, action
' type, result and label, and to whichever contact table its ContactoTipo points to.
Namespace BC
Public Class BCAgenda

    ''' <summary>
    ''' Unlike a TZID-tagged event, every time here is written in UTC with a Z suffix. The file goes
    ''' under the ICALS folder of MiRutaGD, named by user and current second, and its path is
    ''' returned.
    ''' </summary>
    Public Shared Function GeneraCita(vDes As String, nombre As String, fecha As String, direccion As String, CPostal As String, poblacion As String, provincia As String, asunto As String, cuerpo As String, usuario As String, email As String) As String

        Dim XRuta As String = MiRutaGD & "ICALS\"

        If compruebaDirectorio(XRuta) = False Then MkDir(XRuta)

        XRuta += usuario & "_" & Format(Now(), "yyyyMMdd HHmmss") & ".ics"

        ' The writer is disposed in the Finally block, so the file handle is released even if
        ' CDate on fecha throws.
        Dim ics As New System.IO.StreamWriter(XRuta)
        Try

        ' ToUniversalTime treats the parsed value as local time: on a machine one hour ahead of
        ' UTC, 10:00 becomes 09:00 and is written as T090000Z.
        Dim desdeFecha As Date = CDate(fecha).ToUniversalTime
        ' The end is exactly one hour after the converted start, so it is already in UTC too.
        Dim hastaFecha As Date = DateAdd(DateInterval.Hour, 1, desdeFecha)

        Dim desdeFechaCadena As String = Format(desdeFecha, "yyyyMMdd") & "T" & Format(desdeFecha, "HHmmss") & "Z"
        Dim hastaFechaCadena As String = Format(hastaFecha, "yyyyMMdd") & "T" & Format(hastaFecha, "HHmmss") & "Z"

        Dim FechaCadena As String = Format(Date.UtcNow, "yyyyMMdd") & "T" & Format(Date.UtcNow, "HHmmss") & "Z"

        Dim vAsunto As String
        Dim vCuerpo As String

        vAsunto = asunto
        vCuerpo = cuerpo

        ' CRLF becomes the literal "\n" so the body fits on the single DESCRIPTION line.
        vCuerpo = Replace(vCuerpo, vbCrLf, "\n")

        ics.WriteLine("BEGIN:VCALENDAR")
        ics.WriteLine("PRODID:-//Google Inc//Google Calendar 70.9054//EN")
        ics.WriteLine("VERSION:2.0")
        ics.WriteLine("CALSCALE:GREGORIAN")
        ics.WriteLine("METHOD:PUBLISH")
        ics.WriteLine("X-WR-CALNAME:CallaRia crm")
        ics.WriteLine("X-WR-TIMEZONE:Europe/Madrid")
        ics.WriteLine("X-WR-CALDESC:CallaRia crm Calendario de eventos")
        ics.WriteLine("BEGIN:VEVENT")
        ics.WriteLine("TZNAME:UTC")
        ics.WriteLine("TZOFFSETFROM:+0000")
        ics.WriteLine("TZOFFSETTO:+0000")
        ics.WriteLine("DTSTART:" & desdeFechaCadena)
        ics.WriteLine("DTEND:" & hastaFechaCadena)
        ics.WriteLine("DTSTAMP:" & FechaCadena)
        ics.WriteLine("UID:" & usuario & FechaCadena)
        ' The organizer is always MiEmail and the only attendee is the email argument, so each
        ' file addresses one recipient.
        ics.WriteLine("ORGANIZER:mailto:" & MiEmail)
        ics.WriteLine("ATTENDEE:mailto:" & email)
        ics.WriteLine("CREATED:" & FechaCadena)
        ics.WriteLine("DESCRIPTION:" & vCuerpo)
        ics.WriteLine("LAST-MODIFIED:" & FechaCadena)
        ics.WriteLine("LOCATION:" & direccion & " , " & CPostal & " , " & poblacion & " , " & provincia)
        ics.WriteLine("SEQUENCE:0")
        ics.WriteLine("STATUS:CONFIRMED")
        ics.WriteLine("SUMMARY:" & vAsunto)
        ics.WriteLine("TRANSP:OPAQUE")
        ics.WriteLine("END:VEVENT")
        ics.WriteLine("END:VCALENDAR")

        ics.Close()
        Finally
            ics.Dispose()
        End Try

        Return XRuta
    End Function

    ''' <summary>
    ''' Returns only the SELECT list and FROM clause, ending in a space, so callers can append WHERE
    ''' or ORDER BY text directly.
    ''' </summary>
    Public Shared Function SelectCampos() As String

        Dim vSelect As String = ""

        vSelect += " SELECT T0.ContactoID,"
        vSelect += " T0.ContactoTipo,"
        vSelect += " t0.Id, "
        vSelect += " t0.Fecha as [Agenda], "
        vSelect += " tof.Nombre as [Tienda - Oficina], "
        vSelect += " te.Descripcion as [Etiqueta], "
        vSelect += " te.Color as [ColorEtiqueta], "
        vSelect += " t1.Descripcion as [Campaña], "
        vSelect += " tl.Descripcion as [Lista],"
        vSelect += " tu.Nombre as [Colaborador],"
        vSelect += " co.Nombre as [Agente],"
        vSelect += " ta.Descripcion as [Acción], "
        vSelect += " tr.Descripcion as [Resultado], "
        ' Each CASE reads the column from the contact table matching ContactoTipo: P from
        ' Potenciales, T from Contactos, C from Clientes; any other type yields NULL.
        vSelect += " case "
        vSelect += " when t0.contactotipo='P' then turp.Descripcion"
        vSelect += " when t0.contactotipo='T' then turt.Descripcion"
        vSelect += " when t0.contactotipo='C' then turc.Descripcion"
        vSelect += " end AS [Último Resultado],"
        vSelect += " case "
        vSelect += " when t0.contactotipo='P' then tp.codigo"
        vSelect += " when t0.contactotipo='T' then tt.codigo"
        vSelect += " when t0.contactotipo='C' then tc.codigo"
        vSelect += " end AS [Nemónico],"
        vSelect += " case "
        vSelect += " when t0.contactotipo='P' then 'Potencial'"
        vSelect += " when t0.contactotipo='T' then 'Contacto'"
        vSelect += " when t0.contactotipo='C' then 'Cliente'"
        vSelect += " end AS Tipo,"
        vSelect += " case "
        vSelect += " when t0.contactotipo='P' then tp.Nombre "
        vSelect += " when t0.contactotipo='T' then tt.Nombre "
        vSelect += " when t0.contactotipo='C' then tc.Nombre "
        vSelect += " end AS Contacto,"
        vSelect += " case "
        vSelect += " when t0.contactotipo='P' then tp.Poblacion"
        vSelect += " when t0.contactotipo='T' then tt.Poblacion"
        vSelect += " when t0.contactotipo='C' then tc.Poblacion"
        vSelect += " end AS [Población],"
        vSelect += " case "
        vSelect += " when t0.contactotipo='P' then tp.Provincia"
        vSelect += " when t0.contactotipo='T' then tt.Provincia"
        vSelect += " when t0.contactotipo='C' then tc.Provincia"
        vSelect += " end AS [Provincia],"
        vSelect += " case "
        vSelect += " when t0.contactotipo='P' then tp.telefono1"
        vSelect += " when t0.contactotipo='T' then tt.telefono1"
        vSelect += " when t0.contactotipo='C' then tc.telefono1"
        vSelect += " end AS [Teléfono],"
        vSelect += " case "
        vSelect += " when t0.contactotipo='P' then tp.Email"
        vSelect += " when t0.contactotipo='T' then tt.Email"
        vSelect += " when t0.contactotipo='C' then tc.Email"
        vSelect += " end AS [Email],"
        vSelect += " case "
        vSelect += " when t0.contactotipo='P' then tp.Movil"
        vSelect += " when t0.contactotipo='T' then tt.Movil"
        vSelect += " when t0.contactotipo='C' then tc.Movil"
        vSelect += " end AS [Móvil],"
        vSelect += " case "
        vSelect += " when t0.contactotipo='P' then tp.telefono2"
        vSelect += " when t0.contactotipo='T' then tt.telefono2"
        vSelect += " when t0.contactotipo='C' then tc.telefono2"
        vSelect += " end AS [Teléfono 2],"
        vSelect += " t0.Nota,t0.operador "
        ' The joins are nested in parentheses, one level per join. Each contact-table join also
        ' tests ContactoTipo, so at most one of tc, tp and tt matches a given action.
        vSelect += " From (((((((((((((Acciones as t0 left join ListasT as tl ON t0.Lista=tl.Codigo)"
        vSelect += " left join Oficinas as tof on t0.Oficina=tof.codigo)"
        vSelect += " left join Campanas as t1 on t0.Campana=t1.codigo)"
        ' Colaboradores is joined twice: through Operador it is shown as Colaborador, and through
        ' Origen as Agente.
        vSelect += " left join Colaboradores as tu on t0.Operador=tu.codigo)"
        vSelect += " left join Colaboradores as co on t0.Origen=co.codigo)"
        vSelect += " left join AccionesTipo as ta on t0.Accion=ta.codigo)"
        vSelect += " left join Resultados as tr on t0.Resultado=tr.codigo)"
        vSelect += " left join Etiquetas as te on t0.Etiqueta=te.codigo)"
        vSelect += " left join Clientes as tc on t0.contactoid=tc.ID and t0.ContactoTipo='C') "
        vSelect += " left join Potenciales as tp on t0.contactoid=tp.ID and t0.ContactoTipo='P')"
        vSelect += " left join Contactos as tt on t0.contactoid=tt.ID and t0.ContactoTipo='T')"
        ' Resultados is joined once per contact table through its UltimoR, and these aliases feed
        ' the Último Resultado CASE.
        vSelect += " left join Resultados as turc on tc.UltimoR=turc.codigo)"
        vSelect += " left join Resultados as turP on tp.UltimoR=turp.codigo)"
        vSelect += " left join Resultados as turT on tt.UltimoR=turt.codigo"
        vSelect += " "

        Return vSelect


    End Function

End Class
End Namespace

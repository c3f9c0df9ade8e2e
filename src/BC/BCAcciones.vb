' Collects the action-related operations the screens share. It confirms and deletes actions
' selected in a grid and decides whether attempt counts are shown. It builds the plain-text body
' describing an action and its contact, writes appointments as iCalendar files and as
' semicolon-separated text, and sends appointment email. Persistence is delegated to DAOAcciones,
' so this class mainly turns combo boxes, grids and strings into DAO arguments. Several methods
' read process-wide values such as vvvUsu, MiRutaGD and MiNombreCial, which must already be set,
' and file output goes under MiRutaGD, creating the target folder on first use.
Imports NorviNor.CRM.DAO
Imports NorviNor.CRM.DTO

Namespace BC
Public Class BCAcciones

    ''' <summary>
    ''' Loads the shop and contact identifiers into the mail form before calling
    ''' ShowEmailToShopSale, which works from the form's current property values.
    ''' </summary>
    Public Shared Sub ShowEmailToShop(cif As String, CodigoTienda As String, contactoTipo As String, contactoId As Long, idLista As Long, Motivo As String)

        Dim frm As New frmMail
        frm.CIF = cif
        frm.CodigoTienda = CodigoTienda
        frm.ContactoTipo = contactoTipo
        frm.ContactoID = contactoId
        frm.IdLista = idLista

        frm.ShowEmailToShopSale()


    End Sub

    Public Shared Function ConfirmErasedAccciones() As Boolean

        ' DefaultButton2 makes "No" the default, so pressing Enter keeps the actions; only an
        ' explicit Yes returns True.
        If MsgBox("Se va(n) a Borrar la(s) Acción(es) seleccionada(s)" & vbCrLf & "No se puede recuperar" & vbCrLf & "¿ Seguro ?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENCIÓN") = vbNo Then Return False

        Return True

    End Function

    ''' <summary>
    ''' Deletes the database record behind every selected row whose ID cell resolves through
    ''' NoNulosN to a positive number, skipping rows with a missing or zero ID. The grid rows
    ''' themselves are left in place, so the caller has to reload the grid to show the result.
    ''' </summary>
    Public Shared Sub ErasedAcccionesGrid(ByRef grid As DataGridView)

        Dim i As Integer
        Dim accionid As Long

        For i = 0 To grid.Rows.Count - 1

            If grid.Rows(i).Selected Then


                accionid = NoNulosN(grid.Rows(i).Cells("ID").Value)

                If accionid > 0 Then

                    DAOAcciones.Delete(accionid)

                End If

            End If

        Next

    End Sub

    Public Shared Function VisibleIntentos() As Boolean

        ' Any profile other than vvvPerfilOperador always sees the attempts count; operators see
        ' it unless "num-int-acc" appears in vvvHideOpc.
        If vvvUsuPerfil <> vvvPerfilOperador Then Return True


        If vvvHideOpc.Contains("num-int-acc") Then Return False


        Return True



    End Function

    ''' <summary>
    ''' Builds the body in fixed sections (origin, contact, address, phones and email, note),
    ''' optionally followed by questionnaire answers; Destino "ICS" adapts the note for a calendar
    ''' DESCRIPTION line.
    ''' </summary>
    Public Shared Function TextoCuerpo(Campana As String, NombreCampana As String, Lista As String, NombreLista As String, Colaborador As String, NombreColaborador As String, TelefonoColaborador As String, Accion As String, Resultado As String, Articulo As String,
                                       TipoContacto As String, Nombre As String, Cargo As String, Contacto As String, Direccion As String, CPostal As String, Poblacion As String, Provincia As String,
                                       Mail As String, Telefono As String, Telefono2 As String, Fax As String, Movil As String, Nota As String, LocalizadorCuestionario As String, ByVal Nemonico As String, ByVal Destino As String) As String

        Dim vv As String = ""
        Dim vPoblacionCP As String = ""

        ' With CPostal "08001" and Poblacion "Town" this gives "08001 Town"; an empty postcode
        ' leaves just the town with no leading space.
        If CPostal.Length > 0 Then
            vPoblacionCP = CPostal & " " & Poblacion
        Else
            vPoblacionCP = Poblacion
        End If

        ' A missing email is replaced by a visible marker, so the phones section never starts with
        ' an empty line.
        If Mail = "" Then Mail = "--<SIN EMAIL>--"

        vv += "ORIGEN" & vbCrLf
        vv += "----------------" & vbCrLf
        vv += "Campaña/Lista: " & Campana & " [" & NombreCampana & "] / " & Lista & " [" & NombreLista & "]" & vbCrLf
        vv += "Colaborador: " & Colaborador & " [" & NombreColaborador & "] (" & TelefonoColaborador & ")" & vbCrLf
        vv += "Acción: " & Accion & vbCrLf
        vv += "Resultado: " & Resultado & vbCrLf
        vv += "Motivo: " & Articulo & vbCrLf & vbCrLf

        ' The heading uses the literal BCContactos returns for the upper-cased contact type,
        ' followed by the mnemonic in parentheses.
        vv += String.Format("{0} ({1})", BCContactos.ReturnLiteralByContactType(TipoContacto.ToUpper), Nemonico) & vbCrLf
        vv += "----------------" & vbCrLf
        vv += "Nombre.........: " & Nombre & vbCrLf
        vv += "Contacto.......: " & Cargo & " " & Contacto & vbCrLf & vbCrLf

        vv += "DIRECCIÓN" & vbCrLf
        vv += "----------------" & vbCrLf
        ' The address appears twice: first as one comma-joined line, then one part per line.
        vv += Direccion & "," & vPoblacionCP & "," & Provincia & vbCrLf & vbCrLf
        vv += Direccion & vbCrLf
        vv += vPoblacionCP & vbCrLf
        vv += Provincia & vbCrLf & vbCrLf

        vv += "TELÉFONOS - EMAL" & vbCrLf
        vv += "----------------" & vbCrLf
        vv += Mail & vbCrLf
        ' Each number is written only when non-empty and is tagged [1], [2], [F] or [M]; only the
        ' mobile line adds an extra blank line after itself.
        If Telefono <> "" Then vv += "[1]" & Telefono & vbCrLf
        If Telefono2 <> "" Then vv += "[2]" & Telefono2 & vbCrLf
        If Fax <> "" Then vv += "[F]" & Fax & vbCrLf
        If Movil <> "" Then vv += "[M]" & Movil & vbCrLf & vbCrLf

        vv += vbCrLf
        vv += "NOTA            " & vbCrLf
        vv += "----------------" & vbCrLf

        ' A calendar property value must stay on one line, so breaks become the literal two
        ' characters "\n". CRLF is replaced before bare LF so that a Windows break becomes a
        ' single "\n" without leaving a stray CR.
        If Destino = "ICS" Then

            Nota = Replace(Nota, vbCrLf, "\n")
            Nota = Replace(Nota, vbLf, "\n")

        End If

        vv += Nota & vbCrLf

        ' When a questionnaire locator is present, its answers, converted to text by
        ' BCCuestionarios, are appended after the note.
        If LocalizadorCuestionario <> "" Then vv += BCCuestionarios.ConvertRuespuestasToString(LocalizadorCuestionario, False)

        Return vv

    End Function

    Public Shared Function TextoCuerpoCitaByAccionID(_accionID) As String

    End Function

    ''' <summary>
    ''' Writes a one-hour confirmed event to a new .ics file in the ICALS folder and returns the
    ''' full path. Times stay local wall-clock values tagged with TZID Europe/Madrid rather than
    ''' being converted to UTC.
    ''' </summary>
    Private Function GeneraCita(vDes As String, FechaP As String, Nombre As String, Direccion As String, CPostal As String, Poblacion As String, Provincia As String) As String

        Dim XRuta As String = MiRutaGD & "ICALS\"

        If compruebaDirectorio(XRuta) = False Then MkDir(XRuta)

        ' The name is the user plus the current time to the second, so two calls by one user
        ' within the same second target the same file.
        XRuta += vvvUsu & "_" & Format(Now, "yyyyMMdd HHmmss") & ".ics"

        Using ics As New System.IO.StreamWriter(XRuta)

        Dim desdeFecha As Date = CDate(FechaP)
        ' The end is always one hour after the start: a 09:30 start gives a DTEND time part of
        ' 103000.
        Dim hastaFecha As Date = DateAdd(DateInterval.Hour, 1, desdeFecha)

        Dim desdeFechaCadena As String = Format(desdeFecha, "yyyyMMdd") & "T" & Format(desdeFecha, "HHmmss")
        Dim hastaFechaCadena As String = Format(hastaFecha, "yyyyMMdd") & "T" & Format(hastaFecha, "HHmmss")

        ' DTSTAMP, UID and LAST-MODIFIED use the current UTC time with a Z suffix, so the UID
        ' changes per user per second.
        Dim FechaCadena As String = Format(Date.UtcNow, "yyyyMMdd") & "T" & Format(Date.UtcNow, "HHmmss") & "Z"

        Dim vAsunto As String
        Dim vCuerpo As String

        ' "C" selects the subject naming the contact; any other value uses the commercial-name
        ' subject and loads the contact confirmation template as the description.
        If vDes = "C" Then
            vAsunto = "Confirmación de cita con [" & Nombre & "] [" & FechaP & "]"
        Else
            vAsunto = MiNombreCial & " / Confirmación de cita [" & FechaP & "]"
            vCuerpo = LeerFichero(MiRutaAplicacion & "PlantillasEmails\ConfirmacionCitaContacto.txt")
        End If

        vCuerpo = Replace(vCuerpo, vbCrLf, "\n")

        ics.WriteLine("BEGIN:VCALENDAR")
        ics.WriteLine("PRODID:-//Google Inc//Google Calendar 70.9054//EN")
        ics.WriteLine("VERSION:2.0")
        ics.WriteLine("CALSCALE:GREGORIAN")
        ics.WriteLine("METHOD:PUBLISH")
        ics.WriteLine("X-WR-CALNAME:CallaRiaTelemarketing")
        ics.WriteLine("X-WR-TIMEZONE:Europe/Madrid")
        ics.WriteLine("X-WR-CALDESC:Calendario de eventos CallaRiaTelemarketing")
        ics.WriteLine("BEGIN:VEVENT")
        ics.WriteLine("TZNAME:CET")
        ics.WriteLine("TZOFFSETFROM:+0100")
        ics.WriteLine("TZOFFSETTO:+0100")
        ics.WriteLine("DTSTART;TZID=Europe/Madrid:" & desdeFechaCadena)
        ics.WriteLine("DTEND;TZID=Europe/Madrid:" & hastaFechaCadena)
        ics.WriteLine("DTSTAMP:" & FechaCadena)
        ics.WriteLine("UID:" & vvvUsu & FechaCadena)
        ics.WriteLine("CREATED:19000101T120000Z")
        ics.WriteLine("DESCRIPTION:" & vCuerpo)
        ics.WriteLine("LAST-MODIFIED:" & FechaCadena)
        ics.WriteLine("LOCATION:" & Direccion & " , " & CPostal & " , " & Poblacion & " , " & Provincia)
        ics.WriteLine("SEQUENCE:0")
        ics.WriteLine("STATUS:CONFIRMED")
        ics.WriteLine("SUMMARY:" & vAsunto)
        ics.WriteLine("TRANSP:OPAQUE")
        ics.WriteLine("END:VEVENT")
        ics.WriteLine("END:VCALENDAR")

        End Using

        Return XRuta

    End Function

    ''' <summary>
    ''' An address that fails CompruebaEmail ends the call silently, and any sending error is shown
    ''' in a message box instead of propagating.
    ''' </summary>
    Private Sub SendEmailCitaColaborador(vEmailColaborador As String, chkPDF As Boolean, FechaP As String, cboColaborador As String, cboArticulo As String, ContactoID As Long, ContactoTipo As String)

        If Not CompruebaEmail(vEmailColaborador) Then Exit Sub

        Dim ListPaths As String

        Try

            Dim asunto As String = MiNombreCial & " / Confirmación de Cita [" & FechaP & "]"
            Dim nombreDestino As String = cboColaborador
            Dim EmailTo As String = vEmailColaborador
            ' The CC list comes from the EmailsCC field of the Configuracion row with id=1 and is
            ' dropped if it does not pass CompruebaEmail.
            Dim EmailCC As String = LeeCampo("id=1", "Configuracion", "EmailsCC")
            If CompruebaEmail(EmailCC) = False Then EmailCC = ""
            Dim motivo As String
            ' A missing article makes "-" the reason passed to the mail sender.
            If IsNothing(cboArticulo) = False Then motivo = cboArticulo Else motivo = "-"

            NorviNor.CRM.MailSMS.EMAIL.EnviarEmail(vvvAplicacion, vvvUsuCampana, vvvUsuLista, motivo, vvvUsuExt, ContactoID, ContactoTipo, nombreDestino, EmailTo, "", EmailCC, asunto, ListPaths, False, Nothing, False, "N", False, False)

        Catch ex As Exception

            MsgBox(ex.Message, , "Enviando Cita a Colaborador")

        End Try

    End Sub

    Public Shared Sub GeneraCitaCSV(FechaP As String, Colaborador As String, Nombre As String, Direccion As String,
                                CPostal As String, Poblacion As String, Provincia As String, Telefono As String, Movil As String, Cif As String,
                                Usuario As String, Nota As String)

        ' Writes the appointment as one semicolon-separated line in a text file in the CSV folder;
        ' if FechaP is not a date, nothing is written.
        If Not IsDate(FechaP) Then Exit Sub

        Dim XRuta As String = MiRutaGD & "CSV\"

        If compruebaDirectorio(XRuta) = False Then MkDir(XRuta)

        ' The name combines the date, the hour-minute and the collaborator, so a 09:30 appointment
        ' for "C1" ends in "_0930_C1.txt". A second call for the same collaborator and minute
        ' replaces that file, because this StreamWriter constructor overwrites existing content.
        XRuta += "Cita_" & Format(CDate(FechaP), "yyyy-MM-dd") & "_" & Format(CDate(FechaP), "HHmm") & "_" & Colaborador & ".txt"

        Dim csv As New System.IO.StreamWriter(XRuta)

        Dim vDatos As String = Nombre

        vDatos += ";" & Direccion
        vDatos += ";" & CPostal
        vDatos += ";" & Poblacion
        vDatos += ";" & Provincia
        vDatos += ";" & Telefono
        vDatos += ";" & Movil
        vDatos += ";" & Cif
        vDatos += ";" & Usuario
        vDatos += ";" & Colaborador
        ' These take characters 1–10 and 12–16 of FechaP as typed. That yields the date and the
        ' HH:mm part when FechaP follows "dd/MM/yyyy HH:mm", independently of the parsed date.
        vDatos += ";" & Mid(FechaP, 1, 10)
        vDatos += ";" & Mid(FechaP, 12, 5)
        vDatos += ";" & Nota & ";"

        csv.WriteLine(vDatos)

        csv.Close()
        csv.Dispose()

    End Sub

    Public Shared Function Acciones_CRUD_IA(_a As DTOAccion, _op As String) As String

        ' Passes the action and the operation code straight to DAOAcciones.Acciones_INSERT and
        ' returns its result string unchanged.
        Return DAOAcciones.Acciones_INSERT(_a, _op)

    End Function

    Public Shared Function Acciones_UpdateAdjunto(idaccion As Long, adjunto As String) As String

        Return DAOAcciones.Acciones_UpdateAdjunto(idaccion, adjunto)

    End Function

    Public Shared Function Acciones_UpdateContactoInbound(idaccion As Long, idlista As Long, contactotipo As String, contactoid As Long, llamada As Long) As String

        Return DAOAcciones.Acciones_UpdateContactoInbound(idaccion, idlista, contactotipo, contactoid, llamada)

    End Function

    ''' <summary>
    ''' Saves the action first. If the confirmation date is valid, the same DTO is then turned into
    ''' a "TC" action by the current user at that date, with result, duration, new action, sale and
    ''' LED cleared, and saved again. Only the first save's result is returned.
    ''' </summary>
    Public Shared Function AccionesInsertWithConfirm(a As DTOAccion, fechacinfirmacion As String) As String

        Dim r As String = DAOAcciones.Acciones_UPDATE(a)

        If IsDate(fechacinfirmacion) Then

            a.Fecha = fechacinfirmacion
            a.Operador = vvvUsu
            a.OperadorNA = vvvUsu
            a.Accion = "TC"
            a.Resultado = ""
            a.Duracion = 0
            a.Origen = vvvUsu
            a.AccionNueva = ""
            a.Venta = False
            a.LED = False

            DAOAcciones.Acciones_UPDATE(a)

        End If


        Return r

    End Function

    ''' <summary>
    ''' Turns the six combo selections into filter codes and passes them, with the date range and
    ''' the three option strings, to the DAO archive/delete process, then reports the outcome.
    ''' </summary>
    Public Shared Function Acciones_ArchivaryBorrarPdtes(ByRef cboCampana As ComboBox, ByRef cboLista As ComboBox, ByRef cboOperador As ComboBox,
                                                         ByRef cboCampanaE As ComboBox, ByRef cboListaE As ComboBox, ByRef cboOperadorE As ComboBox,
                                                         Desde As String, Hasta As String, Vencidas As String, CrearListaNueva As String, BorrarAcciones As String) As Long

        Dim campana As String
        Dim lista As String
        Dim operador As String
        Dim campanae As String
        Dim listae As String
        Dim operadore As String

        ' A combo with nothing selected (SelectedIndex -1) becomes the wildcard "*"; otherwise its
        ' SelectedValue is used.
        If cboCampana.SelectedIndex < 0 Then campana = "*" Else campana = cboCampana.SelectedValue

        If cboLista.SelectedIndex < 0 Then lista = "*" Else lista = cboLista.SelectedValue

        If cboOperador.SelectedIndex < 0 Then operador = "*" Else operador = cboOperador.SelectedValue

        If cboCampanaE.SelectedIndex < 0 Then campanae = "*" Else campanae = cboCampanaE.SelectedValue

        If cboListaE.SelectedIndex < 0 Then listae = "*" Else listae = cboListaE.SelectedValue

        If cboOperadorE.SelectedIndex < 0 Then operadore = "*" Else operadore = cboOperadorE.SelectedValue


        ' Bounds are reformatted to the current culture's short date; an invalid or empty bound
        ' falls back to a far-past or far-future date, so the range stays open on that side.
        If IsDate(Desde) Then Desde = Format(CDate(Desde), "d") Else Desde = Format(CDate("01/01/1900"), "d")

        If IsDate(Hasta) Then Hasta = Format(CDate(Hasta), "d") Else Hasta = Format(CDate("31/12/2199"), "d")

        Dim pp As Long = DAOAcciones.Acciones_ArchivaryBorrarPdtes(campana, lista, operador, campanae, listae, operadore, Desde, Hasta, Vencidas, CrearListaNueva, BorrarAcciones)

        ' A DAO result of zero or more is reported as success and a negative one as errors; the
        ' value is returned in both cases.
        If pp >= 0 Then
            MsgBox("Proceso completado sin errores", MsgBoxStyle.OkOnly, "PROCESO COMPLETADO")
        Else
            MsgBox("Proceso completado CON errores, revise el Log", MsgBoxStyle.OkOnly, "PROCESO COMPLETADO")
        End If

        Return pp

    End Function

    ''' <summary>
    ''' Logs one entry under "ACCIONES"/"GRABAR LÍNEAS" for each grid row, as a pipe-delimited line;
    ''' text cells pass through NoNulos and numeric cells through NoNulosN before formatting.
    ''' </summary>
    Public Shared Sub SaveLogLineasPedido(ByRef GridI As DataGridView)

        Dim TxtLinea As String = ""

        For i As Long = 0 To GridI.RowCount - 1
            TxtLinea = "Modulo |" & NoNulos(GridI.Rows(i).Cells("Módulo").Value)
            TxtLinea = TxtLinea & "Lote |" & NoNulos(GridI.Rows(i).Cells("Lote").Value)
            TxtLinea = TxtLinea & "Articulo |" & NoNulos(GridI.Rows(i).Cells("Artículo").Value)
            TxtLinea = TxtLinea & "|" & NoNulos(GridI.Rows(i).Cells("Descripción").Value)
            TxtLinea = TxtLinea & "|Cantidad|" & NoNulosN(GridI.Rows(i).Cells("Cantidad").Value).ToString
            TxtLinea = TxtLinea & "|Precio|" & NoNulosN(GridI.Rows(i).Cells("Precio").Value).ToString
            TxtLinea = TxtLinea & "|Cantidad|" & NoNulosN(GridI.Rows(i).Cells("Cantidad").Value).ToString
            TxtLinea = TxtLinea & "|Bonificada|" & NoNulosN(GridI.Rows(i).Cells("CBonif").Value).ToString
            TxtLinea = TxtLinea & "|%DTO|" & NoNulosN(GridI.Rows(i).Cells("%DTO").Value).ToString & "|"

            GrabarLog("ACCIONES", "GRABAR LÍNEAS", TxtLinea)
        Next

    End Sub

End Class
End Namespace

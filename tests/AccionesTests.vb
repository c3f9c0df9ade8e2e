Imports NorviNor.CRM.DAO

' The call screen (frmAccionesDetalle) as an operator uses it: opened through Acciones.clsAccion, driven by its own buttons.
Public Class AccionesTests
    ''' <summary>
    ''' Shared by every test in the class and raised once per Preparar call, so campaign codes and
    ''' phone numbers made in one run differ even when two calls land in the same millisecond.
    ''' </summary>
    Private Shared n As Integer

    ''' <summary>A campaign with a call action (LL) and an appointment result (AG), and a client with a phone; returns the client's ID.</summary>
    Private Shared Function Preparar(Optional robinson As Integer = 0) As Long
        Db.Conectar()
        n += 1
        ' Ticks \ 10000 is the time in milliseconds, since \ binds tighter than Mod, and Mod
        ' 10000000 keeps its last seven digits; for example 638400000123456 ms gives 123456, and
        ' with n = 3 the code is "C1234563".
        Dim k As String = "C" & (DateTime.Now.Ticks \ 10000 Mod 10000000).ToString & n
        ' These session globals are what the forms opened later read, so the call screen and the
        ' work list see user admin working campaign k on list "L" & k.
        vvvUsu = "admin" : vvvUsuCampana = k : vvvUsuLista = "L" & k : vvvAplicacion = "CRM" : vvvHideOpc = "" : MiRutaAplicacion = IO.Path.GetTempPath() : vvvTrue = "1" : vAnd = "+" : vvvEntorno = "1"
        EjecutaBD("insert into Campanas (Codigo, Descripcion, Intentos) values ('" & k & "', 'Campaña " & k & "', 3)")
        EjecutaBD("insert into ListasT (Codigo, Descripcion) values ('L" & k & "', 'Lista')")
        ' The action type LL and result AG are shared by every campaign, so each is inserted only
        ' when missing, while the campaign's own rows below carry k and are new on each call.
        EjecutaBD("insert into AccionesTipo (Codigo, Descripcion, Orden, Llamada) select 'LL', 'Llamada', '1', 1 where not exists (select 1 from AccionesTipo where Codigo='LL')")
        EjecutaBD("insert into Resultados (Codigo, Descripcion, Orden, Accion, Agenda) select 'AG', 'Volver a llamar', '1', '*', 1 where not exists (select 1 from Resultados where Codigo='AG')")
        EjecutaBD("insert into CampanasAC (Campana, AccionT) values ('" & k & "', 'LL')")
        ' Only links results to the campaign; this method creates AG in Resultados but not SR or
        ' RB.
        For Each r As String In {"AG", "SR", "RB"}
            EjecutaBD("insert into CampanasRE (Campana, ResultadoT) values ('" & k & "', '" & r & "')")
        Next
        ' Each entry is "button|caption|note|result": Substring(0, 1) gives the button digit and
        ' Substring(2) the rest, so "1|Sin Rpta.|No contesta|SR" is saved as Clave "AccBtn1|" & k
        ' with Valor "Sin Rpta.|No contesta|SR", which is where btnSinRpta gets its Tag "SR" in
        ' the quick-button test.
        For Each b As String In {"1|Sin Rpta.|No contesta|SR", "4|No interesa|No le interesa|NI", "5|Robinson|No desea ser llamado|RB"}
            EjecutaBD("insert into Parametrica (Clave, Valor) values ('AccBtn" & b.Substring(0, 1) & "|" & k & "', '" & b.Substring(2) & "')")
        Next
        ' The new ID is one above the highest ID among clients, actions and list entries, so the
        ' client matches no leftover Acciones or ListaTrabajo row; when all three are empty the
        ' max is NULL and isnull makes the result 1.
        Dim id As Long = ObtenerDatos("select isnull(max(n), 0) + 1 from (select max(ID) as n from Clientes union all select max(ContactoID) from Acciones union all select max(ContactoID) from ListaTrabajo) as x").Rows(0)(0)
        EjecutaBD("insert into Clientes (ID, Nombre, Telefono1, Robinson) values (" & id & ", 'Cliente " & k & "', '600" & n & "', " & robinson & ")")
        Return id
    End Function

    ''' <summary>Opens the call screen for the client the way the work list does; Nothing when it does not show.</summary>
    Private Shared Function Abrir(id As Long) As frmAccionesDetalle
        ' "C" is the contact type that the queries below filter on; DoEvents then lets the screen
        ' finish showing before OpenForms is searched.
        Call New Acciones.clsAccion().NuevaAccion(id, "C", 0, 0, True, vvvAplicacion, False)
        Application.DoEvents()
        ' Nothing comes back when the screen refused to open, as the Robinson test expects.
        Return Application.OpenForms.OfType(Of frmAccionesDetalle)().LastOrDefault(Function(f) f.Visible)
    End Function

    ''' <summary>Runs accion on the first visible form that cumple describes, as soon as one opens (message boxes, dialogs).</summary>
    Private Shared Sub Cuando(cumple As Func(Of Form, Boolean), accion As Action(Of Form))
        ' The timer ticks every 100 ms and also fires while a modal loop started by PerformClick
        ' or Editar is running, which is how a test reaches a window that blocks the call that
        ' opened it; it stops before accion runs, so accion runs at most once, and it keeps
        ' ticking until some form matches.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim f As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Visible AndAlso cumple(x))
                               If f IsNot Nothing Then t.Stop() : accion(f)
                           End Sub
        t.Start()
    End Sub

    ''' <summary>
    ''' Ordered by ID, so Rows(0) is the earliest action and Rows(1) the one made after it.
    ''' </summary>
    Private Shared Function AccionesDe(id As Long) As DataTable
        Return ObtenerDatos("select * from Acciones where ContactoTipo='C' and ContactoID=" & id & " order by ID")
    End Function

    Private Shared Function Lista(id As Long) As DataRow
        ' Rows(0) throws when the client has no work list entry.
        Return ObtenerDatos("select * from ListaTrabajo where ContactoTipo='C' and ContactoID=" & id).Rows(0)
    End Function

    Private Shared Sub Callback(f As frmAccionesDetalle, fecha As Date)
        ' AG was inserted with Agenda = 1, so this result asks for a follow-up on the date typed
        ' below.
        f.cboTA.SelectedValue = "LL" : f.cboResultado.SelectedValue = "AG"
        f.txtNota.Text = "Volver a llamar"
        ' The date is typed as text in the current culture's general short format, which keeps
        ' minutes but drops seconds.
        f.FechaP.Text = fecha.ToString("g")
        f.btnGrabaOperacion.PerformClick()
    End Sub

    <Fact>
    Public Sub Saving_records_the_result_the_note_and_the_callback()
        Dim id As Long = Preparar()
        Dim f As frmAccionesDetalle = Abrir(id)
        f.chkOutLook.Checked = True
        Callback(f, Now.AddDays(1))
        Dim a As DataTable = AccionesDe(id)
        ' The save leaves two rows: the call itself with result AG and the note, and the follow-up
        ' LL call, still without a result, on the chosen date.
        Assert.Equal(2, a.Rows.Count)
        Assert.Equal("AG", a.Rows(0)("Resultado"))
        Assert.Equal("Volver a llamar", a.Rows(0)("Nota"))
        Assert.Equal("LL", a.Rows(1)("Accion"))
        Assert.True(IsDBNull(a.Rows(1)("Resultado")))
        ' Only the date part is compared, because the form received the time as text rounded to
        ' the minute.
        Assert.Equal(Now.AddDays(1).Date, CDate(a.Rows(1)("Fecha")).Date)
        Assert.Equal(1, CInt(Lista(id)("Intentos")))
        Assert.True(CBool(Lista(id)("Agenda")))
        Assert.False(f.Visible)
        ' Outlook ticked files the callback once
        Assert.Single(IO.Directory.GetFiles(IO.Path.Combine(IO.Path.GetTempPath(), "Outlook", "Calendar")), Function(x) IO.File.ReadAllText(x).Contains("Subject: " & f.txtNombre.Text & vbCrLf))
    End Sub

    <Fact>
    Public Sub An_overdue_callback_is_listed_in_the_agenda_and_its_result_is_one_attempt_a_later_correction_none()
        Dim id As Long = Preparar()
        ' Five minutes in the past makes the follow-up overdue, which is what brings it into the
        ' agenda list.
        Callback(Abrir(id), Now.AddMinutes(-5))
        Dim ag As New frmLlamadasAgendadas With {.Operador = vvvUsu}
        ag.Show() : Application.DoEvents()
        ' Single throws unless exactly one agenda row belongs to this client; its Id is the
        ' pending follow-up action.
        Dim pendiente As Long = ag.Grid.Rows.Cast(Of DataGridViewRow)().Where(Function(r) NoNulosN(r.Cells("ContactoID").Value) = id).Single().Cells("Id").Value
        ag.Close()
        ' Opened non-modally, so the call returns and the test can find the screen and drive it.
        Acciones.clsAccion.EditarAgendada(pendiente, vvvAplicacion, isModal:=False)
        Application.DoEvents()
        Dim f As frmAccionesDetalle = Application.OpenForms.OfType(Of frmAccionesDetalle)().Last(Function(x) x.Visible)
        f.cboResultado.SelectedValue = "SR"
        f.btnGrabaOperacion.PerformClick()
        Dim a As DataTable = AccionesDe(id)
        ' Still two rows: recording SR completes the pending follow-up in place instead of adding
        ' an action, and it counts as the second attempt.
        Assert.Equal(2, a.Rows.Count)
        Assert.Equal("SR", a.Rows(1)("Resultado"))
        Assert.Equal(2, CInt(Lista(id)("Intentos")))
        ' Correcting that saved action later, from the history's Editar, is no new attempt.
        Cuando(Function(x) TypeOf x Is frmAccionesDetalle AndAlso x IsNot f, Sub(e)
                                                                              CType(e, frmAccionesDetalle).txtNota.Text = "Corregida"
                                                                              CType(e, frmAccionesDetalle).btnGrabaOperacion.PerformClick()
                                                                          End Sub)
        Acciones.clsAccion.Editar(pendiente)
        Assert.Equal("Corregida", AccionesDe(id).Rows(1)("Nota"))
        ' Correcting a saved action leaves the attempt count at 2.
        Assert.Equal(2, CInt(Lista(id)("Intentos")))
    End Sub

    <Fact>
    Public Sub A_quick_result_button_saves_its_result_in_one_click()
        Dim id As Long = Preparar()
        Dim f As frmAccionesDetalle = Abrir(id)
        ' The tag comes from the AccBtn1 parameter written in Preparar.
        Assert.Equal("SR", f.btnSinRpta.Tag)
        f.btnSinRpta.PerformClick()
        Dim a As DataTable = AccionesDe(id)
        ' One row only: SR asks for no follow-up, unlike AG.
        Assert.Equal(1, a.Rows.Count)
        Assert.Equal("SR", a.Rows(0)("Resultado"))
        Assert.True(CBool(Lista(id)("SinRespuesta")))
        Assert.False(f.Visible)
    End Sub

    <Fact>
    Public Sub A_save_with_no_result_is_refused()
        Dim id As Long = Preparar()
        Dim f As frmAccionesDetalle = Abrir(id)
        Dim avisado As Boolean = False
        ' Any window whose type comes from System.Windows.Forms itself, not from the application,
        ' counts as the warning; closing it lets PerformClick return.
        Cuando(Function(x) x.GetType().Namespace = "System.Windows.Forms", Sub(m)
                                                                    avisado = True
                                                                    m.Close()
                                                                End Sub)
        f.btnGrabaOperacion.PerformClick()
        Assert.True(avisado)
        Assert.Equal(0, AccionesDe(id).Rows.Count)
        ' The refused screen stays open, so the test closes it itself.
        Assert.True(f.Visible)
        f.Close()
    End Sub

    <Fact>
    Public Sub The_Robinson_button_marks_the_contact_and_the_screen_then_refuses_it()
        Dim id As Long = Preparar()
        Abrir(id).btnRobinson.PerformClick()
        ' The click marks the client in Clientes, not only the action.
        Assert.True(CBool(ObtenerDatos("select Robinson from Clientes where ID=" & id).Rows(0)(0)))
        Dim cerrado As Boolean = False
        Cuando(Function(x) x.GetType().Namespace = "System.Windows.Forms", Sub(m)
                                                                    cerrado = True
                                                                    m.Close()
                                                                End Sub)
        ' Opening the screen again now shows a notice and no screen; the only action left is the
        ' one from the Robinson click.
        Assert.Null(Abrir(id))
        Assert.True(cerrado)
        Assert.Equal(1, AccionesDe(id).Rows.Count)
    End Sub

    <Fact>
    Public Sub Llamar_dials_the_contact_through_the_softphone_but_not_a_Robinson_number()
        Dim id As Long = Preparar()
        ' "91" plus seven digits from the clock, zero-padded: ticks ending in 0004321 give
        ' "910004321", a number that is unlikely to appear in the Robinson table already.
        Dim telefono As String = "91" & (DateTime.Now.Ticks Mod 10000000).ToString("0000000")
        EjecutaBD("update Clientes set Telefono1='" & telefono & "' where ID=" & id)
        Dim sp As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Softphone.exe")
        ' The dial template's <Nº> is replaced by the contact's number, so the softphone is
        ' expected to log "CONNECT " plus the number.
        vvvCentralitaActiva = "Phoner" : vvvDialerTipo = "PHN" : vvvDialerRuta = sp : vvvDialerDial = "CONNECT <Nº>"
        Dim log As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "softphone.log")
        Dim f As frmAccionesDetalle = Abrir(id)
        f.btnLlamar.PerformClick()
        ' The softphone writes its log on its own, so the test polls every 200 ms for up to 15 s
        ' before asserting.
        Dim hasta As Date = Now.AddSeconds(15)
        While Now < hasta AndAlso Not (IO.File.Exists(log) AndAlso IO.File.ReadAllText(log).Contains("CONNECT " & telefono))
            Threading.Thread.Sleep(200)
        End While
        Assert.Contains("CONNECT " & telefono, IO.File.ReadAllText(log))
        Assert.True(f.btnColgar.Visible)
        f.Close()
        ' Listing the same number in Robinson must stop the next dial: a notice appears and the
        ' hang-up button stays hidden.
        EjecutaBD("insert into Robinson (TELEFONO1, Fecha, Deleted) values ('" & telefono & "', GETDATE(), 0)")
        f = Abrir(id)
        Dim avisado As Boolean = False
        Cuando(Function(x) x.GetType().Namespace = "System.Windows.Forms", Sub(m)
                                                                    avisado = True
                                                                    m.Close()
                                                                End Sub)
        f.btnLlamar.PerformClick()
        Assert.True(avisado)
        Assert.False(f.btnColgar.Visible)
        f.Close()
        ' Clears the switchboard global so later tests do not dial.
        vvvCentralitaActiva = ""
    End Sub

    <Fact>
    Public Sub The_work_list_filters_by_state_and_Accion_records_a_result_for_the_selected_row_and_the_list_stays_filtered()
        Dim id As Long = Preparar()
        ' The first client gets an SR result, so its list entry differs from the second one.
        Abrir(id).btnSinRpta.PerformClick()
        Dim otro As Long = Preparar()
        ' The second Preparar moved the session to a new campaign; this brings it back to the
        ' first client's campaign and list.
        vvvUsuCampana = ObtenerDatos("select Campana from ListaTrabajo where ContactoID=" & id).Rows(0)(0)
        vvvUsuLista = "L" & vvvUsuCampana
        ' Operator '*' puts the other client in the same campaign list as the first, so the work
        ' list has two entries.
        EjecutaBD("insert into ListaTrabajo (Campana, Lista, Operador, ContactoID, ContactoTipo, Nombre) values ('" & vvvUsuCampana & "', '" & vvvUsuLista & "', '*', " & otro & ", 'C', 'Otro')")
        ' The work list reads the campaign and list assigned to admin in Colaboradores, so those
        ' are pointed at the same campaign.
        EjecutaBD("update Colaboradores set ACampana='" & vvvUsuCampana & "', ALista='" & vvvUsuLista & "' where Codigo='admin'")
        vvvCat1 = "Actividad" : vvvCat2 = "Origen" : vvvCat3 = "Tipo Clte" : vvvCat4 = "Zona" : vvvContactC = "Categoría" : vvvContactP = "Prioridad" : vvvContactS = "Situación"
        Dim l As New frmLista
        l.Show() : Application.DoEvents()
        Assert.Equal(2, l.Grid.Rows.Count)
        l.btnLimpiarCombos.PerformClick()
        ' Ticking then clearing chkSR fires its handler twice and leaves it clear; with cboTodos
        ' at index 1 the grid keeps one row, the untouched client, as the asserts on otro below
        ' show.
        l.cboTodos.SelectedIndex = 1 : l.chkSR.Checked = True : l.chkSR.Checked = False
        Assert.Equal(1, l.Grid.Rows.Count)
        Assert.Equal("1", l.Grid.Rows(0).HeaderCell.Value) : Assert.Equal(Color.White, l.Grid.Rows(0).DefaultCellStyle.BackColor)
        ' btnLlamar opens the call screen for the selected row and blocks, so the watcher presses
        ' No interesa inside it.
        Cuando(Function(x) TypeOf x Is frmAccionesDetalle, Sub(f) CType(f, frmAccionesDetalle).btnNoInteresa.PerformClick())
        l.btnLlamar.PerformClick()
        Assert.True(CBool(Lista(otro)("NoInteresa")))
        Assert.Equal("NI", AccionesDe(otro).Rows(0)("Resultado"))
        ' After the result the row stays in the filtered list but turns Silver instead of White.
        Assert.Equal(1, l.Grid.Rows.Count) : Assert.Equal(Color.Silver, l.Grid.Rows(0).DefaultCellStyle.BackColor)
        l.Dispose()
    End Sub

    ' The FTP server, user and password saved in Paramétrica (SalesFTPConfig, loaded at login) receive the accreditation.
    <Fact>
    Public Sub Recording_goes_up_to_the_FTP_server_set_in_Parametrica()
        Dim id As Long = Preparar()
        Dim p As New frmParametrica
        ' The value is "server|user|password": the server comes from NORVINOR_FTP and the user is
        ' "u" plus the client ID.
        p.Show() : p.txtClave.Text = "SalesFTPConfig" : p.txtValor.Text = Environment.GetEnvironmentVariable("NORVINOR_FTP") & "|u" & id & "|x"
        p.btnGrabar.PerformClick() : p.Close()
        ' Reloaded into the global the way login loads it, since the call screen reads the global,
        ' not the table.
        vvvSalesFTPConfig = NoNulos(BC.Base.LeeParametro("SalesFTPConfig", "S"))
        vvvPathAccreditationsSale = IO.Path.Combine(IO.Path.GetTempPath(), "acred" & id)
        IO.Directory.CreateDirectory(vvvPathAccreditationsSale)
        IO.File.WriteAllText(IO.Path.Combine(vvvPathAccreditationsSale, "venta.wav"), "grabación " & id)
        Dim f As frmAccionesDetalle = Abrir(id)
        f.Pestanas.SelectedTab = f.tabGrabaciones
        f.btnSubirFTP.PerformClick()
        f.Close()
        ' The upload is expected at NORVINOR_FTP_ROOT\<id>\venta.wav with the recording's text
        ' unchanged.
        Assert.Equal("grabación " & id, IO.File.ReadAllText(IO.Path.Combine(Environment.GetEnvironmentVariable("NORVINOR_FTP_ROOT"), id.ToString(), "venta.wav")))
    End Sub

    <Fact>
    Public Sub Questionnaire_answers_given_during_the_call_are_stored_and_read_back()
        Dim id As Long = Preparar()
        Dim q As String = "Q" & vvvUsuCampana
        ' Serie E with Numero 0 is why the first answer set is expected under locator E1 below.
        EjecutaBD("insert into Cuestionarios (Codigo, Descripcion, Orden, Serie, Numero) values ('" & q & "', 'Encuesta', '1', 'E', 0)")
        EjecutaBD("insert into CuestionariosLineas (Codigo, Pregunta, Orden) values ('" & q & "', '¿Le interesa?', '1')")
        EjecutaBD("insert into CampanasCu (Campana, Cuestionario) values ('" & vvvUsuCampana & "', '" & q & "')")
        Dim f As frmAccionesDetalle = Abrir(id)
        f.Pestanas.SelectedTab = f.tabEncuesta
        Cuando(Function(x) TypeOf x Is frmCuestionario, Sub(c)
                                                            Dim fc As frmCuestionario = c
                                                            fc.Grid.Rows(0).Cells("Respuesta").Value = "Sí"
                                                            fc.btnGrabar.PerformClick()
                                                        End Sub)
        f.btnCuestionario.PerformClick()
        Assert.Equal("E1", f.cboLocalizadores.Text)
        Assert.Equal("Sí", f.GridC.Rows(0).Cells("Respuesta").Value)
        Assert.Equal("Sí", BC.BCCuestionarios.GetAnswersByLocator("E1").Rows(0)("Respuesta"))
        f.Close()
    End Sub

    ' Start-up rows' cart type 1; the order line's totals read its VAT group (GIVA)
    <Fact>
    Public Sub Sale_result_shows_the_saved_order_lines_on_the_sales_tab()
        Dim id = Preparar()
        vvvTipoCarroCompra = "1"
        EjecutaBD("insert into Resultados (Codigo, Descripcion, Orden, Accion, Venta) select 'VT', 'Venta', '2', '*', 1 where not exists (select 1 from Resultados where Codigo='VT')")
        EjecutaBD("insert into CampanasRE (Campana, ResultadoT) values ('" & vvvUsuCampana & "', 'VT')")
        Dim f = Abrir(id)
        ' Base 2 at 21 % VAT gives IIva 0.42 and Total 2.42; the row is inserted after the screen
        ' opened, so it only shows if the sales tab loads its lines when it is selected.
        EjecutaBD("insert into Reservas (IdLista, Articulo, ContactoID, ContactoTipo, CantidadV, Venta, Base, pIva, IIva, Total) values (" & Lista(id)("Id").ToString & ", 'K1', " & id & ", 'C', 2, 1, 2, 21, 0.42, 2.42)")
        f.cboResultado.SelectedValue = "VT" : f.Pestanas.SelectedTab = f.tabVentas : Application.DoEvents()
        Assert.Equal(1, f.GridI.Rows.Count)
        ' DisplayedRowCount checks that the line is actually visible on the tab, not only present
        ' in the grid.
        Assert.Equal(1, f.GridI.DisplayedRowCount(False))
        f.Close()
    End Sub

    ' Google's sign-in is the stand-in stubs/Google.Apis.Auth: no browser consent, the event is filed at once.
    <Fact>
    Public Sub A_callback_with_Calendar_ticked_is_filed_in_Google_Calendar()
        Dim id = Preparar()
        Dim f = Abrir(id)
        f.chkCalendar.Checked = True
        Callback(f, Now.AddDays(3))
        ' The client was named "Cliente " & k and k is the campaign code, so this summary line
        ' picks out this test's event among the saved ones.
        Dim ev = IO.Directory.GetFiles(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "GoogleCalendar"), "*.txt", IO.SearchOption.AllDirectories).Select(AddressOf IO.File.ReadAllText).Single(Function(x) x.Contains("Summary: Cliente " & vvvUsuCampana & vbCrLf))
        ' The start time is the callback time rounded through the "g" text the form received, then
        ' written in the sortable "s" format.
        Assert.Contains("Start: " & CDate(Now.AddDays(3).ToString("g")).ToString("s"), ev)
    End Sub
End Class

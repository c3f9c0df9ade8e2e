' Predictive dialer: the PBX stand-in (stubs/Asterisk) and the softphone stand-in (stubs/Phoner) against the admin
' screen (frmPredictivaConfig; BCAsterisk into PREDICTIVA_CALLS), the agent desk (frmPredictivaMenu) and pauses (frmDescanso).
Imports System.Windows.Forms
Imports Phoner

''' <summary>
''' xunit makes a new instance for each test, so the instance constructor re-points the connection
''' and resets the program's globals before every test, while the shared constructor starts the PBX
''' once for the class.
''' </summary>
Public Class DialerTests
    ''' <summary>
    ''' The first port is the manager interface typed into the admin screen; the second is where the
    ''' phones reach the PBX, published through NORVINOR_PHONER.
    ''' </summary>
    Private Const PuertoAmi As Integer = 15038, PuertoFonos As Integer = 15039
    ''' <summary>
    ''' Shared, so one PBX serves every test; its user, password and queue are the values the first
    ''' test types into the admin screen.
    ''' </summary>
    Private Shared ReadOnly pbx As New AsteriskStandIn(PuertoAmi, PuertoFonos, "crm", "s3cr3t", "600")

    Public Sub New()
        Db.Conectar()
        MiRutaAplicacion = IO.Path.GetTempPath() : vvvAplicacion = "CRM"
        vvvHideOpc = "" : vvvTrue = "1" : vAnd = "+" : vvvEntorno = "1"
    End Sub
    ' Runs before any test makes a phone, so the phones find the PBX.
    Shared Sub New()
        pbx.Start()
        Environment.SetEnvironmentVariable("NORVINOR_PHONER", "127.0.0.1:" & PuertoFonos)
    End Sub
    Private Shared Function Numero() As String
        ' Builds a number of 6 followed by eight digits near the end of the tick count, so each
        ' run dials numbers that no earlier run left in the tables.
        Return "6" & DateTime.Now.Ticks.ToString().Substring(10, 8)
    End Function
    ''' <summary>
    ''' Polls cond every 30 ms while pumping the message loop, because WinForms timers and events
    ''' raised on this thread only run while messages are processed; it returns cond's last value,
    ''' so a timeout yields False, and Esperar(Function() False, 1) just pumps messages for about
    ''' one second.
    ''' </summary>
    Private Shared Function Esperar(cond As Func(Of Boolean), Optional segundos As Double = 5) As Boolean
        Dim fin = Now.AddSeconds(segundos)
        While Not cond() AndAlso Now < fin
            Application.DoEvents() : Threading.Thread.Sleep(30)
        End While
        Return cond()
    End Function
    Private Shared Function Ctl(f As Form, nombre As String) As Control
        ' Find with True searches nested containers such as tab pages; an absent name leaves an
        ' empty array, and index 0 then throws, failing the test at that point.
        Return f.Controls.Find(nombre, True)(0)
    End Function
    Private Shared Function Estado(tel As CPhoner, id As Integer) As TCallState
        Dim st As TCallState, d As TDirection, a As String = "", b As String = ""
        ' An id the phone does not know comes back as -1 cast to TCallState, which none of the
        ' waits below look for.
        If Not tel.GetCallInfo(id, st, d, a, b) Then Return -1
        Return st
    End Function
    Private Shared Function IdDe(tel As CPhoner, numero As String, ByRef id As Integer) As Boolean
        ' Scans call ids 1 to 1000 for the one whose first party string equals the number; id is
        ' written only on a match, so on False the caller's value stays.
        For i = 1 To 1000
            Dim st As TCallState, d As TDirection, a As String = "", b As String = ""
            If tel.GetCallInfo(i, st, d, a, b) AndAlso a = numero Then id = i : Return True
        Next
        Return False
    End Function
    Private Shared Function Llamada(uid As String) As DataRow
        ' Returns Nothing until the row for that unique id exists, so the waits can poll it
        ' without failing on an empty table.
        Dim t = ObtenerDatos("select * from PREDICTIVA_CALLS where UNIQUEID='" & uid & "'")
        Return If(t.Rows.Count > 0, t.Rows(0), Nothing)
    End Function

    <Fact>
    Public Sub Admin_saves_the_PBX_Test_Connect_logs_in_and_the_AMI_events_of_calls_land_in_PREDICTIVA_CALLS()
        Db.Conectar()
        Dim F As New frmPredictivaConfig
        F.Show() : Application.DoEvents()
        ' The connection fields are filled on the second tab.
        CType(Ctl(F, "tabControl1"), TabControl).SelectedIndex = 1
        ' Each entry is control name and value split at the bar; this first round uses a wrong
        ' secret so the connection test must fail.
        For Each kv In {"txtAmiHost|127.0.0.1", "txtAmiPort|" & PuertoAmi, "txtUserName|crm", "txtSecret|otra", "txtQueues|600"}
            Ctl(F, kv.Split("|"c)(0)).Text = kv.Split("|"c)(1)
        Next
        ' Saving and then pressing Button1 tests the stored settings; with the wrong secret the
        ' status line starts with Error de conexión.
        CType(Ctl(F, "btnCGrabar"), Button).PerformClick()
        CType(Ctl(F, "Button1"), Button).PerformClick()
        Assert.StartsWith("Error de conexión", F.lbStatus.Text)
        Ctl(F, "txtSecret").Text = "s3cr3t"
        CType(Ctl(F, "btnCGrabar"), Button).PerformClick()
        CType(Ctl(F, "Button1"), Button).PerformClick()
        Assert.EndsWith("correcta", F.lbStatus.Text)
        ' The secret is kept encrypted and read back clear.
        Assert.Equal("s3cr3t", DAO.DaoAsterisk.GetConfig().Secret)
        Assert.DoesNotContain("s3cr3t", NoNulos(EjecutaBDEscalar("select Valor from Parametrica where Clave='AsteriskConfig'")))

        ' The phone created next reads its extension from this variable, and 301 is the extension
        ' the PBX is told to ring.
        Environment.SetEnvironmentVariable("NORVINOR_PHONER_EXT", "301")
        Dim tel As New CPhoner, id As Integer = 0
        ' OnChangeState hands over the call id, and the latest one wins.
        AddHandler tel.OnChangeState, Sub(c) id = c
        ' Llamar returns the call's unique id, the key the PREDICTIVA_CALLS row is looked up by.
        Dim n = Numero(), uid = pbx.Llamar(n, "301")
        Assert.True(Esperar(Function() id > 0 AndAlso Estado(tel, id) = TCallState.Offering))
        tel.AnswerCall(id)
        Assert.True(Esperar(Function() Estado(tel, id) = TCallState.Connected))
        tel.DisconnectCall(id)
        ' Waits until the hang-up has been written, when Eventos reads AgentCompleteEvent.
        Assert.True(Esperar(Function() Llamada(uid) IsNot Nothing AndAlso NoNulos(Llamada(uid)("Eventos")) = "AgentCompleteEvent"))
        Dim r = Llamada(uid)
        ' An answered call stores caller number, ANSWER, the agent channel SIP/301, reason agent
        ' and result I0, with begin, end and talk time all filled.
        Assert.Equal(n, r("CALLERIDNUM")) : Assert.Equal("ANSWER", r("DialStatus")) : Assert.Equal("SIP/301", r("AgentExt"))
        Assert.Equal("agent", r("Reason")) : Assert.Equal("I0", r("Resultados"))
        Assert.False(IsDBNull(r("AgentBegin")) Or IsDBNull(r("AgentEnd")) Or IsDBNull(r("TalkTime")))

        ' A caller who hangs up while no agent answers is an abandon of the queue.
        Dim n2 = Numero(), uid2 = pbx.Llamar(n2, "399")
        ' The row must exist before hanging up, so the abandon is written onto it.
        Assert.True(Esperar(Function() Llamada(uid2) IsNot Nothing))
        pbx.Colgar(n2)
        Assert.True(Esperar(Function() NoNulos(Llamada(uid2)("Eventos")) = "QueueCallerAbandonEvent"))
        F.Close()
    End Sub

    <Fact>
    Public Sub Agent_desk_answers_a_call_of_its_list_opens_the_call_screen_on_that_row_and_leaves_other_numbers_ringing()
        Db.Conectar()
        Dim m = Numero(), n = Numero()
        ' Campaign and list codes share the suffix m, so the desk set up below matches only this
        ' row, whose phone n is the number it must recognise.
        EjecutaBD("insert into ListaTrabajo (Campana, Lista, Nombre, Telefono1, ContactoTipo, ContactoID) values ('CP" & m & "', 'LP" & m & "', 'Predictiva " & m & "', '" & n & "', 'C', 0)")
        ' max(Id) within the fresh campaign is the row just inserted, the one the call screen must
        ' open on.
        Dim idLista As Long = EjecutaBDEscalar("select max(Id) from ListaTrabajo where Campana='CP" & m & "'")
        EjecutaBD("insert into Campanas (Codigo, Descripcion, Intentos) values ('CP" & m & "', 'Campaña " & m & "', 3)")
        EjecutaBD("insert into ListasT (Codigo, Descripcion) values ('LP" & m & "', 'Lista')")
        ' The desk takes user, campaign, list and extension from these globals; 302 matches
        ' NORVINOR_PHONER_EXT so the desk's phone is the one that rings.
        vvvUsu = "admin" : vvvUsuCampana = "CP" & m : vvvUsuLista = "LP" & m : vvvUsuExt = "302"
        Environment.SetEnvironmentVariable("NORVINOR_PHONER_EXT", "302")
        Dim F As New frmPredictivaMenu
        F.Show() : Application.DoEvents()
        F.btnIniciar.PerformClick()
        Dim pantalla As Long = -1
        ' Every 100 ms closes any visible call screen or message box, so no modal window blocks
        ' the test, and records the call screen's IDLista to compare with the inserted row.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f2 In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible AndAlso (TypeOf x Is frmAccionesDetalle OrElse x.GetType().Name.Contains("MessageBox"))).ToList()
                                   If TypeOf f2 Is frmAccionesDetalle Then pantalla = CType(f2, frmAccionesDetalle).IDLista
                                   f2.Close()
                               Next
                           End Sub
        t.Start()
        ' A number that is not in the agent's campaign and list keeps ringing unanswered.
        Dim otro = Numero()
        pbx.Llamar(otro, "302")
        Dim idOtro As Integer = 0
        Assert.True(Esperar(Function() IdDe(F.myPhoner, otro, idOtro) AndAlso Estado(F.myPhoner, idOtro) = TCallState.Offering))
        ' After a second of message pumping the unknown call must still be Offering and no call
        ' screen may have opened.
        Esperar(Function() False, 1)
        Assert.Equal(TCallState.Offering, Estado(F.myPhoner, idOtro))
        Assert.Equal(-1L, pantalla)
        pbx.Colgar(otro)
        Assert.True(Esperar(Function() Estado(F.myPhoner, idOtro) = TCallState.Idle))
        Esperar(Function() False, 0.5)

        pbx.Llamar(n, "302")
        ' The call screen may take up to 10 seconds to open; pantalla leaves -1 only when it does.
        Assert.True(Esperar(Function() pantalla <> -1, 10))
        t.Stop()
        Assert.Equal(idLista, pantalla)
        Dim id As Integer = 0
        IdDe(F.myPhoner, n, id)
        ' The desk answered this call itself, so it is Connected without the test answering.
        Assert.Equal(TCallState.Connected, Estado(F.myPhoner, id))
        ' Hangs up through the desk's own button and phone.
        F.btnColgar.PerformClick()
        Assert.True(Esperar(Function() Estado(F.myPhoner, id) = TCallState.Idle))
        F.Close()
    End Sub

    <Fact>
    Public Sub A_pause_records_its_reason_and_its_time_as_an_NA_action()
        Db.Conectar()
        Dim m = Numero()
        ' A fresh reason whose description carries m lets the combo be set by text and the action
        ' be found by the operator code P plus m.
        EjecutaBD("insert into MotivosNA (Codigo, Descripcion, Orden) values ('M" & m & "', 'Café " & m & "', '0')")
        vvvUsu = "P" & m : vvvUsuCampana = "C" : vvvUsuLista = "L" : vvvUsuExt = "303"
        Dim F As New frmDescanso
        ' Started before Show, so real covers the whole pause; the 0.01-minute tolerance is 0.6 s,
        ' so a 3 s pause (0.05 min) must be stored between about 0.04 and 0.06.
        Dim reloj = Stopwatch.StartNew()
        F.Show()
        Assert.True(Esperar(Function() F.cboMotivo.Items.Count > 0))
        F.cboMotivo.Text = "Café " & m
        Esperar(Function() False, 3)
        F.btnFinPausa.PerformClick()
        Dim real = reloj.Elapsed.TotalMinutes
        Dim r = ObtenerDatos("select * from Acciones where Operador='P" & m & "'").Rows(0)
        Assert.Equal("Tiempo NA (Café " & m & ")", r("Nota"))
        Assert.Equal("PNA", r("Accion"))
        Assert.InRange(CDbl(r("Duracion")), real - 0.01, real + 0.01)
    End Sub

    ' A photo row without a photo, or with one that is no picture, still lets the pause count its time.
    Private Shared Function PausaConFoto(foto As Object, ByRef imagen As Drawing.Image) As Double
        ' u serves both as collaborator code and as the operator the action is recorded under.
        Dim m = Numero(), u = "F" & m
        EjecutaBD("insert into Colaboradores (ID, Codigo, Nombre) values (" & m & ", '" & u & "', 'Foto " & u & "')")
        ' The photo goes in as a parameter because it is binary; size -1 is VarBinary(max), and
        ' DBNull.Value stores NULL.
        Using cn As New SqlClient.SqlConnection(strConexion), cmd As New SqlClient.SqlCommand("insert into FotosC (ID, FOTO) values (" & m & ", @foto)", cn)
            cmd.Parameters.Add("@foto", SqlDbType.VarBinary, -1).Value = foto
            cn.Open() : cmd.ExecuteNonQuery()
        End Using
        EjecutaBD("insert into MotivosNA (Codigo, Descripcion, Orden) values ('F" & m & "', 'Foto " & m & "', '0')")
        vvvUsu = u : vvvUsuCampana = "C" : vvvUsuLista = "L" : vvvUsuExt = "303"
        ' Closes any message box that appears while the form loads the photo, so Show can return;
        ' the timer is stopped once it has.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each b In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible AndAlso x.GetType().Name.Contains("MessageBox")).ToList()
                                   b.Close()
                               Next
                           End Sub
        t.Start()
        Dim F As New frmDescanso
        F.Show()
        t.Stop()
        ' The picture is taken right after loading, for the caller that checks one was shown.
        imagen = F.Foto.Image
        Assert.True(Esperar(Function() F.cboMotivo.Items.Count > 0))
        F.cboMotivo.Text = "Foto " & m
        ' 1.5 s is 0.025 minutes, inside the 0.02 to 0.1 range both callers assert.
        Esperar(Function() False, 1.5)
        F.btnFinPausa.PerformClick()
        Return CDbl(ObtenerDatos("select Duracion from Acciones where Operador='" & u & "'").Rows(0)("Duracion"))
    End Function

    <Fact>
    Public Sub A_pause_whose_photo_row_has_no_photo_shows_the_default_picture_and_records_its_time()
        Dim imagen As Drawing.Image = Nothing
        Assert.InRange(PausaConFoto(DBNull.Value, imagen), 0.02, 0.1)
        Assert.NotNull(imagen)
    End Sub

    <Fact>
    Public Sub A_pause_whose_photo_is_no_picture_still_records_its_time()
        ' Three bytes are no picture; Nothing is passed for the image, which this case does not
        ' check.
        Assert.InRange(PausaConFoto(New Byte() {1, 2, 3}, Nothing), 0.02, 0.1)
    End Sub

    <Fact>
    Public Sub Sessions_panel_shows_a_days_login_and_logout_with_its_pause_apart_from_calls()
        Dim k = Numero(), u = "S" & k
        EjecutaBD("insert into Colaboradores (ID, Codigo, Nombre) values (" & k & ", '" & u & "', 'Sesiones " & u & "')")
        ' Login before the pause and Logout after it give the panel both an entry and an exit time
        ' for u.
        BC.BCColaboradores.Colaboradores_UpdateState("C", "L", False, "Login", u, True, True)
        EjecutaBD("insert into MotivosNA (Codigo, Descripcion, Orden) values ('X" & u & "', 'Pausa " & u & "', '0')")
        vvvUsu = u
        Dim D As New frmDescanso
        D.Show()
        Assert.True(Esperar(Function() D.cboMotivo.Items.Count > 0))
        D.cboMotivo.Text = "Pausa " & u
        Esperar(Function() False, 1.5)
        D.btnFinPausa.PerformClick()
        BC.BCColaboradores.Colaboradores_UpdateState("C", "L", False, "Logout", u, False, False)
        Dim F As New frmPanelSesiones
        F.Show() : Application.DoEvents()
        ' Applying the filter over everyone brings the new collaborator's row into the grid.
        F.btnTodos.PerformClick() : F.btnAplicarFiltro.PerformClick()
        Dim r = F.Grid.Rows.Cast(Of DataGridViewRow)().Single(Function(x) NoNulos(x.Cells("Colaborador").Value) = u)
        Assert.False(String.IsNullOrEmpty(NoNulos(r.Cells("Entrada").Value)) Or String.IsNullOrEmpty(NoNulos(r.Cells("Salida").Value)))
        ' The 1.5 s pause counts as 0.025 in En Descansos, within 0.02 to 0.1, while no calls were
        ' made.
        Assert.InRange(CDbl(r.Cells("En Descansos").Value), 0.02, 0.1)
        Assert.Equal(0L, CLng(r.Cells("Nº Llamadas").Value))
        F.btnPausas.PerformClick()
        Dim p = F.Grid.Rows.Cast(Of DataGridViewRow)().Single(Function(x) NoNulos(x.Cells("Operador").Value) = u)
        Assert.Equal(1L, CLng(p.Cells("Pausas").Value))
        ' One pause of 1.5 s shows a total of 00:00.
        Assert.Equal("00:00", p.Cells("Tiempo Total").Value)
        F.Close()
    End Sub

    <Fact>
    Public Sub Agent_desk_lists_the_overdue_actions_with_their_keys_hidden()
        Dim u = "V" & Numero()
        EjecutaBD("insert into ListaTrabajo (Campana, Lista, Nombre, Telefono1, ContactoTipo, ContactoID) values ('X', 'X', 'Vencida', '" & u & "', 'C', 0)")
        ' The action is dated a day back, tied to the new row through max(Id), and owned by
        ' operator u, whose code is also the row's phone, so the grid row can be matched by
        ' Teléfono.
        EjecutaBD("insert into Acciones (Fecha, Operador, Campana, IdLista, ContactoTipo, ContactoID) select DATEADD(day, -1, GETDATE()), '" & u & "', 'X', max(Id), 'C', 0 from ListaTrabajo where Telefono1='" & u & "'")
        vvvUsu = u
        Dim F As New frmPredictivaMenu
        F.Show() : Application.DoEvents()
        ' A label has no PerformClick, so its click is raised through Control.OnClick by
        ' reflection.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.lblVencidas, {EventArgs.Empty})
        Assert.Equal(1, F.Grid.Rows.Count)
        ' IDLista and ContactoID stay in the grid as columns but are not shown.
        Assert.False(F.Grid.Columns("IDLista").Visible Or F.Grid.Columns("ContactoID").Visible)
        Assert.Equal(u, F.Grid.Rows(0).Cells("Teléfono").Value)
        F.Close()
    End Sub
End Class

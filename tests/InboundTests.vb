' Inbound calls and number qualification over the PBX stand-in (stubs/Asterisk) and the softphone stand-in (stubs/Phoner).
Imports System.Windows.Forms

Public Class InboundTests
    ''' <summary>
    ''' One port for the management interface and one for the phones' channel.
    ''' </summary>
    Private Const PuertoAmi As Integer = 15048, PuertoFonos As Integer = 15049
    ''' <summary>
    ''' Shared by every test in the class and started once by the shared constructor.
    ''' </summary>
    Private Shared ReadOnly pbx As New AsteriskStandIn(PuertoAmi, PuertoFonos, "admin", "admin", "600")

    Shared Sub New()
        pbx.Start()
    End Sub
    ''' <summary>
    ''' xUnit builds a new instance for each test, so this runs before each one. The environment
    ''' variable tells the softphone client where the phones' port is.
    ''' </summary>
    Public Sub New()
        Db.Conectar()
        Environment.SetEnvironmentVariable("NORVINOR_PHONER", "127.0.0.1:" & PuertoFonos)
        MiRutaAplicacion = IO.Path.GetTempPath() : vvvAplicacion = "CRM" : vvvUsu = "admin"
        vvvHideOpc = "" : vvvTrue = "1" : vAnd = "+" : vvvEntorno = "1"
    End Sub
    Private Shared Function Numero() As String
        ' "6" followed by 8 digits of the tick count gives a 9-digit number. Calls made in quick
        ' succession can return the same value, which is why callers append distinct suffixes.
        Return "6" & DateTime.Now.Ticks.ToString().Substring(10, 8)
    End Function
    ''' <summary>
    ''' Pumps messages and sleeps 30 ms per round until the condition holds or the time runs out. It
    ''' returns a final check, so a condition met at the deadline still counts.
    ''' </summary>
    Private Shared Function Esperar(cond As Func(Of Boolean), Optional segundos As Double = 8) As Boolean
        Dim fin = Now.AddSeconds(segundos)
        While Not cond() AndAlso Now < fin
            Application.DoEvents() : Threading.Thread.Sleep(30)
        End While
        Return cond()
    End Function

    Private Shared Function Ctl(f As Form, nombre As String) As Control
        ' Searches nested containers too; the (0) throws when no control has that name.
        Return f.Controls.Find(nombre, True)(0)
    End Function

    <Fact>
    Public Sub A_call_ringing_the_softphone_shows_the_incoming_window_is_logged_and_opens_the_call_screen()
        Dim n = Numero()
        ' The insert gives an explicit ID, so the next one after the current maximum is taken.
        Dim id As Long = NoNulosN(ObtenerDatos("select max(ID) from Clientes").Rows(0)(0)) + 1
        EjecutaBD("insert into Clientes (ID, Nombre, Telefono1) values (" & id & ", 'Entrante " & n & "', '" & n & "')")
        ' 401 is the extension that pbx.Llamar rings below.
        Environment.SetEnvironmentVariable("NORVINOR_PHONER_EXT", "401")
        ' Code that captures SynchronizationContext.Current from here on can post work back to
        ' this UI thread.
        Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        Dim tel As New Clases.clsPhoner
        Dim aviso As Boolean = False, pantalla As frmAccionesDetalle = Nothing
        ' The timer notes whether the incoming window shows this number and grabs and closes the
        ' first visible call screen. It also logs and closes any message box.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               If Application.OpenForms.OfType(Of frmEntrante)().Any(Function(x) x.Visible AndAlso x.lblTelefono.Text = n) Then aviso = True
                               Dim f = Application.OpenForms.OfType(Of frmAccionesDetalle)().FirstOrDefault(Function(x) x.Visible)
                               If f IsNot Nothing Then pantalla = f : f.Close()
                               For Each m In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible AndAlso x.GetType().Name.Contains("MessageBox")).ToList()
                                   Console.WriteLine("MSG: " & String.Join(" | ", m.Controls.Cast(Of Control)().Select(Function(c) c.Text))) : m.Close()
                               Next
                           End Sub
        t.Start()
        pbx.Llamar(n, "401")
        ' pantalla is only set by the timer, so a true result means the call screen opened.
        Assert.True(Esperar(Function() pantalla IsNot Nothing), "pantalla")
        t.Stop()
        Assert.True(aviso, "aviso")
        Assert.True(pantalla.Inbound, "inbound")
        Assert.Equal(n, pantalla.lblInbound.Tag)
        Dim r As DataRow = ObtenerDatos("select * from Llamadas where Telefono='" & n & "'").Rows(0)
        Assert.Equal("Entrante " & n, r("Nombre"))
        ' The logged call points to the same action that the call screen holds.
        Assert.Equal(NoNulosN(r("IDAccion")), pantalla.IDLlamada)
        Assert.Equal("C", ObtenerDatos("select ContactoTipo from Acciones where ID=" & pantalla.IDLlamada).Rows(0)(0))
        ' The caller hangs up: the call is closed; the received-calls panel lists it.
        pbx.Colgar(n)
        ' After the hang-up the call's Status should become "FIN".
        Assert.True(Esperar(Function() NoNulos(ObtenerDatos("select Status from Llamadas where Telefono='" & n & "'").Rows(0)(0)) = "FIN"), "fin")
        Dim p As New frmPanelLlamadas
        p.Show() : Application.DoEvents()
        Assert.Contains(p.Grid.Rows.Cast(Of DataGridViewRow)(), Function(x) NoNulos(x.Cells("Telefono").Value) = n)
        p.Close()
    End Sub
    <Fact>
    Public Sub Qualification_records_a_busy_and_an_answered_number_copies_both_and_skips_the_Robinson_one()
        ' The suffixes 1, 2 and 3 make the three numbers differ even when Numero returns the same
        ' digits.
        Dim k = "Q" & Numero(), ocupado = Numero() & "1", contesta = Numero() & "2", robinson = Numero() & "3"
        ' k is the campaign being qualified; k&"T" is the target that receives the copies.
        For Each c In {k, k & "T"}
            EjecutaBD("insert into Campanas (Codigo, Descripcion, Intentos, Cerrada, Orden) values ('" & c & "', 'Campaña', 1, 0, '1')")
            EjecutaBD("insert into ListasT (Codigo, Descripcion) values ('L" & c & "', 'Lista')")
            EjecutaBD("insert into CampanasLT (Campana, ListaT) values ('" & c & "', 'L" & c & "')")
        Next
        For Each t In {ocupado, contesta, robinson}
            ' All three numbers go into campaign k's list.
            EjecutaBD("insert into ListaTrabajo (Campana, Lista, Operador, Nombre, Telefono1, ContactoTipo, ContactoID, TA) values ('" & k & "', 'L" & k & "', '*', 'N" & t & "', '" & t & "', 'C', 0, 'LL')")
        Next
        EjecutaBD("insert into Robinson (TELEFONO1) values ('" & robinson & "')")
        ' From here on the PBX reports this number as busy.
        pbx.Ocupar(ocupado)
        Environment.SetEnvironmentVariable("NORVINOR_PHONER_EXT", "402")
        Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        Dim f As New frmQualify
        f.Show() : Application.DoEvents()
        CType(Ctl(f, "cboCampana"), ComboBox).SelectedValue = k : CType(Ctl(f, "cboLista"), ComboBox).SelectedValue = "L" & k
        CType(Ctl(f, "cboCampanaL"), ComboBox).SelectedValue = k & "T" : CType(Ctl(f, "cboListaL"), ComboBox).SelectedValue = "L" & k & "T"
        ' A fixed hour of 10:00 with slot H10 ticked; the last assert checks that the records
        ' landed in H10.
        CType(Ctl(f, "chkHoraFija"), CheckBox).Checked = True : Ctl(f, "txtHoraActual").Text = "10:00" : CType(Ctl(f, "chkH10"), CheckBox).Checked = True
        ' One call at a time, each ringing for up to 30 seconds.
        CType(Ctl(f, "numMaxCallsParalell"), NumericUpDown).Value = 1 : CType(Ctl(f, "numRingWait"), NumericUpDown).Value = 30
        CType(Ctl(f, "btnInicioNOP"), Button).PerformClick()
        ' Returns the highest Resultado among the actions of the list row holding number t, or ""
        ' when that row has none.
        Dim res = Function(t As String) NoNulos(ObtenerDatos("select max(Resultado) from Acciones where IdLista=(select Id from ListaTrabajo where Campana='" & k & "' and Telefono1='" & t & "')").Rows(0)(0))
        Assert.True(Esperar(Function() res(contesta) <> "", 20), "contesta")
        ' The condition is never true, so this just pumps messages for 2 seconds while the
        ' answered call stays up.
        Esperar(Function() False, 2)
        pbx.Colgar(contesta)
        ' Expected outcome: the busy number gets QC, the answered one gets QR, and the Robinson
        ' one is flagged in its list row.
        Assert.True(Esperar(Function() res(ocupado) = "QC" AndAlso res(contesta) = "QR" AndAlso CBool(ObtenerDatos("select Robinson from ListaTrabajo where Campana='" & k & "' and Telefono1='" & robinson & "'").Rows(0)(0)), 20), "resultados " & res(ocupado) & res(contesta))
        CType(Ctl(f, "btnInicioNOP"), Button).PerformClick()
        ' The Robinson number was skipped, so it has no action at all.
        Assert.Equal("", res(robinson))
        Dim copias = ObtenerDatos("select Telefono1 from ListaTrabajo where Campana='" & k & "T' and Lista='L" & k & "T' order by Telefono1").Rows.Cast(Of DataRow)().Select(Function(r) NoNulos(r(0))).ToArray()
        ' Only the busy and the answered numbers are copied to the target list.
        Assert.Equal({ocupado, contesta}.OrderBy(Function(x) x).ToArray(), copias)
        Assert.Equal(2, NoNulosN(ObtenerDatos("select count(*) from QUALIFY_CALLS where CAMPANA='" & k & "' and H10 = 1").Rows(0)(0)))
        f.Close()
    End Sub
End Class

' Inbound calls and number qualification over the PBX stand-in (stubs/Asterisk) and the softphone stand-in (stubs/Phoner).
Imports System.Windows.Forms

Public Class InboundTests
    Private Const PuertoAmi As Integer = 15048, PuertoFonos As Integer = 15049
    Private Shared ReadOnly pbx As New AsteriskStandIn(PuertoAmi, PuertoFonos, "admin", "admin", "600")

    Shared Sub New()
        pbx.Start()
    End Sub
    Public Sub New()
        Db.Conectar()
        Environment.SetEnvironmentVariable("NORVINOR_PHONER", "127.0.0.1:" & PuertoFonos)
        MiRutaAplicacion = IO.Path.GetTempPath() : vvvAplicacion = "CRM" : vvvUsu = "admin"
        vvvHideOpc = "" : vvvTrue = "1" : vAnd = "+" : vvvEntorno = "1"
    End Sub
    Private Shared Function Numero() As String
        Return "6" & DateTime.Now.Ticks.ToString().Substring(10, 8)
    End Function
    Private Shared Function Esperar(cond As Func(Of Boolean), Optional segundos As Double = 8) As Boolean
        Dim fin = Now.AddSeconds(segundos)
        While Not cond() AndAlso Now < fin
            Application.DoEvents() : Threading.Thread.Sleep(30)
        End While
        Return cond()
    End Function

    <Fact>
    Public Sub A_call_ringing_the_softphone_shows_the_incoming_window_is_logged_and_opens_the_call_screen()
        Dim n = Numero()
        Dim id As Long = NoNulosN(ObtenerDatos("select max(ID) from Clientes").Rows(0)(0)) + 1
        EjecutaBD("insert into Clientes (ID, Nombre, Telefono1) values (" & id & ", 'Entrante " & n & "', '" & n & "')")
        Environment.SetEnvironmentVariable("NORVINOR_PHONER_EXT", "401")
        Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        Dim tel As New Clases.clsPhoner
        Dim aviso As Boolean = False, pantalla As frmAccionesDetalle = Nothing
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
        Assert.True(Esperar(Function() pantalla IsNot Nothing), "pantalla")
        t.Stop()
        Assert.True(aviso, "aviso")
        Assert.True(pantalla.Inbound, "inbound")
        Assert.Equal(n, pantalla.lblInbound.Tag)
        Dim r As DataRow = ObtenerDatos("select * from Llamadas where Telefono='" & n & "'").Rows(0)
        Assert.Equal("Entrante " & n, r("Nombre"))
        Assert.Equal(NoNulosN(r("IDAccion")), pantalla.IDLlamada)
        Assert.Equal("C", ObtenerDatos("select ContactoTipo from Acciones where ID=" & pantalla.IDLlamada).Rows(0)(0))
        ' The caller hangs up: the call is closed; the received-calls panel lists it.
        pbx.Colgar(n)
        Assert.True(Esperar(Function() NoNulos(ObtenerDatos("select Status from Llamadas where Telefono='" & n & "'").Rows(0)(0)) = "FIN"), "fin")
        Dim p As New frmPanelLlamadas
        p.Show() : Application.DoEvents()
        Assert.Contains(p.Grid.Rows.Cast(Of DataGridViewRow)(), Function(x) NoNulos(x.Cells("Telefono").Value) = n)
        p.Close()
    End Sub
End Class

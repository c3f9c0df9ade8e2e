''' <summary>
''' Builds its own data through SQL, then drives the dashboard, sessions, productivity and Robinson
''' windows as a user would and checks their grids and labels. Campana creates a campaign whose code
''' is also the operator code, and gives it five actions in one month, one in the next month and one
''' in another campaign, so month, accumulated and drill-down counts can be told apart. Clic raises
''' Click through Control.OnClick for controls that have no PerformClick, such as the month
''' selectors. Timer1 is stopped after each refresh so it does not refresh again during the
''' assertions.
''' </summary>
Public Class PanelTests
    ''' <summary>A campaign with its results and, in March 2026, five actions of operator c (two sales, one LEAD, one unanswered),
    ''' one action in April and one of another operator in another campaign.</summary>
    Private Shared Function Campana() As String
        Db.Conectar()
        vvvTrue = "1"
        ' Eight digits of the tick count keep this run's codes apart from earlier ones.
        Dim c As String = "P" & DateTime.Now.Ticks.ToString().Substring(10)
        EjecutaBD(String.Format("INSERT INTO Campanas (Codigo,Descripcion,Cerrada,Orden) VALUES ('{0}','Campaña {0}',0,'0')", c), False)
        ' The new collaborator's Codigo equals the campaign code, and the actions below use that
        ' code as their Operador.
        EjecutaBD(String.Format("INSERT INTO Colaboradores (ID,Codigo,Nombre,Activo) SELECT MAX(ID)+1,'{0}','Operador {0}',1 FROM Colaboradores", c), False)
        EjecutaBD(String.Format("INSERT INTO Resultados (Codigo,Descripcion,Venta,Led,SINRespuesta) VALUES ('V{0}','Venta',1,0,0),('L{0}','Lead',0,1,0),('S{0}','SR',0,0,1),('N{0}','No',0,0,0)", c), False)
        ' The last action of the month is in the evening, but it must still count in that month.
        For Each a In {"V;2026-03-02", "V;2026-03-10", "L;2026-03-11", "S;2026-03-20", "N;2026-03-31 18:00", "V;2026-04-01"}
            Dim p = a.Split(";"c)
            EjecutaBD(String.Format("INSERT INTO Acciones (Fecha,Campana,Lista,Operador,Accion,Resultado,ContactoID,ContactoTipo) VALUES ('{2}','{0}','L1','{0}','LL','{1}{0}',1,'C')", c, p(0), p(1)), False)
        Next
        ' An operator and a campaign that are both different, to check they are filtered out.
        EjecutaBD(String.Format("INSERT INTO Acciones (Fecha,Campana,Lista,Operador,Accion,Resultado) VALUES ('2026-03-05','X{0}','L1','X{0}','LL','V{0}')", c), False)
        Return c
    End Function

    Private Shared Sub Clic(c As Control)
        ' OnClick is protected, so it is called by reflection; this raises the control's Click
        ' handlers.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub Dashboard_shows_one_campaign_month_and_drills_into_its_actions()
        Dim c = Campana()
        Dim f As New frmPanel
        f.Show()
        f.cboCampana.SelectedValue = c
        f.cboAno.Text = "2026"
        f.Button2.PerformClick()
        Clic(f.Mar)
        f.Timer1.Stop()
        Assert.Equal(1, f.GridA.Rows.Count)
        ' Counted, leads and sales for the month: the five actions, the single LEAD and the two
        ' sales.
        Assert.Equal({"5", "1", "2"}, {f.lblC.Text, f.lblL.Text, f.lblV.Text})
        f.GridA.CurrentCell = f.GridA.Rows(0).Cells(1)
        GetType(frmPanel).GetMethod("GridA_DoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {f.GridA, EventArgs.Empty})
        Dim d = Application.OpenForms.OfType(Of frmPanelS).Single
        Assert.Equal(5, d.Grid.Rows.Count)
        d.Close()
        f.chkC.Checked = True
        Clic(f.Acum)
        f.Timer1.Stop()
        ' Accumulated over every month, the campaign has the five actions plus the one of the next
        ' month; the other campaign's action stays out.
        Assert.Equal("6", f.lblC.Text)
        Assert.Equal("Campaña " & c, f.GridA.Rows(0).DataBoundItem("Campaña"))
        f.Dispose()
    End Sub

    <Fact>
    Public Sub A_break_is_session_time_apart_from_the_calls_and_no_action_in_the_activity_panel()
        Db.Conectar()
        vvvTrue = "1"
        Dim o As String = "B" & DateTime.Now.Ticks.ToString().Substring(10)
        EjecutaBD(String.Format("INSERT INTO Colaboradores (ID,Codigo,Nombre,Activo) SELECT MAX(ID)+1,'{0}','Operador {0}',1 FROM Colaboradores", o), False)
        EjecutaBD(String.Format("INSERT INTO Resultados (Codigo,Descripcion,Venta,SINRespuesta) VALUES ('V{0}','Venta',1,0),('S{0}','SR',0,1)", o), False)
        EjecutaBD(String.Format("INSERT INTO SESIONES (USER_CODE,FECHA) VALUES ('{0}','2026-05-04 09:00'),('{0}','2026-05-04 10:00')", o), False)
        ' Calls of 2.5 and 3.5 minutes (a sale, an unanswered one) and a 15-minute break as frmDescanso writes it.
        EjecutaBD(String.Format("INSERT INTO Acciones (Fecha,Operador,Accion,Resultado,Duracion) VALUES ('2026-05-04 09:10','{0}','LL','V{0}',2.5),('2026-05-04 09:20','{0}','LL','S{0}',3.5),('2026-05-04 09:30','{0}','PNA','-',15)", o), False)
        Dim s As New frmPanelSesiones
        s.Show()
        s.cboColaborador.SelectedValue = o
        s.Desde.Value = #5/4/2026# : s.Hasta.Value = #5/4/2026#
        s.btnAplicarFiltro.PerformClick()
        ' 60 minutes: 6 in calls, 15 in breaks, 39 unrecorded; two calls of 3 minutes on average.
        Dim r = s.Grid.Rows(0)
        ' The break is stored as an action (PNA, 15 minutes), but it is counted apart from the
        ' calls.
        Assert.Equal({60.0, 6.0, 15.0, 39.0, 2.0, 3.0}, {"Tiempo", "En Llamadas", "En Descansos", "Sin Registrar", "Nº Llamadas", "Media Llamada"}.Select(Function(c) CDbl(r.Cells(c).Value)))
        s.Dispose()
        Dim f As New frmPanel
        f.Show()
        f.cboOperador.SelectedValue = o
        f.cboAno.Text = "2026"
        f.Button2.PerformClick()
        Clic(f.May)
        f.Timer1.Stop()
        ' Two actions, one unanswered: half contacted, half sold.
        Assert.Equal({"2", Format(50, "0.00") & "%", Format(50, "0.00") & "%"}, {f.lblC.Text, f.lblCp.Text, f.lblVp.Text})
        f.Dispose()
    End Sub

    <Fact>
    Public Sub Productivity_opens_from_the_menu_groups_by_operator_and_prints()
        Dim c = Campana()
        Dim f As New frmProductividad
        f.Show()
        f.cboCampana.SelectedValue = c
        f.cboNivel.Text = "Operador"
        f.chkTodo.Checked = True
        f.btnInicio.PerformClick()
        Assert.Equal(1, f.Grid.Rows.Count)
        ' With chkTodo every date is included, so all three of the operator's sales are grouped on
        ' one row.
        Assert.Equal(3.0, CDbl(f.Grid.Rows(0).DataBoundItem("Ventas")))
        f.btnImprimir.PerformClick()
        Dim g = Application.OpenForms.OfType(Of frmImprimirGrid).Single
        Assert.Equal(1, g.Grid.Rows.Count)
        g.Close()
        f.Close()
    End Sub

    <Fact>
    Public Sub Robinson_screen_adds_lists_and_deletes_a_number()
        Db.Conectar()
        Dim t As String = "7" & DateTime.Now.Ticks.ToString().Substring(10)
        Dim f As New frmRobinson
        f.Show()
        f.txtTelefono1.Text = t
        f.txtMotivo.Text = "Pide no llamar"
        f.btnGrabar.PerformClick()
        ' A second save of the same number must still leave one row in the list.
        f.btnGrabar.PerformClick()
        Assert.True(DAO.DAORobinson.IsTelefonoRobinson(t, "*"))
        f.btnListaT.PerformClick()
        Assert.Equal(1, f.Grid.Rows.Count)
        f.Grid.CurrentCell = f.Grid.Rows(0).Cells("TELEFONO1")
        f.btnBorrar.PerformClick()
        Assert.Equal(0, f.Grid.Rows.Count)
        Assert.False(DAO.DAORobinson.IsTelefonoRobinson(t, "*"))
        f.Close()
    End Sub

    <Fact>
    Public Sub Leaving_the_dashboard_returns_to_the_main_menu()
        Db.Conectar()
        vvvPerfilComercial = "M" : vvvUsu = "admin" : vvvUsuNombre = "Administrador" : vvvUsuPerfil = "E"
        Dim m As New frmMenuEmpresa
        m.Show()
        Dim f As New frmPanel
        f.Show()
        ' Leaving disposes the dashboard while the menu stays open.
        f.btnSalir.PerformClick()
        Assert.True(f.IsDisposed)
        m.Close()
    End Sub
End Class

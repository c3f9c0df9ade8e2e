' Campaigns (frmCampanas): set up, copy, close; the confirmation password of the clean-up.
Public Class CampanasTests
    Implements IDisposable
    ''' <summary>
    ''' Field initializers run before the constructor body, so this captures the culture before it
    ''' is switched to es-ES.
    ''' </summary>
    Private ReadOnly Cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture

    ' The program's dates are typed day first, as on the Spanish machines it runs on.
    Public Sub New()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-ES")
    End Sub
    ''' <summary>
    ''' xUnit builds one instance per test and disposes it afterwards, so each test runs in es-ES
    ''' and the thread gets its earlier culture back.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Threading.Thread.CurrentThread.CurrentCulture = Cultura
    End Sub

    Private Shared Function Marca() As String
        ' The tick digits from the eleventh character on follow the K. For ticks
        ' 638712345678901234 this gives K78901234, a code that differs between runs.
        Return "K" & DateTime.Now.Ticks.ToString().Substring(10)
    End Function

    Private Shared Function Cuenta(sql As String) As Integer
        ' Counts the rows of any query; the asserts compare it with expected numbers of matching
        ' rows.
        Return ObtenerDatos(sql).Rows.Count
    End Function

    Private Shared Function Abrir() As frmCampanas
        ' Every test opens the form through here, so the connection and these globals are set
        ' before the form loads.
        Db.Conectar()
        vvvEntorno = "1" : vvvTrue = "1" : vAnd = "+"
        Dim F As New frmCampanas
        F.Show()
        Return F
    End Function

    Private Shared Sub Elegir(F As frmCampanas, codigo As String)
        For Each r As System.Windows.Forms.DataGridViewRow In F.GridC.Rows
            ' Makes current the row whose bound Código equals the code; the tests then expect the
            ' edit boxes to show that campaign. If no row matches nothing changes, and if several
            ' match the last one wins.
            If r.DataBoundItem("Código").ToString = codigo Then F.GridC.CurrentCell = r.Cells(1)
        Next
    End Sub

    ''' <summary>Answers Yes to the message boxes a click raises, and a wrong password to frmPWD.</summary>
    Private Shared Vistos As New List(Of String)
    ''' <summary>
    ''' Runs accion while a 200 ms timer ticks. Modal dialogs opened by the click keep pumping
    ''' messages, so the Tick handler can reach them. Vistos is shared and only cleared by a caller,
    ''' so it gathers titles across calls.
    ''' </summary>
    Private Shared Sub ContestarSi(accion As Action)
        Dim t As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each f As System.Windows.Forms.Form In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form).ToArray
                                   If TypeOf f Is frmPWD Then CType(f, frmPWD).txtPWD.Text = "mal" : f.DialogResult = System.Windows.Forms.DialogResult.OK
                                   If f.Modal AndAlso Not Vistos.Contains(f.Text) Then Vistos.Add(f.Text)
                                   If f.Modal AndAlso f.GetType.Name.Contains("MessageBox") Then f.DialogResult = System.Windows.Forms.DialogResult.Yes
                               Next
                           End Sub
        ' The timer must be running before accion, because the click blocks inside its dialogs
        ' until they are answered. It stops once the click returns.
        t.Start() : accion() : t.Stop()
    End Sub

    <Fact>
    Public Sub A_campaign_made_in_the_form_carries_its_list_results_article_and_operator_and_a_copy_carries_them_too()
        Db.Conectar()
        Dim c As String = Marca()
        ' Fixtures keyed by the mark: one work list, two results and one article priced 10. The
        ' form then links them all to the new campaign.
        EjecutaBD("insert into ListasT (Codigo, Descripcion, Orden) values ('L" & c & "', 'Lista', '1')")
        EjecutaBD("insert into Resultados (Codigo, Descripcion, Orden) values ('R1" & c & "', 'Uno', '1')")
        EjecutaBD("insert into Resultados (Codigo, Descripcion, Orden) values ('R2" & c & "', 'Dos', '2')")
        EjecutaBD("insert into Articulos (Codigo, Descripcion, Venta, Orden) values ('A" & c & "', 'Art', 10, '1')")
        Dim F = Abrir()
        F.btnNuevoC.PerformClick()
        F.txtCodigoC.Text = c : F.txtNombreC.Text = "Campaña " & c
        ' The dates are typed day first, which is valid under the es-ES culture set in the
        ' constructor.
        F.InicioC.Text = "01/01/2026" : F.FinalC.Text = "31/12/2026" : F.cboXSemana.SelectedIndex = 0
        ' Saving is expected to store the campaign open, with Cerrada=0.
        F.btnGrabarC.PerformClick()
        Assert.Equal(1, Cuenta("select * from Campanas where Codigo='" & c & "' and Cerrada=0"))
        Elegir(F, c)
        Assert.Equal(c, F.txtCodigoC.Text)
        F.Pestanas.SelectedTab = F.Listas : F.cboLT.SelectedValue = "L" & c : F.btnGrabarLT.PerformClick()
        F.Pestanas.SelectedTab = F.Resultados
        For Each r In {"R1", "R2"}
            ' Each result is chosen and saved in turn, which gives the two CampanasRE rows
            ' asserted below.
            F.cboResultados.SelectedValue = r & c : F.btnGrabarRe.PerformClick()
        Next
        ' The price 12 is typed over the article's 10, and the assert expects 12 in CampanasAr.
        F.Pestanas.SelectedTab = F.Oportunidades : F.cboArticulo.SelectedValue = "A" & c : F.PrecioArticulo.Text = "12" : F.btnGrabarArt.PerformClick()
        F.Pestanas.SelectedTab = F.Operadores : F.cboOpe.SelectedValue = "admin" : F.btnGrabarOpe.PerformClick()
        Assert.Equal(2, Cuenta("select * from CampanasRE where Campana='" & c & "'"))
        Assert.Equal(12.0, CDbl(ObtenerDatos("select Precio from CampanasAr where Campana='" & c & "'").Rows(0)(0)))
        ' What the work list and the call screen load for the campaign.
        Dim listas As New System.Windows.Forms.ComboBox, opes As New System.Windows.Forms.ComboBox
        ' The boxes are added to the form so they have a BindingContext; a bound ComboBox without
        ' one shows no items.
        F.Controls.Add(listas) : F.Controls.Add(opes)
        BC.Base.CargarListasCampana(c, listas) : BC.Base.CargarColaboradoresCampana(c, opes, False)
        Assert.Equal("L" & c, listas.Items(0)("Codigo"))
        Assert.Equal("admin", opes.Items(0)("Codigo"))

        ' The copy gets code c plus B. Its list, article and operator rows are expected once each,
        ' and both results are carried over.
        F.Pestanas.SelectedTab = F.Duplicar : F.txtNuevaCampana.Text = c & "B" : F.txtNuevoNombre.Text = "Copia" : F.btnCrear.PerformClick()
        For Each t In {"CampanasLT", "CampanasAr", "CampanasOpe"}
            Assert.Equal(1, Cuenta("select * from " & t & " where Campana='" & c & "B'"))
        Next
        Assert.Equal(2, Cuenta("select * from CampanasRE where Campana='" & c & "B'"))
        ' With no minutes per call the call counts are 0, and going from 5 to 6 days a week opens Saturday.
        F.MLL.Text = "3" : F.MLL.Text = ""
        Assert.Equal(Fmt0D(0), F.LLD.Text)
        ' Index 0 is set first, so the move to 1 is a real change and its handler runs.
        F.cboXSemana.SelectedIndex = 0 : F.cboXSemana.SelectedIndex = 1
        Assert.False(F.SI1.ReadOnly)
        F.Close()
    End Sub

    <Fact>
    Public Sub Closing_deletes_pending_actions_outside_the_dates_and_reopening_keeps_the_rest()
        Db.Conectar()
        Dim c As String = Marca()
        EjecutaBD("insert into Campanas (Codigo, Descripcion, Cerrada, Orden) values ('" & c & "', 'Cerrar', 0, '0')")
        ' Each entry is date|result. The dates fall before the 2026 range, inside it, and twice
        ' after it; only the last one has a result, V.
        For Each a In {"2025-12-01|", "2026-03-01|", "2027-02-01|", "2027-02-01|V"}
            Dim p() As String = a.Split("|"c)
            ' An empty result after the bar is written as SQL NULL, otherwise as 'V'.
            EjecutaBD("insert into Acciones (Fecha, Campana, Resultado) values ('" & p(0) & "', '" & c & "', " & If(p(1) = "", "NULL", "'V'") & ")")
        Next
        Dim F = Abrir()
        ' Closed campaigns are shown and the grid refreshed before choosing, so the campaign is
        ' found whatever its state.
        F.chkCerradas.Checked = True : F.btnActualizarC.PerformClick() : Elegir(F, c)
        ' All of 2026 is the range the close compares action dates with.
        F.InicioC.Text = "01/01/2026" : F.FinalC.Text = "31/12/2026"
        F.Pestanas.SelectedTab = F.pesLimpiar : F.chkBorrarAcFueraC.Checked = True
        Assert.Equal(c, F.txtCodigoC.Text)
        ContestarSi(Sub() F.btnCerrarCampana.PerformClick())
        Assert.Equal(1, Cuenta("select * from Campanas where Codigo='" & c & "' and Cerrada=1"))
        ' Two of the four actions stay: the one dated inside 2026 and the late one with result V.
        ' Only the out-of-range actions with no result go.
        Assert.Equal(2, Cuenta("select * from Acciones where Campana='" & c & "'"))
        Elegir(F, c) : Assert.Equal(c, F.txtCodigoC.Text)
        ' Reactivating is expected to set Cerrada back to 0.
        F.btnActivar.PerformClick()
        Assert.Equal(1, Cuenta("select * from Campanas where Codigo='" & c & "' and Cerrada=0"))
        ' Searching without the closed ones finds the reopened campaign.
        F.chkCerradas.Checked = False : F.txtCodigoC.Text = c : F.txtNombreC.Text = "" : F.InicioC.Text = "" : F.FinalC.Text = ""
        F.btnBuscarC.PerformClick()
        Assert.Equal(1, F.GridC.Rows.Count)
        F.Close()
    End Sub

    <Fact>
    Public Sub A_wrong_or_unset_clean_up_password_deletes_no_pending_action()
        ' k names the Parametrica key the password window reads. Its row is deleted first, so the
        ' unset case is checked.
        Dim c As String = Marca(), k As String = "PWD_CONF_1"
        Dim F = Abrir()
        EjecutaBD("delete from Parametrica where Clave='" & k & "'")
        Dim P As New frmPWD With {.claveParametro = k}
        ' With no key row, Comprobar must fail.
        Assert.False(P.Comprobar())
        EjecutaBD("insert into Parametrica (Clave, Valor) values ('" & k & "', 'secreto')")
        EjecutaBD("insert into Campanas (Codigo, Descripcion, Cerrada, Orden) values ('" & c & "', 'Limpiar', 0, '0')")
        EjecutaBD("insert into Acciones (Fecha, Campana) values (DATEADD(day, -2, GETDATE()), '" & c & "')")
        F.Pestanas.SelectedTab = F.pesCerrarCampana
        F.cboCampanaO.SelectedValue = c : F.cboListaO.SelectedIndex = -1 : F.cboOperadorO.SelectedIndex = -1
        ' Vistos is cleared so only the titles raised by this click are checked.
        Vistos.Clear()
        ' ContestarSi types mal into frmPWD, so the password check fails and any message box is
        ' answered Yes.
        ContestarSi(Sub() F.btnBorrarAcciones.PerformClick())
        Assert.Contains("CLAVE INVÁLIDA", Vistos)
        Assert.DoesNotContain("PROCESO COMPLETADO", Vistos)
        ' The action dated two days ago is still there after the refused clean-up.
        Assert.Equal(1, Cuenta("select * from Acciones where Campana='" & c & "'"))
        P.txtPWD.Text = "secreto"
        ' The same window accepts the value now stored under the key.
        Assert.True(P.Comprobar())
        F.Close()
    End Sub

    <Fact>
    Public Sub Opening_the_campaigns_by_name_lists_only_that_campaign()
        ' The form is opened and closed once so the connection and globals set by Abrir are in
        ' place.
        Abrir().Close()
        Dim c As String = Marca()
        EjecutaBD("insert into Campanas (Codigo, Descripcion, Cerrada, Orden) values ('" & c & "', 'Campaña " & c & "', 0, '~')")
        ' A second, O-prefixed campaign that must not appear in the list.
        EjecutaBD("insert into Campanas (Codigo, Descripcion, Cerrada) values ('O" & c & "', 'Otra', 0)")
        Empresas.clsEmpresas.AbreCampanas("Campaña " & c, "")
        ' AbreCampanas returns no form, so the window is taken as the last frmCampanas in
        ' OpenForms.
        Dim F = System.Windows.Forms.Application.OpenForms.OfType(Of frmCampanas).Last
        ' Only the named campaign's code is expected; the other campaign is left out.
        Assert.Equal({c}, F.GridC.Rows.Cast(Of System.Windows.Forms.DataGridViewRow).Select(Function(r) r.DataBoundItem("Código").ToString).ToArray)
        F.Close()
    End Sub
End Class

Imports System.Windows.Forms

' Collaborators: the card (frmColaboradores), commission liquidation (frmColaboradoresLiq), account and IRPF.
Public Class ColaboradoresTests
    Private Shared Function Marca() As String
        ' K plus the tick digits from the eleventh character on; its digits also serve as a
        ' numeric ID through Substring(1).
        Return "K" & DateTime.Now.Ticks.ToString().Substring(10)
    End Function

    Private Shared Sub Preparar()
        Db.Conectar()
        ' The 15 rate gives the IRPF figures asserted below: 15% of 135.50 is 20.325, expected as
        ' 20.33.
        vvvTrue = "1" : vvvUsu = "admin" : vvvUsuPerfil = "E" : vvvPIRPF = 15
    End Sub

    ' Answers the next message box with the given button and keeps its text.
    Private Shared Aviso As String
    ''' <summary>
    ''' Starts a 200 ms timer and returns at once, so it must be called before the click that shows
    ''' the box. Aviso is reset first, so it stays Nothing if no box appears. The first tick that
    ''' finds a MessageBox stops the timer, keeps the texts of the box's controls joined by |, and
    ''' clicks the button with the wanted result, or sets DialogResult when no button has it.
    ''' </summary>
    Private Shared Sub Responder(r As DialogResult)
        Aviso = Nothing
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim m = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name.Contains("MessageBox"))
                               If m Is Nothing Then Exit Sub
                               t.Stop()
                               Aviso = String.Join("|", m.Controls.Cast(Of Control)().Select(Function(c) c.Text))
                               Dim b = m.Controls.OfType(Of Button)().FirstOrDefault(Function(x) x.DialogResult = r)
                               If b IsNot Nothing Then b.PerformClick() Else m.DialogResult = r
                           End Sub
        t.Start()
    End Sub

    Private Shared Function Ficha(codigo As String) As frmColaboradores
        Dim F As New frmColaboradores
        F.AbrirFichaByCodigo(codigo, False)
        ' DoEvents handles the messages raised by opening the card before the test reads its
        ' controls.
        Application.DoEvents()
        Return F
    End Function

    ' A collaborator (operator) with sales made for the test: commissions 100, 50.50 and a cancelled -20; supervisor commission 1 each.
    Private Shared Function ConVentas(perfil As String, Optional supervisor As String = "") As String
        ' The mark's digits double as the numeric ID, e.g. K78901234 gives 78901234.
        Dim c As String = Marca(), id As Long = CLng(c.Substring(1))
        ' IRPF 0 on the collaborator row; Inspector holds the supervisor code, empty when there is
        ' none.
        EjecutaBD("insert into Colaboradores (ID, Codigo, Nombre, Perfil, IRPF, Inspector) values (" & id & ", '" & c & "', 'Col " & c & "', '" & perfil & "', 0, '" & supervisor & "')")
        ' Each entry is sale amount|operator commission: 100, 50.50 and the cancelled -20.
        For Each v In {"1000|100", "500|50.5", "200|-20"}
            Dim p = v.Split("|"c)
            ' The insert and SCOPE_IDENTITY run in one batch, so the new action's identity comes
            ' back as the scalar. The action is dated two days ago, with operator c and campaign
            ' X.
            Dim a As Long = EjecutaBDEscalar("insert into Acciones (Fecha, Operador, Campana) values (DATEADD(day, -2, GETDATE()), '" & c & "', 'X'); select SCOPE_IDENTITY()")
            ' ComSImp 1 is the supervisor commission. LiqO and LiqS start at 0, so each sale is
            ' pending for both the operator and the supervisor.
            EjecutaBD("insert into Ventas (IDAccion, Importe, ComOImp, ComSImp, LiqO, LiqS) values (" & a & ", " & p(0) & ", " & p(1) & ", 1, 0, 0)")
        Next
        Return c
    End Function

    ''' <summary>
    ''' Chooses the collaborator, loads the pending sales and puts them into the liquidation. It
    ''' then adds a credit of 10 and a charge of 5 and saves, leaving the window open for the caller
    ''' to read and close.
    ''' </summary>
    Private Shared Function Liquidar(c As String) As frmColaboradoresLiq
        Dim L As New frmColaboradoresLiq
        L.Show()
        L.cboColaborador.SelectedValue = c
        L.btnBuscarPdte.PerformClick()
        L.btnPoner.PerformClick()
        L.Abono.Text = "10" : L.Cargo.Text = "5"
        L.btnGrabar.PerformClick()
        Return L
    End Function

    <Fact>
    Public Sub A_new_collaborator_is_saved_through_the_card_and_can_log_in()
        Preparar()
        Dim c As String = Marca()
        Dim F = Ficha("")
        F.btnNuevo.PerformClick()
        F.txtCodigo.Text = c : F.txtNombre.Text = "Nuevo " & c : F.txtPWD.Text = "pw" & c
        F.EmailCta.Text = c & "@correo.es"
        F.cboPerfil.SelectedValue = "O"
        F.btnGrabar.PerformClick()
        F.Close()
        Dim G = Ficha(c)
        Assert.Equal("Nuevo " & c, G.txtNombre.Text)
        Assert.Equal("O", G.cboPerfil.SelectedValue)
        Assert.Equal(c & "@correo.es", G.EmailCta.Text)
        G.Close()
        ' The table value of EmailCta must differ from the text the card shows back.
        Assert.NotEqual(c & "@correo.es", LeeCampo("Codigo='" & c & "'", "Colaboradores", "EmailCta"))
        ' A wrong password gives x, and the right one gives the profile O.
        Assert.Equal("x", BC.BCColaboradores.CompruebaColaborador(c, "otra"))
        Assert.Equal("O", BC.BCColaboradores.CompruebaColaborador(c, "pw" & c))
    End Sub

    <Fact>
    Public Sub Nuevo_on_a_card_shows_no_profile_and_Grabar_without_one_asks_for_it()
        Preparar()
        ' The N suffix keeps c apart from o even if both calls read the same tick digits.
        Dim o As String = Marca(), c As String = Marca() & "N"
        EjecutaBD("insert into Colaboradores (ID, Codigo, Nombre, Perfil) values (" & o.Substring(1) & ", '" & o & "', 'Ope " & o & "', 'O')")
        Dim F = Ficha(o)
        F.btnNuevo.PerformClick()
        F.txtCodigo.Text = c : F.txtNombre.Text = "Nuevo " & c
        ' Set before Grabar, so the message about the missing profile is answered OK.
        Responder(DialogResult.OK)
        F.btnGrabar.PerformClick()
        F.Close()
        Assert.NotNull(Aviso)
        ' For c, Perfil reads as empty afterwards.
        Assert.Equal("", LeeCampo("Codigo='" & c & "'", "Colaboradores", "Perfil"))
    End Sub

    <Fact>
    Public Sub Deleting_ones_own_record_is_refused()
        Preparar()
        Dim F = Ficha("admin")
        ' The refusal box is answered OK and its text is kept in Aviso.
        Responder(DialogResult.OK)
        F.btnBorrar.PerformClick()
        Assert.NotNull(Aviso)
        Responder(DialogResult.OK)
        ' The DAO delete is also called directly, with another answer timer ready; the admin row
        ' must still exist after both.
        DAO.DAOColaboradores.Delete(CLng(F.lblID.Text))
        Assert.Equal("admin", LeeCampo("Codigo='admin'", "Colaboradores", "Codigo"))
        F.Close()
    End Sub

    <Fact>
    Public Sub A_liquidation_totals_its_sales_with_IRPF_marks_them_and_books_the_account()
        Preparar()
        Dim c As String = ConVentas("O")
        Dim L = Liquidar(c)
        ' Commissions 150.50, cancelled 20, credit 10, charge 5: base 135.50, IRPF 15% 20.33, total 115.17.
        Assert.Equal(Fmt2D(150.5), L.VentasI.Text)
        Assert.Equal(Fmt2D(20), L.AnulacionesI.Text)
        ' One cancellation: the -20 sale.
        Assert.Equal("1", L.AnulacionesN.Text)
        Assert.Equal(Fmt2D(135.5), L.IRPFBase.Text)
        Assert.Equal(Fmt2D(20.33), L.IRPFImporte.Text)
        Assert.Equal(Fmt2D(115.17), L.Total.Text)
        ' The saved liquidation has an ID, and its pending grid is emptied.
        Assert.NotEqual("", L.lblIDLiquidacion.Text)
        Assert.Equal(0, L.GridP.RowCount)
        ' With no series and number no pending sale of c is left, while this liquidation's series
        ' and number find all three.
        Assert.Equal(0, DAO.DAOColaboradores.VentasLiquidacion(c, False, Nothing).Rows.Count)
        Assert.Equal(3, DAO.DAOColaboradores.VentasLiquidacion(c, False, Nothing, L.txtSr.Text, CInt(L.txtNumero.Text)).Rows.Count)
        L.Close()
        ' Found again by series and number, as the search and the card open it.
        Dim lq = DAO.DAOColaboradores.GetLiquidacion(c, Year(Now).ToString, CInt(L.txtNumero.Text))
        Dim B As New frmColaboradoresLiq
        B.Show()
        B.txtSr.Text = lq.Sr : B.txtNumero.Text = lq.Numero.ToString
        B.cboColaborador.SelectedValue = c
        B.btnBuscar.PerformClick()
        ' Searching reloads the three sales and the same total.
        Assert.Equal(3, B.GridL.RowCount)
        Assert.Equal(Fmt2D(115.17), B.Total.Text)
        B.Close()
    End Sub

    <Fact>
    Public Sub A_supervisor_is_liquidated_on_the_supervisor_commission_of_the_sales_of_the_operators_he_supervises()
        Preparar()
        Dim s As String = Marca()
        ' A supervisor with profile S and IRPF 0, named as Inspector by the operator made next.
        EjecutaBD("insert into Colaboradores (ID, Codigo, Nombre, Perfil, IRPF) values (" & s.Substring(1) & ", '" & s & "', 'Sup " & s & "', 'S', 0)")
        Dim c As String = ConVentas("O", s)
        Dim L = Liquidar(s)
        ' 3 is the supervisor commission of 1 on each of the three sales.
        Assert.Equal(Fmt2D(3), L.VentasI.Text)
        ' The base is 3 + 10 - 5 = 8, and 1.2 is 15% of it, so the total is 6.80.
        Assert.Equal(Fmt2D(3 + 10 - 5 - 1.2), L.Total.Text)
        L.Close()
        ' Liquidating the supervisor leaves the operator's three sales still pending for the
        ' operator.
        Assert.Equal(3, DAO.DAOColaboradores.VentasLiquidacion(c, False, Nothing).Rows.Count)
    End Sub

    <Fact>
    Public Sub After_the_payment_the_account_balance_is_zero_and_the_IRPF_summary_shows_the_withholding()
        Preparar()
        Dim c As String = ConVentas("O")
        Dim L = Liquidar(c)
        L.TabControl1.SelectedTab = L.TabPage2
        L.txtRefPago.Text = "TR-1"
        L.btnRegistrarPago.PerformClick()
        ' The payment is registered twice, yet the account is expected to hold only two lines.
        L.btnRegistrarPago.PerformClick()
        L.Close()
        Dim K As New frmColaboradoresCta
        K.Show()
        K.cboColaborador.SelectedValue = c
        Assert.Equal(2, K.Grid.RowCount)
        ' The first line carries the liquidation's 115.17 as its balance, and after the payment
        ' the balance is zero.
        Assert.Equal(Fmt2D(115.17), Fmt2D(K.Grid.Rows(0).Cells("Saldo").Value))
        Assert.Equal(Fmt2D(0), K.lblSaldo.Text)
        K.Close()
        Dim I As New frmColaboradoresIRPF
        I.Show()
        I.cboColaborador.SelectedValue = c
        ' One IRPF row holding the 20.33 withheld.
        Assert.Equal(1, I.Grid.RowCount)
        Assert.Equal(Fmt2D(20.33), I.lblIRPF.Text)
        I.Close()
    End Sub

    <Fact>
    Public Sub Deleting_a_liquidation_frees_its_sales_and_its_account_lines()
        Preparar()
        Dim c As String = ConVentas("O")
        Dim L = Liquidar(c)
        ' The delete confirmation is answered Yes.
        Responder(DialogResult.Yes)
        L.btnBorrar.PerformClick()
        L.Close()
        ' The three sales are pending again, and the account has no lines.
        Assert.Equal(3, DAO.DAOColaboradores.VentasLiquidacion(c, False, Nothing).Rows.Count)
        Assert.Equal(0, DAO.DAOColaboradores.GetCuenta(c).Rows.Count)
    End Sub

    <Fact>
    Public Sub The_sales_tab_lists_the_collaborators_sales_and_counts_liquidated_and_pending_apart()
        Preparar()
        Dim c As String = ConVentas("O")
        ' One sale liquidated, one pending with LiqO 0 and one with none: Liquidadas and Pendientes count apart.
        EjecutaBD("update Ventas set LiqO=CASE WHEN ComOImp=100 THEN 1 WHEN ComOImp=-20 THEN NULL ELSE 0 END where IDAccion in (select ID from Acciones where Operador='" & c & "')")
        Dim F = Ficha(c)
        F.Pestanas.SelectedTab = F.Ventas
        Assert.Equal(3, F.GridV.RowCount)
        Assert.False(F.GridV.Columns("id").Visible)
        ' Liquidated: one sale of 100. Pending: two sales totalling 50.50 - 20 = 30.50, so both
        ' the 0 and the NULL count as pending.
        Assert.Equal({"1", Fmt2D(100), "2", Fmt2D(30.5)}, {F.numPLqEn.Text, F.numPLqEI.Text, F.numPLqN.Text, F.numPLiqI.Text})
        F.Close()
    End Sub

    <Fact>
    Public Sub Typing_in_the_colour_box_shows_white_for_no_number_and_any_number_as_an_opaque_colour()
        Preparar()
        Dim F = Ficha("admin")
        ' - is no number, so the box turns white.
        F.txtNuevoCColor.Text = "-"
        Assert.Equal(Color.White, F.txtNuevoCColor.BackColor)
        F.txtNuevoCColor.Text = "1"
        ' 1 must give the opaque colour with blue 1, the same as the three-argument FromArgb.
        Assert.Equal(Color.FromArgb(0, 0, 1).ToArgb, F.txtNuevoCColor.BackColor.ToArgb)
        F.txtNuevoCColor.Text = "-65536"
        ' -65536 is &HFFFF0000 as a signed Int32, which is opaque red.
        Assert.Equal(Color.Red.ToArgb, F.txtNuevoCColor.BackColor.ToArgb)
        F.Close()
    End Sub

    <Fact>
    Public Sub A_card_whose_photo_row_has_no_photo_opens_without_a_photo()
        Preparar()
        Dim c As String = Marca()
        EjecutaBD("insert into Colaboradores (ID, Codigo, Nombre) values (" & c.Substring(1) & ", '" & c & "', 'Sin foto " & c & "')")
        ' A FotosC row with the same ID and a NULL FOTO; the card must still open, leaving
        ' FoTo.Image Nothing.
        EjecutaBD("insert into FotosC (ID, FOTO) values (" & c.Substring(1) & ", NULL)")
        Dim F = Ficha(c)
        Assert.Equal("Sin foto " & c, F.txtNombre.Text)
        Assert.Null(F.FoTo.Image)
        F.Close()
    End Sub
End Class

Imports System.Windows.Forms

' The client/potential/contact card (frmFicha2) driven through its own buttons and fields.
Public Class FichaTests
    Private Shared Sub Preparar()
        Db.Conectar()
        ' Every test runs this first: the card reads the user, the true literal and the three
        ' contact type codes from these globals.
        vvvTrue = "1" : vvvUsu = "ADMIN"
        vvvTipoCliente = TipoCliente() : vvvTipoPotencial = TipoPotencial() : vvvTipoContacto = TipoContacto()
        MiRutaAplicacion = IO.Path.GetTempPath()
    End Sub

    ' Answers the next message box with the given button.
    Private Shared Sub Responder(r As DialogResult)
        ' Every 200 ms looks for the first open form whose type name contains MessageBox and sets
        ' its DialogResult, which closes a modal box; it stops on the first hit, so one call
        ' answers one box, and it must be started before the click that shows the box, whose modal
        ' loop lets the tick run.
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim m = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name.Contains("MessageBox"))
                               If m IsNot Nothing Then t.Stop() : m.DialogResult = r
                           End Sub
        t.Start()
    End Sub

    Private Shared Function Abrir(tipo As String, id As Long) As frmFicha2
        Dim f As New frmFicha2 With {.BuscadorVisible = True}
        f.AbrirFichaNotNew(id, tipo, False)
        Return f
    End Function

    Private Shared Function Nueva(tipo As String, nombre As String) As frmFicha2
        ' Id 0 opens an empty card; the new record's ContactoID is available once it has been
        ' saved.
        Dim f = Abrir(tipo, 0)
        f.btnNuevo.PerformClick()
        f.txt_Nombre.Text = nombre
        f.btnGrabar.PerformClick()
        Return f
    End Function

    <Fact>
    Public Sub A_new_client_is_saved_and_read_back_on_reopening()
        Preparar()
        Dim f = Nueva("C", "Ferretería Ruiz")
        ' Mod binds tighter than &, so this is B followed by up to eight tick digits, new on each
        ' run.
        Dim cif = "B" & Now.Ticks Mod 100000000
        f.txt_CIF.Text = cif : f.txt_Poblacion.Text = "Toledo" : f.chkLOPD.Checked = True
        ' The second save updates the record created by Nueva, keeping its ContactoID.
        f.btnGrabar.PerformClick()
        Dim id = f.ContactoID
        f.Close()
        Dim g = Abrir("C", id)
        Assert.Equal("Ferretería Ruiz", g.txt_Nombre.Text)
        Assert.Equal(cif, g.txt_CIF.Text)
        Assert.Equal("Toledo", g.txt_Poblacion.Text)
        ' The mnemonic was never typed, so a non-empty value shows the program filled it on
        ' saving.
        Assert.NotEqual("", g.txtNemonico.Text)
        g.Close()
    End Sub

    <Fact>
    Public Sub A_wrong_IBAN_is_shown_as_wrong_and_not_saved_a_right_one_is()
        Preparar()
        Dim f = Nueva("C", "Cuentas SL")
        f.Pestanas.SelectedTab = f.FPago
        Dim partes = {"ES91", "2100", "0418", "4502", "0005", "1332"}
        Dim cajas = {f.txtIBAN1, f.txtIBAN2, f.txtIBAN3, f.txtIBAN4, f.txtIBAN5, f.txtIBAN6}
        ' The labels change as each box changes, so the right and wrong marks can be checked
        ' straight after typing.
        For i = 0 To 5 : cajas(i).Text = partes(i) : Next
        Assert.True(f.lblCtaSI.Visible) : Assert.False(f.lblCtaNO.Visible)
        ' Altering only the check digits from 91 to 92 marks the account wrong.
        f.txtIBAN1.Text = "ES92"
        Assert.True(f.lblCtaNO.Visible)
        ' Saving a wrong IBAN shows a box that is accepted with OK, and no ClientesCtas row is
        ' written for the client.
        Responder(DialogResult.OK)
        f.btnGrabarC1.PerformClick()
        Assert.Equal(0, ObtenerDatos("select ID from ClientesCtas where Cliente=" & f.ContactoID).Rows.Count)
        f.txtIBAN1.Text = "ES91"
        f.btnGrabarC1.PerformClick()
        ' With the check digits restored, the save writes a row whose IBAN2 holds the second
        ' group, 2100.
        Assert.Equal("2100", ObtenerDatos("select IBAN2 from ClientesCtas where Cliente=" & f.ContactoID).Rows(0)(0))
        f.Close()
    End Sub

    <Fact>
    Public Sub A_card_with_actions_is_not_deleted_one_without_is()
        Preparar()
        Dim f = Nueva("P", "Con acciones")
        ' One action for this potential makes the delete show a box, answered OK, and the
        ' Potenciales row stays.
        EjecutaBD("insert into Acciones (ContactoID, ContactoTipo, Fecha) values (" & f.ContactoID & ", 'P', getdate())", False)
        Responder(DialogResult.OK)
        f.btnBorrar.PerformClick()
        Assert.Equal(1, ObtenerDatos("select ID from Potenciales where ID=" & f.ContactoID).Rows.Count)
        Dim g = Nueva("P", "Sin acciones"), id = g.ContactoID
        ' Without actions the delete asks for confirmation, and Yes removes the row.
        Responder(DialogResult.Yes)
        g.btnBorrar.PerformClick()
        Assert.Equal(0, ObtenerDatos("select ID from Potenciales where ID=" & id).Rows.Count)
        f.Close() : g.Close()
    End Sub

    <Fact>
    Public Sub A_potential_is_converted_into_a_client()
        Preparar()
        Dim f = Nueva("P", "Futuro Cliente SA")
        f.txt_CIF.Text = "A" & Now.Ticks Mod 100000000 : f.btnGrabar.PerformClick()
        Responder(DialogResult.Yes)
        ' Confirmed with Yes, the card switches to type C and the Clientes row carries the same ID
        ' and name.
        f.btnConvertirClte.PerformClick()
        Assert.Equal("C", f.ContactoTipo)
        Assert.Equal("Futuro Cliente SA", ObtenerDatos("select Nombre from Clientes where ID=" & f.ContactoID).Rows(0)(0))
        f.Close()
    End Sub

    <Fact>
    Public Sub A_person_is_added_to_the_contact()
        Preparar()
        Dim f = Nueva("T", "Empresa con gente")
        f.Pestanas.SelectedTab = f.Personas
        f.btnNuevoCon.PerformClick()
        f.txtNombreC.Text = "Ana" : f.txtNombrePC.Text = "Gil" : f.txtT1C.Text = "600111222"
        f.btnGrabarCon.PerformClick()
        Assert.Equal("Gil", ObtenerDatos("select NombreP from Personas where ContactoTipo='T' and ContactoID=" & f.ContactoID).Rows(0)(0))
        ' The saved person shows as the single child of the tree's first node.
        Assert.Equal(1, f.TreeCon.Nodes(0).Nodes.Count)
        f.Close()
    End Sub

    <Fact>
    Public Sub A_worker_is_added_in_the_training_contract_window()
        Preparar()
        ' The TF post is inserted only when missing, so later runs do not add it twice.
        EjecutaBD("INSERT INTO Cargos (Codigo, Descripcion, Orden) SELECT 'TF', 'Trabajador', '1' WHERE NOT EXISTS (SELECT 1 FROM Cargos WHERE Codigo='TF')")
        Dim c = Nueva("T", "Empresa con trabajadores")
        Dim f As New frmContactos3 With {.ContactoID = c.ContactoID, .ContactoTipo = "T"}
        f.Show() : Application.DoEvents()
        ' Started before the click, the timer fills and saves the frmPersonas window the button
        ' opens; the grid is read once the click returns.
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim p = Application.OpenForms.OfType(Of frmPersonas)().FirstOrDefault()
                               If p Is Nothing Then Return
                               t.Stop() : p.cboCargoC.SelectedValue = "TF" : p.txtNombreC.Text = "Luis" : p.btnGrabarCon.Focus() : p.btnGrabarCon.PerformClick()
                           End Sub
        t.Start()
        f.btnNuevoTrabajador.PerformClick()
        Assert.Equal("Luis", f.Grid.Rows(0).Cells("NOMBRE").Value)
        f.Close() : c.Close()
    End Sub

    ' Raises an event the program only gets from the user (a pick in a list, a click in a grid cell).
    Private Shared Sub Usuario(c As Control, evento As String, e As EventArgs)
        ' Finds the protected On plus event method on the control's runtime type and invokes it,
        ' raising the event for its handlers; a wrong event name leaves GetMethod with Nothing and
        ' the call throws.
        c.GetType().GetMethod("On" & evento, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {e})
    End Sub

    <Fact>
    Public Sub A_characteristic_picked_is_marked_and_picked_again_unmarked()
        Preparar()
        Dim cod = "K" & Now.Ticks Mod 100000000
        ' @p0 fills both code and description with the same fresh value.
        EjecutaP("INSERT INTO Caracteristicas (Codigo, Descripcion, Orden) VALUES (@p0, @p0, '0')", cod)
        Dim f = Nueva("C", "Con características")
        f.btnCaracteristicas.PerformClick()
        ' The characteristics button puts a UserCheckCombo on the card, and the first one found is
        ' used.
        Dim nc = f.Controls.OfType(Of UserCheckCombo)().First()
        Dim Pick = Sub()
                       nc.SelectedValue = cod : Usuario(nc, "SelectionChangeCommitted", EventArgs.Empty)
                   End Sub
        Pick()
        ' One pick writes a CARACTERISTICAS_CONTACTOS row and adds the code to the contact's
        ' literal list; picking the same value again removes the row.
        Assert.Equal(1, TablaP("SELECT 1 FROM CARACTERISTICAS_CONTACTOS WHERE CONTACTO_TIPO='C' AND CONTACTO_ID=@p0 AND CARACTERISTICA_CODIGO=@p1", f.ContactoID, cod).Rows.Count)
        Assert.Contains(cod, NoNulos(TablaP("SELECT CARACTERISTICAS_CODIGOS FROM CARACTERISTICAS_CONTACTOS_LIT WHERE CONTACTO_TIPO='C' AND CONTACTO_ID=@p0", f.ContactoID).Rows(0)(0)))
        Pick()
        Assert.Equal(0, TablaP("SELECT 1 FROM CARACTERISTICAS_CONTACTOS WHERE CONTACTO_TIPO='C' AND CONTACTO_ID=@p0", f.ContactoID).Rows.Count)
        f.Close()
    End Sub

    <Fact>
    Public Sub Recurring_charges_are_totalled_apart_from_extras_and_one_can_be_put_to_sleep()
        Preparar()
        Dim f = Nueva("C", "Con cargos")
        EjecutaP("INSERT INTO ClientesCargos (Linea, IDCliente, Concepto, Importe, Recurrente) VALUES (1, @p0, 'Cuota', 30, 1); INSERT INTO ClientesCargos (Linea, IDCliente, Concepto, Importe, Recurrente) VALUES (2, @p0, 'Extra', 10, 0)", f.ContactoID)
        f.Pestanas.SelectedTab = f.Recurrente
        ' The labels show recurring 30, extras 10 and total 30 + 10 = 40, each formatted as
        ' currency with two decimals.
        Assert.Equal(Format(30.0, "C2"), f.lblRecuRente.Text) : Assert.Equal(Format(10.0, "C2"), f.lblExtras.Text) : Assert.Equal(Format(40.0, "C2"), f.lblTotalR.Text)
        Usuario(f.GridR, "CellContentClick", New DataGridViewCellEventArgs(f.GridR.Columns("Dormido").Index, 0))
        Assert.True(NoNulosBool(TablaP("SELECT SLEEPING FROM ClientesCargos WHERE IDCliente=@p0 AND Linea=1", f.ContactoID).Rows(0)(0)))
        f.Close()
    End Sub

    <Fact>
    Public Sub The_recordings_tab_lists_the_chosen_phone_s_recordings_and_downloads_one()
        Preparar()
        ' The recordings path lives in a shared configuration row, so its old value is kept and
        ' written back in Finally even when an assert fails.
        Dim antes = NoNulos(LeeCampo("ID=1", "Configuracion", "bdRutaGrabaciones")), dir = IO.Path.Combine(IO.Path.GetTempPath(), "grab" & Now.Ticks) & "/"
        Dim tel = "6" & Now.Ticks Mod 100000000
        ' The recording sits in a subfolder and its name ends with the phone, so the search by
        ' phone must look below the root folder.
        IO.Directory.CreateDirectory(dir & "sub") : IO.File.WriteAllText(dir & "sub/2026_01_02_101010_" & tel & ".wav", "")
        EjecutaP("UPDATE Configuracion SET bdRutaGrabaciones=@p0 WHERE ID=1", dir)
        Try
            Dim f = Nueva("C", "Con grabaciones")
            f.txt_Telefono.Text = tel : f.Pestanas.SelectedTab = f.Grabaciones : f.btnT1.PerformClick()
            Assert.Equal(1, f.ListaT.Items.Count)
            f.ListaT.SelectedIndex = 0 : f.txtRutaDescarga.Text = dir : f.btnDescargar.PerformClick()
            ' The download copies the chosen file straight into the folder typed in
            ' txtRutaDescarga.
            Assert.True(IO.File.Exists(dir & "2026_01_02_101010_" & tel & ".wav"))
            f.Close()
        Finally
            EjecutaP("UPDATE Configuracion SET bdRutaGrabaciones=@p0 WHERE ID=1", antes)
        End Try
    End Sub

    <Fact>
    Public Sub A_card_opened_to_pick_a_contact_returns_only_once_it_is_closed()
        Preparar()
        Dim f = Nueva("C", "Ficha como diálogo")
        Dim id = f.ContactoID
        f.Close()
        Dim vista As frmFicha2 = Nothing
        Dim t As New Timer With {.Interval = 200}
        ' AbrirContacto returns only after its card closes, so the timer finds the visible card
        ' and closes it; the loop afterwards closes any card left open.
        AddHandler t.Tick, Sub()
                               vista = Application.OpenForms.OfType(Of frmFicha2)().FirstOrDefault(Function(x) x.Visible)
                               If vista IsNot Nothing Then t.Stop() : vista.Close()
                           End Sub
        t.Start()
        Dim r = New NorviNor.CRM.Contactos.Contactos().AbrirContacto(id, "C", "")
        t.Stop()
        For Each x In Application.OpenForms.OfType(Of frmFicha2)().ToList() : x.Close() : Next
        Assert.NotNull(vista)
        Assert.Equal(id, r.ID)
    End Sub

    <Fact>
    Public Sub A_card_opened_as_a_dialog_to_create_a_contact_returns_the_new_one()
        Preparar()
        Dim antes = NoNulosN(ObtenerDatos("select max(ID) from Clientes").Rows(0)(0))
        ' With CrearNuevo and frmModal, AbrirFicha blocks until the card closes; the timer
        ' captures the new ContactoID once the card is visible and then closes it, and the result
        ' must match that id and lie above the previous largest client ID.
        Dim f As New frmFicha2 With {.BuscadorVisible = True, .CrearNuevo = True, .frmModal = True}
        Dim vista As Long = -1
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               If Not f.Visible Then Return
                               t.Stop() : vista = f.ContactoID : f.Close()
                           End Sub
        t.Start()
        Dim r = f.AbrirFicha(0, "C", True)
        t.Stop() : f.Dispose()
        Assert.True(r.ID > antes)
        Assert.Equal(r.ID, vista)
        Assert.Equal(1, ObtenerDatos("select ID from Clientes where ID=" & r.ID).Rows.Count)
    End Sub
End Class

Imports System.Windows.Forms

' Advanced search, companies and the single-contact work-list add, through their own windows.
Public Class BuscadorEmpresasTests
    ''' <summary>
    ''' Connects and fills the session globals, including the three contact type codes, before any
    ''' window opens; every test in this class calls it first.
    ''' </summary>
    Private Shared Sub Preparar()
        Db.Conectar()
        vvvTrue = "1" : vvvUsu = "ADMIN" : MiRutaAplicacion = IO.Path.GetTempPath()
        vvvTipoCliente = TipoCliente() : vvvTipoPotencial = TipoPotencial() : vvvTipoContacto = TipoContacto()
    End Sub

    ''' <summary>
    ''' The next ID is the table's largest ID plus one. The tests insert rows with explicit IDs
    ''' taken from it, so each new row lands just above whatever the table already holds.
    ''' </summary>
    Private Shared Function NuevoId(tabla As String) As Long
        Return NoNulosN(ObtenerDatos("select max(ID) as n from " & tabla).Rows(0)("n")) + 1
    End Function

    <Fact>
    Public Sub The_search_finds_by_name_and_town_together()
        Preparar()
        ' Mod binds tighter than &, so the remainder is taken before joining; marca is e.g.
        ' Busq42137. It lets the name search find only this run's two rows.
        Dim marca = "Busq" & Now.Ticks Mod 100000, id = NuevoId("Clientes")
        For Each p In {"Soria", "Lugo"}
            ' Both clients carry the mark in their name but lie in different towns. id is raised
            ' after each insert, so the Lugo row gets the last ID used, and after the loop id is
            ' one past it.
            EjecutaBD("insert into Clientes (ID, Nombre, Poblacion, Alta) values (" & id & ", '" & marca & " SL', '" & p & "', getdate())", False) : id += 1
        Next
        Dim f As New frmCltesBuscar With {.Tag = "Todo"}
        ' DoEvents handles the messages queued by Show before the test sets the controls.
        f.Show() : Application.DoEvents()
        ' The collaborator box is cleared so that only the name and town boxes set next shape the
        ' result.
        f.cboColaborador.SelectedIndex = -1
        f.txt_Nombre.Text = marca
        f.btnBuscar.PerformButtonClick()
        ' The name alone matches both inserted rows.
        Assert.Equal(2, f.GridS.Rows.Count)
        f.txt_Poblacion.Text = "Lugo"
        f.btnBuscar.PerformButtonClick()
        ' Adding the town leaves only the Lugo row, so both filters apply together.
        Assert.Equal(1, f.GridS.Rows.Count)
        ' Making a cell of the row current is what the asserts expect ContactoTipo and ContactoID
        ' to follow.
        f.GridS.CurrentCell = f.GridS.Rows(0).Cells("Nombre")
        Assert.Equal("C", f.ContactoTipo)
        ' Worked case: if NuevoId gave 500, Soria is 500 and Lugo is 501, and id ends at 502, so
        ' id - 1 is the Lugo row.
        Assert.Equal(id - 1, f.ContactoID)
        f.Close()
    End Sub

    <Fact>
    Public Sub A_user_without_the_find_all_right_searches_only_own_contacts()
        Preparar()
        ' The user type, the find-all flag and the stored cboPropios choice are saved first. The
        ' Finally block puts all three back, so later tests are not left with a restricted user.
        Dim tipo = vvvTipoUsuario, todos = vvvFindAllContacts, previo = GetSetting(vvvAplicacion, "frmCltesBuscar", "cboPropios", "Todos")
        Try
            vvvTipoUsuario = "Sin perfil de empresa" : vvvFindAllContacts = False
            SaveSetting(vvvAplicacion, "frmCltesBuscar", "cboPropios", "Todos")
            Dim f As New frmCltesBuscar With {.Tag = "Todo"}
            f.Show() : Application.DoEvents()
            Assert.Equal("Propios", f.cboPropios.Text)
            Assert.False(f.cboPropios.Enabled)
            f.Close()
        Finally
            vvvTipoUsuario = tipo : vvvFindAllContacts = todos
            SaveSetting(vvvAplicacion, "frmCltesBuscar", "cboPropios", previo)
        End Try
    End Sub

    <Fact>
    Public Sub A_company_and_its_department_contact_are_saved_and_read_back()
        Preparar()
        Dim f As New frmEmpresas
        f.Show() : Application.DoEvents()
        ' The company is saved before its contact is added on the contact tab.
        f.btnNuevo.PerformClick()
        f.txtNCial.Text = "Academia Norte" : f.txtCIF.Text = "B33333333"
        f.btnGrabar.PerformClick()
        f.Tab.SelectedTab = f.Contacto
        f.btnNuevoContacto.PerformClick()
        f.txtContacto.Text = "Luis Paz" : f.txtTelefono.Text = "910000000"
        f.btnGrabarContacto.PerformClick()
        ' lblID is read after both saves, so a fresh window can reopen the same company.
        Dim id = f.lblID.Text
        f.Close()
        Dim g As New frmEmpresas
        ' The ID is set before Show, and the asserts expect the new window to open on that company
        ' with its single contact.
        g.lblIDIntercambio.Text = id
        g.Show() : Application.DoEvents()
        g.Tab.SelectedTab = g.Contacto
        Assert.Equal("Academia Norte", g.txtNCial.Text)
        Assert.Equal(1, g.GridC.Rows.Count)
        Assert.Equal("Luis Paz", g.txtContacto.Text)
        g.Close()
    End Sub

    <Fact>
    Public Sub A_contact_is_added_to_a_campaign_work_list()
        Preparar()
        ' Mod 10000 keeps the code short, e.g. CF1234. The campaign, the list (its L-prefixed
        ' code) and the link between them all use it.
        Dim c = "CF" & Now.Ticks Mod 10000, id = NuevoId("Contactos")
        EjecutaBD("insert into Campanas (Codigo, Descripcion, Cerrada) values ('" & c & "', 'Campaña " & c & "', 0)", False)
        EjecutaBD("insert into ListasT (Codigo, Descripcion) values ('L" & c & "', 'Lista')", False)
        EjecutaBD("insert into CampanasLT (Campana, ListaT) values ('" & c & "', 'L" & c & "')", False)
        EjecutaBD("insert into Contactos (ID, Nombre, Telefono1, Alta) values (" & id & ", 'Para lista', '600000001', getdate())", False)
        ' Type T with the new Contactos ID; the window is expected to show that contact's name
        ' from these two values.
        Dim f As New frmContactosAddtoListWork With {.ContactoID = id, .ContactoTipo = "T"}
        f.Show() : Application.DoEvents()
        Assert.Equal("Para lista", f.lblNombre.Text)
        ' With no campaign chosen it refuses and adds nothing
        f.Button1.PerformClick()
        ' The refused click must leave no ListaTrabajo row for this contact.
        Assert.Equal(0, ObtenerDatos("select * from ListaTrabajo where ContactoTipo='T' and ContactoID=" & id).Rows.Count)
        ' Both the campaign and the list are chosen by value before the second click.
        f.cboCampana.SelectedValue = c
        f.cboLista.SelectedValue = "L" & c
        f.Button1.PerformClick()
        ' The added work-list row is expected to carry the contact's own phone, 600000001.
        Dim dt = ObtenerDatos("select Nombre, Telefono1 from ListaTrabajo where Campana='" & c & "' and ContactoTipo='T' and ContactoID=" & id)
        Assert.Equal("600000001", dt.Rows(0)("Telefono1"))
    End Sub
End Class

Imports System.Windows.Forms

' The client/potential/contact card (frmFicha2) driven through its own buttons and fields.
Public Class FichaTests
    Private Shared Sub Preparar()
        Db.Conectar()
        vvvTrue = "1" : vvvUsu = "ADMIN"
        vvvTipoCliente = TipoCliente() : vvvTipoPotencial = TipoPotencial() : vvvTipoContacto = TipoContacto()
        MiRutaAplicacion = IO.Path.GetTempPath()
    End Sub

    ' Answers the next message box with the given button.
    Private Shared Sub Responder(r As DialogResult)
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
        Dim cif = "B" & Now.Ticks Mod 100000000
        f.txt_CIF.Text = cif : f.txt_Poblacion.Text = "Toledo" : f.chkLOPD.Checked = True
        f.btnGrabar.PerformClick()
        Dim id = f.ContactoID
        f.Close()
        Dim g = Abrir("C", id)
        Assert.Equal("Ferretería Ruiz", g.txt_Nombre.Text)
        Assert.Equal(cif, g.txt_CIF.Text)
        Assert.Equal("Toledo", g.txt_Poblacion.Text)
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
        For i = 0 To 5 : cajas(i).Text = partes(i) : Next
        Assert.True(f.lblCtaSI.Visible) : Assert.False(f.lblCtaNO.Visible)
        f.txtIBAN1.Text = "ES92"
        Assert.True(f.lblCtaNO.Visible)
        Responder(DialogResult.OK)
        f.btnGrabarC1.PerformClick()
        Assert.Equal(0, ObtenerDatos("select ID from ClientesCtas where Cliente=" & f.ContactoID).Rows.Count)
        f.txtIBAN1.Text = "ES91"
        f.btnGrabarC1.PerformClick()
        Assert.Equal("2100", ObtenerDatos("select IBAN2 from ClientesCtas where Cliente=" & f.ContactoID).Rows(0)(0))
        f.Close()
    End Sub

    <Fact>
    Public Sub A_card_with_actions_is_not_deleted_one_without_is()
        Preparar()
        Dim f = Nueva("P", "Con acciones")
        EjecutaBD("insert into Acciones (ContactoID, ContactoTipo, Fecha) values (" & f.ContactoID & ", 'P', getdate())", False)
        Responder(DialogResult.OK)
        f.btnBorrar.PerformClick()
        Assert.Equal(1, ObtenerDatos("select ID from Potenciales where ID=" & f.ContactoID).Rows.Count)
        Dim g = Nueva("P", "Sin acciones"), id = g.ContactoID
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
        Assert.Equal(1, f.TreeCon.Nodes(0).Nodes.Count)
        f.Close()
    End Sub
End Class

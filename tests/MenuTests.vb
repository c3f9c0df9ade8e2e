' Main menu (frmMenuEmpresa): quick search, campaign dashboard, internal messages.
Public Class MenuTests
    ''' <summary>
    ''' A tick count of 18 digits leaves 9 digits after Substring(9). This gives a marker that
    ''' changes every run and, without its "M", a numeric ID.
    ''' </summary>
    Private Shared Function Marca() As String
        Return "M" & DateTime.Now.Ticks.ToString().Substring(9)
    End Function

    ''' <summary>
    ''' Sets the connection and the user and profile globals first, so the menu's Load runs with an
    ''' administrator session.
    ''' </summary>
    Private Shared Function AbrirMenu() As frmMenuEmpresa
        Db.Conectar()
        vvvPerfilComercial = "M"
        vvvUsu = "admin" : vvvUsuNombre = "Administrador" : vvvUsuPerfil = "E"
        Dim F As New frmMenuEmpresa
        F.Show()
        Return F
    End Function

    ''' <summary>
    ''' Finds a window opened by a button, by its Name; it returns Nothing if that window is not
    ''' open.
    ''' </summary>
    Private Shared Function Abierto(nombre As String) As System.Windows.Forms.Form
        For Each f As System.Windows.Forms.Form In System.Windows.Forms.Application.OpenForms
            If f.Name = nombre Then Return f
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub Quick_search_finds_clients_and_potentials_by_name_and_entity()
        Dim F = AbrirMenu()
        ' The same number serves as ID in both Clientes and Potenciales, because they are
        ' different tables.
        Dim m As String = Marca(), id As Long = CLng(m.Substring(1))
        EjecutaBD("insert into Clientes (ID, Codigo, Nombre) values (" & id & ", 'C" & m & "', 'ZZ " & m & " UNO')")
        EjecutaBD("insert into Potenciales (ID, Codigo, Nombre) values (" & id & ", 'P" & m & "', 'ZZ " & m & " DOS')")
        F.cboNivel.Text = "NOMBRE" : F.cboEntidad.Text = "TODO" : F.cboREsultados.Text = "TODO"
        F.txtBuscar.Text = m
        F.btnBuscarN.PerformClick()
        Assert.Equal(2, F.Lista.Rows.Count)
        Assert.Equal("P", F.Lista.Rows(0).Cells("ContactoTipo").Value)
        Assert.True(F.btnAbrir.Visible And F.btnAccion.Visible)
        ' Restricting the search to CLIENTES with a limit of 100 leaves only the client row.
        F.cboEntidad.Text = "CLIENTES" : F.cboREsultados.Text = "100" : F.btnBuscarN.PerformClick()
        Assert.Equal(1, F.Lista.Rows.Count)
        Assert.Equal("C", F.Lista.Rows(0).Cells("ContactoTipo").Value)
        F.txtBuscar.Text = "no-hay-" & m : F.btnBuscarN.PerformClick()
        Assert.Equal("No hay datos con el filtro actual", F.lblAyuda.Text)
        F.Close()
    End Sub

    <Fact>
    Public Sub Dashboard_counts_the_campaign_list_and_operator_results_of_the_day_or_of_all_days()
        Db.Conectar()
        Dim c As String = Marca()
        EjecutaBD("insert into Campanas (Codigo, Descripcion, Cerrada, Posiciones, Orden) values ('" & c & "', 'Campaña " & c & "', 0, 1, '0')")
        EjecutaBD("insert into ListasT (Codigo, Descripcion, Orden) values ('L" & c & "', 'Lista " & c & "', '0')")
        EjecutaBD("insert into CampanasLT (Campana, ListaT) values ('" & c & "', 'L" & c & "')")
        EjecutaBD("insert into CampanasOpe (Campana, Operador) values ('" & c & "', 'admin')")
        EjecutaBD("insert into Resultados (Codigo, Descripcion, Venta) values ('V" & c & "', 'Venta', 1)")
        EjecutaBD("insert into Resultados (Codigo, Descripcion, NOInteresa) values ('N" & c & "', 'No interesa', 1)")
        ' Each entry is list|operator|result prefix. The four actions dated today are: a sale by
        ' admin on the list, a sale by another operator, a not-interested action by admin on list
        ' X, and an admin action on the list with no result.
        For Each a As String In {"L" & c & "|admin|V", "L" & c & "|otro|V", "X|admin|N", "L" & c & "|admin|"}
            Dim p() As String = a.Split("|"c)
            ' An empty prefix inserts a NULL result; otherwise the prefix is joined to the marker
            ' to match the codes inserted above.
            EjecutaBD("insert into Acciones (Fecha, Campana, Lista, Operador, Resultado) values (GETDATE(), '" & c & "', '" & p(0) & "', '" & p(1) & "', " & If(p(2) = "", "NULL", "'" & p(2) & c & "'") & ")")
        Next
        EjecutaBD("insert into Acciones (Fecha, Campana, Lista, Operador, Resultado) values (DATEADD(day, -3, GETDATE()), '" & c & "', 'L" & c & "', 'admin', 'V" & c & "')")
        ' The user's campaign and list are set before the menu opens, so the dashboard counts
        ' against them.
        vvvUsuCampana = c : vvvUsuLista = "L" & c
        Dim F = AbrirMenu()
        Assert.Equal("admin", F.cboOperador.SelectedValue)
        F.btnCuadro.PerformClick()
        ' Day: 3 with result, 2 sales, 1 not interested; list: 2 sales; operator: 1 sale, 1 pending (overdue)
        Assert.Equal("3 2 1", F.lblP11.Text & " " & F.lblP44.Text & " " & F.lblP55.Text)
        Assert.Equal("2 0", F.lblL44.Text & " " & F.lblL55.Text)
        Assert.Equal("1 1", F.lblR44.Text & " " & F.lblR55.Text)
        Assert.Equal("Acciones Vencidas (1)", F.lblAVP.Text)
        ' Changing the date recalculates the labels without another click. Three days back there
        ' is a single action, and it is a sale.
        F.Fecha.Value = DateTime.Today.AddDays(-3)
        Assert.Equal("1 1", F.lblP11.Text & " " & F.lblP44.Text)
        ' A Tag of "." on lblTodaslasFechas counts every date: the four with a result (including
        ' the earlier sale) and three sales.
        F.lblTodaslasFechas.Tag = "." : F.Fecha.Value = DateTime.Today
        Assert.Equal("4 3", F.lblP11.Text & " " & F.lblP44.Text)
        F.Close()
    End Sub

    <Fact>
    Public Sub A_message_sent_from_the_menu_is_read_in_the_chat()
        Dim F = AbrirMenu()
        Dim m As String = "Hola " & Marca()
        F.btnMsgSend.PerformClick()
        Dim S As frmMsgSend = Abierto("frmMsgSend")
        S.chkTodos.Checked = True
        S.txtMsg.Text = m
        S.btnEnviar.PerformClick()
        ' After a send to everyone, the send window disposes itself.
        Assert.True(S.IsDisposed)
        F.btnMsg.PerformClick()
        Dim R As frmMsg = Abierto("frmMsg")
        Assert.Contains(m, R.txtChat.Text)
        R.Close() : F.Close()
    End Sub

    <Fact>
    Public Sub A_click_on_the_arrow_of_each_menu_button_opens_its_list()
        Dim F = AbrirMenu()
        For Each b As ToolStripSplitButton In {F.btnConfiguracionGeneral, F.btnColaboradores, F.btnImportaciones, F.btnListaT, F.btnComboAyuda}
            ' The mouse moves onto the arrow where the button draws it (the right end of its width), presses and lets go
            Dim e As New MouseEventArgs(MouseButtons.Left, 1, b.Bounds.X + b.Width - b.DropDownButtonWidth \ 2, b.Bounds.Y + b.Height \ 2, 0)
            For Each paso In {"OnMouseMove", "OnMouseDown", "OnMouseUp"}
                ' OnMouseMove, OnMouseDown and OnMouseUp are protected on ToolStrip, so they are
                ' invoked by reflection on the button's owner, in the order a real click gives.
                GetType(ToolStrip).GetMethod(paso, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(b.Owner, {e})
            Next
            Assert.True(b.DropDown.Visible, b.Name)
            b.HideDropDown()
        Next
        F.Close()
    End Sub

    <Fact>
    Public Sub The_SMS_button_of_a_found_row_opens_the_SMS_window_on_its_mobile()
        Dim F = AbrirMenu()
        Dim m As String = Marca(), id As Long = CLng(m.Substring(1))
        EjecutaBD("insert into Clientes (ID, Codigo, Nombre, Movil) values (" & id & ", 'C" & m & "', 'ZZ " & m & "', '6" & id & "')")
        F.cboNivel.Text = "NOMBRE" : F.cboEntidad.Text = "TODO" : F.cboREsultados.Text = "TODO"
        F.txtBuscar.Text = m
        F.btnBuscarN.PerformClick()
        Dim movil As Object = Nothing
        ' The SMS window is expected to block the click, so the timer reads the mobile number from
        ' cell 3 of its first row and closes the window so the click can return.
        Dim t As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim s = System.Windows.Forms.Application.OpenForms.OfType(Of frmSMS)().FirstOrDefault()
                               If s Is Nothing Then Exit Sub
                               t.Stop() : movil = s.Grid.Rows(0).Cells(3).Value : s.Close()
                           End Sub
        t.Start()
        F.btnEnvianUnSMS.PerformClick()
        Assert.Equal("6" & id, movil)
        F.Close()
    End Sub
End Class

' Configuration window, table maintenance (clsMantenimientos), questionnaire definition and Parametrica keys.
Public Class ConfiguracionTests
    Private Shared Function Marca() As String
        ' Q plus the tick digits from the eleventh character on, so each run gets its own codes.
        Return "Q" & DateTime.Now.Ticks.ToString().Substring(10)
    End Function

    <Fact>
    Public Sub In_demo_mode_the_configuration_window_saves_nothing_without_its_key()
        Db.Conectar()
        ' Demo mode with an empty licence.
        vvvEntorno = "1" : vvvTrue = "1" : vAnd = "+" : vvvModoDemo = True : MiLicencia = ""
        Dim m As String = Marca()
        Dim F As New frmConfiguracion
        F.Show()
        Assert.False(F.usEmpresas.Enabled)
        F.usNombreCial.Text = "Empresa " & m
        ' The key prompt gets a wrong key and the refusal is closed.
        Dim t As New System.Windows.Forms.Timer With {.Interval = 200}
        ' Each modal window open at a tick gets mal in all its text boxes and OK, which answers
        ' both the key prompt and the refusal that follows it.
        AddHandler t.Tick, Sub()
                               For Each w As System.Windows.Forms.Form In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form).ToArray()
                                   If w.Modal Then
                                       For Each c In w.Controls.OfType(Of System.Windows.Forms.TextBox)() : c.Text = "mal" : Next
                                       w.DialogResult = System.Windows.Forms.DialogResult.OK
                                   End If
                               Next
                           End Sub
        t.Start() : F.btnGrabar.PerformClick() : t.Stop()
        ' No Configuracion row carries the typed name, so nothing was saved.
        Assert.Equal(0, ObtenerDatos("select * from Configuracion where usNombreCial='Empresa " & m & "'").Rows.Count)
        F.Dispose() ' closing it ends the program (its FormClosed calls Application.Exit), and a hidden one is closed by the next menu that closes; disposing raises no FormClosed
    End Sub

    <Fact>
    Public Sub Leaving_a_configuration_field_saves_it_and_keeps_the_licence_counts()
        Db.Conectar()
        vvvEntorno = "1" : vvvTrue = "1" : vAnd = "+" : vvvModoDemo = True : MiLicencia = ""
        ' The three licence counts are read before the window opens, so they can be compared after
        ' the save.
        Dim Cuentas As String = "select usEmpresas, usSupervisores, usUsuarios from Configuracion where id=1"
        Dim antes As Object() = ObtenerDatos(Cuentas).Rows(0).ItemArray
        Dim F As New frmConfiguracion
        F.Show()
        ' usWeb gets focus before typing, so moving focus away afterwards raises its leave
        ' handling.
        F.usWeb.Focus() : F.usWeb.Text = "www." & Marca() & ".es"
        F.usMail.Focus() ' leaving the field saves the row
        Assert.Equal(F.usWeb.Text, ObtenerDatos("select usWeb from Configuracion where id=1").Rows(0)(0))
        ' The arrays are compared item by item; the counts must be unchanged.
        Assert.Equal(antes, ObtenerDatos(Cuentas).Rows(0).ItemArray)
        F.Dispose()
    End Sub

    <Fact>
    Public Sub A_maintenance_adds_changes_deletes_and_returns_the_chosen_code()
        Db.Conectar()
        Dim m As String = Marca()
        ' The second argument is a code: empty here, and m for the second window, whose Elegir
        ' must then return it.
        Dim F As New Mantenimientos.frmMantenimiento("TiposVia", "", False)
        F.Show()
        ' The row is added straight to the bound Datos table. Grabar runs once for the insert and
        ' again after the change, so both paths are exercised.
        Dim r As DataRow = F.Datos.NewRow : r("Codigo") = m : r("Descripcion") = "Vía " & m : F.Datos.Rows.Add(r)
        F.Grabar()
        Dim fila = F.Datos.Select("Codigo='" & m & "'")(0)
        fila("Descripcion") = "Calle " & m
        F.Grabar()
        Assert.Equal("Calle " & m, ObtenerDatos("select Descripcion from TiposVia where Codigo='" & m & "'").Rows(0)(0))
        Dim G As New Mantenimientos.frmMantenimiento("TiposVia", m, False)
        G.Show()
        G.btnElegir.PerformClick()
        Assert.Equal(m, G.Resultado)
        ' Delete only marks the row; the next Grabar removes it from TiposVia.
        G.Datos.Select("Codigo='" & m & "'")(0).Delete()
        G.Grabar()
        Assert.Equal(0, ObtenerDatos("select * from TiposVia where Codigo='" & m & "'").Rows.Count)
    End Sub

    <Fact>
    Public Sub Borrar_deletes_the_maintenance_row_and_Grabar_writes_no_blank_row()
        Db.Conectar()
        Dim m As String = Marca()
        EjecutaBD("insert into TiposVia (Codigo, Descripcion) values ('A" & m & "', 'Uno')") : EjecutaBD("insert into TiposVia (Codigo, Descripcion) values ('B" & m & "', 'Dos')")
        ' The full row count is taken first to show that exactly one row goes.
        Dim n As Integer = ObtenerDatos("select * from TiposVia").Rows.Count
        ' Opened with the B code, the row Borrar is expected to remove.
        Dim F As New Mantenimientos.frmMantenimiento("TiposVia", "B" & m, False)
        F.Show()
        ' The confirmation is answered Yes.
        Dim t As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               ' Every modal window open at a tick is answered Yes.
                               For Each w In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToArray() : w.DialogResult = DialogResult.Yes : Next
                           End Sub
        t.Start() : F.btnBorrar.PerformClick() : t.Stop()
        ' The current cell is put on the last grid row, the empty new row, before Grabar. The
        ' count check then shows no blank row was written.
        F.Grid.CurrentCell = F.Grid.Rows(F.Grid.RowCount - 1).Cells("Codigo")
        F.btnGrabar.PerformClick()
        Assert.Equal(0, ObtenerDatos("select * from TiposVia where Codigo='B" & m & "'").Rows.Count)
        Assert.Equal(n - 1, ObtenerDatos("select * from TiposVia").Rows.Count)
        F.Dispose()
    End Sub

    <Fact>
    Public Sub An_Orden_typed_in_a_maintenance_stays_on_its_row_and_a_new_row_keeps_its_own()
        Db.Conectar()
        Dim m As String = Marca()
        ' Codes 1m, 2m and 3m, with Orden m1, m2 and m3.
        For Each c In {"1", "2", "3"} : EjecutaBD("insert into TiposFP (Codigo, Orden) values ('" & c & m & "', '" & m & c & "')") : Next
        Dim F As New Mantenimientos.frmMantenimiento("TiposFP", "", False)
        F.Show()
        ' As typed: a cell chosen, its text typed, then another cell chosen.
        Dim Teclea = Sub(r As DataGridViewRow, col As String, v As String)
                         ' Choosing another cell ends the edit and commits the typed text, as a
                         ' user's click would.
                         F.Grid.CurrentCell = r.Cells(col) : F.Grid.BeginEdit(True) : F.Grid.EditingControl.Text = v : F.Grid.CurrentCell = r.Cells("Descripcion")
                     End Sub
        Teclea(F.Grid.Rows.Cast(Of DataGridViewRow).First(Function(r) NoNulos(r.Cells("Codigo").Value) = "1" & m), "Orden", m & "5")
        ' The row with an empty Codigo is the grid's new row.
        Dim n As DataGridViewRow = F.Grid.Rows.Cast(Of DataGridViewRow).First(Function(r) NoNulos(r.Cells("Codigo").Value) = "")
        Teclea(n, "Codigo", "4" & m) : Teclea(n, "Orden", m & "4")
        F.btnGrabar.PerformClick()
        ' Each row comes back as Codigo=Orden, so one compare covers codes and orders.
        Dim t As DataTable = ObtenerDatos("select Codigo + '=' + Orden from TiposFP where Codigo like '%" & m & "' or Orden like '" & m & "%' order by Codigo")
        ' Row 1 has m5, rows 2 and 3 keep their own, and the new row 4 has m4; the typed Orden
        ' reached no other row.
        Assert.Equal({"1" & m & "=" & m & "5", "2" & m & "=" & m & "2", "3" & m & "=" & m & "3", "4" & m & "=" & m & "4"}, t.Rows.Cast(Of DataRow).Select(Function(r) NoNulos(r(0))))
        F.Dispose()
    End Sub

    <Fact>
    Public Sub A_questionnaire_and_its_question_typed_in_the_new_lines_are_saved_with_no_empty_row()
        Db.Conectar()
        Dim m As String = Marca()
        ' Counts questionnaires with no Codigo plus lines with no Pregunta; taken before and after
        ' to show no empty row is saved.
        Dim Vacias = Function() ObtenerDatos("select * from Cuestionarios where Codigo is null union all select Codigo, Id, Pregunta, Tipo, Orden, null, null from CuestionariosLineas where Pregunta is null").Rows.Count
        Dim n As Integer = Vacias()
        Dim F As New frmCuestionarioDefinir
        F.Show()
        Dim Teclea = Sub(g As DataGridView, i As Integer, col As String, v As String)
                         ' Each edit ends by moving to Orden on the same row.
                         g.CurrentCell = g.Rows(i).Cells(col) : g.BeginEdit(True) : g.EditingControl.Text = v : g.CurrentCell = g.Rows(i).Cells("Orden")
                     End Sub
        ' The last row of GridC is its new row.
        Dim c As Integer = F.GridC.RowCount - 1
        Teclea(F.GridC, c, "Codigo", m) : Teclea(F.GridC, c, "Descripcion", "Encuesta " & m)
        Teclea(F.GridL, F.GridL.RowCount - 1, "Pregunta", "¿" & m & "?")
        F.btnGrabar.PerformClick()
        ' A second question is saved by a second Grabar; both lines are expected in Id order.
        Teclea(F.GridL, F.GridL.RowCount - 1, "Pregunta", "¿2" & m & "?") : F.btnGrabar.PerformClick()
        Assert.Equal("Encuesta " & m, ObtenerDatos("select Descripcion from Cuestionarios where Codigo='" & m & "'").Rows(0)(0))
        Assert.Equal({"¿" & m & "?", "¿2" & m & "?"}, ObtenerDatos("select Pregunta from CuestionariosLineas where Codigo='" & m & "' order by Id").Rows.Cast(Of DataRow).Select(Function(r) NoNulos(r(0))))
        Assert.Equal(n, Vacias())
        ' Chosen as the last, then deleted by a click on its row header, Delete and Grabar; the other questionnaire stays
        EjecutaBD("insert into Cuestionarios (Codigo, Descripcion) values ('Z" & m & "', 'Otra')")
        ' An Orden starting with ~ is meant to put the questionnaire last, and Grabar reloads the
        ' grid.
        EjecutaBD("update Cuestionarios set Orden='~" & m & "' where Codigo='" & m & "'") : F.btnGrabar.PerformClick()
        Dim q As DataGridViewRow = F.GridC.Rows.Cast(Of DataGridViewRow).First(Function(r) NoNulos(r.Cells("Codigo").Value) = m)
        ' Scrolled into view, so its row header has a display rectangle.
        F.GridC.FirstDisplayedScrollingRowIndex = q.Index : F.GridC.CurrentCell = q.Cells("Descripcion")
        ' Column -1 is the row header.
        Dim h As Rectangle = F.GridC.GetCellDisplayRectangle(-1, q.Index, False)
        ' The protected OnMouseDown, OnMouseUp and OnKeyDown handlers are called by reflection,
        ' since the test raises no real input. A header click selects the whole row, and Delete
        ' then removes it.
        Dim Llama = Sub(paso As String, e As EventArgs) GetType(DataGridView).GetMethod(paso, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(F.GridC, {e})
        For Each paso In {"OnMouseDown", "OnMouseUp"}
            ' The press and release land at the centre of the header rectangle.
            Llama(paso, New MouseEventArgs(MouseButtons.Left, 1, h.X + h.Width \ 2, h.Y + h.Height \ 2, 0))
        Next
        Llama("OnKeyDown", New KeyEventArgs(Keys.Delete)) : F.btnGrabar.PerformClick()
        ' Only the Z questionnaire is left.
        Assert.Equal({"Z" & m}, ObtenerDatos("select Codigo from Cuestionarios where Codigo like '%" & m & "'").Rows.Cast(Of DataRow).Select(Function(r) r(0)))
        F.Dispose()
    End Sub

    <Fact>
    Public Sub A_question_typed_stays_when_another_cell_of_its_questionnaires_row_is_chosen()
        Db.Conectar()
        Dim m As String = Marca()
        EjecutaBD("insert into Cuestionarios (Codigo, Descripcion, Orden) values ('" & m & "', 'Encuesta " & m & "', '" & m & "')")
        Dim F As New frmCuestionarioDefinir
        F.Show()
        Dim q As DataGridViewRow = F.GridC.Rows.Cast(Of DataGridViewRow).First(Function(r) NoNulos(r.Cells("Codigo").Value) = m)
        F.GridC.CurrentCell = q.Cells("Codigo")
        ' A question is typed in GridL's new row and committed with EndEdit while the
        ' questionnaire row is current.
        F.GridL.CurrentCell = F.GridL.Rows(F.GridL.RowCount - 1).Cells("Pregunta") : F.GridL.BeginEdit(True) : F.GridL.EditingControl.Text = "¿" & m & "?" : F.GridL.EndEdit()
        ' Choosing another cell of the same questionnaire row must not lose the question before
        ' Grabar.
        F.GridC.CurrentCell = q.Cells("Descripcion")
        F.btnGrabar.PerformClick()
        Assert.Equal("¿" & m & "?", LeeCampo("Codigo='" & m & "'", "CuestionariosLineas", "Pregunta"))
        F.Dispose()
    End Sub

    <Fact>
    Public Sub New_routes_take_the_next_route_number()
        Db.Conectar()
        Dim m As String = Marca()
        Dim F As New frmRutas
        F.Show()
        For Each c In {"A", "B"}
            ' Two new routes with only Codigo set; ID_RUTA is left for the form to fill.
            Dim r As DataRow = F.Datos.NewRow : r("Codigo") = c & m : F.Datos.Rows.Add(r)
        Next
        F.Grabar()
        Dim t As DataTable = ObtenerDatos("select ID_RUTA from Rutas where Codigo in ('A" & m & "', 'B" & m & "') order by ID_RUTA")
        ' B's ID_RUTA is one above A's.
        Assert.Equal(CLng(t.Rows(0)(0)) + 1, CLng(t.Rows(1)(0)))
    End Sub

    <Fact>
    Public Sub A_Parametrica_key_is_added_changed_and_deleted_from_its_window()
        Db.Conectar()
        Dim k As String = "K" & Marca()
        Dim F As New frmParametrica
        F.Show()
        F.txtClave.Text = k : F.txtValor.Text = "uno" : F.btnGrabar.PerformClick()
        ' The first Grabar adds the key, and the second changes its value.
        F.txtValor.Text = "dos" : F.btnGrabar.PerformClick()
        Assert.Equal("dos", BC.Base.LeeParametro(k, "S"))
        ' Still a single row for the key.
        Assert.Equal(1, ObtenerDatos("select * from Parametrica where Clave='" & k & "'").Rows.Count)
        ' D deletes the key, after which LeeParametro gives an empty value.
        BC.BCParametrica.Parametrica_CRUD("D", k, "", False, 0)
        Assert.Equal("", BC.Base.LeeParametro(k, "S"))
    End Sub

    <Fact>
    Public Sub A_new_knowledge_entry_saved_twice_is_changed_not_repeated()
        Db.Conectar()
        Dim m As String = Marca()
        Dim F As New frmKnowledge
        F.Show()
        F.btnNuevo.PerformClick()
        F.txtCorta.Text = "Uno " & m : F.btnGrabar.PerformClick()
        ' A second save of the same new entry updates it.
        F.txtCorta.Text = "Dos " & m : F.btnGrabar.PerformClick()
        Dim t As DataTable = ObtenerDatos("select DESCRIPTION_SMALL from KNOWLEDGE where DESCRIPTION_SMALL like '% " & m & "'")
        ' Only the Dos text is left, so the entry was changed and not repeated.
        Assert.Equal({"Dos " & m}, t.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString).ToArray)
        ' Text with angle brackets must be stored as typed.
        F.txtCorta.Text = "Pulse <1> " & m : F.txtLarga.Text = "Larga" : F.btnGrabar.PerformClick()
        Assert.Equal("Pulse <1> " & m, ObtenerDatos("select DESCRIPTION_SMALL from KNOWLEDGE where DESCRIPTION_SMALL like '% " & m & "'").Rows(0)(0))
        F.Dispose()
    End Sub
End Class

' Maps the columns of an imported sheet to destination fields and handles the form's campaign,
' operator, list and template controls. CompruebaCampos goes through the grid columns one at a
' time. For each one it looks up the Importaciones row whose Origen matches the column header. It
' colours the column by the kind of mapping, stores the destination field in the column's Tag and
' raises the flags that decide which template definitions are loaded afterwards. The click
' handlers open selection or maintenance dialogs, insert link rows for the chosen campaign, reload
' the affected combos and then select the returned code.
Partial Public Class frmImportar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the first Importaciones row returned is used for each column. When the method finishes,
    ''' every column's back colour shows its mapping kind and its Tag holds Destino, or "" when no
    ''' mapping exists. ListaC holds the plain-field columns marked NoSiExiste.
    ''' </summary>
    Private Sub CompruebaCampos()
        ' A row is required because each column is made current through its cell in row 0.
        If Not Grid.RowCount > 0 Then Exit Sub
        If Not Grid.Columns.Count > 0 Then Exit Sub

        Dim CabPos As Boolean = True
        Dim Comprobar As Boolean = False
        Dim lin As Integer = 0
        Dim Campo As String
        Dim tipo As String
        Dim NoSiExiste As Boolean

        Dim Orden(10) As String
        Dim rele(5) As String

        Dim Consulta As String
        Dim vBCaja As Integer
        Dim vMens As String
        Dim vDt As DataTable

        Dim Expediente As String

        InicioEspera("Comprobando Fichero, por favor espere")

        vMens = ""


        vBCaja = 1

        ListaC.Items.Clear()

        For i As Integer = 0 To Grid.Columns.Count - 1 'Columna
            Contador(i + 1, Grid.Columns.Count)
            ' The progress bar only advances while i is within its Maximum, so columns beyond that
            ' range leave the bar at its last value.
            If Not Me.Progreso.Maximum < i Then
                Me.Progreso.Value = i
                Me.Progreso.Refresh()
            End If

            Grid.Columns(i).Tag = Grid.Columns(i).Name
            ' Making cell (i, 0) current keeps CurrentCell.ColumnIndex equal to i, which the
            ' colouring lines below rely on. It also raises SelectionChanged, and so calls
            ' CompruebaCampo.
            Grid.CurrentCell = Grid.Item(i, 0)

            ' Doubling single quotes keeps a header such as O'Neil inside the SQL literal as
            ' O''Neil.
            Consulta = "SELECT * FROM Importaciones where Origen='" & Grid.Columns(i).Name.Replace("'", "''") & "' "
            ' The template filter applies only when an item is selected and its text is non-empty.
            ' Otherwise a mapping from any template can match the column.
            If cboPlantilla.SelectedIndex >= 0 And cboPlantilla.Text.Length > 0 Then
                Consulta = Consulta & " and Plantilla='" & cboPlantilla.Text.Replace("'", "''") & "' "
            End If
            vDt = ObtenerDatos(Consulta)

            If vDt.Rows.Count > 0 Then
                Campo = NoNulos(vDt.Rows(0).Item("Destino"))
                tipo = NoNulos(vDt.Rows(0).Item("Tipo"))
                Expediente = NoNulos(vDt.Rows(0).Item("Expediente"))
                NoSiExiste = NoNulosBool(vDt.Rows(0).Item("NoSiExiste"))

                ' An Expediente value takes precedence over Tipo. If it matches none of the four
                ' tags, the column keeps its existing colour.
                If Trim(Expediente) <> "" Then
                    If Expediente = chkE1.Tag Then
                        Grid.Columns(Grid.CurrentCell.ColumnIndex).DefaultCellStyle.BackColor = chkE1.BackColor
                    ElseIf Expediente = chkE2.Tag Then
                        Grid.Columns(Grid.CurrentCell.ColumnIndex).DefaultCellStyle.BackColor = chkE2.BackColor
                    ElseIf Expediente = chkE3.Tag Then
                        Grid.Columns(Grid.CurrentCell.ColumnIndex).DefaultCellStyle.BackColor = chkE3.BackColor
                    ElseIf Expediente = chkE4.Tag Then
                        Grid.Columns(Grid.CurrentCell.ColumnIndex).DefaultCellStyle.BackColor = chkE4.BackColor
                    End If

                ElseIf tipo.IndexOf("D") >= 0 Then
                    vHayDirecciones = True
                    Grid.Columns(Grid.CurrentCell.ColumnIndex).DefaultCellStyle.BackColor = chkDirecciones.BackColor
                    chkDirecciones.Checked = True
                ElseIf tipo.IndexOf("X0") >= 0 Then
                    vHayX0 = True
                    Grid.Columns(Grid.CurrentCell.ColumnIndex).DefaultCellStyle.BackColor = Color.Aquamarine
                ElseIf tipo.IndexOf("X1") >= 0 Then
                    vHayX1 = True
                    Grid.Columns(Grid.CurrentCell.ColumnIndex).DefaultCellStyle.BackColor = Color.Aquamarine
                ElseIf tipo.IndexOf("X2") >= 0 Then
                    Grid.Columns(Grid.CurrentCell.ColumnIndex).DefaultCellStyle.BackColor = Color.Aquamarine
                    vHayX2 = True
                ElseIf tipo.IndexOf("X3") >= 0 Then
                    Grid.Columns(Grid.CurrentCell.ColumnIndex).DefaultCellStyle.BackColor = Color.Aquamarine
                    vHayX3 = True
                ElseIf tipo.IndexOf("X4") >= 0 Then
                    Grid.Columns(Grid.CurrentCell.ColumnIndex).DefaultCellStyle.BackColor = Color.Aquamarine
                    vHayX4 = True
                ElseIf tipo.IndexOf("X5") >= 0 Then
                    Grid.Columns(Grid.CurrentCell.ColumnIndex).DefaultCellStyle.BackColor = Color.Aquamarine
                    vHayX5 = True
                ElseIf tipo.IndexOf("X6") >= 0 Then
                    Grid.Columns(Grid.CurrentCell.ColumnIndex).DefaultCellStyle.BackColor = Color.Aquamarine
                    vHayX6 = True
                ElseIf tipo.IndexOf("X7") >= 0 Then
                    Grid.Columns(Grid.CurrentCell.ColumnIndex).DefaultCellStyle.BackColor = Color.Aquamarine
                    vHayX7 = True
                ElseIf tipo.IndexOf("NI") >= 0 Then
                    Grid.Columns(Grid.CurrentCell.ColumnIndex).DefaultCellStyle.BackColor = Color.Gray
                ElseIf tipo.IndexOf("P") >= 0 Then
                    vHayPersonas = True
                    If NoSiExiste Then
                        Grid.Columns(Grid.CurrentCell.ColumnIndex).DefaultCellStyle.BackColor = Color.DarkOrange
                    Else
                        Grid.Columns(Grid.CurrentCell.ColumnIndex).DefaultCellStyle.BackColor = chkPersonas.BackColor
                    End If
                    chkPersonas.Checked = True
                Else
                    ' Plain field mapping: green, and listed in ListaC, when NoSiExiste is set;
                    ' lime green otherwise.
                    If NoSiExiste Then
                        Grid.Columns(Grid.CurrentCell.ColumnIndex).DefaultCellStyle.BackColor = Color.Green
                        ListaC.Items.Add(Grid.Columns(i).Name)
                    Else
                        Grid.Columns(Grid.CurrentCell.ColumnIndex).DefaultCellStyle.BackColor = Color.LimeGreen
                    End If
                End If
            Else
                ' A header with no mapping row is coloured salmon and its Tag is cleared to "".
                Campo = ""
                tipo = ""
                Expediente = ""
                NoSiExiste = False
                Grid.Columns(Grid.CurrentCell.ColumnIndex).DefaultCellStyle.BackColor = Color.Salmon
            End If
            Grid.Columns(Grid.CurrentCell.ColumnIndex).Tag = Campo
        Next

        FinalEspera()

        ' Address and person template definitions are fetched only when some column mapped to that
        ' kind. They are keyed by cboPlantilla.SelectedValue, whereas the query above filters on
        ' cboPlantilla.Text.
        If vHayDirecciones = True Then
            rcD = NorviNor.CRM.BC.BCImportaciones.GetPlantillaImportacion(CStr(cboPlantilla.SelectedValue), "D")
        End If
        If vHayPersonas = True Then
            rcP = NorviNor.CRM.BC.BCImportaciones.GetPlantillaImportacion(CStr(cboPlantilla.SelectedValue), "P")
        End If

        btnImportar.Visible = True


        ' With lin at 0 this makes column 0 of row 0 current again, since Item takes the column
        ' index first.
        Grid.CurrentCell = Grid.Item(lin, 0)
    End Sub

    ''' <summary>
    ''' Returns at once on an empty grid or when there is no current cell, and has no further effect
    ''' otherwise.
    ''' </summary>
    Private Sub CompruebaCampo()
        If Not Grid.RowCount > 0 Then Exit Sub
        If Not Grid.Columns.Count > 0 Then Exit Sub
        If IsNothing(Grid.CurrentCell) Then
            Exit Sub
        End If

        Dim CabPos As Boolean = False
    End Sub

    Private Sub Grid_SelectionChanged(sender As Object, e As EventArgs) Handles Grid.SelectionChanged
        Call CompruebaCampo()
    End Sub

    ''' <summary>
    ''' A new campaign changes which lists and operators apply, so both combos are reloaded.
    ''' </summary>
    Private Sub cboCampana_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCampana.SelectedIndexChanged
        CargarListas()
        CargarOperadores()
    End Sub

    ''' <summary>
    ''' The campaign dialog opens with its search already run. On OK the combo is rebound, and
    ''' DoEvents lets the rebinding finish before the returned code is selected.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles btnCampana.Click
        Dim f As New frmCampanas
        f.NoCerrar = True
        f.btnBuscarC.PerformClick()

        If f.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            CargarCampanas()
            Application.DoEvents()

            If f.txtCodigoC.Text <> "" Then
                cboCampana.SelectedValue = f.txtCodigoC.Text
            End If
            cboCampana.Focus()
        End If
        f.Dispose()
    End Sub

    Private Sub btnOperador_Click(sender As Object, e As EventArgs) Handles btnOperador.Click
        ' Needs a selected campaign, because the link row is keyed by it.
        If IsNothing(cboCampana.SelectedValue) Then
            Exit Sub
        End If

        Dim f As New frmColaboradores
        f.Tag = "."
        If f.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            If f.txtCodigo.Text <> "" Then
                Dim Campo As String
                ' The INSERT ... SELECT ... WHERE NOT EXISTS form adds a campaign-operator link
                ' only when that pair is absent, so picking the same operator twice leaves one
                ' row.
                Campo = String.Format("insert into [dbo].[CampanasOpe] (campana, operador) Select {0},{1} where not exists (select 1 from  [dbo].[CampanasOpe] where Campana={0} and Operador={1})", preTexto(cboCampana.SelectedValue), preTexto(f.txtCodigo.Text))
                InsertaBD(Campo)

                CargarOperadores()
                Application.DoEvents()

                If f.txtCodigo.Text <> "" Then
                    cboOperador.SelectedValue = f.txtCodigo.Text
                End If
                cboOperador.Focus()
            End If
        End If
        f.Dispose()
    End Sub


    ''' <summary>
    ''' The campaign key comes from the combo, so nothing happens until a campaign is selected.
    ''' </summary>
    Private Sub btnLista_Click(sender As Object, e As EventArgs) Handles btnLista.Click
        Dim f As String
        Dim vSQL As String
        If IsNothing(cboCampana.SelectedValue) Then
            Exit Sub
        End If

        f = LlamaMantenimientoModal(Me, "ListasT")
        If f <> "" Then
            vSQL = "INSERT INTO CampanasLT "
            vSQL = vSQL & " SELECT "
            vSQL = vSQL & preTexto(cboCampana.SelectedValue) & " as Campana, "
            vSQL = vSQL & preTexto(f) & " as ListaT "
            ' The new CampanasLT row copies Nota from the chosen list and sets Ronda to 0 and
            ' Filtro to empty. If no ListasT row has that code, the SELECT yields nothing and no
            ' row is inserted.
            vSQL = vSQL & ", Nota as Nota,0 as Ronda,'' as Filtro" & " from ListasT WHERE LISTAST.CODIGO=" & preTexto(f)

            InsertaBD(vSQL)

            CargarListas()
            Application.DoEvents()

            ' vSQL was built above and is never empty here, so the returned list code is always
            ' selected.
            If vSQL <> "" Then
                cboLista.SelectedValue = f
            End If
            cboLista.Focus()

        End If
    End Sub

    Private Sub btnVideo_Click(sender As Object, e As EventArgs) Handles btnVideo.Click

    End Sub

    Private Sub btnManual_Click(sender As Object, e As EventArgs) Handles btnManual.Click

    End Sub

    Private Sub btnMantImportaciones_Click(sender As Object, e As EventArgs) Handles btnMantImportaciones.Click
        Dim f As String

        Dim Mant1 As New NorviNor.CRM.Mantenimientos.clsMantenimientos
        ' Mantenimiento returns the code chosen in the maintenance screen, or "" when none was
        ' chosen.
        f = Mant1.Mantenimiento("Importaciones", vvvAplicacion)


        ' Templates are reloaded even when nothing was chosen, so edits made in the maintenance
        ' screen show up in the combo.
        CargarPlantillas()
        If f <> "" Then
            cboPlantilla.SelectedValue = f
        End If

    End Sub

    Private Sub btnCC_Click(sender As Object, e As EventArgs) Handles btnCC.Click
        CargarCorrespondenciaContactos()
    End Sub

    Private Sub btnE1_Click(sender As Object, e As EventArgs) Handles btnE1.Click
        ' Slot numbers 1 to 4 line up with chkE1 to chkE4, whose Tag and colour CompruebaCampos
        ' uses for expediente mappings.
        CargarCorrespondenciaExpedientes(1)
    End Sub

    Private Sub btnE2_Click(sender As Object, e As EventArgs) Handles btnE2.Click
        CargarCorrespondenciaExpedientes(2)
    End Sub

    Private Sub btnE3_Click(sender As Object, e As EventArgs) Handles btnE3.Click
        CargarCorrespondenciaExpedientes(3)
    End Sub

    Private Sub btnE4_Click(sender As Object, e As EventArgs) Handles btnE4.Click
        CargarCorrespondenciaExpedientes(4)
    End Sub

    Private Sub frmImportarExcellEMA_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Maximizes the form when it is first shown and puts back the default cursor.
        Me.WindowState = FormWindowState.Maximized
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub ListaC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListaC.SelectedIndexChanged

    End Sub

    Private Sub cboPlantilla_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPlantilla.SelectedIndexChanged
        ' Changing the template reloads the contact correspondence, the same load that btnCC
        ' triggers.
        CargarCorrespondenciaContactos()
    End Sub

    Private Sub frmImportar_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
    End Sub

End Class

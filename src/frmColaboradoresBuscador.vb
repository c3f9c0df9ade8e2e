''' <summary>
''' Searches collaborators by name or phone into a grid and shows them in a tree grouped by their
''' responsible person. The search button, each text change and the form being shown all run
''' LeerColaboradores, which queries and rebinds the grid and then rebuilds the tree through
''' MostrarTree. Grid.Tag is a shared flag: while it holds "." column-width changes are not saved,
''' so widths set during binding don't overwrite stored ones. btnEditar.Tag picks the mode: when it
''' is non-empty, Edit and Exit hide the form with OK so the caller can read the selection;
''' otherwise Edit opens frmColaboradores for the current row.
''' </summary>
Public Class frmColaboradoresBuscador

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click

        LeerColaboradores()

    End Sub

    Private Sub LeerColaboradores()

        Dim vSql As String
        ' Single quotes are doubled so a name such as O'Brien does not end the SQL string literal
        ' early.
        Dim vTexto As String = txtTexto.Text.Replace("'", "''")

        vSql = ""

        vSql = vSql & " SELECT ID,Codigo as [Código],Nombre, Telefono1 as [Teléfono 1],"
        vSql = vSql & "Telefono2 as [Teléfono 2],Movil as [Móvil] from Colaboradores "
        vSql = vSql & " WHERE "

        ' Only the Nombre condition wraps the text in vcSq on both sides; the phone and mobile
        ' conditions add it only after the text.
        vSql = vSql & " Nombre like '" & vcSq & vTexto & vcSq & "'  or "
        vSql = vSql & " Telefono1 like '" & vTexto & vcSq & "' or "
        vSql = vSql & " Telefono2 like '" & vTexto & vcSq & "' or "

        vSql = vSql & " Movil like '" & vTexto & vcSq & "' order by Nombre "

        ' Marks the grid as loading so Grid_ColumnWidthChanged does not save widths while the data
        ' source changes.
        Grid.Tag = "."

        Grid.DataSource = Nothing
        Me.Refresh()

        Grid.DataSource = ObtenerDatos(vSql)
        ' From here to the end of the method, any error, such as a missing column, is skipped, so
        ' the remaining columns are still formatted and the Tag is reset.
        On Error Resume Next
        Grid.Columns("ID").Visible = False
        Grid.Columns("Nombre").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid.Columns("Teléfono 1").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("Teléfono 2").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("Móvil").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Tag = ""

        MostrarTree()

    End Sub
    Public Sub MostrarTree()

        TreeC.Nodes.Clear()

        Dim UnNodo As TreeNode
        Dim CNodo As TreeNode

        Dim vAgrupador As String
        Dim vElemento As String
        Dim vCod As String
        Dim rr As New DataTable
        ' The tree is filled from GetForTree, which takes no search text, so it does not follow
        ' the grid's filter.
        rr = NorviNor.CRM.BC.BCColaboradores.GetForTree

        If rr.Rows.Count > 0 Then

            For i = 0 To rr.Rows.Count - 1
                vAgrupador = NoNulos(rr.Rows(i)!Responsable)
                vElemento = NoNulos(rr.Rows(i)!Colaborador)
                vCod = NoNulos(rr.Rows(i)!Codigo)

                CNodo = New TreeNode
                CNodo.Text = vElemento
                CNodo.Name = vElemento
                CNodo.Tag = vCod

                ' Groups are root nodes keyed by the responsible person's name. For example, rows
                ' (Ana, Luis) and (Ana, Marta) give one root "Ana" with two children.
                If TreeC.Nodes.ContainsKey(vAgrupador) Then

                    Dim objNode() As TreeNode
                    objNode = TreeC.Nodes.Find(vAgrupador, True)
                    UnNodo = New TreeNode
                    UnNodo = objNode(0) 'Este es el agrupador donde se agragan los objetos
                    UnNodo.Nodes.Add(CNodo)

                Else

                    UnNodo = New TreeNode
                    UnNodo.Text = vAgrupador
                    UnNodo.Name = vAgrupador
                    TreeC.Nodes.Add(UnNodo)

                    UnNodo.Nodes.Add(CNodo)

                End If

            Next

        End If

        TreeC.ExpandAll()

    End Sub

    Private Sub txtTexto_GotFocus(sender As Object, e As EventArgs) Handles txtTexto.GotFocus
        sender.backcolor = vvvColorF
        sender.selectall()
    End Sub

    Private Sub txtTexto_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTexto.KeyDown

        Select Case e.KeyCode

            Case Keys.Enter
                ' Enter only moves focus to the button; the search has already run on each text
                ' change.
                btnBuscar.Select()

        End Select

    End Sub

    Private Sub txtTexto_LostFocus(sender As Object, e As EventArgs) Handles txtTexto.LostFocus

        sender.backcolor = vvvColorE

    End Sub

    Private Sub txtTexto_TextChanged(sender As Object, e As EventArgs) Handles txtTexto.TextChanged

        LeerColaboradores()

    End Sub


    Private Sub btnEditar_Click(sender As Object, e As EventArgs) Handles btnEditar.Click

        ' A non-empty Tag means the form is used as a picker, so it is hidden rather than closed
        ' and the caller keeps access to the grid.
        If btnEditar.Tag <> "" Then

            DialogResult = Windows.Forms.DialogResult.OK
            Me.Hide()

        Else

            If Grid.CurrentRow Is Nothing Then Exit Sub

            'Ahora paso el objeto a la clase Colaboradores
            Dim F As New frmColaboradores
            F.Show(Me)

            ' The current row's Código is written into the opened form's txtCodigo after the form
            ' is shown.
            F.txtCodigo.Text = Grid.CurrentRow.DataBoundItem("Código").ToString

        End If


    End Sub

    Private Sub Grid_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles Grid.ColumnWidthChanged

        If Grid.Tag <> "" Then Exit Sub

        For i = 0 To Grid.Columns.Count - 1
            ' Every column's width is saved on any single change, keyed by form name, grid name
            ' and column name.
            SaveSetting(Me.Name, Grid.Name, Grid.Columns(i).Name, Grid.Columns(i).Width.ToString)
        Next

    End Sub

    Private Sub Grid_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles Grid.DataBindingComplete

        ' Restoring widths fires ColumnWidthChanged, so the flag stops those events from saving
        ' again. A column with no stored width gets 100.
        Grid.Tag = "."

        For i = 0 To Grid.Columns.Count - 1
            Grid.Columns(i).Width = GetSetting(Me.Name, Grid.Name, Grid.Columns(i).Name, "100")
        Next

        Grid.Tag = ""

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnSalir.Click

        If btnEditar.Tag <> "" Then

            DialogResult = Windows.Forms.DialogResult.OK
            Me.Hide()
        Else

            Me.Close()
        End If

    End Sub

    Private Sub frmColaboradoresBuscador_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        txtTexto.Focus()

    End Sub

    Private Sub Grid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellContentClick

    End Sub

    Private Sub TreeC_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeC.AfterSelect

        ' Group nodes get no Tag in MostrarTree; only collaborator nodes carry a code to look up
        ' in the grid.
        If NoNulos(TreeC.SelectedNode.Tag) = "" Then Exit Sub
        Dim Tag As String
        Tag = TreeC.SelectedNode.Tag

        ' Each row whose Código equals the code is selected and becomes current, so with
        ' duplicates the last match stays current.
        For i = 0 To Me.Grid.Rows.Count - 1
            If Me.Grid.Rows(i).Cells("Código").Value = Tag Then
                Grid.Rows(i).Selected = True
                Grid.CurrentCell = Me.Grid.Rows(i).Cells("Código")
            End If
        Next


    End Sub

    Private Sub frmColaboradoresBuscador_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        LeerColaboradores()

    End Sub
End Class

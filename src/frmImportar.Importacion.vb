Imports NorviNor.CRM.DAO

Partial Public Class frmImportar

    ''' <summary>The grid value of row l for address mapping o (as GetStringValueP does for persons).</summary>
    Private Function GetStringValue(ByRef l As Long, ByRef o As Integer) As String
        ' Out-of-range row or mapping indexes give Nothing instead of throwing.
        If l > Grid.Rows.Count - 1 Then Return Nothing
        If o > rcD.Rows.Count - 1 Then Return Nothing
        Dim val As String = NoNulos(Grid.Rows(l).DataBoundItem(rcD.Rows(o).Item("Origen")))
        ' Each non-empty value of a NoSiExiste mapping adds an "Origen=value" condition to
        ' vCamposWhere, joined by AND. Two flagged columns give "A=… AND B=…". This function only
        ' appends to the clause and never clears it.
        If val <> "" AndAlso NoNulosBool(rcD.Rows(o).Item("NoSiExiste")) Then
            If vCamposWhere.Length > 0 Then vCamposWhere += " AND "
            vCamposWhere += rcD.Rows(o).Item("Origen") + "=" + preTexto(val)
        End If
        Return val
    End Function

    Private Function HayEnArray(arr As String(), valor As String) As Boolean
        Return Array.IndexOf(arr, valor) >= 0
    End Function

    Private Sub Contador(i As Long, total As Long)
        ' lblEstado.Tag keeps the base text from InicioEspera, so the counter replaces the
        ' previous one instead of piling up, as in "Importando (3 de 10)". Refresh is needed
        ' because the import loop blocks repainting.
        lblEstado.Text = lblEstado.Tag & " (" & i & " de " & total & ")"
        lblEstado.Refresh()
    End Sub

    Private Sub CargarCampanas()
        With cboCampana
            .DataSource = CampanasconN(False, False)
            .DisplayMember = "Descripcion"
            .ValueMember = "Codigo"
            ' With no campaign selected, CargarListas and CargarOperadores exit until the user
            ' picks one.
            .SelectedIndex = -1
        End With
    End Sub

    Private Sub CargarListas()
        If IsNothing(cboCampana.SelectedValue) Then Exit Sub
        With cboLista
            .DataSource = ListasconN(cboCampana.SelectedValue.ToString, False)
            .DisplayMember = "Descripcion"
            .ValueMember = "Codigo"
            .SelectedIndex = -1
        End With
    End Sub

    Private Sub CargarOperadores()
        If IsNothing(cboCampana.SelectedValue) Then Exit Sub
        With cboOperador
            .DataSource = OperadoresconN(cboCampana.SelectedValue.ToString, True)
            .DisplayMember = "Nombre"
            .ValueMember = "Codigo"
            .SelectedIndex = -1
        End With
    End Sub

    Private Sub CargarPlantillas()
        With cboPlantilla
            .DisplayMember = "Plantilla"
            .ValueMember = "Plantilla"
            .DataSource = SqlTabla("SELECT DISTINCT Plantilla FROM Importaciones ORDER BY Plantilla")
        End With
    End Sub

    ''' <summary>The four case-file check boxes take the case files (questionnaires) that the templates map.</summary>
    Private Sub CargarCampos()
        Dim dt = SqlTabla("SELECT DISTINCT Expediente FROM Importaciones WHERE ISNULL(Expediente,'')<>'' ORDER BY Expediente")
        Dim chks = {chkE1, chkE2, chkE3, chkE4}
        ' Only the first four case files in alphabetical order get a check box. With fewer, the
        ' remaining boxes keep their Tag, and btnImportar skips any box whose Tag is empty.
        For n = 0 To Math.Min(dt.Rows.Count, 4) - 1
            chks(n).Tag = NoNulos(dt.Rows(n)(0))
            chks(n).Text = NoNulos(dt.Rows(n)(0))
        Next
    End Sub

    ''' <summary>
    ''' The template's rows (rcC) and its person key: ListaP holds the person columns that identify an existing person,
    ''' vSqExisteP the WHERE with '{k}' standing for the value of ListaP item k.
    ''' </summary>
    Private Sub CargarCorrespondenciaContactos()
        ' An empty template matches every row of Importaciones through @p=''.
        rcC = SqlTabla("SELECT * FROM Importaciones WHERE Plantilla=@p OR @p=''", Prm("@p", NoNulos(cboPlantilla.SelectedValue)))
        ListaP.Items.Clear()
        vSqExisteP = ""
        For Each r As DataRow In rcC.Rows
            If NoNulos(r("Tipo")).StartsWith("P") AndAlso NoNulosBool(r("NoSiExiste")) Then
                ' The placeholder number is read before Add, so '{k}' matches ListaP item k. Two
                ' flagged person rows with destinations A and B give "WHERE A='{0}' AND B='{1}'".
                vSqExisteP &= If(vSqExisteP = "", "WHERE ", " AND ") & NoNulos(r("Destino")) & "='{" & ListaP.Items.Count & "}'"
                ListaP.Items.Add(NoNulos(r("Origen")))
            End If
        Next
    End Sub

    ''' <summary>GridC shows the mapping of case file n (its check box's Tag): header fields (E) and answers (EL).</summary>
    Private Sub CargarCorrespondenciaExpedientes(n As Integer)
        ' n runs from 1 to 4 and picks chkE1 to chkE4.
        Dim chk = {chkE1, chkE2, chkE3, chkE4}(n - 1)
        GridC.DataSource = SqlTabla("SELECT Expediente AS Cuestionario, Tipo, Destino, TipoCampo AS Campo, Origen, NoSiExiste FROM Importaciones WHERE (Plantilla=@p OR @p='') AND Expediente=@e",
                                    Prm("@p", NoNulos(cboPlantilla.SelectedValue)), Prm("@e", NoNulos(chk.Tag)))
    End Sub

    ''' <summary>
    ''' Imports every row of the file: the contact (found by the columns flagged NoSiExiste, updated when chkActualizar is
    ''' checked, else added) into Clientes, Potenciales or Contactos, then into the chosen campaign list (marked Robinson when
    ''' a phone is in the Robinson list), its addresses, persons and case files.
    ''' </summary>
    Private Sub btnImportar_Click(sender As Object, e As EventArgs) Handles btnImportar.Click
        ' The client box wins over the potential box. With neither checked, rows go to Contactos
        ' with type T.
        Dim tabla = If(chkClte.Checked, "Clientes", If(chkPotencial.Checked, "Potenciales", "Contactos"))
        vContactoTipo = If(chkClte.Checked, "C", If(chkPotencial.Checked, "P", "T"))
        If IsNothing(rcC) OrElse rcC.Columns.Count = 0 Then CargarCorrespondenciaContactos()
        Dim camp = NoNulos(cboCampana.SelectedValue), lista = NoNulos(cboLista.SelectedValue), oper = NoNulos(cboOperador.SelectedValue)
        Dim nNuevos, nExisten, nRobinson As Long
        InicioEspera("Importando")
        Try
            For l As Long = 0 To Grid.Rows.Count - 1
                If Grid.Rows(l).IsNewRow Then Continue For
                Contador(l + 1, Grid.Rows.Count)
                Dim campos As New Dictionary(Of String, Object), xs As New Dictionary(Of String, String)
                ' The X values are reset for each row so one row's values never carry into the
                ' next.
                vValorX0 = "" : vValorX1 = "" : vValorX2 = "" : vValorX3 = "" : vValorX4 = "" : vValorX5 = "" : vValorX6 = "" : vValorX7 = ""
                For Each col As DataGridViewColumn In Grid.Columns
                    Dim m = rcC.Select("Origen='" & col.Name.Replace("'", "''") & "'")
                    ' A column counts only when its Tag names a destination field and a
                    ' non-case-file mapping row has it as Origen. Only the first matching mapping
                    ' row is used, and quotes are doubled for the Select filter.
                    If NoNulos(col.Tag) = "" OrElse m.Length = 0 OrElse NoNulos(m(0)("Expediente")) <> "" Then Continue For
                    Dim t = NoNulos(m(0)("Tipo")), v = NoNulos(Grid.Rows(l).DataBoundItem(col.Name))
                    ' Address, person and NI mappings are not stored in the contact table.
                    If t.StartsWith("D") Or t.StartsWith("P") Or t.StartsWith("NI") Then Continue For
                    ' An X type, such as X3, remembers its destination field and stores the raw
                    ' value in the private field vValorX3. A type without such a field makes
                    ' GetField return Nothing, and the import stops in the Catch.
                    If t.StartsWith("X") Then xs(t) = NoNulos(col.Tag) : Me.GetType().GetField("vValor" & t, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(Me, v)
                    If v <> "" Then campos(NoNulos(col.Tag)) = v
                Next
                CompruebaValoresX()
                For Each x In xs
                    campos(x.Value) = Me.GetType().GetField("vValor" & x.Key, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Me)
                Next
                ' Missing phone fields become "", and these four values feed the Robinson check
                ' below.
                tel1 = NoNulos(If(campos.ContainsKey("Telefono1"), campos("Telefono1"), "")) : tel2 = NoNulos(If(campos.ContainsKey("Telefono2"), campos("Telefono2"), ""))
                tel3 = NoNulos(If(campos.ContainsKey("Movil"), campos("Movil"), "")) : tel4 = NoNulos(If(campos.ContainsKey("Fax"), campos("Fax"), ""))
                ' Existing contact: same values in the columns flagged NoSiExiste (ListaC).
                Dim prms As New List(Of SqlClient.SqlParameter), w As String = ""
                For Each o As String In ListaC.Items
                    Dim k = NoNulos(Grid.Columns(o).Tag)
                    ' Each ListaC column becomes a parameterized equality on its mapped field. Two
                    ' columns give "[F1]=@k0 AND [F2]=@k1".
                    w &= If(w = "", "", " AND ") & "[" & k & "]=@k" & prms.Count
                    prms.Add(Prm("@k" & prms.Count, NoNulos(Grid.Rows(l).DataBoundItem(o))))
                Next
                ' With no key columns, every row counts as new. When several contacts match, the
                ' lowest ID is used.
                vContactoID = If(w = "", 0, NoNulosN(SqlEscalar("SELECT TOP 1 ID FROM " & tabla & " WHERE " & w & " ORDER BY ID", prms.ToArray())))
                ' The parameters @v0, @v1… follow the dictionary's order, the same order the
                ' INSERT and UPDATE use for its keys, so names and values line up.
                Dim vals = campos.Select(Function(c, i) Prm("@v" & i, c.Value)).ToArray()
                If vContactoID = 0 Then
                    ' Contact tables number their rows themselves (ID is the next after the highest, as the card does).
                    vContactoID = NoNulosN(SqlEscalar("SELECT ISNULL(MAX(ID),0)+1 FROM " & tabla))
                    SqlEjecuta("INSERT INTO " & tabla & " (ID" & String.Concat(campos.Keys.Select(Function(c) ",[" & c & "]")) & ") VALUES (" & vContactoID &
                               String.Concat(vals.Select(Function(p) "," & p.ParameterName)) & ")", vals)
                    nNuevos += 1
                Else
                    nExisten += 1
                    ' Existing contacts are only counted unless chkActualizar is checked and there
                    ' is something to set.
                    If chkActualizar.Checked And campos.Count > 0 Then SqlEjecuta("UPDATE " & tabla & " SET " & String.Join(",", campos.Keys.Select(Function(c, i) "[" & c & "]=@v" & i)) & " WHERE ID=" & vContactoID, vals)
                End If
                Dim idLista As Long = 0
                ' Without both a campaign and a list, idLista stays 0, and case files receive 0.
                If camp <> "" And lista <> "" Then
                    ' The same call serves as the presence test (0 when absent) and, once the
                    ' contact is there, returns the ListaTrabajo Id used for the Robinson flag and
                    ' the case files.
                    If DAOListasTrabajo.ExistContactoAtCampanaLista(camp, lista, vContactoTipo, vContactoID) = 0 Then DAOListasTrabajo.InsertNewContactoFromContactoIdAndContactoTipo(vContactoTipo, vContactoID, camp, lista, oper, "", "", "Importado")
                    idLista = DAOListasTrabajo.ExistContactoAtCampanaLista(camp, lista, vContactoTipo, vContactoID)
                    ' If any of the four phones is in the Robinson list, the entry is marked.
                    ' nRobinson counts contacts, not phones.
                    If {tel1, tel2, tel3, tel4}.Any(Function(t) BC.BCRobinson.IsTelefonoRobinson(t, "")) Then
                        SqlEjecuta("UPDATE ListaTrabajo SET Robinson=1 WHERE Id=@id", Prm("@id", idLista)) : nRobinson += 1
                    End If
                End If
                If chkDirecciones.Checked And vHayDirecciones Then ProcesaDirecciones(vContactoTipo, vContactoID, l)
                If chkPersonas.Checked And vHayPersonas Then ProcesaPersonas(vContactoTipo, vContactoID, l)
                For Each chk In {chkE1, chkE2, chkE3, chkE4}
                    If chk.Checked And NoNulos(chk.Tag) <> "" Then ProcesaExpediente(CStr(chk.Tag), l, idLista)
                Next
            Next
            FinalEspera()
            MsgBox(String.Format("Importación terminada: {0} nuevos, {1} ya existían, {2} en lista Robinson", nNuevos, nExisten, nRobinson), MsgBoxStyle.Information)
        Catch ex As Exception
            FinalEspera()
            ' An error stops the import at the failing row. Rows written before it stay saved, and
            ' the totals are not shown.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
End Class

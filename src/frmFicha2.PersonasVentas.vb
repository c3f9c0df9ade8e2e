Imports System.Net.Mail

Partial Public Class frmFicha2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' btnNuevoCon.Tag picks the save path. "N" inserts a new person for the current contact. Any
    ''' other non-empty value is taken as the person's ID and that row is updated. An empty Tag
    ''' hands the save to GrabarRegistro. All three paths then reload the contact list and, when the
    ''' Robinson box is checked, send the person's phones and email to BC.BCRobinson.
    ''' </summary>
    Private Sub btnGrabarCon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGrabarCon.Click
        Dim vSql As String
        ' "N" marks a person still being created, so no ID exists yet and an INSERT is built.
        If btnNuevoCon.Tag = "N" Then
            vSql = "INSERT INTO Personas ("
            vSql &= "ContactoID,"
            vSql &= "ContactoTipo,"
            vSql &= "Cargo,"
            vSql &= "Nombre,"
            vSql &= "Tratamiento,"
            vSql &= "NombreP,"
            vSql &= "D1,"
            vSql &= "D2,"
            vSql &= "D3,"
            vSql &= "D4,"
            vSql &= "D5,"
            vSql &= "Telefono1,"
            vSql &= "Extension,"
            vSql &= "Telefono2,"
            vSql &= "Movil,"
            vSql &= "Fax,"
            vSql &= "NIF,"
            vSql &= "Nacimiento,"
            vSql &= "Email,"
            vSql &= "AfiliacionSS,"
            vSql &= "GrupoCotizacion,"
            vSql &= "CampoLibre,"
            vSql &= "Robinson,"
            vSql &= "Emails,"
            vSql &= "SMSs,"
            vSql &= "Faxes,"
            ' The VALUES list must keep the same order as the 27 columns named above. Adding or
            ' moving a column means changing both lists in step, or values land in the wrong
            ' fields.
            vSql &= "LOPD) VALUES ("
            ' ContactoID and ContactoTipo tie the new person to the record open in the form. They
            ' are set only on insert, and the UPDATE below never changes them.
            vSql &= fsqEntero(ContactoID) & ","
            vSql &= preTexto(ContactoTipo) & ","
            vSql &= preTexto(cboCargoC.SelectedValue) & ","
            vSql &= preTexto(txtNombreC.Text) & ","
            vSql &= preTexto(cboTratamientoC.SelectedValue) & ","
            vSql &= preTexto(txtNombrePC.Text) & ","
            vSql &= preTexto(txtC1.Text) & ","
            vSql &= preTexto(txtC2.Text) & ","
            vSql &= preTexto(txtC3.Text) & ","
            vSql &= preTexto(txtC4.Text) & ","
            vSql &= preTexto(txtC5.Text) & ","
            vSql &= preTexto(txtT1C.Text) & ","
            vSql &= preTexto(txtExtension.Text) & ","
            vSql &= preTexto(txtT2C.Text) & ","
            vSql &= preTexto(txtTMC.Text) & ","
            vSql &= preTexto(txtFaxC.Text) & ","
            vSql &= preTexto(txtNIFC.Text) & ","
            ' FecSql turns the typed birth date into the SQL date text. The same call is used for
            ' the update.
            vSql &= FecSql(FecNacC.Text) & ","
            vSql &= preTexto(txtEmailC.Text) & ","
            vSql &= preTexto(txtAfiliacion.Text) & ","
            vSql &= preTexto(txtGrupoCotizacion.Text) & ","
            vSql &= preTexto(txtPerCampoLibre.Text) & ","
            ' Concatenating a CheckState writes its numeric value, so Unchecked stores 0, Checked
            ' stores 1 and Indeterminate stores 2.
            vSql &= chkRobinsonC.CheckState & ","
            vSql &= chkEmailC.CheckState & ","
            vSql &= chkSMSC.CheckState & ","
            vSql &= chkFaxC.CheckState & ","
            vSql &= chkLOPDC.CheckState & ")"
            InsertaBD(vSql)

        ElseIf btnNuevoCon.Tag <> "" Then
            ' The update rewrites every editable field from the form, so any field left blank in
            ' the panel is saved as blank.
            vSql = "UPDATE Personas SET "
            vSql &= "Cargo=" & preTexto(cboCargoC.SelectedValue) & ","
            vSql &= "Nombre=" & preTexto(txtNombreC.Text) & ","
            vSql &= "Tratamiento=" & preTexto(cboTratamientoC.SelectedValue) & ","
            vSql &= "NombreP=" & preTexto(txtNombrePC.Text) & ","
            vSql &= "D1=" & preTexto(txtC1.Text) & ","
            vSql &= "D2=" & preTexto(txtC2.Text) & ","
            vSql &= "D3=" & preTexto(txtC3.Text) & ","
            vSql &= "D4=" & preTexto(txtC4.Text) & ","
            vSql &= "D5=" & preTexto(txtC5.Text) & ","
            vSql &= "Telefono1=" & preTexto(txtT1C.Text) & ","
            vSql &= "Extension=" & preTexto(txtExtension.Text) & ","
            vSql &= "Telefono2=" & preTexto(txtT2C.Text) & ","
            vSql &= "Movil=" & preTexto(txtTMC.Text) & ","
            vSql &= "Fax=" & preTexto(txtFaxC.Text) & ","
            vSql &= "NIF=" & preTexto(txtNIFC.Text) & ","
            vSql &= "Nacimiento=" & FecSql(FecNacC.Text) & ","
            vSql &= "Email=" & preTexto(txtEmailC.Text) & ","
            vSql &= "AfiliacionSS=" & preTexto(txtAfiliacion.Text) & ","
            vSql &= "GrupoCotizacion=" & preTexto(txtGrupoCotizacion.Text) & ","
            vSql &= "CampoLibre=" & preTexto(txtPerCampoLibre.Text) & ","
            vSql &= "Robinson=" & chkRobinsonC.CheckState & ","
            vSql &= "Emails=" & chkEmailC.CheckState & ","
            vSql &= "SMSs=" & chkSMSC.CheckState & ","
            vSql &= "Faxes=" & chkFaxC.CheckState & ","
            vSql &= "LOPD=" & chkLOPDC.CheckState & " "
            ' Here the Tag holds the ID copied from the selected tree node by TreeCon_AfterSelect,
            ' and it is appended unquoted as a number.
            vSql &= "WHERE ID=" & btnNuevoCon.Tag
            EjecutaBD(vSql, False)
        Else
            GrabarRegistro()
        End If
        ' The list is reloaded after whichever path ran, so the tree shows the saved data.
        CargarLosContactos()
        ' The Robinson entry is built from the form fields, not from the saved row. Its ContactoID
        ' is whatever btnNuevoCon.Tag holds at this point, and its type is always "P".
        If chkRobinsonC.Checked Then
            Dim vRobinson As New Robinson
            With vRobinson
                .TELEFONO1 = txtT1C.Text
                .TELEFONO2 = txtT2C.Text
                .TELEFONO3 = txtTMC.Text
                .TELEFONO4 = txtFaxC.Text
                .Email = txtEmailC.Text
                .ContactoTipo = "P"
                .ContactoID = btnNuevoCon.Tag
                .Sectores = vvvCampanaSector
                .Campana = vvvUsuCampana
                .Lista = vvvUsuLista
                .Operador = vvvUsu
            End With
            BC.BCRobinson.InsertIfNotExists(vRobinson)
        End If

    End Sub

    ''' <summary>
    ''' The confirmation is asked before the Tag is checked. With an empty Tag the user still
    ''' confirms, nothing is deleted and the list is only reloaded.
    ''' </summary>
    Private Sub btnBorrarCon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBorrarCon.Click

        If MsgBox("Va a Borrar la Persona Seleccionada " & vbCrLf & vbCrLf & "¿ Seguro ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "ATENCIÓN") = MsgBoxResult.No Then
            Exit Sub
        End If
        If btnNuevoCon.Tag <> "" Then
            ' Only the row in Personas whose ID is in btnNuevoCon.Tag is deleted.
            Dim vSql As String = "delete from Personas where id=" & btnNuevoCon.Tag.ToString
            EjecutaBD(vSql, False)
        End If

        CargarLosContactos()
    End Sub
    ''' <summary>
    ''' One handler serves all the person text boxes. It paints the box with vvvColorF and selects
    ''' its text, so typing replaces the old value. sender is late-bound, so it must be a control
    ''' that has BackColor and SelectAll.
    ''' </summary>
    Private Sub txtNombreC_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNombreC.GotFocus, txtNombrePC.GotFocus, txtT1C.GotFocus, txtExtension.GotFocus, txtT2C.GotFocus, txtTMC.GotFocus, txtFaxC.GotFocus, txtNIFC.GotFocus, txtAfiliacion.GotFocus, txtGrupoCotizacion.GotFocus, txtC1.GotFocus, txtC2.GotFocus, txtC3.GotFocus, txtC4.GotFocus, txtC5.GotFocus, txtPerCampoLibre.GotFocus, txtEmailC.GotFocus
        sender.backcolor = vvvColorF
        sender.selectall()
    End Sub
    ''' <summary>
    ''' Enter moves forward along a fixed ring: Nombre, Email, NombreP, the phones, Fax, NIF, the
    ''' birth date, Afiliacion, GrupoCotizacion, C1 to C5, CampoLibre, then back to Nombre. Up moves
    ''' back, but not always to the exact previous box: from T2 it goes to T1, and from NIF it goes
    ''' to TMC. Up from txtNombreC leaves the panel for txt_Nombre. Any other key is ignored here.
    ''' </summary>
    Private Sub txtC1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNombreC.KeyDown, txtNombrePC.KeyDown, txtT1C.KeyDown, txtExtension.KeyDown, txtT2C.KeyDown, txtTMC.KeyDown, txtFaxC.KeyDown, txtNIFC.KeyDown, txtAfiliacion.KeyDown, txtGrupoCotizacion.KeyDown, txtC1.KeyDown, txtC2.KeyDown, txtC3.KeyDown, txtC4.KeyDown, txtC5.KeyDown, txtPerCampoLibre.KeyDown, txtEmailC.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                Select Case sender.name
                    Case txtNombreC.Name
                        txtEmailC.Focus()
                    Case txtEmailC.Name
                        txtNombrePC.Focus()
                    Case txtNombrePC.Name
                        txtT1C.Focus()
                    Case txtT1C.Name
                        txtExtension.Focus()
                    Case txtExtension.Name
                        txtT2C.Focus()
                    Case txtT2C.Name
                        txtTMC.Focus()
                    Case txtTMC.Name
                        txtFaxC.Focus()
                    Case txtFaxC.Name
                        txtNIFC.Focus()
                    Case txtNIFC.Name
                        ' The birth date is not a box in this shared list. Its own KeyDown handler
                        ' continues the ring from there.
                        FecNacC.Focus()
                    Case txtC1.Name
                        txtC2.Focus()
                    Case txtC2.Name
                        txtC3.Focus()
                    Case txtC3.Name
                        txtC4.Focus()
                    Case txtC4.Name
                        txtC5.Focus()
                    Case txtC5.Name
                        txtPerCampoLibre.Focus()
                    Case txtAfiliacion.Name
                        txtGrupoCotizacion.Focus()
                    Case txtGrupoCotizacion.Name
                        txtC1.Focus()
                    Case txtPerCampoLibre.Name
                        txtNombreC.Focus()
                End Select
            Case Keys.Up
                Select Case sender.name
                    Case txtNombreC.Name
                        txt_Nombre.Focus()
                    Case txtEmailC.Name
                        txtNombreC.Focus()
                    Case txtNombrePC.Name
                        txtEmailC.Focus()
                    Case txtT1C.Name
                        txtNombrePC.Focus()
                    Case txtExtension.Name
                        txtT1C.Focus()
                    Case txtT2C.Name
                        txtT1C.Focus()
                    Case txtTMC.Name
                        txtT2C.Focus()
                    Case txtFaxC.Name
                        txtTMC.Focus()
                    Case txtNIFC.Name
                        txtTMC.Focus()
                    Case txtC1.Name
                        txtNIFC.Focus()
                    Case txtC2.Name
                        txtC1.Focus()
                    Case txtC3.Name
                        txtC2.Focus()
                    Case txtC4.Name
                        txtC3.Focus()
                    Case txtC5.Name
                        txtC4.Focus()
                    Case txtPerCampoLibre.Name
                        txtC5.Focus()
                    Case txtAfiliacion.Name
                        txtNIFC.Focus()
                    Case txtGrupoCotizacion.Name
                        FecNacC.Focus()

                End Select
        End Select
    End Sub
    ''' <summary>
    ''' On leaving, each box gets vvvColorE back except the NIF box. That box is passed to
    ''' ValidateTextBoxCIForNIF instead, which takes charge of it.
    ''' </summary>
    Private Sub txtC1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNIFC.LostFocus, txtC1.LostFocus, txtC2.LostFocus, txtC3.LostFocus, txtC4.LostFocus, txtC5.LostFocus, txtPerCampoLibre.LostFocus, txtEmailC.LostFocus, txtNombreC.LostFocus, txtNombrePC.LostFocus, txtT1C.LostFocus, txtExtension.LostFocus, txtT2C.LostFocus, txtTMC.LostFocus, txtFaxC.LostFocus, txtAfiliacion.LostFocus, txtGrupoCotizacion.LostFocus
        If sender.NAME = txtNIFC.Name Then
            ValidateTextBoxCIForNIF(txtNIFC)
        Else
            sender.backcolor = vvvColorE
        End If
    End Sub
    ''' <summary>
    ''' The birth-date control has its own GotFocus, KeyDown and LostFocus handlers with the same
    ''' colours. Its KeyDown links it to Afiliacion with Enter and to Fax with Up.
    ''' </summary>
    Private Sub FecNacC_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles FecNacC.GotFocus
        sender.backcolor = vvvColorF
        sender.selectall()
    End Sub
    Private Sub FecNacC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FecNacC.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                txtAfiliacion.Focus()
            Case Keys.Up
                txtFaxC.Focus()
        End Select
    End Sub
    Private Sub FecNacC_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles FecNacC.LostFocus
        sender.backcolor = vvvColorE
    End Sub

    ''' <summary>
    ''' This opens the Cargos maintenance, passing the current selection or "" when none is chosen.
    ''' The list is reloaded before the returned code is selected, so a code just created can be
    ''' found. An empty return leaves the selection as it was.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        Dim C As New Mantenimientos.clsMantenimientos
        Dim vId As String = C.Mantenimiento3C("Cargos", vvvAplicacion, IIf(cboCargo.SelectedIndex >= 0, cboCargo.SelectedValue, ""))
        CargarCargos()
        Application.DoEvents()
        If vId <> "" Then
            cboCargo.SelectedValue = vId
        End If
        txtContacto.Focus()
    End Sub

    ''' <summary>
    ''' Same pattern as Button14, but for the person panel's cboCargoC. Focus then returns to the
    ''' person's name box.
    ''' </summary>
    Private Sub btnC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnC1.Click
        Dim C As New Mantenimientos.clsMantenimientos
        Dim vId As String = C.Mantenimiento3C("Cargos", vvvAplicacion, IIf(cboCargoC.SelectedIndex >= 0, cboCargoC.SelectedValue, ""))
        CargarCargos()
        Application.DoEvents()
        If vId <> "" Then
            cboCargoC.SelectedValue = vId
        End If
        txtNombreC.Focus()
    End Sub

    ''' <summary>
    ''' Same maintenance pattern for TiposT, filling the person's treatment combo.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Dim C As New Mantenimientos.clsMantenimientos
        Dim vId As String = C.Mantenimiento3C("TiposT", vvvAplicacion, IIf(cboTratamientoC.SelectedIndex >= 0, cboTratamientoC.SelectedValue, ""))
        CargarTiposT()
        Application.DoEvents()
        If vId <> "" Then
            cboTratamientoC.SelectedValue = vId
        End If
        txtNombrePC.Focus()
    End Sub

    ''' <summary>
    ''' A node Tag greater than zero is a person ID. The ID is stored as text in btnNuevoCon.Tag and
    ''' the panel is shown and loaded. Any other node hides the panel and clears the Tag, so save
    ''' and delete have no person to act on. vPersonaID is reset to 0 on every selection.
    ''' </summary>
    Private Sub TreeCon_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeCon.AfterSelect
        vPersonaID = 0
        If TreeCon.SelectedNode.Tag > 0 Then
            PanelContacto.Visible = True
            chkRobinsonC.Visible = True
            btnNuevoCon.Tag = TreeCon.SelectedNode.Tag.ToString
            btnGrabarCon.Visible = True
            btnBorrarCon.Visible = True
            LeerContactoAdicional()
            txtNombreC.Focus()
        Else
            PanelContacto.Visible = False
            chkRobinsonC.Visible = False
            btnNuevoCon.Tag = ""
            btnGrabarCon.Visible = False
            btnBorrarCon.Visible = False
        End If
    End Sub

    Private Sub btnCoordenadas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCoordenadas.Click
        Using webBrowser1 As New WebBrowser()
        Dim vUrl As String
        If IsNumeric(txtLat.Text) And IsNumeric(txtLong.Text) Then
            vUrl = "https://www.google.es/maps/search//@" & txtLat.Text & "," & txtLong.Text
            Dim vUri As Uri = New Uri(vUrl)
            webBrowser1.Navigate(vUri, True)
        End If
        End Using
    End Sub

    ''' <summary>
    ''' Checking stamps the current user into the label and its Tag, and today's date as dd/MM/yyyy.
    ''' Unchecking clears the date, the reason combo and the Tag, so no old blocking data is left
    ''' behind.
    ''' </summary>
    Private Sub chkBloqueado_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBloqueado.CheckedChanged
        If chkBloqueado.Checked Then
            lblBloqueo.Text = "Bloqueo (" & vvvUsu & ")"
            lblBloqueo.BackColor = Color.Red
            FechaBloqueo.Text = Format(Now, "dd/MM/yyyy")
            lblBloqueo.Tag = vvvUsu
        Else
            lblBloqueo.Text = "Bloqueo (NO)"
            lblBloqueo.BackColor = Color.Silver
            FechaBloqueo.Text = ""
            cboMotivoBloq.SelectedIndex = -1
            lblBloqueo.Tag = ""
        End If
    End Sub
    Private Sub btnBuscarHVentas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscarHVentas.Click
        LeerVentas()
    End Sub

    ''' <summary>
    ''' The sales history is read from RESERVAS, joined to articles, VAT types, action types and
    ''' VENTAS. Each optional filter is added only when its box holds usable text. The contact
    ''' condition is always added, so only the open contact's lines are listed.
    ''' </summary>
    Private Sub LeerVentas()
        Dim vSql As String = "select t0.id as [ID],t0.Fecha,"
        vSql += "t0.PedidoSR as [SR], t0.PedidoNR as [Nº Pedido],"
        vSql += "t0.Articulo as [Código], "
        vSql += "t1.Descripcion as [Descripción],"
        vSql += "isnull(t0.CantidadV,0) as [Cantidad], "
        vSql += "isnull(t0.VentaMinima,0) as [Mínimo],"
        vSql += "isnull(t0.Coste,0) as [Coste],"
        vSql += "isnull(t0.Venta,0) as [Venta], "
        vSql += "t0.descuento as [Descuento],"
        vSql += "isnull(t0.CantidadB,0) as [C Bonif],"
        ' CTotal is sold plus bonus quantity, with nulls as 0. For example, 10 sold and 2 bonus
        ' give 12.
        vSql += " (isnull(t0.CantidadV,0)+isnull(t0.CantidadB,0)) as [CTotal],"
        vSql += "isnull(t0.pdto,0) as [pdto],"
        vSql += "isnull(T0.idto,0)  as [I DTO.],"
        vSql += " isnull(t0.Total,0) as [Importe], "
        vSql += "t0.Modulo as [Módulo], "
        vSql += "t0.Lote as [Lote], "
        vSql += "t0.TipoUni as [TU], "
        vSql += "t0.UniCaja as [UC], "
        vSql += "Ve.Mayorista "
        vSql += " FROM ((RESERVAS AS T0 LEFT JOIN ARTICULOS AS T1 ON T0.ARTICULO=T1.CODIGO)  "
        vSql += " left join TiposIVA as ti on t1.TipoIva=ti.codigo) "
        vSql += " left join AccionesTipo as ta on t0.Accion=ta.codigo  "
        vSql += " LEFT JOIN VENTAS VE ON t0.PEDIDOSR=VE.PEDIDOSR AND t0.PEDIDONR=VE.PEDIDONR "
        ' Lines with a null or zero order number are left out. This also starts the WHERE clause,
        ' so every later filter can begin with " and".
        vSql += " Where isnull(t0.PedidoNr,0)<>0 "
        ' The date filter applies only when the combo text parses as a date. The order number is
        ' used only when it is numeric, because it goes into the SQL unquoted.
        If IsDate(cboFecHV.Text) Then
            vSql &= " and fecha=" & FecSql(cboFecHV.Text)
        End If
        If cboSrHV.Text <> "" Then
            vSql &= " and t0.PedidoSr='" & Replace(cboSrHV.Text, "'", "''") & "'"
        End If
        If IsNumeric(cboNRHV.Text) Then
            vSql &= " and t0.PedidoNr=" & cboNRHV.Text
        End If
        ' The code and description filters match anywhere in the text. For example, "ab" finds
        ' "xaby". Single quotes are doubled so the text stays inside the literal.
        If txtfiltroCodHV.Text <> "" Then
            vSql &= " and t0.Articulo like '%" & Replace(txtfiltroCodHV.Text, "'", "''") & "%'"
        End If
        If txtFiltroHV.Text <> "" Then
            vSql &= " and t1.descripcion like '%" & Replace(txtFiltroHV.Text, "'", "''") & "%' "
        End If

        vSql &= " and t0.ContactoID=" & vContactoID.ToString
        vSql &= " and t0.ContactoTipo=" & preTexto(vContactoTipo)
        vSql &= " ORDER BY T1.Orden,t0.articulo"

        ' The Tag is "." while the data source is replaced and "" after it, so other code reading
        ' this Tag can tell a reload is in progress.
        GridHV.Tag = "."
        GridHV.DataSource = ObtenerDatos(vSql)
        ' With no rows, the column setup is skipped and the grid's visibility is left as it was.
        If GridHV.RowCount > 0 Then
            DimensionarHV()
            GridHV.Columns("ID").Visible = False
            GridHV.Columns("Mayorista").Visible = False
            ' The loop starts at 1, so column 0 (the hidden ID) keeps its default style. Importe
            ' and CTotal are read-only, Cantidad is the only editable column, and every other
            ' column is read-only too.
            For I = 1 To GridHV.Columns.Count - 1
                If GridHV.Columns(I).Name <> "Descripción" Then
                    GridHV.Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                Else
                    GridHV.Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                End If
                If GridHV.Columns(I).Name = "Importe" Or GridHV.Columns(I).Name = "CTotal" Then
                    GridHV.Columns(I).DefaultCellStyle.BackColor = Color.WhiteSmoke
                    GridHV.Columns(I).ReadOnly = True
                Else
                    If GridHV.Columns(I).Name = "Cantidad" Then
                        GridHV.Columns(I).DefaultCellStyle.BackColor = Color.White
                        GridHV.Columns(I).ReadOnly = False
                    Else
                        GridHV.Columns(I).DefaultCellStyle.BackColor = Color.WhiteSmoke
                        GridHV.Columns(I).ReadOnly = True
                    End If
                End If
            Next
            ' "c2" shows currency with two decimals in the current culture. "n0" shows a whole
            ' number with group separators.
            GridHV.Columns("Coste").DefaultCellStyle.Format = "c2"
            GridHV.Columns("Venta").DefaultCellStyle.Format = "c2"
            GridHV.Columns("I DTO.").DefaultCellStyle.Format = "c2"
            GridHV.Columns("Importe").DefaultCellStyle.Format = "c2"
            GridHV.Columns("Mínimo").DefaultCellStyle.Format = "n0"

            GridHV.Visible = True

        End If
        GridHV.Tag = ""
    End Sub
    ''' <summary>
    ''' The filter table above the grid is sized to match the grid. Its first five columns copy the
    ''' widths of Fecha, SR, Nº Pedido, Código and Descripción, and two more columns are fixed at
    ''' 50. For example, widths 80, 40, 70, 90 and 250 give a table width of 530 + 100 = 630. The
    ''' table is hidden while it is resized and shown again afterwards.
    ''' </summary>
    Private Sub DimensionarHV()
        tblHV.Visible = False
        tblHV.Width = GridHV.Columns("Fecha").Width + GridHV.Columns("SR").Width + GridHV.Columns("Nº Pedido").Width + GridHV.Columns("Código").Width + GridHV.Columns("Descripción").Width + 100
        tblHV.ColumnStyles(0).Width = GridHV.Columns("Fecha").Width
        tblHV.ColumnStyles(1).Width = GridHV.Columns("SR").Width
        tblHV.ColumnStyles(2).Width = GridHV.Columns("Nº Pedido").Width
        tblHV.ColumnStyles(3).Width = GridHV.Columns("Código").Width
        tblHV.ColumnStyles(4).Width = GridHV.Columns("Descripción").Width
        tblHV.ColumnStyles(5).Width = 50
        tblHV.ColumnStyles(6).Width = 50
        tblHV.Visible = True
    End Sub
End Class

' Maintains collaborator records on a form: it steps through the rows of rcPuntero, fills the
' lookup combos, moves focus between text boxes from the keyboard, and fills related fields from
' lookups. The navigation buttons change Puntero, Posiciona clamps it into the row range and turns
' it into vColaboradorID, and LeerRegistro("ID") then loads that record; when txtCodigo is set
' directly, LeerRegistro("C") is used instead. While vvvAAutomatica is on, leaving a text box,
' editing the note or changing the inspector calls GrabarDatos, so edits are written without the
' save button. The six IBAN boxes are joined into lblIBAN and checked, and the bank part drives a
' lookup in Entidades. The settlement and account grids are filled by SQL filtered on the current
' code.
Imports NorviNor.CRM.BC
Imports NorviNor.CRM.DAO

Partial Public Class frmColaboradores
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the row count and the 1-based position, then loads the record under Puntero. A
    ''' negative Puntero leaves the form untouched. A Puntero past the end is pulled back to the
    ''' last row, so with 3 rows and Puntero 5 the record at index 2 is loaded, although lblRegistro
    ''' was already set to "6".
    ''' </summary>
    Private Sub MostrarPosicion()
        ' redefino el puntero y muestro datos sobre colaborador
        If Puntero < 0 Then Exit Sub

        lblNumCltes.Text = rcPuntero.Rows.Count

        If Puntero < 0 Then
            lblRegistro.Text = ""
            vColaboradorID = 0
        Else
            lblRegistro.Text = fsqEntero(Puntero + 1)
            If Puntero >= rcPuntero.Rows.Count Then Puntero = rcPuntero.Rows.Count - 1
            If Puntero >= 0 Then
                ' The row's ID is passed through NoNulosN and rounded, and the result becomes the
                ' key that LeerRegistro("ID") reads.
                vColaboradorID = Math.Round(NoNulosN(rcPuntero.Rows(Puntero)("ID")))
            Else
                vColaboradorID = 0
            End If
        End If
        LeerRegistro("ID")
    End Sub

    Private Sub CargarTratamientos()

        ' Cargar combo de Tratamientos 
        With cboTratamiento
            ' Each combo loader sets DisplayMember and ValueMember before DataSource, so the list
            ' binds to the intended columns. ResetText then clears any text left over from
            ' earlier.
            .DisplayMember = "Descripcion"
            .ValueMember = "Codigo"
            .DataSource = modAccesoDatos.TablaTratamientos()
            .ResetText()
            .Tag = "."
        End With
    End Sub

    Private Sub CargarZonas()

        ' Cargar combo de Zonas
        With cboZonas
            .DisplayMember = "Descripcion"
            .ValueMember = "Codigo"
            ' Zones are listed in the table's Orden column rather than alphabetically.
            .DataSource = ObtenerDatos("select Codigo,Descripcion from Zonas Order by Orden")
            .ResetText()
            .Tag = "."
        End With
    End Sub

    Private Sub CargarTiposVia()

        ' Cargar combo de tipos de vias
        With CboTipoVia
            .DisplayMember = "Des"
            .ValueMember = "Codigo"
            .DataSource = modAccesoDatos.TablaTiposVia("")
            .ResetText()
            .Tag = "."
        End With
    End Sub

    Private Sub CargarInspectores(ByVal tipo As String)
        ' Cargar combo de Inspectores
        ' Guardar el que haya seleccionado actualmente
        Dim i As String = ""
        ' The current selection is saved before rebinding because replacing DataSource changes the
        ' selected item. It is restored afterwards by value, which lets a just-created
        ' collaborator be selected once the list is reloaded.
        If Not IsNothing(cboInspector.SelectedValue) Then i = cboInspector.SelectedValue
        With cboInspector
            .DisplayMember = "Nombre"
            .ValueMember = "Codigo"
            .DataSource = modAccesoDatos.TablaColaboradores(tipo, "", "")
            .ResetText()
            .Tag = "."
            If Not i = "" Then
                .SelectedValue = i
            Else
                .SelectedValue = ""
            End If
        End With
    End Sub

    Private Sub CargarPerfiles()

        ' Cargar combo de Perfiles
        With cboPerfil
            .DisplayMember = "Descripcion"
            .ValueMember = "Codigo"
            ' The list of profiles depends on the logged-in user type: users whose type equals
            ' vvvPerfilEmpresa get PerfilesColaboradores, and everyone else gets
            ' PerfilesSinEmpresa.
            If vvvTipoUsuario = vvvPerfilEmpresa Then
                .DataSource = PerfilesColaboradores()
            Else
                .DataSource = PerfilesSinEmpresa()
            End If
            .ResetText()
            .Tag = "."
        End With
    End Sub

    Private Sub CargarCampanas()

        ' Cargar combo de campañas
        With cboCampana
            .DisplayMember = "Descripcion"
            .ValueMember = "Codigo"
            ' The campaign list depends on the code currently in txtCodigo and on the
            ' closed-campaigns checkbox, so it must be reloaded when either of them changes.
            .DataSource = CampanasColaboradores(txtCodigo.Text, chkCerradas.Checked)
            .ResetText()
            .Tag = "."
        End With
    End Sub


    Private Sub CargarFP()

        ' Cargar combo de FP
        With cboFP
            .DisplayMember = "Descripcion"
            .ValueMember = "Codigo"
            .DataSource = TablaFP()
            .ResetText()
            .Tag = "."
        End With
    End Sub

    Private Sub txt_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus
        ' Poner el color del control con foco
        sender.backcolor = vvvColorF
        ' The code box selects all of its text on focus, so typing replaces the whole code. The
        ' other boxes place the caret at the end instead.
        sender.selectall()
    End Sub

    Private Sub txt1_gotfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDireccion.GotFocus, txtProvincia.GotFocus, txtPoblacion.GotFocus, txtNombre.GotFocus, txtEmail.GotFocus, txtCPostal.GotFocus, txtCIF.GotFocus, txtTelefono.GotFocus, txtTelefono1.GotFocus, txtFax.GotFocus, txtDireccion1.GotFocus, txtExtension.GotFocus, txtPWD.GotFocus, txtPIN.GotFocus, txtIBAN1.GotFocus, txtIBAN2.GotFocus, txtIBAN3.GotFocus, txtIBAN4.GotFocus, txtIBAN5.GotFocus, txtIBAN6.GotFocus
        ' Poner el color del control con foco
        sender.backcolor = vvvColorF
        ' The caret goes after the last character, so typing appends to the existing text rather
        ' than replacing it.
        If Len(sender.text) > 0 Then
            sender.SelectionStart = Len(sender.text) + 1
            sender.selectionLength = 1
        Else
            sender.SelectionStart = 0
            sender.selectionLength = 1
        End If
    End Sub

    Private Sub txt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDireccion.KeyDown, txtProvincia.KeyDown, txtPoblacion.KeyDown, txtNombre.KeyDown, txtEmail.KeyDown, txtCPostal.KeyDown, txtCodigo.KeyDown, txtCIF.KeyDown, txtTelefono.KeyDown, txtTelefono1.KeyDown, txtFax.KeyDown, txtDireccion1.KeyDown, txtExtension.KeyDown, txtPWD.KeyDown, txtPIN.KeyDown, txtIBAN1.KeyDown, txtIBAN2.KeyDown, txtIBAN3.KeyDown, txtIBAN4.KeyDown, txtIBAN5.KeyDown, txtIBAN6.KeyDown
        ' Enter steps forward through a fixed order: code, CIF, name, contact fields, address
        ' fields, and then back from Poblacion to code. The six IBAN boxes form their own ring, so
        ' Enter on IBAN6 returns to IBAN1. Any other key, or a box with no case, leaves the focus
        ' where it is.
        Select Case e.KeyCode
            Case Keys.Enter
                Select Case CType(sender, TextBox).Name
                    Case txtCodigo.Name
                        txtCIF.Focus()
                    Case txtCIF.Name
                        txtNombre.Focus()
                    Case txtNombre.Name
                        txtEmail.Focus()
                    Case txtEmail.Name
                        txtTelefono.Focus()
                    Case txtTelefono.Name
                        txtTelefono1.Focus()
                    Case txtTelefono1.Name
                        txtFax.Focus()
                    Case txtFax.Name
                        txtExtension.Focus()
                    Case txtExtension.Name
                        txtPWD.Focus()
                    Case txtPWD.Name
                        txtPIN.Focus()
                    Case txtPIN.Name
                        txtDireccion.Focus()

                    Case txtDireccion.Name
                        txtDireccion1.Focus()
                    Case txtDireccion1.Name
                        txtCPostal.Focus()
                    Case txtCPostal.Name
                        txtProvincia.Focus()
                    Case txtProvincia.Name
                        txtPoblacion.Focus()
                    Case txtPoblacion.Name
                        txtCodigo.Focus()

                    Case txtIBAN1.Name
                        txtIBAN2.Focus()
                    Case txtIBAN2.Name
                        txtIBAN3.Focus()
                    Case txtIBAN3.Name
                        txtIBAN4.Focus()
                    Case txtIBAN4.Name
                        txtIBAN5.Focus()
                    Case txtIBAN5.Name
                        txtIBAN6.Focus()
                    Case txtIBAN6.Name
                        txtIBAN1.Focus()
                End Select

            ' Up moves to an earlier field, but not always the one before it in the Enter order:
            ' Email and Telefono both jump to Poblacion, and IBAN1 jumps to Email.
            Case Keys.Up
                Select Case CType(sender, TextBox).Name
                    Case txtCIF.Name
                        txtNombre.Focus()
                    Case txtNombre.Name
                        txtCodigo.Focus()

                    Case txtDireccion.Name
                        txtNombre.Focus()
                    Case txtDireccion1.Name
                        txtDireccion.Focus()
                    Case txtCPostal.Name
                        txtDireccion1.Focus()
                    Case txtProvincia.Name
                        txtCPostal.Focus()
                    Case txtPoblacion.Name
                        txtProvincia.Focus()

                    Case txtEmail.Name
                        txtPoblacion.Focus()
                    Case txtTelefono.Name
                        txtPoblacion.Focus()
                    Case txtTelefono1.Name
                        txtTelefono.Focus()
                    Case txtFax.Name
                        txtTelefono1.Focus()


                    Case txtIBAN2.Name
                        txtIBAN1.Focus()
                    Case txtIBAN3.Name
                        txtIBAN2.Focus()
                    Case txtIBAN4.Name
                        txtIBAN3.Focus()
                    Case txtIBAN5.Name
                        txtIBAN4.Focus()
                    Case txtIBAN1.Name
                        txtEmail.Focus()
                    Case txtIBAN6.Name
                        txtIBAN5.Focus()

                    Case txtPIN.Name
                        txtPWD.Focus()
                    Case txtPWD.Name
                        txtExtension.Focus()

                End Select
        End Select
    End Sub

    Private Sub btnNuevo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNuevo.Click

        NuevoRegistro()
    End Sub

    Private Sub btnBorrar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBorrar.Click
        Dim resp As MsgBoxResult
        ' Users cannot delete the collaborator whose code matches the logged-in user (vvvUsu).
        If vvvUsu = txtCodigo.Text Then
            Avisos.Exclamacion("Función no permitida", "NO PUEDE BORRAR SU PROPIO USUARIO")
            Exit Sub
        End If

        resp = MsgBox("¿ Seguro que quiere Borrar este Colaborador(a) ? (" + txtCodigo.Text + ")" + vbCrLf + txtNombre.Text, MsgBoxStyle.YesNo Or MsgBoxStyle.Critical, "Borrar Ficha de Cliente")
        If resp = MsgBoxResult.Yes Then
            ' The delete uses vColaboradorID, the key of the record loaded last, not the text in
            ' txtCodigo. After the delete, the pointer table is rebuilt and the position is shown
            ' again so the form moves off the removed row.
            DAOColaboradores.Delete(vColaboradorID)
            Application.DoEvents()
            CargarPuntero()
            Application.DoEvents()
            MostrarPosicion()
        End If
    End Sub

    Private Sub btnPrimero_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrimero.Click
        ' Situarme en el primero
        Puntero = 0
        Posiciona()
    End Sub

    Private Sub Posiciona()

        ' Clamps Puntero to the last row index and converts that row's ID into vColaboradorID. An
        ' empty table or a negative pointer gives ID 0. Example with 4 rows: Puntero 6 becomes 3,
        ' and the ID of row 3 is read. With 0 rows, Puntero becomes -1 and the ID is 0.
        If Puntero >= 0 Then
            If Puntero > rcPuntero.Rows.Count - 1 Then Puntero = rcPuntero.Rows.Count - 1
            If rcPuntero.Rows.Count - 1 >= Puntero And Puntero >= 0 Then
                vColaboradorID = fsqEntero(NoNulosN(rcPuntero.Rows(Puntero)("ID")))
            Else
                vColaboradorID = 0
            End If
        Else
            vColaboradorID = 0
        End If

        LeerRegistro("ID")
    End Sub

    Private Sub btnUltimo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUltimo.Click
        ' Situarme en el ultimo del cursor
        Puntero = rcPuntero.Rows.Count - 1
        Posiciona()

    End Sub

    Private Sub btnAnterior_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnterior.Click
        ' Stops at the first row; pressing the button at row 0 reloads row 0.
        If Puntero > 0 Then Puntero -= 1
        Posiciona()
    End Sub

    Private Sub btnSiguiente_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSiguiente.Click
        ' The pointer may move one past the end here. For example, with 5 rows and Puntero 4, it
        ' becomes 5, and Posiciona clamps it back to 4, so the last record is reloaded.
        If Puntero <= rcPuntero.Rows.Count - 1 Then
            Puntero += 1
        Else
            Puntero = rcPuntero.Rows.Count - 1
        End If
        Posiciona()
    End Sub

    Private Sub Numeros_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles numPLiqI.GotFocus
        ' Poner el color del control con foco
        sender.backcolor = vvvColorF
        sender.selectall()
    End Sub

    Private Sub btnBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBuscar.Click

        Dim F As New frmColaboradoresBuscador
        ' The search dialog is opened with its edit button tagged "." before it is shown. Only an
        ' OK result with a current grid row copies that row's "Código" value into txtCodigo and
        ' reads the record by code.
        F.btnEditar.Tag = "."
        If F.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            If Not IsNothing(F.Grid.CurrentRow) Then
                txtCodigo.Text = F.Grid.CurrentRow.DataBoundItem("Código").ToString
                Application.DoEvents()
                LeerRegistro("C")
                txtNombre.Focus()
            End If
        End If
        ' The dialog is disposed whatever result it returns.
        F.Dispose()
    End Sub

    Private Sub txtCPostal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCPostal.TextChanged

        Dim Pv As String
        Dim Pb As String

        ' The first two characters of the postal code are used to look up the province, and the
        ' full text is used to look up the town. Each field is overwritten only when its lookup
        ' returns something, so a partial code such as "28" can fill the province without clearing
        ' the town.
        Pv = LocalizaProvincia(Mid(txtCPostal.Text, 1, 2))
        Pb = LocalizaPoblacion(txtCPostal.Text)
        If Not Pv = "" Then txtProvincia.Text = Pv
        If Not Pb = "" Then txtPoblacion.Text = Pb
    End Sub

    Private Sub btnCPostal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCPostal.Click
        Dim m As New NorviNor.CRM.Mantenimientos.clsMantenimientos
        Dim cp As New NorviNor.CRM.Mantenimientos.clsMantenimientos.CP
        cp = m.manCPostales(txtCPostal.Text, vvvAplicacion)
        ' An empty CPostal in the result means nothing was chosen; in that case, focus goes back
        ' to the postal code box and the fields stay unchanged.
        If cp.CPostal <> "" Then
            txtCPostal.Text = cp.CPostal
            txtPoblacion.Text = cp.Poblacion
            txtProvincia.Text = cp.Provincia
            Application.DoEvents()
            txtPoblacion.Focus()
        Else
            txtCPostal.Focus()
        End If
    End Sub

    Private Sub cboInspector_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboInspector.SelectedIndexChanged

        If cboInspector.SelectedIndex > -1 Then
            cboInspector.SelectedItem = cboInspector.SelectedItem
        Else
        End If

        ' With automatic saving on, every change of inspector is written immediately.
        If vvvAAutomatica Then GrabarDatos()
    End Sub

    Private Sub txtNota_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNota.TextChanged
        If vvvAAutomatica Then GrabarDatos()
    End Sub

    Private Sub btnImprimir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImprimir.Click

        Dim strFormulas As String
        ' The report receives a single formula pair, the name MiID and the ID label text; for
        ' example, lblID "57" produces "MiID;57". Any failure while printing is shown in a message
        ' box instead of being thrown.
        strFormulas = String.Format("MiID;{0}", lblID.Text)
        Try
            Dim imp As New NorviNor.CRM.Impresion.Imprimir
            imp.ImprimirRpt(vvvAplicacion, "Colaboradores", "rptColaborador.rpt", "", strFormulas, False, "")
            imp = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Imprimir", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub LeeEntidad()

        Dim t As New System.Data.DataTable
        Dim Sql As String
        ' The bank part of the IBAN (txtIBAN2) is looked up by code in Entidades, with single
        ' quotes doubled so the value stays inside the SQL literal. The first matching row fills
        ' the BIC and bank name; no match clears both labels.
        Sql = "select bic,Nombre from Entidades where Codigo='" & Replace(txtIBAN2.Text, "'", "''") & "'"
        t = ObtenerDatos(Sql)
        If t.Rows.Count > 0 Then
            lblBIC.Text = NoNulos(t.Rows(0)("BIC"))
            lblEntidad.Text = NoNulos(t.Rows(0)("Nombre"))
        Else
            lblEntidad.Text = ""
            lblBIC.Text = ""
        End If
        t.Dispose()
    End Sub

    Private Sub txtIBAN_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIBAN2.TextChanged, txtIBAN1.TextChanged, txtIBAN3.TextChanged, txtIBAN4.TextChanged, txtIBAN5.TextChanged, txtIBAN6.TextChanged

        ' The full account string is rebuilt on every change to any of the six parts. The bank
        ' lookup runs only when the bank part changes.
        ComponeCuenta()
        If sender.name = txtIBAN2.Name Then ' la Entidad
            LeeEntidad()
        End If

    End Sub

    Private Sub ComponeCuenta()
        ' The six parts are joined with no separators. CompruebaIBAN decides which of the two
        ' labels shows, and exactly one of them is visible afterwards.
        lblIBAN.Text = txtIBAN1.Text & txtIBAN2.Text & txtIBAN3.Text & txtIBAN4.Text & txtIBAN5.Text & txtIBAN6.Text

        If CompruebaIBAN(lblIBAN.Text) Then
            lblCtaSI.Visible = True
            lblCtaNO.Visible = False
        Else
            lblCtaSI.Visible = False
            lblCtaNO.Visible = True
        End If
    End Sub


    Private Sub txtCCCC_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCIF.LostFocus, txtNombre.LostFocus, txtEmail.LostFocus, txtCPostal.LostFocus, txtCodigo.LostFocus, txtTelefono.LostFocus, txtDireccion.LostFocus, txtProvincia.LostFocus, txtPoblacion.LostFocus, txtTelefono1.LostFocus, txtFax.LostFocus, txtExtension.LostFocus, txtPWD.LostFocus, txtPIN.LostFocus, txtDireccion1.LostFocus, txtIBAN1.LostFocus, txtIBAN2.LostFocus, txtIBAN3.LostFocus, txtIBAN4.LostFocus, txtIBAN5.LostFocus, txtIBAN6.LostFocus
        ' Restores the normal background colour. Leaving the code box reloads the record for the
        ' typed code, and with automatic saving on, leaving any of these boxes calls GrabarDatos.
        sender.backcolor = vvvColorE

        If sender.name = txtCodigo.Name Then
            LeerRegistro("C")
        End If

        If vvvAAutomatica Then GrabarDatos()
    End Sub

    Private Sub btnAyuda_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAyuda.Click
        MostrarManual("Colaboradores", "-")
    End Sub

    Private Sub GridP_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles GridP.CellFormatting
        ' The whole row is coloured from its CSitC value, and only when that column's cell is
        ' formatted. Anulado, Impagado and Reclamado give coral, Estimado gives yellow, and any
        ' other non-null value gives lime. A null value leaves the row's colour as it was.
        If sender.Columns(e.ColumnIndex).Name = "CSitC" Then
            If Not e.Value Is Nothing Then
                Dim v = e.Value.ToString()

                If v = vvvstRAnulado _
                OrElse v = vvvstRImpagado _
                OrElse v = vvvstRReclamado Then
                    sender.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Coral
                ElseIf v = vvvstREstimado Then
                    sender.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LemonChiffon
                Else
                    sender.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Lime
                End If
            End If
        End If
    End Sub

    Private Sub txtCtaC_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIBAN3.TextChanged

        Dim Cta As String

        ' This handler also runs on changes to txtIBAN3, next to txtIBAN_TextChanged. It writes
        ' the same joined string to lblIBAN but does not touch the validity labels.
        Cta = txtIBAN2.Text & txtIBAN3.Text & txtIBAN4.Text & txtIBAN5.Text
        lblIBAN.Text = txtIBAN1.Text & Cta & txtIBAN6.Text
    End Sub

    Private Sub btnGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGrabar.Click

        GrabarDatos()

    End Sub

    Private Sub btnSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSalir.Click
        ' A Tag of "." marks the form as opened as a picker, as btnInspector_Click does. In that
        ' case, the form is hidden rather than closed and returns OK, so the caller can still read
        ' txtCodigo before disposing it.
        If Me.Tag = "." Then
            Me.Hide()
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            Me.Close()
        End If
    End Sub

    Private Sub btnInspector_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInspector.Click

        ' Opens a second copy of this form as a picker. On OK, the inspector list is reloaded with
        ' type "T" so that a newly created collaborator is included, and the picked code is
        ' selected if one was entered.
        Dim F As New frmColaboradores
        F.Tag = "."
        If F.ShowDialog(Me) = DialogResult.OK Then
            CargarInspectores("T")
            If Not F.txtCodigo.Text = "" Then
                cboInspector.SelectedValue = F.txtCodigo.Text
            End If
            cboInspector.Focus()
        End If
        F.Dispose()
    End Sub

    Private Sub cargarLiquidaciones()
        Dim Sql As String
        ' Loads the settlement headers from ColaboradoresLqCab for the current code, oldest ID
        ' first.
        Sql = "SELECT ID,Fecha,Sr,Numero,IRPFB,IRPFI,Total, FechaPago,RefPago "
        Sql += " from ColaboradoresLqCab WHERE "
        Sql += "Colaborador='" & Replace(txtCodigo.Text, "'", "''") & "' "
        Sql += " ORDER BY ID"
        GridL.DataSource = ObtenerDatos(Sql)
    End Sub

    Private Sub Tab_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pestanas.SelectedIndexChanged
        MostrarPestanas()
    End Sub

    Private Sub numC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles numIRPF.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' Both Enter and Up on the IRPF box send focus back to the code box.
                Select Case sender.name
                    Case numIRPF.Name
                        txtCodigo.Focus()
                End Select

            Case Keys.Up
                Select Case sender.name
                    Case numIRPF.Name
                        txtCodigo.Focus()
                End Select
        End Select
    End Sub

    Private Sub numIRPF_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles numIRPF.LostFocus
        sender.backcolor = vvvColorE
        ' On leaving, the IRPF text is rewritten through Fmt2D, and the normal colour is restored.
        sender.TEXT = Fmt2D(sender.TEXT)
    End Sub

    Private Sub LeerCta()

        Dim Sql As String

        ' Builds the account ledger with a running balance: for each row, S is the sum of Debe
        ' minus Haber over every row of the same code with an Id up to and including this one. For
        ' example, rows (Debe 100, Haber 30) then (Debe 0, Haber 50) give S = 70, then 20. Rows
        ' are ordered by Id, so the balance reads top to bottom.
        Sql = "SELECT T1.fecha, T1.Sr, T1.Numero, T1.Operacion, T1.Descripcion, T1.Documento,"
        Sql += " T1.Debe as D,T1.haber as H, (SELECT SUM(t2.Debe)-sum(t2.haber)   "
        Sql += " FROM ColaboradoresCta as T2 WHERE t2.colaborador='" & Replace(txtCodigo.Text, "'", "''") & "'  and T2.Id<=T1.id)  as S "
        Sql += " FROM ColaboradoresCta as T1 "
        Sql += " WHERE Colaborador='" & Replace(txtCodigo.Text, "'", "''") & "' "
        Sql += " ORDER BY T1.Id"

        GridCta.DataSource = ObtenerDatos(Sql)

    End Sub

End Class

' A record form that browses and edits rows of the table named in vTabla and fills its lookup
' combos. CargarPuntero loads the ordered ID list into rcPuntero, and Puntero is the index into
' it. MostrarPosicion and Posiciona turn Puntero into vContactoID and then call LeerRegistro, so
' every navigation button only moves Puntero and calls one of them. Keyboard handlers send
' function keys to the toolbar buttons and Enter/Up to fixed focus chains. Delete, search and
' unlink build SQL by concatenation and run it through modFunciones, showing any exception in a
' message box.
Imports NorviNor.CRM.Contactos
Imports NorviNor.CRM.DTO
Imports NorviNor.CRM.Mantenimientos
Imports NorviNor.EN.Contabilidad.Asientos

Partial Public Class frmFicha1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each mapped key calls PerformClick, so the key and a mouse click run the same Click handler.
    ''' F5, F6, F8 and F11 are matched but do nothing. While a child control has focus, the form
    ''' gets these keys only if its KeyPreview is set.
    ''' </summary>
    Private Sub frmCltesFicha_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape : btnSalir.PerformClick()
            Case Keys.F4 : btnBuscar.PerformClick()
            Case Keys.F12 : btnNuevo.PerformClick()
            Case Keys.F7 : btnBorrar.PerformClick()
            Case Keys.F9 : btnGrabar.PerformClick()
            Case Keys.F10 : btnImprimir.PerformClick()
            Case Keys.F5
            Case Keys.F6
            Case Keys.F8
            Case Keys.F11
        End Select
    End Sub

    Private Sub frmCltesFicha_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The four tab captions come from the globals vvvOpc1 to vvvOpc4 and are set each time the
        ' form loads.
        PestanaO1.Text = vvvOpc1
        PestanaO2.Text = vvvOpc2
        PestanaO3.Text = vvvOpc3
        PestanaO4.Text = vvvOpc4
    End Sub

    Private Sub CargarPuntero()
        ' When vTabla is empty the method returns before rcPuntero, the cursor or the status text
        ' are touched.
        If vTabla = "" Then Return
        Dim Sql$ = "select " & vTabla & ".ID from " & vTabla & " ORDER by ID"
        ' The previous list's rows are cleared before the new query result replaces rcPuntero.
        rcPuntero.Clear()
        digo("Buscando [" & vTabla & "] " & LeeMSG("Espere"))
        CursorEspera()
        rcPuntero = modFunciones.ObtenerDatos(Sql)
        ' A non-empty result leaves Puntero as it was, so the current position survives a reload.
        ' For example, Puntero 5 with only 3 rows left is clamped to 2 later by MostrarPosicion.
        ' An empty result sets -1, which makes MostrarPosicion return at once without reading a
        ' record.
        If rcPuntero.Rows.Count > 0 Then
        Else
            Puntero = -1
        End If
        MostrarPosicion()
        digo("")
        CursorDefecto()
    End Sub

    Private Sub MostrarPosicion()
        ' A negative Puntero means there is no list, so nothing is shown and LeerRegistro is not
        ' called.
        If Puntero < 0 Then Exit Sub
        lblNumCltes.Text = rcPuntero.Rows.Count
        If Puntero < 0 Then
            lblRegistro.Text = ""
            vContactoID = 0
        Else
            ' The label shows the 1-based position, so Puntero 0 displays 1.
            lblRegistro.Text = modFunciones.fsqEntero(Puntero + 1)
            'si hubiera algun error controlarlo fils inferior a 0 o canvis en la selecio..
            If Puntero >= rcPuntero.Rows.Count Then Puntero = rcPuntero.Rows.Count - 1
            vContactoID = NoNulosN(rcPuntero.Rows(Puntero).Item("ID"))
        End If

        LeerRegistro()
    End Sub

    ''' <summary>
    ''' The combo loaders share one pattern. DisplayMember and ValueMember are set before
    ''' DataSource, so the binding uses those columns from the start. ResetText then clears the text
    ''' the binding put in the box, and Tag is set to ".".
    ''' </summary>
    Private Sub CargarActividades()
        With cboActividad
            .DisplayMember = "Descripcion" : .ValueMember = "Codigo"
            .DataSource = modAccesoDatos.TablaActividades()
            .ResetText() : .Tag = "."
        End With
    End Sub

    Private Sub CargarOrigenes()
        With cboRelacion
            .DisplayMember = "Descripcion" : .ValueMember = "Codigo"
            .DataSource = modAccesoDatos.TablaOrigenes
            .ResetText() : .Tag = "."
        End With
    End Sub
    Private Sub CargarColaboradores()
        With cboColaboradores
            .DisplayMember = "Nombre" : .ValueMember = "Codigo"
            ' TablaColaboradores is called with three empty strings.
            .DataSource = modAccesoDatos.TablaColaboradores("", "", "")
            .ResetText() : .Tag = "."
        End With
    End Sub

    Private Sub CargarRelaciones()
        With cboRelacionR
            .DisplayMember = "Descripcion" : .ValueMember = "Codigo"
            .DataSource = modAccesoDatos.TablaRelaciones
            .ResetText() : .Tag = "."
        End With
    End Sub
    Private Sub CargarTratamientos()
        With cboTipo1
            .DisplayMember = "Descripcion" : .ValueMember = "Codigo"
            .DataSource = modAccesoDatos.TablaTratamientos
            .ResetText() : .Tag = "."
        End With

    End Sub

    Private Sub CargarTiposVia()
        With CboTipoVia
            .DisplayMember = "Des" : .ValueMember = "Codigo"
            ' This table shows the "Des" column rather than "Descripcion", and it is fetched with
            ' the argument "INE".
            .DataSource = modAccesoDatos.TablaTiposVia("INE")
            .ResetText() : .Tag = "."
        End With
    End Sub

    Private Sub CargarPaises()
        With cboPais
            .DisplayMember = "Nombre" : .ValueMember = "Codigo"
            ' This loader and the ones after it query the database directly, ordered by each
            ' table's orden column instead of by code or name.
            .DataSource = modFunciones.ObtenerDatos("Select Codigo,Nombre from Paises order by orden")
            .ResetText() : .Tag = "."
        End With
    End Sub
    Private Sub CargarTiposGD()
        With cboTipoGD
            .DisplayMember = "Descripcion" : .ValueMember = "Codigo"
            .DataSource = modFunciones.ObtenerDatos("Select Codigo,Descripcion from TiposGD order by orden")
            .ResetText() : .Tag = "."
        End With
    End Sub
    Private Sub CargarEC()
        With cboEC
            .DisplayMember = "Descripcion" : .ValueMember = "Codigo"
            .DataSource = modFunciones.ObtenerDatos("Select Codigo,Descripcion from TiposEC order by orden")
            .ResetText() : .Tag = "."
        End With
    End Sub
    Private Sub CargarTiposCarnet()
        With cboTipoCC
            .DisplayMember = "Descripcion" : .ValueMember = "Codigo"
            ' Both carnet combos read the same TiposCarne table. This one keeps the rows whose
            ' Coche flag equals vvvTrue, and the next one keeps the rows whose Moto flag does.
            .DataSource = modFunciones.ObtenerDatos("Select Codigo,Descripcion from TiposCarne where Coche=" & vvvTrue & " order by orden")
            .ResetText() : .Tag = "."
        End With

        With cboTipoCM
            .DisplayMember = "Descripcion" : .ValueMember = "Codigo"
            .DataSource = modFunciones.ObtenerDatos("Select Codigo,Descripcion from TiposCarne  where Moto=" & vvvTrue & " order by orden")
            .ResetText() : .Tag = "."
        End With
    End Sub
    Private Sub CargarCargos()
        With cboCargo
            .DisplayMember = "Descripcion" : .ValueMember = "Codigo"
            .DataSource = modFunciones.ObtenerDatos("Select Codigo,Descripcion from Cargos order by orden")
            .ResetText() : .Tag = "."
        End With
    End Sub
    Private Sub CargarCNAE()
        With cboCNAE
            .DisplayMember = "Descripcion" : .ValueMember = "Codigo"
            .DataSource = modFunciones.ObtenerDatos("Select Codigo,Descripcion from CNAE order by orden")
            .ResetText() : .Tag = "."
        End With
    End Sub
    Private Sub CargarSPS()
        With cboSIC
            .DisplayMember = "Descripcion" : .ValueMember = "Codigo"
            .DataSource = modFunciones.ObtenerDatos("Select Codigo,Descripcion from SPS order by orden")
            .ResetText() : .Tag = "."
        End With
    End Sub

    Private Sub CargarTCltes()
        With cboTclte
            .DisplayMember = "Descripcion" : .ValueMember = "Codigo"
            .DataSource = TablaTiposCltes()
            .ResetText() : .Tag = "."
        End With
    End Sub

    Private Sub CargarZonas()
        With cboZona
            .DisplayMember = "Descripcion" : .ValueMember = "Codigo"
            .DataSource = modAccesoDatos.TablaZonas()
            .ResetText() : .Tag = "."
        End With
    End Sub
    Private Sub CargarFP()
        With cboFP
            .DisplayMember = "Descripcion" : .ValueMember = "Codigo"
            .DataSource = modAccesoDatos.TablaFP()
            .ResetText() : .Tag = "."
        End With
    End Sub

    Private Sub lblIDClte_TextChanged(sender As Object, e As EventArgs) Handles lblIDClte.TextChanged
    End Sub
    Private Sub btnGrabar_Click(sender As Object, e As EventArgs) Handles btnGrabar.Click
        ' Saving is also triggered from txt_LostFocus when vvvAAutomatica is set.
        GrabarRegistro()
    End Sub

    Private Sub txt_Direccion_DoubleClick(sender As Object, e As EventArgs) Handles txt_Direccion.DoubleClick
        ' Double-clicking the address opens the TiposVia maintenance, and its return value becomes
        ' the selected street type. DoEvents lets pending window messages run before focus goes
        ' back to the address box.
        Dim Via As New clsMantenimientos
        CboTipoVia.SelectedValue = Via.Mantenimiento("TiposVia", vvvAplicacion)
        Application.DoEvents()
        txt_Direccion.Focus()
    End Sub


    Private Sub txt_GotFocus(sender As Object, e As EventArgs) Handles _
        txtNombrePropio.GotFocus, txtTratamiento.GotFocus, txtContacto.GotFocus, txtTel1C.GotFocus, txtTel2C.GotFocus, txtMovilC.GotFocus, txtMailC.GotFocus, txtExtC.GotFocus, _
        txtNemonico.GotFocus, txtAbreviado.GotFocus, txtAlias.GotFocus, txtTarjeta.GotFocus, txtFacebook.GotFocus, txttwitter.GotFocus, txtSkype.GotFocus, txtTalk.GotFocus, txtWeb.GotFocus, txtIBAN2.GotFocus, txtIBAN1.GotFocus, txtIBAN4.GotFocus, txtIBAN5.GotFocus, txtIBAN3.GotFocus, txtFax.GotFocus, _
        txt_CPostal.GotFocus, txt_Telefono1.GotFocus, txt_Email.GotFocus, txt_Telefono.GotFocus, txt_Poblacion.GotFocus, txt_Nombre.GotFocus, txt_Direccion1.GotFocus, txt_Provincia.GotFocus, txt_Direccion.GotFocus
        ' Because sender is Object, these are late-bound calls. The box gets the focus colour and
        ' all its text is selected, so typing replaces the value. txt_LostFocus restores
        ' vvvColorE.
        sender.backcolor = vvvColorF
        sender.selectall()
    End Sub

    Private Sub txtNota_gotfocus(sender As Object, e As EventArgs) Handles Nota.GotFocus
        ' This puts the caret at the end of the note so new text is appended. For "abc",
        ' SelectionStart is set to 4 and the TextBox limits it to the text length. An empty note
        ' puts the caret at 0.
        If Len(sender.text) > 0 Then
            sender.SelectionStart = Len(sender.text) + 1
            sender.selectionLength = 1
        Else
            sender.SelectionStart = 0
            sender.selectionLength = 1
        End If
    End Sub

    Private Sub txt_KeyDown(sender As Object, e As KeyEventArgs) Handles _
                txt_CIF.KeyDown, txt_Nombre.KeyDown, txt_Direccion1.KeyDown, txt_Direccion.KeyDown, txt_CPostal.KeyDown, txt_Poblacion.KeyDown, _
                txt_Telefono.KeyDown, txt_Telefono1.KeyDown, txtFax.KeyDown, txt_Email.KeyDown, txtWeb.KeyDown, txt_Provincia.KeyDown, txtMovil.KeyDown, txtTarjeta.KeyDown,
                txtAlias.KeyDown, txtFacebook.KeyDown, txttwitter.KeyDown, txtSkype.KeyDown, txtTalk.KeyDown, txtIBAN1.KeyDown, txtIBAN2.KeyDown, txtIBAN3.KeyDown, txtIBAN4.KeyDown, txtIBAN5.KeyDown, txtIBAN6.KeyDown,
                txtNemonico.KeyDown, txtAbreviado.KeyDown, txtContacto.KeyDown, txtTel1C.KeyDown, txtTel2C.KeyDown, txtMovilC.KeyDown, txtMailC.KeyDown, txtExtC.KeyDown, txtTratamiento.KeyDown, txtNombrePropio.KeyDown
        ' Enter moves focus forward and Up moves it back, each through its own table keyed by
        ' control Name. Other keys are ignored, and a box missing from a table keeps focus.
        ' Tracing Enter from txt_Nombre gives Alias, Direccion, Direccion1, CPostal, Poblacion,
        ' Provincia, CIF, Telefono. The key is not marked handled.
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Up
                If e.KeyCode = Keys.Enter Then
                    Select Case CType(sender, TextBox).Name
                        Case txt_CIF.Name : txt_Telefono.Focus() '
                        Case txt_Nombre.Name : txtAlias.Focus() '

                        Case txtAlias.Name : txt_Direccion.Focus() '

                        Case txt_Direccion.Name : txt_Direccion1.Focus() '
                        Case txt_Direccion1.Name : txt_CPostal.Focus() '
                        Case txt_CPostal.Name : txt_Poblacion.Focus() '
                        Case txt_Provincia.Name : txt_CIF.Focus() '

                        Case txt_Poblacion.Name : txt_Provincia.Focus() '

                        Case txt_Email.Name : txtWeb.Focus() '

                        Case txt_Telefono.Name : txt_Telefono1.Focus() '
                        Case txt_Telefono1.Name : txtMovil.Focus() '
                        Case txtMovil.Name : txtFax.Focus() '
                        ' The phone chain leaves the text boxes here and goes to the Desde
                        ' control.
                        Case txtFax.Name : Desde.Focus() '

                        Case txtWeb.Name : txtFacebook.Focus() '
                        Case txtFacebook.Name : txttwitter.Focus()
                        Case txttwitter.Name : txtSkype.Focus() '
                        Case txtSkype.Name : txtTalk.Focus() '
                        Case txtTalk.Name : txt_Nombre.Focus() '

                        Case txtIBAN1.Name : txtIBAN2.Focus() '
                        Case txtIBAN3.Name : txtIBAN4.Focus() '
                        Case txtIBAN4.Name : txtIBAN5.Focus()
                        Case txtIBAN5.Name : txtIBAN6.Focus() '
                        ' The last IBAN part ends the chain on btnGrabarC. Select is used here
                        ' instead of Focus.
                        Case txtIBAN6.Name : btnGrabarC.Select()
                        Case txtIBAN2.Name : txtIBAN3.Focus()

                        Case txtTarjeta.Name : txtValidez.Focus() '

                        Case txtContacto.Name : txtTel1C.Focus() '
                        Case txtTel1C.Name : txtTel2C.Focus() '
                        Case txtTel2C.Name : txtMovilC.Focus() '
                        Case txtMovilC.Name : txtMailC.Focus() '
                        Case txtNemonico.Name : txtAbreviado.Focus() '
                        Case txtTratamiento.Name : txtNombrePropio.Focus() '
                        Case txtNombrePropio.Name : txtContacto.Focus()

                    End Select
                Else
                    ' The Up table is written separately from the Enter table and is not its exact
                    ' reverse. For example, Up from txt_Telefono goes to txtContacto. A change to
                    ' one order has to be copied to the other by hand.
                    Select Case CType(sender, TextBox).Name
                        Case txtAbreviado.Name : txtNemonico.Focus() '
                        Case txtTarjeta.Name : cboFP.Focus() '
                        Case txt_CIF.Name : txt_Poblacion.Focus() '
                        Case txtAlias.Name : txt_Nombre.Focus() '
                        Case txt_Direccion.Name : txt_CIF.Focus() '
                        Case txt_Direccion1.Name : txt_Direccion.Focus() '
                        Case txt_CPostal.Name : txt_Direccion1.Focus() '
                        Case txt_Provincia.Name : txt_CPostal.Focus() '
                        Case txt_Poblacion.Name : txt_Provincia.Focus() '
                        Case txt_Email.Name : txtFax.Focus() '

                        Case txt_Telefono.Name : txtContacto.Focus()
                        Case txtWeb.Name : txt_Email.Focus() '
                        Case txt_Telefono1.Name : txt_Telefono.Focus() '
                        Case txtFax.Name : txt_Telefono.Focus() '

                        Case txtTalk.Name : txtSkype.Focus()
                        Case txtSkype.Name : txttwitter.Focus()
                        Case txttwitter.Name : txtFacebook.Focus()
                        Case txtFacebook.Name : txtWeb.Focus()

                        Case txtIBAN2.Name : txtIBAN1.Focus() '
                        Case txtIBAN3.Name : txtIBAN2.Focus() '
                        Case txtIBAN4.Name : txtIBAN3.Focus() '
                        Case txtIBAN5.Name : txtIBAN4.Focus() '
                        Case txtIBAN6.Name : txtIBAN5.Focus() '

                        Case txtMailC.Name : txtMovilC.Focus() '
                        Case txtMovilC.Name : txtTel2C.Focus() '
                        Case txtTel2C.Name : txtExtC.Focus() '
                        Case txtExtC.Name : txtTel1C.Focus() '
                        Case txtTel1C.Name : txtContacto.Focus() '
                        Case txtContacto.Name : txt_Nombre.Focus()
                        Case txtTratamiento.Name : txt_Nombre.Focus()
                        Case txtNombrePropio.Name : txtTratamiento.Focus()

                    End Select
                End If

            Case Else

        End Select
    End Sub

    Private Sub txt_LostFocus(sender As Object, e As EventArgs) Handles _
        txt_CPostal.LostFocus, txt_Telefono1.LostFocus, txt_Email.LostFocus, txt_Telefono.LostFocus, txt_Poblacion.LostFocus, txt_Nombre.LostFocus, _
        txt_Direccion1.LostFocus, txt_Provincia.LostFocus, txt_Direccion.LostFocus, txtFax.LostFocus, _
        txtWeb.LostFocus, txtTalk.LostFocus, txtSkype.LostFocus, txttwitter.LostFocus, txtFacebook.LostFocus, txtTarjeta.LostFocus, _
        txtIBAN4.LostFocus, txtIBAN1.LostFocus, txtIBAN2.LostFocus, txtIBAN3.LostFocus, txtTratamiento.LostFocus, txtNombrePropio.LostFocus, _
        txtAbreviado.LostFocus, txtNemonico.LostFocus, txtContacto.LostFocus, txtIBAN5.LostFocus
        sender.backcolor = vvvColorE
        ' With vvvAAutomatica on, leaving any listed box saves the record. Walking a form with
        ' Enter therefore saves once per field.
        If vvvAAutomatica Then GrabarRegistro()
    End Sub

    Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles btnSalir.Click
        ' With Tag ".", the form reports OK and is only hidden, so the instance stays alive and a
        ' ShowDialog caller can read it. Otherwise it is closed.
        If Me.Tag = "." Then
            Me.DialogResult = DialogResult.OK
            Me.Hide()
        Else
            Me.Close()
        End If
    End Sub
    '2
    Private Sub btnNuevo_Click(sender As System.Object, e As System.EventArgs) Handles btnNuevo.Click
        NuevoRegistro()
    End Sub
    '3
    Private Sub btnBorrar_Click(sender As Object, e As EventArgs) Handles btnBorrar.Click
        ' The delete runs only after the user answers Yes, and it targets vTabla at the current
        ' vContactoID.
        If MsgBox("¿ Seguro que quiere Borrar este " & vTabla & " ? (" & modFunciones.fsqEntero(vContactoID) & ")", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical, "Borrar Ficha de Cliente") = MsgBoxResult.Yes Then
            Dim Sql As String = "delete from " & vTabla & " where ID=" & fsqEntero(vContactoID)
            Try
                Dim n As Integer = CInt(modFunciones.EjecutaBD(Sql, False))
            Catch ex As Exception
                MessageBox.Show(ex.Message())
            End Try
            ' The list is reloaded even when the delete threw. Puntero is kept, so the next row
            ' slides into the deleted one's place. Deleting index 4 of 5 leaves 4 rows, and
            ' Posiciona then clamps Puntero to 3.
            Application.DoEvents()
            CargarPuntero()
            Application.DoEvents()
            MostrarPosicion()
            Posiciona()
        End If
    End Sub
    '4
    Private Sub btnPrimero_Click(sender As Object, e As EventArgs) Handles btnPrimero.Click
        Puntero = 0
        Posiciona()
    End Sub
    Private Sub Posiciona()
        ' Puntero is clamped to the last index before the row is read. With an empty list, Puntero
        ' 0 becomes -1, the range check fails and vContactoID is 0. LeerRegistro runs in every
        ' case, so it must handle ID 0.
        If Puntero >= 0 Then
            If Puntero > rcPuntero.Rows.Count - 1 Then Puntero = rcPuntero.Rows.Count - 1
            If rcPuntero.Rows.Count - 1 >= Puntero And Puntero >= 0 Then
                vContactoID = fsqEntero(modFunciones.NoNulosN(rcPuntero.Rows(Puntero).Item("ID")))
            Else
                vContactoID = 0
            End If


        Else
            vContactoID = 0
        End If
        LeerRegistro()

    End Sub
    '5
    Private Sub btnUltimo_Click(sender As Object, e As EventArgs) Handles btnUltimo.Click
        ' On an empty list this sets Puntero to -1, which Posiciona turns into vContactoID 0.
        Puntero = rcPuntero.Rows.Count - 1
        Posiciona()
    End Sub
    '6 
    Private Sub btnAnterior_Click(sender As Object, e As EventArgs) Handles btnAnterior.Click
        ' At the first row Puntero stays at 0 and the same record is read again.
        If Puntero > 0 Then Puntero -= 1
        Posiciona()
    End Sub
    '7
    Private Sub btnSiguiente_Click(sender As Object, e As EventArgs) Handles btnSiguiente.Click
        ' The test lets Puntero go one past the end, and Posiciona pulls it back. With 5 rows, 4
        ' becomes 5 and is clamped to 4.
        If Puntero <= rcPuntero.Rows.Count - 1 Then
            Puntero += 1
        Else
            Puntero = rcPuntero.Rows.Count - 1
        End If

        Posiciona()
    End Sub
    '8
    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        'De has de saber el tipo de contacto y la ID
        Dim rContacto As New NorviNor.CRM.DTO.IDTipoContacto
        Dim clsContactos As New NorviNor.CRM.Contactos.Contactos
        ' An ID of 0 from the search leaves the form unchanged. For a contact of another type,
        ' AbrirFicha is called first. ContactoID is then set and the record read, but Puntero is
        ' not moved, so the position label and navigation still refer to the previous row.
        rContacto = NorviNor.CRM.Contactos.Contactos.BuscarContacto(vTabla, False, vvvAplicacion)
        If rContacto.ID <> 0 Then
            If rContacto.Tipo <> ContactoTipo Then
                Me.AbrirFicha(0, rContacto.Tipo, True)
            End If
            ContactoID = rContacto.ID
            LeerRegistro()
            txt_Nombre.Focus()
        End If
    End Sub

    Private Sub Desvincular()
        ' A blank linked-ID label becomes "0" so the concatenated WHERE clause stays complete.
        If lblIDClteR.Text = "" Then lblIDClteR.Text = "0"
        Dim Sql As String
        ' A link is stored in both directions, so two deletes run. The first uses (ContactoID,
        ' ContactoTipo) as owner and the label's ID and Tag as the linked side.
        Sql = "delete  from  Vinculos where"
        Sql = Sql & " ID=" & fsqEntero(ContactoID) & " and "
        Sql = Sql & " IDTipo=" & preTexto(ContactoTipo) & " and "
        Sql = Sql & " IDVinculado=" & lblIDClteR.Text & " and "
        Sql = Sql & " IDTipoV=" & preTexto(lblIDClteR.Tag)
        Try
            Dim n As Integer = CInt(modFunciones.EjecutaBD(Sql, False))
        Catch ex As Exception
            MessageBox.Show(ex.Message())
        End Try

        ' This reverse delete has its own Try, so it still runs when the first delete fails. Here
        ' the owner is the label's contact and the linked side is vContactoID with vContactoTipo.
        Sql = "delete  from  Vinculos where "
        Sql = Sql & " ID=" & lblIDClteR.Text & " and "
        Sql = Sql & " IDTipo=" & preTexto(lblIDClteR.Tag) & " and "
        Sql = Sql & " IDVinculado=" & fsqEntero(vContactoID) & " and "
        Sql = Sql & " IDTipoV=" & preTexto(vContactoTipo)
        Try
            Dim n As Integer = CInt(modFunciones.EjecutaBD(Sql, False))
        Catch ex As Exception
            MessageBox.Show(ex.Message())
        End Try

    End Sub

End Class

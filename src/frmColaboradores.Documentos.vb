' Handles the document-link tab of the collaborator form, along with form startup, profile
' selection and the photo picker. On startup the form fills its lookup lists and then either takes
' an ID passed in or reads a record by code. Document links are GDEnlaces rows, and
' btnGDGrabar.Tag carries the state: empty means the next save inserts, and a row id means it
' updates that row. Selecting a grid row fills the fields and sets that Tag, and saving or
' deleting refreshes the grid through btnGDActualizar. Linking, saving and choosing a photo all
' need vColaboradorTipo, which only cboPerfil sets.
Imports NorviNor

Partial Public Class frmColaboradores
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' SWCargando stays True while the lookup lists are filled and the first record is read, and is
    ''' cleared only after the branch below finishes.
    ''' </summary>
    Private Sub frmColaboradores_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If vvvModoDemo Then btnBorrar.Enabled = False

        SWCargando = True
        CargarTiposVia()
        CargarTratamientos()
        CargarCampanas()
        CargarPerfiles()
        CargarInspectores("T")
        CargarFP()
        CargarZonas()
        CargarPuntero()
        Me.Visible = True

        ' Origin "B" takes its ID from lblIDIntercambio and disables searching. Otherwise, an
        ' empty code first moves to the first record, and a record is read by code ("C") only if a
        ' code is then present, so an empty table reads nothing.
        If lblOrigen.Text = "B" Then
            Me.Tag = "."
            lblID.Text = lblIDIntercambio.Text
            btnBuscar.Enabled = False
        Else
            If txtCodigo.Text = "" Then btnPrimero.PerformClick()
            Dim vColaborador As String = txtCodigo.Text
            If txtCodigo.Text <> "" Then
                txtCodigo.Text = vColaborador
                LeerRegistro("C")
            End If
        End If

        SWCargando = False
        txtCodigo.Focus()
    End Sub

    ''' <summary>
    ''' Opens the maintenance screen for "Entidades" through clsMantenimientos, passing the
    ''' application value.
    ''' </summary>
    Private Sub btnEntidad_Click(sender As Object, e As EventArgs) Handles btnEntidad.Click
        Dim vQuien As New CRM.Mantenimientos.clsMantenimientos
        Dim vEntidades As String = "Entidades"
        vQuien.Mantenimiento(vEntidades, vvvAplicacion)
    End Sub
    ''' <summary>
    ''' Acts as a gate for actions that attach data to a profile: it shows a message and returns
    ''' False while vColaboradorTipo is empty.
    ''' </summary>
    Private Function PidePerfil() As Boolean
        If vColaboradorTipo = "" Then
            MsgBox("Por favor seleccione Pérfil")
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Lets the user pick a file and stores its path relative to txtRuta in txtDirectorio.
    ''' </summary>
    Private Sub btnEnlaceGD_Click(sender As Object, e As EventArgs) Handles btnEnlaceGD.Click
        If Not PidePerfil() Then Exit Sub

        Dim vPath As String = txtRuta.Text
        Dim odFichero As New OpenFileDialog
        odFichero.InitialDirectory = vPath
        odFichero.FileName = ""
        If odFichero.ShowDialog(Me) = DialogResult.OK Then
            ' The path prefix is cut by length, so a file is stored relative to txtRuta only when it
            ' lies under it; otherwise it is not stored. Example: with vPath "C:\GD\Colaboradores\"
            ' (20 characters) and file "C:\GD\Colaboradores\a.pdf", Mid from 21 gives "a.pdf". On
            ' cancel, txtDirectorio is left unchanged.
            If LCase(Replace(Mid(odFichero.FileName, 1, Len(vPath)), "\", "/")) = LCase(Replace(vPath, "\", "/")) Then
                txtDirectorio.Text = Mid(odFichero.FileName, Len(vPath) + 1)
            Else
                MsgBox("El fichero debe estar en " & vPath)
            End If
        End If

        ' Runs even when the dialog is cancelled: any type whose text contains "LOPD" overwrites
        ' the content and version with fixed defaults.
        If InStr(cboTipoGD.Text, "LOPD") <> 0 Then
            txtContenido.Text = "Cuestionario LOPD firmado"
            txtVersion.Text = "LOPD-OK"
        End If
        txtContenido.Focus()
    End Sub

    ''' <summary>
    ''' The full local path is txtRuta followed by txtDirectorio. An empty txtDirectorio opens the
    ''' link dialog instead of opening a file.
    ''' </summary>
    Private Sub btnPdfGD_Click(sender As Object, e As EventArgs) Handles btnPdfGD.Click
        Dim vFichero As String
        vFichero = txtRuta.Text & txtDirectorio.Text
        If txtDirectorio.Text = "" Then
            btnEnlaceGD.PerformClick()
            Exit Sub
        End If
        ' Entries starting with HTTP or FTP, in any case, are shown as web addresses through
        ' clsCallaRiaWeb, without joining txtRuta.
        If UCase(Mid(txtDirectorio.Text, 1, 4)) = "HTTP" Or UCase(Mid(txtDirectorio.Text, 1, 3)) = "FTP" Then
            Dim vCallaRiaWeb As New CRM.Mantenimientos.clsCallaRiaWeb
            vCallaRiaWeb.Mostrar(txtDirectorio.Text, True, False, Me.Name)
            Exit Sub
        End If
        ' The local file opens with its default associated program only when compruebaFichero
        ' accepts the path.
        If (compruebaFichero(vFichero)) Then
            Try
                System.Diagnostics.Process.Start(vFichero)
            Catch ex As Exception
                Throw
            End Try
        End If
    End Sub

    Private Sub btnGDNuevo_Click(sender As Object, e As EventArgs) Handles btnGDNuevo.Click
        LimpiarGD()
        cboTipoGD.Focus()
    End Sub


    ''' <summary>
    ''' Clearing btnGDGrabar.Tag makes the next save an INSERT. txtRuta is also cleared, so a type
    ''' must be chosen again before linking a file.
    ''' </summary>
    Private Sub LimpiarGD()
        cboTipoGD.SelectedValue = ""
        txtContenido.Text = ""
        txtVersion.Text = ""
        txtDirectorio.Text = ""
        txtRuta.Text = ""
        btnGDGrabar.Tag = ""
    End Sub
    ''' <summary>
    ''' Loads data only for the tab whose name matches. The names are distinct, so at most one
    ''' loader runs, and any other tab loads nothing.
    ''' </summary>
    Private Sub MostrarPestanas()
        If Pestanas.SelectedTab.Name = "GD" Then MuestraGD()
        If Pestanas.SelectedTab.Name = "Comisiones" Then CargarArticulos()
        If Pestanas.SelectedTab.Name = "Ventas" Then CargarVentas()
        If Pestanas.SelectedTab.Name = "Productividad" Then CargarProductividad()
        If Pestanas.SelectedTab.Name = "Cuenta" Then LeerCta()
        If Pestanas.SelectedTab.Name = "Liquidaciones" Then cargarLiquidaciones()
    End Sub
    ''' <summary>
    ''' An empty Tag builds an INSERT tied to the current vColaboradorID and vColaboradorTipo.
    ''' Otherwise it builds an UPDATE of the row whose id is in Tag. Single quotes in text are
    ''' doubled so they stay inside the SQL literal, so O'Neil becomes 'O''Neil'.
    ''' </summary>
    Private Sub btnGDGrabar_Click(sender As Object, e As EventArgs) Handles btnGDGrabar.Click

        If Not PidePerfil() Then Exit Sub

        Dim vCampos As String
        If btnGDGrabar.Tag = "" Then
            vCampos = "INSERT INTO GDEnlaces "
            vCampos = vCampos & "(ContactoID,ContactoTipo,Tipo,Contenido,Version,Archivo) values ("
            vCampos = vCampos & fsqEntero(vColaboradorID) & vCo & preTexto(vColaboradorTipo)
            vCampos = vCampos & ",'" & cboTipoGD.SelectedValue & "',"
            vCampos = vCampos & "'" & Replace(txtContenido.Text, "'", "''") & "',"
            vCampos = vCampos & "'" & Replace(txtVersion.Text, "'", "''") & "',"
            vCampos = vCampos & "'" & Replace(txtDirectorio.Text, "'", "''") & "')"
        Else
            vCampos = "UPDATE GDEnlaces SET "
            vCampos = vCampos & "Tipo='" & cboTipoGD.SelectedValue & "',"
            vCampos = vCampos & "CIF='" & Replace(txtCIF.Text, "'", "''") & "',"
            vCampos = vCampos & "Contenido='" & Replace(txtContenido.Text, "'", "''") & "',"
            vCampos = vCampos & "Version='" & Replace(txtVersion.Text, "'", "''") & "',"
            vCampos = vCampos & "Archivo='" & Replace(txtDirectorio.Text, "'", "''") & "' "
            vCampos = vCampos & " WHERE "
            vCampos = vCampos & " id=" & fsqEntero(btnGDGrabar.Tag)
        End If
        ' A zero result from EjecutaBD is reported with errUpdate("75iu"). The grid is refreshed
        ' in either case.
        If modFunciones.EjecutaBD(vCampos, False) = 0 Then
            errUpdate("75iu")
        End If
        btnGDActualizar.PerformClick()
    End Sub

    Private Sub btnGDActualizar_Click(sender As Object, e As EventArgs) Handles btnGDActualizar.Click
        MuestraGD()
        cboTipoGD.Focus()
    End Sub

    ''' <summary>
    ''' Does nothing until a grid row is selected, that is, while Tag is empty. After deleting it
    ''' clears the fields so a following save inserts rather than updates.
    ''' </summary>
    Private Sub btnGDBorrar_Click(sender As Object, e As EventArgs) Handles btnGDBorrar.Click
        If btnGDGrabar.Tag <> "" Then
            Dim vCampos As String
            vCampos = "delete from GDEnlaces "
            vCampos = vCampos & "where id=" & btnGDGrabar.Tag
            If modFunciones.EjecutaBD(vCampos, False) = 0 Then
                errDelete("32d")
            End If
            LimpiarGD()
            btnGDActualizar.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Shared by the three document text boxes: each one turns vvvColorF and selects its whole text
    ''' on focus. sender is used late-bound.
    ''' </summary>
    Private Sub txtContenido_GotFocus(sender As Object, e As EventArgs) Handles txtDirectorio.GotFocus, txtVersion.GotFocus, txtContenido.GotFocus
        sender.backcolor = vvvColorF
        sender.selectall()
    End Sub
    ''' <summary>
    ''' Enter moves forward from content to version to file, then to the save button. Up moves
    ''' version to content and file to version, and also moves content to version.
    ''' </summary>
    Private Sub txtContenido_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDirectorio.KeyDown, txtVersion.KeyDown, txtContenido.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                Select Case sender.NAME
                    Case Is = txtContenido.Name
                        txtVersion.Focus()
                    Case Is = txtVersion.Name
                        txtDirectorio.Focus()
                    Case Is = txtDirectorio.Name
                        btnGDGrabar.Select()
                End Select
            Case Keys.Up
                Select Case sender.NAME
                    Case Is = txtContenido.Name
                        txtVersion.Focus()
                    Case Is = txtVersion.Name
                        txtContenido.Focus()
                    Case Is = txtDirectorio.Name
                        txtVersion.Focus()
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Restores the normal colour vvvColorE that the focus handler replaced.
    ''' </summary>
    Private Sub txtContenido_lostFocus(sender As Object, e As EventArgs) Handles txtDirectorio.LostFocus, txtVersion.LostFocus, txtContenido.LostFocus
        sender.backcolor = vvvColorE
    End Sub


    ''' <summary>
    ''' The profile is reset first, so an empty selection leaves no profile and PidePerfil blocks. A
    ''' real selection reloads the inspectors filtered by GetTipoPerfil, replacing the "T" list
    ''' loaded at startup.
    ''' </summary>
    Private Sub cboPerfil_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPerfil.SelectedIndexChanged

        vColaboradorTipo = ""
        If IsNothing(cboPerfil) Then Exit Sub
        If IsNothing(cboPerfil.SelectedValue) Then Exit Sub

        vColaboradorTipo = cboPerfil.SelectedValue
        CargarInspectores(CRM.BC.Base.GetTipoPerfil(vColaboradorTipo))
    End Sub

    ''' <summary>
    ''' Offers code.PNG inside MiRutaFotos\Colaboradores\ as the default name. Cancelling yields an
    ''' empty path, which clears the photo.
    ''' </summary>
    Private Sub Logo_Click(sender As Object, e As EventArgs) Handles FoTo.Click
        If Not PidePerfil() Then Exit Sub

        Dim vFichero, vPath As String
        vPath = modFunciones.MiRutaFotos & "Colaboradores\"
        Dim odFichero As New OpenFileDialog
        odFichero.InitialDirectory = vPath
        odFichero.Filter = "Ficheros de Imagen (*.PNG;*.BMP;*.JPG;*.GIF)|*.PNG;*.BMP;*.JPG;*.GIF|Todos los ficheros (*.*)|*.*"
        odFichero.FileName = txtCodigo.Text & ".PNG"
        If odFichero.ShowDialog(Me) = DialogResult.OK Then
            vFichero = odFichero.FileName
        Else
            vFichero = ""
        End If


        ' The old image is disposed only after the PictureBox points at its replacement, so the
        ' control never holds a disposed image.
        Dim vAnterior As System.Drawing.Image = FoTo.Image
        If (compruebaFichero(vFichero)) Then
            FoTo.Image = System.Drawing.Image.FromFile(vFichero)
            FoTo.Tag = vFichero
        Else
            FoTo.Image = Nothing
            FoTo.Tag = ""
        End If
        If vAnterior IsNot Nothing Then vAnterior.Dispose()
    End Sub


    ''' <summary>
    ''' txtRuta is cleared first, so an empty or null type leaves no base path. Otherwise it is
    ''' ObtieneRutaGD for the type and collaborator, followed by "Colaboradores\".
    ''' </summary>
    Private Sub cboTipoGD_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTipoGD.SelectedIndexChanged
        txtRuta.Text = ""
        If IsNothing(cboTipoGD.SelectedValue) Then Exit Sub
        If cboTipoGD.SelectedValue.ToString <> "" Then
            txtRuta.Text = ObtieneRutaGD(cboTipoGD.SelectedValue.ToString, fsqEntero(vColaboradorID), "") & "Colaboradores\"
        End If
    End Sub

    Private Sub GridGD_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridGD.CellContentClick

    End Sub

    ''' <summary>
    ''' Tag is reset before loading, so if reading the row fails the next save inserts. Fields come
    ''' from the bound row's ID, Tipo, Contenido, Version and Archivo columns through NoNulos.
    ''' Setting cboTipoGD.SelectedValue raises its change handler, which recomputes txtRuta.
    ''' </summary>
    Private Sub GridGD_SelectionChanged(sender As Object, e As EventArgs) Handles GridGD.SelectionChanged

        btnGDGrabar.Tag = ""
        Try
            If GridGD.Rows.Count > 0 Then
                If (GridGD.CurrentCell.RowIndex > -1) Then
                    btnGDGrabar.Tag = GridGD.CurrentRow.DataBoundItem("ID").ToString
                    cboTipoGD.SelectedValue = NoNulos(GridGD.CurrentRow.DataBoundItem("Tipo"))
                    txtContenido.Text = NoNulos(GridGD.CurrentRow.DataBoundItem("Contenido"))
                    txtVersion.Text = NoNulos(GridGD.CurrentRow.DataBoundItem("Version"))
                    txtDirectorio.Text = NoNulos(GridGD.CurrentRow.DataBoundItem("Archivo"))
                    txtRuta.Enabled = False
                Else
                    LimpiarGD()
                End If
            Else
                LimpiarGD()
            End If
        Catch
        End Try
    End Sub

    Private Sub lblID_Click(sender As Object, e As EventArgs) Handles lblID.Click

    End Sub

    ''' <summary>
    ''' A Tag of "." suppresses the reload. Otherwise the lists and actions of the selected campaign
    ''' are loaded into cboListaA and cboAccionA.
    ''' </summary>
    Private Sub cboCampanaA_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCampanaA.SelectedIndexChanged
        If cboCampanaA.Tag = "." Then Exit Sub
        If IsNothing(cboCampanaA) Then Exit Sub
        If IsNothing(cboCampanaA.SelectedValue) Then Exit Sub
        If IsNothing(cboCampanaA.SelectedIndex = -1) Then Exit Sub

        CRM.BC.Base.CargarListas(cboListaA, cboCampanaA.SelectedValue)
        CRM.BC.Base.CargarAccionesCampana(cboAccionA, cboCampanaA.SelectedValue)

    End Sub

    Private Sub btnTalk_Click(sender As Object, e As EventArgs) Handles btnTalk.Click

    End Sub

    ''' <summary>
    ''' Shows the company menu again once the form has closed.
    ''' </summary>
    Private Sub frmColaboradores_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        CRM.BC.Base.ShowMenuEmpresa()
    End Sub
End Class

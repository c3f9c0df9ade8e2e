' Drives the options and documents panels of the client record form. When the user moves to a row
' in the document grid or in one of the three option grids, the handler copies that row's fields
' into editors and stores keys in control Tags. Later handlers read those Tags back: photo
' display, PDF opening and the situation update. A grid's selection handler must therefore run
' before its photo, PDF or situation buttons act on the row. Photo paths are built from a base
' folder, an accent-stripped per-option folder, the row's locator and the photo number. Situation
' changes are written straight to the database and then reloaded through the refresh button.
Imports NorviNor.CRM.Mantenimientos

Partial Public Class frmFicha1
    Inherits Form

    ''' <summary>
    ''' Clears the save button's Tag first, so an empty grid, a missing current cell or an exception
    ''' leaves no record ID for the save to act on.
    ''' </summary>
    Private Sub GridGD_SelectionChanged(sender As Object, e As EventArgs) Handles GridGD.SelectionChanged
        ' *************************************************************************************************************************
        ' Comentarios .: Proceso que se ejecuta cuando se está cambiando de un Registro a Otro
        ' Parámetros  :  ninguno
        ' Retorno     :  ninguno
        ' Modificación:  28/03/2015 --> Creacion
        ' *************************************************************************************************************************
        btnGDGrabar.Tag = ""
        Try
            ' An empty grid and a grid with no current cell both end in LimpiarGD, so the editors
            ' never keep values from a row that is no longer shown.
            If GridGD.Rows.Count > 0 Then

                If GridGD.CurrentCell IsNot Nothing AndAlso GridGD.CurrentCell.RowIndex > -1 Then
                    ' ------------------------------------------
                    ' ------- Traer los datos del registro actual
                    ' ------------------------------------------
                    btnGDGrabar.Tag = GridGD.CurrentRow.DataBoundItem("ID").ToString()

                    ' Setting SelectedValue can raise cboTipo_SelectedIndexChanged, which rebuilds
                    ' txtRuta before the path box is disabled below.
                    cboTipoGD.SelectedValue = NoNulos(GridGD.CurrentRow.DataBoundItem("Tipo"))
                    txtContenido.Text = NoNulos(GridGD.CurrentRow.DataBoundItem("Contenido"))
                    txtVersion.Text = NoNulos(GridGD.CurrentRow.DataBoundItem("Version"))
                    txtDirectorio.Text = NoNulos(GridGD.CurrentRow.DataBoundItem("Archivo"))

                    ' For an existing record the path box stays read-only; only LimpiarGD or other
                    ' code can re-enable it.
                    txtRuta.Enabled = False
                Else
                    LimpiarGD()
                End If
            Else
                LimpiarGD()
            End If
        Catch ex As Exception
            ' Any failure while reading the bound row clears the editors as well as warning the
            ' user.
            LimpiarGD()
            MsgBox(ex.Message, vbExclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the suggested file path from the selected type and the client ID label; it stays
    ''' empty when no type is chosen.
    ''' </summary>
    Private Sub cboTipo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTipoGD.SelectedIndexChanged
        ' Funcion para obtener el nombre del fichero segun el tipo de Actualización
        txtRuta.Text = ""
        If Not IsNothing(cboTipoGD.SelectedValue) Then
            If cboTipoGD.SelectedValue.ToString() <> "" Then
                txtRuta.Text = ObtieneRutaGD(cboTipoGD.SelectedValue.ToString(), lblIDClte.Text, "")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reloads option 1's photo using whatever locator Tag and photo number are already set.
    ''' </summary>
    Private Sub btnFotoRiesgo_Click(sender As Object, e As EventArgs) Handles btnFotoOp1.Click
        MostrarFotoOP(1)
    End Sub

    ''' <summary>
    ''' Every field of the option 1 panel is reset before the sender checks, so a missing row still
    ''' leaves the panel blank.
    ''' </summary>
    Private Sub GridOP1_SelectionChanged(sender As Object, e As EventArgs) Handles GridOP1.SelectionChanged
        ' *************************************************************************************************************************
        ' Comentarios .: Proceso que se ejecuta cuando se está cambiando de un Registro a Otro
        ' Parámetros  :  ninguno
        ' Retorno     :  ninguno
        ' Modificación:  26/06/2014 --> Creacion
        ' *************************************************************************************************************************

        ' ===============================================
        '       OPCIÓN 1
        ' ===============================================
        fecOp1Sit.Text = ""
        cboOp1Stit.SelectedValue = ""
        GridR1.Visible = False
        ' Set back to 1 without NumFotoOp1_ValueChanged, as the Tags still hold the previous row.
        RemoveHandler NumFotoOp1.ValueChanged, AddressOf NumFotoOp1_ValueChanged
        NumFotoOp1.Value = "1"
        AddHandler NumFotoOp1.ValueChanged, AddressOf NumFotoOp1_ValueChanged
        If IsNothing(sender) Then Exit Sub

        ' sender is typed Object, so CurrentRow and DataBoundItem are resolved by late binding at
        ' run time.
        If IsNothing(sender.CurrentRow) Then Exit Sub

        If GridOP1.RowCount > 0 Then
            ' The locator goes into the Tag, not the Text, so that TextChanged and CargarOp1 are
            ' not triggered; MostrarFotoOP reads this Tag and needs it set before the call below.
            txtLocalizador1.Tag = NoNulos(sender.CurrentRow.DataBoundItem("Localizador"))
            ' The row ID kept here becomes the key of the UPDATE in btn_Click and the header used
            ' to load the answers grid.
            btnOpc1FS.Tag = fsqEntero(sender.CurrentRow.DataBoundItem("ID").ToString())
            MostrarFotoOP(1)

            fecOp1Sit.Text = fmtFecha(sender.CurrentRow.DataBoundItem("F Situación").ToString())
            cboOp1Stit.SelectedValue = NoNulos(sender.CurrentRow.DataBoundItem("Situacion"))

            Dim vFichero As String
            vFichero = NoNulos(GridOP1.CurrentRow.DataBoundItem("Archivo"))
            If Mid(UCase(vFichero), 1, 4) = "HTTP" Or Mid(UCase(vFichero), 1, 3) = "FTP" Then
                btnPDF1.Enabled = True
            Else
                btnPDF1.Enabled = compruebaFichero(vFichero)
            End If
            ' btnPDF1_Click reads the path back from this Tag.
            btnPDF1.Tag = vFichero

            ' Loads the answers for the selected header; the ID and Tipo columns are then hidden.
            GridR1.DataSource = TablaRespuestasXCabecera(vContactoID, vContactoTipo, btnOpc1FS.Tag)
            If GridR1.Rows.Count > 0 Then
                GridR1.Columns("ID").Visible = False
                GridR1.Columns("Tipo").Visible = False
                GridR1.Visible = True

                ' Option 1 alone resizes its grid: it shrinks to 72 to make room for the answers
                ' grid, and returns to 255 when there are no answers.
                GridOP1.Height = 72
            Else
                GridR1.Visible = False

                GridOP1.Height = 255
            End If
        Else
            ' With no rows, the answers grid is unbound as well as hidden.
            GridR1.DataSource = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Same flow as option 1, but the grid height is not changed. The photo number is reset without
    ''' detaching its ValueChanged handler.
    ''' </summary>
    Private Sub GridOp2_SelectionChanged(sender As Object, e As EventArgs) Handles GridOp2.SelectionChanged
        ' *************************************************************************************************************************
        ' Comentarios .: Proceso que se ejecuta cuando se está cambiando de un Registro a Otro
        ' Parámetros  :  ninguno
        ' Retorno     :  ninguno
        ' Modificación:  26/06/2014 --> Creacion
        ' *************************************************************************************************************************

        ' ===============================================
        '       OPCIÓN 2
        ' ===============================================

        fecOp2Sit.Text = ""
        cboOp2Stit.SelectedValue = ""
        GridR2.Visible = False
        NumFotoOp2.Value = "1"
        If IsNothing(sender) Then Exit Sub

        If IsNothing(sender.CurrentRow) Then Exit Sub

        If GridOp2.RowCount > 0 Then
            txtLocalizador2.Tag = NoNulos(sender.CurrentRow.DataBoundItem("Localizador"))
            btnOpc2FS.Tag = fsqEntero(sender.CurrentRow.DataBoundItem("ID").ToString())
            MostrarFotoOP(2)

            fecOp2Sit.Text = fmtFecha(sender.CurrentRow.DataBoundItem("F Situación").ToString())
            cboOp2Stit.SelectedValue = NoNulos(sender.CurrentRow.DataBoundItem("Situacion"))

            Dim vFichero As String
            vFichero = NoNulos(GridOp2.CurrentRow.DataBoundItem("Archivo"))
            If Mid(UCase(vFichero), 1, 4) = "HTTP" Or Mid(UCase(vFichero), 1, 3) = "FTP" Then
                btnPDF2.Enabled = True
            Else
                btnPDF2.Enabled = compruebaFichero(vFichero)
            End If
            btnPDF2.Tag = vFichero

            GridR2.DataSource = TablaRespuestasXCabecera(ContactoID, ContactoTipo, btnOpc2FS.Tag)
            If GridR2.Rows.Count > 0 Then
                GridR2.Columns("ID").Visible = False
                GridR2.Columns("Tipo").Visible = False
                GridR2.Visible = True
            Else
                GridR2.Visible = False
            End If
        Else
            GridR2.DataSource = Nothing
        End If


    End Sub

    ''' <summary>
    ''' Same flow as option 2, applied to the third option's controls.
    ''' </summary>
    Private Sub GridOp3_SelectionChanged(sender As Object, e As EventArgs) Handles GridOp3.SelectionChanged
        ' *************************************************************************************************************************
        ' Comentarios .: Proceso que se ejecuta cuando se está cambiando de un Registro a Otro
        ' Parámetros  :  ninguno
        ' Retorno     :  ninguno
        ' Modificación:  26/06/2014 --> Creacion
        ' *************************************************************************************************************************

        ' ===============================================
        '       OPCIÓN 3
        ' ===============================================

        fecOp3Sit.Text = ""
        cboOp3Stit.SelectedValue = ""
        GridR3.Visible = False
        NumFotoOp3.Value = "1"
        If IsNothing(sender) Then Exit Sub

        If IsNothing(sender.CurrentRow) Then Exit Sub

        If GridOp3.RowCount > 0 Then
            txtLocalizador3.Tag = NoNulos(sender.CurrentRow.DataBoundItem("Localizador"))
            btnOpc3FS.Tag = fsqEntero(sender.CurrentRow.DataBoundItem("ID").ToString())
            MostrarFotoOP(3)

            fecOp3Sit.Text = fmtFecha(sender.CurrentRow.DataBoundItem("F Situación").ToString())
            cboOp3Stit.SelectedValue = NoNulos(sender.CurrentRow.DataBoundItem("Situacion"))

            Dim vFichero As String
            vFichero = NoNulos(GridOp3.CurrentRow.DataBoundItem("Archivo"))
            If Mid(UCase(vFichero), 1, 4) = "HTTP" Or Mid(UCase(vFichero), 1, 3) = "FTP" Then
                btnPDF3.Enabled = True
            Else
                btnPDF3.Enabled = compruebaFichero(vFichero)
            End If
            btnPDF3.Tag = vFichero

            GridR3.DataSource = TablaRespuestasXCabecera(ContactoID, ContactoTipo, btnOpc3FS.Tag)
            If GridR3.Rows.Count > 0 Then
                GridR3.Columns("ID").Visible = False
                GridR3.Columns("Tipo").Visible = False

                GridR3.Visible = True
            Else
                GridR3.Visible = False
            End If
        Else
            GridR3.DataSource = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Each text change, including each keystroke, reloads the matching option grid.
    ''' </summary>
    Private Sub txtLocalizador1_TextChanged(sender As Object, e As EventArgs) Handles txtLocalizador1.TextChanged
        CargarOp1()
    End Sub
    Private Sub txtLocalizador2_TextChanged(sender As Object, e As EventArgs) Handles txtLocalizador2.TextChanged
        CargarOp2()
    End Sub
    Private Sub txtLocalizador3_TextChanged(sender As Object, e As EventArgs) Handles txtLocalizador3.TextChanged
        CargarOp3()
    End Sub

    ''' <summary>
    ''' Builds the photo path as base folder, accent-stripped option folder, "\", locator Tag, "\",
    ''' photo number and extension. For example, locator L7 with photo number 2 gives ...\L7\2
    ''' followed by the extension. The Tag keeps the path only when the file exists, so FotoOp click
    ''' handlers act on existing files only. Option numbers outside 1 to 4 do nothing.
    ''' </summary>
    Private Sub MostrarFotoOP(ByRef vOpcion As Byte)
        Dim vFichero As String
        Select Case vOpcion
            Case 1
                vFichero = MiRutaFotos & QuitarAcentos(vvvOpc1) & "\" & txtLocalizador1.Tag & "\" & NumFotoOp1.Value.ToString() & vvvExtFotos
                FotoOp1.Tag = vFichero
                ' A missing file blanks the image but leaves the picture box's visibility
                ' unchanged.
                If compruebaFichero(vFichero) Then
                    FotoOp1.Load(vFichero)
                    FotoOp1.Visible = True
                Else
                    FotoOp1.Image = Nothing
                    FotoOp1.Tag = ""
                End If
            Case 2
                vFichero = MiRutaFotos & QuitarAcentos(vvvOpc2) & "\" & txtLocalizador2.Tag & "\" & NumFotoOp2.Value.ToString() & vvvExtFotos
                FotoOp2.Tag = vFichero
                If compruebaFichero(vFichero) Then
                    FotoOp2.Load(vFichero)
                    FotoOp2.Visible = True
                Else
                    FotoOp2.Image = Nothing
                    FotoOp2.Tag = ""
                End If
            Case 3
                vFichero = MiRutaFotos & QuitarAcentos(vvvOpc3) & "\" & txtLocalizador3.Tag & "\" & NumFotoOp3.Value.ToString() & vvvExtFotos
                FotoOp3.Tag = vFichero
                If compruebaFichero(vFichero) Then
                    FotoOp3.Load(vFichero)
                    FotoOp3.Visible = True
                Else
                    FotoOp3.Image = Nothing
                    FotoOp3.Tag = ""
                End If
            Case 4
                vFichero = MiRutaFotos & QuitarAcentos(vvvOpc4) & "\" & txtLocalizador4.Tag & "\" & NumFotoOp4.Value.ToString() & vvvExtFotos
                FotoOp4.Tag = vFichero
                If compruebaFichero(vFichero) Then
                    FotoOp4.Load(vFichero)
                    FotoOp4.Visible = True
                Else
                    FotoOp4.Image = Nothing
                    FotoOp4.Tag = ""
                End If
            Case Else
                Exit Sub
        End Select
    End Sub

    ''' <summary>
    ''' Shows option 2's photo for its current locator Tag and photo number.
    ''' </summary>
    Private Sub btnFotoOp2_Click(sender As Object, e As EventArgs)
        MostrarFotoOP(2)
    End Sub
    Private Sub btnFotoOp3_Click(sender As Object, e As EventArgs)
        MostrarFotoOP(3)
    End Sub

    ''' <summary>
    ''' Shared by the three document text boxes: on focus the box is highlighted with vvvColorF and
    ''' its text is selected, so typing replaces it.
    ''' </summary>
    Private Sub txtContenido_GotFocus(sender As Object, e As EventArgs) Handles txtContenido.GotFocus, txtVersion.GotFocus, txtDirectorio.GotFocus
        '  Si coge el Foco
        sender.backcolor = vvvColorF
        sender.selectall()
    End Sub

    ''' <summary>
    ''' Enter moves forward through content, version and directory to the save button. Up moves back
    ''' one box; on the content box it just keeps focus there.
    ''' </summary>
    Private Sub txtContenido_KeyDown(sender As Object, e As KeyEventArgs) Handles txtContenido.KeyDown, txtVersion.KeyDown, txtDirectorio.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' The sender's name is read by late binding and matched against each box's Name to
                ' choose the next control.
                Select Case sender.NAME
                    Case txtContenido.Name
                        txtVersion.Focus()
                    Case txtVersion.Name
                        txtDirectorio.Focus()
                    Case txtDirectorio.Name
                        btnGDGrabar.Select()
                End Select
            Case Keys.Up
                Select Case sender.NAME
                    Case txtContenido.Name
                        txtContenido.Focus()
                    Case txtVersion.Name
                        txtContenido.Focus()
                    Case txtDirectorio.Name
                        txtVersion.Focus()
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Restores the normal background set on focus.
    ''' </summary>
    Private Sub txtContenido_lostFocus(sender As Object, e As EventArgs) Handles txtContenido.LostFocus, txtVersion.LostFocus, txtDirectorio.LostFocus
        sender.backcolor = vvvColorE
    End Sub

    Private Sub Nacimiento_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles Nacimiento.MaskInputRejected

    End Sub

    ''' <summary>
    ''' Serves both print buttons. The report filter takes the form "Tipo;X,ID;n", where X is T for
    ''' contacts, P for potentials and C for any other type. The output PDF is named from the
    ''' contact type and the ID padded to seven digits, so ID 42 becomes "-0000042" before the
    ''' extension.
    ''' </summary>
    Private Sub btnImprimeLOPD_Click(sender As Object, e As EventArgs) Handles btnImprimeLOPD.Click, btnImprimir.Click
        Dim suImpresion As New NorviNor.CRM.Impresion.Imprimir

        Dim vFiltro As String = ""
        Select Case ContactoTipo
            Case vvvTipoContacto
                vFiltro = "Tipo;T,ID;" & fsqEntero(ContactoID)
            Case vvvTipoPotencial
                vFiltro = "Tipo;P,ID;" & fsqEntero(ContactoID)
            Case Else
                vFiltro = "Tipo;C,ID;" & fsqEntero(ContactoID)
        End Select

        suImpresion.ImprimirRpt(vvvAplicacion, "Informe IRPF", "rptCltesLOPD.rpt", "", vFiltro, True, MiRutaLOPD & ContactoTipo & "-" & Format(ContactoID, "0000000") & vvvPDFext)
    End Sub

    ''' <summary>
    ''' The LOPD print button is offered only while the LOPD box is unchecked.
    ''' </summary>
    Private Sub chkLOPD_CheckedChanged(sender As Object, e As EventArgs) Handles chkLOPD.CheckedChanged
        If chkLOPD.Checked = True Then
            btnImprimeLOPD.Visible = False
        Else
            btnImprimeLOPD.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' A checked Robinson box is shown in red; when unchecked it takes the LOPD box's background so
    ''' the two match.
    ''' </summary>
    Private Sub chkRobinson_CheckedChanged(sender As Object, e As EventArgs) Handles chkRobinson.CheckedChanged
        If chkRobinson.Checked = True Then
            chkRobinson.BackColor = Color.Red
        Else
            chkRobinson.BackColor = chkLOPD.BackColor
        End If
    End Sub

    ''' <summary>
    ''' Also triggered in code after a situation change, to reload option 1 with the saved values.
    ''' </summary>
    Private Sub btnRefresca1_Click(sender As Object, e As EventArgs) Handles btnRefresca1.Click
        CargarOp1()
    End Sub

    ''' <summary>
    ''' Web addresses open through clsCallaRiaWeb. Local files are launched with their associated
    ''' program, and only if they exist.
    ''' </summary>
    Private Sub btnPDF1_Click(sender As Object, e As EventArgs) Handles btnPDF1.Click
        Dim mifiche As String
        mifiche = btnPDF1.Tag
        If Mid(UCase(mifiche), 1, 4) = "HTTP" Or Mid(UCase(mifiche), 1, 3) = "FTP" Then
            Dim fsuWeb As New clsCallaRiaWeb
            fsuWeb.Mostrar(mifiche, True, False, Me.Name)
        Else
            mifiche = btnPDF1.Tag
            If compruebaFichero(mifiche) Then Process.Start(mifiche)
        End If
    End Sub

    ''' <summary>
    ''' With chkPDF1 checked, changing the photo number opens the option's document instead of a
    ''' photo. The grid selection handler detaches this handler while it resets the number, because
    ''' the Tags still refer to the previous row at that point.
    ''' </summary>
    Private Sub NumFotoOp1_ValueChanged(sender As Object, e As EventArgs) Handles NumFotoOp1.ValueChanged
        If chkPDF1.Checked Then
            btnPDF1.PerformClick()
        Else
            ' An empty locator Tag means no option row is loaded, so there is no folder to look
            ' in.
            If txtLocalizador1.Tag <> "" Then
                MostrarFotoOP(1)
            End If
        End If
    End Sub

    Private Sub cboOp1Stit_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboOp1Stit.SelectedValueChanged

    End Sub

    ''' <summary>
    ''' Showing or hiding the photo number reloads the photo for the current row.
    ''' </summary>
    Private Sub NumFotoOp1_VisibleChanged(sender As Object, e As EventArgs) Handles NumFotoOp1.VisibleChanged
        If txtLocalizador1.Tag <> "" Then
            MostrarFotoOP(1)
        End If
    End Sub

    ''' <summary>
    ''' After the user confirms, writes the chosen situation date and value for the selected header,
    ''' keyed by the ID that the grid selection stored in this button's Tag. Quotes in the value are
    ''' doubled, so O'Neil becomes 'O''Neil'. The refresh afterwards reloads the grid.
    ''' </summary>
    Private Sub btn_Click(sender As Object, e As EventArgs) Handles btnOpc1FS.Click
        If MsgBox("¿ Seguro ? ", vbQuestion + vbYesNo, "Cambio de Situación") = vbYes Then
            Dim vSQL As String
            vSQL = "UPDATE CUESTIONARIOSC set FecSituacion=" & FecSql(fecOp1Sit.Text) & ", Situacion='" & Convert.ToString(cboOp1Stit.SelectedValue).Replace("'", "''") & "' where "

            vSQL = vSQL & " id=" & btnOpc1FS.Tag
            EjecutaBD(vSQL, False)
            ' Actualizar el grid
            btnRefresca1.PerformClick()
        End If
    End Sub

    Private Sub GridOP1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridOP1.CellContentClick

    End Sub

    ''' <summary>
    ''' The Tag holds a path only when MostrarFotoOP found the file, and the viewer opens only if
    ''' the file still exists now.
    ''' </summary>
    Private Sub FotoOp1_Click(sender As Object, e As EventArgs) Handles FotoOp1.Click
        If compruebaFichero(FotoOp1.Tag) Then
            Dim fsuWeb As New clsCallaRiaWeb
            fsuWeb.VerFoto(FotoOp1.Tag)
            fsuWeb = Nothing
        End If
    End Sub
End Class

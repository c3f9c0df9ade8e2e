' Opens the files, photos and questionnaires behind the client record's photo buttons and four
' numbered option panels, and changes or deletes those panels' questionnaire header rows. Grid
' selection writes the chosen row's state into control Tags: the header ID in btnOpcNFS.Tag, the
' locator in txtLocalizadorN.Tag and the file path or URL in btnPDFN.Tag. The buttons then read
' those Tags back. Each write to CuestionariosC or CuestionariosR goes through EjecutaBD and then
' reloads its panel, either directly or through that panel's refresh button.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports com.esendex.sdk
Imports NorviNor.CRM.Mantenimientos


Partial Public Class frmFicha1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs for both FotoTomador and Button3. When chkENIF1 is ticked, it opens two images in turn:
    ''' first the path in btnDNIR.Tag, then the one in chkENIF1.Tag. Otherwise it opens only
    ''' btnFotoTomador.Tag. Each path is opened only if compruebaFichero accepts it.
    ''' </summary>
    Private Sub FotoTomador_Click(sender As Object, e As EventArgs) Handles FotoTomador.Click, Button3.Click

        If Me.chkENIF1.Checked Then
            If compruebaFichero(Me.btnDNIR.Tag) Then
                Dim objWeb = New NorviNor.CRM.Mantenimientos.clsCallaRiaWeb
                Dim Direccion As String = CStr(btnDNIR.Tag)
                ' Direccion is written back to the Tag after VerFoto returns. If VerFoto takes its
                ' argument ByRef and changes it, the new path is kept for the next click.
                objWeb.VerFoto(Direccion)
                btnDNIR.Tag = Direccion
            End If

            If compruebaFichero(Me.chkENIF1.Tag) Then
                Dim objWebK = New NorviNor.CRM.Mantenimientos.clsCallaRiaWeb
                Dim Direccion As String = CStr(chkENIF1.Tag)
                objWebK.VerFoto(Direccion)
                chkENIF1.Tag = Direccion
            End If
        Else

            If compruebaFichero(Me.btnFotoTomador.Tag) Then
                Dim objWeb = New NorviNor.CRM.Mantenimientos.clsCallaRiaWeb
                Dim Direccion As String = CStr(btnFotoTomador.Tag)
                objWeb.VerFoto(Direccion)
                btnFotoTomador.Tag = Direccion
            End If
        End If


    End Sub


    ''' <summary>
    ''' Opens the questionnaire file for panel C. A remote address goes to the web viewer, and a
    ''' local path goes to the shell.
    ''' </summary>
    Private Sub btnPDFC_Click(sender As Object, e As EventArgs) Handles btnPDFC.Click
        Dim dir As String = btnPDFC.Tag
        If Mid(UCase(dir), 1, 4) = "HTTP" Or Mid(UCase(dir), 1, 3) = "FTP" Then
            Dim objWeb = New NorviNor.CRM.Mantenimientos.clsCallaRiaWeb
            objWeb.Mostrar(dir, True, False, Me.Name)
        Else
            If compruebaFichero(dir) Then
                ' Process.Start hands the path to the shell, which opens it with the program
                ' registered for its extension.
                System.Diagnostics.Process.Start(dir)
            End If
        End If
    End Sub

    Private Sub btnVerC_Click(sender As Object, e As EventArgs) Handles btnVerC.Click
        CargarCuestionarios()
    End Sub

    ''' <summary>
    ''' Reloads the questionnaire list on every change of the locator text, so each keystroke causes
    ''' a reload.
    ''' </summary>
    Private Sub txtLocalizadorC_TextChanged(sender As Object, e As EventArgs) Handles txtLocalizadorC.TextChanged
        CargarCuestionarios()
    End Sub

    ''' <summary>
    ''' Starts a questionnaire for the typed locator with an empty second argument, where panels 1
    ''' to 4 pass their vvvCue value. It reloads the list once the call returns, so a newly saved
    ''' record shows.
    ''' </summary>
    Private Sub btnNuevoC_Click(sender As Object, e As EventArgs) Handles btnNuevoC.Click
        Dim ficCuest As New NorviNor.CRM.Cuestionarios.clsCuestionarios
        ficCuest.AbrirCuestionario(Me.txtLocalizadorC.Text, "", Me.ContactoID, Me.ContactoTipo, 0, vvvAplicacion, "", False, False, "")
        ficCuest = Nothing
        CargarCuestionarios()
    End Sub

    Private Sub GridCue_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridCue.CellContentClick

    End Sub

    ''' <summary>
    ''' The "new" buttons pass the locator typed in txtLocalizadorN.Text. The "view" buttons below
    ''' pass txtLocalizadorN.Tag instead, which is the locator of the row selected in the grid.
    ''' </summary>
    Private Sub btnNuevo1_Click(sender As Object, e As EventArgs) Handles btnNuevo1.Click
        Dim ficCuest As New NorviNor.CRM.Cuestionarios.clsCuestionarios
        ficCuest.AbrirCuestionario(Me.txtLocalizador1.Text, vvvCue1, Me.ContactoID, Me.ContactoTipo, 0, vvvAplicacion, "", False, False, "")
        ficCuest = Nothing
        CargarOp1()

    End Sub

    ''' <summary>
    ''' Uses the Tag, so this opens the questionnaire of the selected row rather than of the typed
    ''' locator.
    ''' </summary>
    Private Sub btnVerC1_Click(sender As Object, e As EventArgs) Handles btnVerC1.Click
        Dim ficCuest As New NorviNor.CRM.Cuestionarios.clsCuestionarios
        ficCuest.AbrirCuestionario(Me.txtLocalizador1.Tag, vvvCue1, Me.ContactoID, Me.ContactoTipo, 0, vvvAplicacion, "", False, False, "")
        ficCuest = Nothing
        CargarOp1()
    End Sub

    Private Sub btnNuevo2_Click(sender As Object, e As EventArgs) Handles btnNuevo2.Click
        Dim ficCuest As New NorviNor.CRM.Cuestionarios.clsCuestionarios
        ficCuest.AbrirCuestionario(Me.txtLocalizador2.Text, vvvCue2, Me.ContactoID, Me.ContactoTipo, 0, vvvAplicacion, "", False, False, "")
        ficCuest = Nothing
        CargarOp2()
    End Sub

    Private Sub btnVerC2_Click(sender As Object, e As EventArgs) Handles btnVerC2.Click
        Dim ficCuest As New NorviNor.CRM.Cuestionarios.clsCuestionarios
        ficCuest.AbrirCuestionario(Me.txtLocalizador2.Tag, vvvCue2, Me.ContactoID, Me.ContactoTipo, 0, vvvAplicacion, "", False, False, "")
        ficCuest = Nothing
        CargarOp2()
    End Sub

    ''' <summary>
    ''' Same routing as btnPDFC_Click, reading the path that the panel 2 selection stored in
    ''' btnPDF2.Tag.
    ''' </summary>
    Private Sub btnPDF2_Click(sender As Object, e As EventArgs) Handles btnPDF2.Click
        Dim dir As String = btnPDF2.Tag
        If Mid(UCase(dir), 1, 4) = "HTTP" Or Mid(UCase(dir), 1, 3) = "FTP" Then
            Dim objWeb = New NorviNor.CRM.Mantenimientos.clsCallaRiaWeb
            objWeb.Mostrar(dir, True, False, Me.Name)
        Else
            dir = CStr(btnPDF2.Tag)
            If compruebaFichero(dir) Then
                System.Diagnostics.Process.Start(dir)
            End If
        End If
    End Sub

    Private Sub btnRefresca2_Click(sender As Object, e As EventArgs) Handles btnRefresca2.Click
        CargarOp2()
    End Sub

    ''' <summary>
    ''' A Tag of 0 means no row is selected, so nothing is deleted or asked.
    ''' </summary>
    Private Sub btnBorrar1_Click(sender As Object, e As EventArgs) Handles btnBorrar1.Click
        If btnOpc1FS.Tag = 0 Then Exit Sub
        Dim Resultado As Microsoft.VisualBasic.MsgBoxResult
        Resultado = MsgBox("Va a Borrar el registro seleccionado de " & vvvOpc1 & vbCrLf & "¿ Seguro ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, vTabla)
        If Resultado = vbNo Then
            Exit Sub
        End If
        ' Answers are deleted by their header ID before the header itself, so no CuestionariosR
        ' rows are left pointing at a removed header.
        Dim Sql As String = "delete from CuestionariosR where idcabecera=" & btnOpc1FS.Tag
        EjecutaBD(Sql)
        Sql = "delete from CuestionariosC where id=" & btnOpc1FS.Tag
        EjecutaBD(Sql)
        ' Reloads panel 1 through its refresh button, so the deleted row disappears from the grid.
        btnRefresca1.PerformClick()
    End Sub

    Private Sub btnFotoOp2_Click_2(sender As Object, e As EventArgs) Handles btnFotoOp2.Click
        MostrarFotoOP(2)
    End Sub

    ''' <summary>
    ''' Shows the photo for the new spinner value only when a row's locator is stored. With no
    ''' selection the spinner change is ignored.
    ''' </summary>
    Private Sub NumFotoOp2_ValueChanged(sender As Object, e As EventArgs) Handles NumFotoOp2.ValueChanged
        If txtLocalizador2.Tag <> "" Then
            Me.MostrarFotoOP(2)
        End If
    End Sub

    ''' <summary>
    ''' Writes the chosen status date and status to the header row whose ID the selection stored in
    ''' btnOpc2FS.Tag. It does this only after the user confirms.
    ''' </summary>
    Private Sub btnOpc2FS_Click(sender As Object, e As EventArgs) Handles btnOpc2FS.Click
        If MsgBox("¿ Seguro ? ", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Cambio de Situación") = MsgBoxResult.Yes Then
            Dim Sql As String
            ' Single quotes in the status value are doubled before it is placed in the SQL text.
            ' For example, O'Neil becomes O''Neil, which keeps the literal closed. The date goes
            ' through FecSql.
            Sql = "UPDATE CUESTIONARIOSC set FecSituacion=" & FecSql(fecOp2Sit.Text) & ", Situacion='" & Replace(NoNulos(cboOp2Stit.SelectedValue), "'", "''") & "' where "
            Sql = Sql & " id=" & btnOpc2FS.Tag
            EjecutaBD(Sql)
            ' The refresh reloads the grid, so the updated status is visible.
            btnRefresca2.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Opens the panel 2 photo whose path is held in FotoOp2.Tag, only if compruebaFichero accepts
    ''' it. It stores Direccion back for the same reason as in FotoTomador_Click.
    ''' </summary>
    Private Sub FotoOp2_Click(sender As Object, e As EventArgs) Handles FotoOp2.Click
        If compruebaFichero(FotoOp2.Tag) Then
            Dim objWeb = New NorviNor.CRM.Mantenimientos.clsCallaRiaWeb
            Dim Direccion As String = FotoOp2.Tag
            objWeb.VerFoto(Direccion)
            FotoOp2.Tag = Direccion
            objWeb = Nothing
        End If
    End Sub

    Private Sub GridOp2_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridOp2.CellContentClick

    End Sub

    ''' <summary>
    ''' Panel 3 repeats panel 2's pattern: new and view open the questionnaire, then CargarOp3
    ''' reloads the grid.
    ''' </summary>
    Private Sub btnNuevo3_Click(sender As Object, e As EventArgs) Handles btnNuevo3.Click
        Dim ficCuest As New NorviNor.CRM.Cuestionarios.clsCuestionarios
        ficCuest.AbrirCuestionario(Me.txtLocalizador3.Text, vvvCue3, Me.ContactoID, Me.ContactoTipo, 0, vvvAplicacion, "", False, False, "")
        ficCuest = Nothing
        CargarOp3()
    End Sub

    Private Sub btnVerC3_Click_1(sender As Object, e As EventArgs) Handles btnVerC3.Click
        Dim ficCuest As New NorviNor.CRM.Cuestionarios.clsCuestionarios
        ficCuest.AbrirCuestionario(Me.txtLocalizador3.Tag, vvvCue3, Me.ContactoID, Me.ContactoTipo, 0, vvvAplicacion, "", False, False, "")
        ficCuest = Nothing
        CargarOp3()
    End Sub

    ''' <summary>
    ''' Same routing as btnPDFC_Click, reading the path held in btnPDF3.Tag.
    ''' </summary>
    Private Sub btnPDF3_Click(sender As Object, e As EventArgs) Handles btnPDF3.Click
        Dim dir As String = btnPDF3.Tag
        If Mid(UCase(dir), 1, 4) = "HTTP" Or Mid(UCase(dir), 1, 3) = "FTP" Then
            Dim objWeb = New NorviNor.CRM.Mantenimientos.clsCallaRiaWeb
            objWeb.Mostrar(dir, True, False, Me.Name)
        Else
            dir = CStr(btnPDF3.Tag)
            If compruebaFichero(dir) Then
                System.Diagnostics.Process.Start(dir)
            End If
        End If
    End Sub

    Private Sub btnRefresca3_Click(sender As Object, e As EventArgs) Handles btnRefresca3.Click
        CargarOp3()
    End Sub

    Private Sub btnFotoOp3_Click_1(sender As Object, e As EventArgs) Handles btnFotoOp3.Click
        MostrarFotoOP(3)
    End Sub

    ''' <summary>
    ''' Shows the photo only when a panel 3 row is selected, which means its locator Tag is filled.
    ''' </summary>
    Private Sub NumFotoOp3_ValueChanged(sender As Object, e As EventArgs) Handles NumFotoOp3.ValueChanged
        If txtLocalizador3.Tag <> "" Then
            MostrarFotoOP(3)
        End If
    End Sub

    Private Sub FotoOp3_Click(sender As Object, e As EventArgs) Handles FotoOp3.Click
        If compruebaFichero(FotoOp3.Tag) Then
            Dim objWeb = New NorviNor.CRM.Mantenimientos.clsCallaRiaWeb
            Dim Direccion As String = FotoOp3.Tag
            objWeb.VerFoto(Direccion)
            FotoOp3.Tag = Direccion
            objWeb = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Runs for btnOpc3FS.Click despite its name. It updates the status of the panel 3 header row
    ''' whose ID is in btnOpc3FS.Tag, with quotes doubled as for panel 2.
    ''' </summary>
    Private Sub Button5_Click_2(sender As Object, e As EventArgs) Handles btnOpc3FS.Click
        If MsgBox("¿ Seguro ? ", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Cambio de Situación") = MsgBoxResult.Yes Then
            Dim Sql As String
            Sql = "UPDATE CUESTIONARIOSC set FecSituacion=" & FecSql(fecOp3Sit.Text) & ", Situacion='" & Replace(NoNulos(cboOp3Stit.SelectedValue), "'", "''") & "' where "
            Sql = Sql & " id=" & btnOpc3FS.Tag
            EjecutaBD(Sql)
            btnRefresca3.PerformClick()
        End If
    End Sub

    Private Sub GridOp3_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridOp3.CellContentClick

    End Sub

    ''' <summary>
    ''' Opens the panel 4 photo in FotoOp4.Tag, only if compruebaFichero accepts it. It keeps any
    ''' path change that VerFoto passes back.
    ''' </summary>
    Private Sub FotoOp4_Click(sender As Object, e As EventArgs) Handles FotoOp4.Click
        If compruebaFichero(FotoOp4.Tag) Then
            Dim objWeb = New NorviNor.CRM.Mantenimientos.clsCallaRiaWeb
            Dim Direccion As String = FotoOp4.Tag
            objWeb.VerFoto(Direccion)
            FotoOp4.Tag = Direccion
            objWeb = Nothing
        End If
    End Sub

    Private Sub btnNuevo4_Click(sender As Object, e As EventArgs) Handles btnNuevo4.Click
        Dim ficCuest As New NorviNor.CRM.Cuestionarios.clsCuestionarios
        ficCuest.AbrirCuestionario(Me.txtLocalizador4.Text, vvvCue4, Me.ContactoID, Me.ContactoTipo, 0, vvvAplicacion, "", False, False, "")
        ficCuest = Nothing
        CargarOp4()
    End Sub

    Private Sub btnVerC4_Click(sender As Object, e As EventArgs) Handles btnVerC4.Click
        Dim ficCuest As New NorviNor.CRM.Cuestionarios.clsCuestionarios
        ficCuest.AbrirCuestionario(Me.txtLocalizador4.Tag, vvvCue4, Me.ContactoID, Me.ContactoTipo, 0, vvvAplicacion, "", False, False, "")
        ficCuest = Nothing
        CargarOp4()
    End Sub

    ''' <summary>
    ''' Same routing as btnPDFC_Click. NumFotoOp4_ValueChanged also calls it when chkPDF4 is ticked.
    ''' </summary>
    Private Sub btnPDF4_Click(sender As Object, e As EventArgs) Handles btnPDF4.Click
        Dim dir As String = btnPDF4.Tag
        If Mid(UCase(dir), 1, 4) = "HTTP" Or Mid(UCase(dir), 1, 3) = "FTP" Then
            Dim objWeb = New NorviNor.CRM.Mantenimientos.clsCallaRiaWeb
            objWeb.Mostrar(dir, True, False, Me.Name)
        Else
            dir = CStr(btnPDF4.Tag)
            If compruebaFichero(dir) Then
                System.Diagnostics.Process.Start(dir)
            End If
        End If
    End Sub

    Private Sub btnRefresca4_Click(sender As Object, e As EventArgs) Handles btnRefresca4.Click
        CargarOp4()
    End Sub

    Private Sub btnFotoOp4_Click(sender As Object, e As EventArgs) Handles btnFotoOp4.Click
        MostrarFotoOP(4)
    End Sub


    ''' <summary>
    ''' When chkPDF4 is ticked, changing the spinner opens the panel 4 file instead of a photo.
    ''' Otherwise it shows the photo only if a row is selected.
    ''' </summary>
    Private Sub NumFotoOp4_ValueChanged(sender As Object, e As EventArgs) Handles NumFotoOp4.ValueChanged
        If chkPDF4.Checked Then
            Me.btnPDF4.PerformClick()
        Else
            If txtLocalizador4.Tag <> "" Then
                MostrarFotoOP(4)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike panels 2 and 3, panel 4 reloads on every change of its locator text.
    ''' </summary>
    Private Sub txtLocalizador4_TextChanged(sender As Object, e As EventArgs) Handles txtLocalizador4.TextChanged
        CargarOp4()
    End Sub

    ''' <summary>
    ''' Updates the date and status of the panel 4 header row whose ID is in btnOpc4FS.Tag, with
    ''' quotes doubled, then reloads through btnRefresca4.
    ''' </summary>
    Private Sub btnOpc4FS_Click(sender As Object, e As EventArgs) Handles btnOpc4FS.Click
        If MsgBox("¿ Seguro ? ", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Cambio de Situación") = MsgBoxResult.Yes Then
            Dim Sql As String
            Sql = "UPDATE CUESTIONARIOSC set FecSituacion=" & FecSql(fecOp4Sit.Text) & ", Situacion='" & Replace(NoNulos(cboOp4Stit.SelectedValue), "'", "''") & "' where "
            Sql = Sql & " id=" & btnOpc4FS.Tag
            EjecutaBD(Sql)
            btnRefresca4.PerformClick()
        End If

    End Sub

    ''' <summary>
    ''' Fields are cleared before any guard, so an empty or cleared selection leaves no status, date
    ''' or answers from the previous row. The spinner is set back to 1 without raising its
    ''' ValueChanged handler.
    ''' </summary>
    Private Sub GridOp4_SelectionChanged(sender As Object, e As EventArgs) Handles GridOp4.SelectionChanged
        fecOp4Sit.Text = ""
        cboOp4Stit.SelectedValue = ""
        GridR4.Visible = False
        RemoveHandler NumFotoOp4.ValueChanged, AddressOf NumFotoOp4_ValueChanged
        Me.NumFotoOp4.Value = "1"
        AddHandler NumFotoOp4.ValueChanged, AddressOf NumFotoOp4_ValueChanged

        ' These checks return after the fields are cleared, so a missing grid or missing current
        ' row leaves the panel blank.
        If IsNothing(sender) Then Exit Sub
        If IsNothing(sender.CurrentRow) Then Exit Sub
        Dim url As String
        ' With rows present, the selected row's locator and ID are stored in Tags first. That way
        ' MostrarFotoOP and the later buttons see the new selection.
        If GridOp4.RowCount > 0 Then ' Hay datos
            txtLocalizador4.Tag = NoNulos(sender.CurrentRow.DataBoundItem("Localizador"))
            ' fsqEntero turns the ID text into the value that the delete and status handlers later
            ' compare with 0 and concatenate into their SQL.
            btnOpc4FS.Tag = fsqEntero(sender.CurrentRow.DataBoundItem("ID").ToString)
            MostrarFotoOP(4)
            fecOp4Sit.Text = fmtFecha(sender.CurrentRow.DataBoundItem("F Situación").ToString)
            cboOp4Stit.SelectedValue = NoNulos(sender.CurrentRow.DataBoundItem("Situacion"))

            ' The file location comes from the "Archivo" column. A remote address always enables
            ' the PDF button. A local path enables it only when compruebaFichero accepts it.
            url = NoNulos(GridOp4.CurrentRow.DataBoundItem("Archivo"))
            If Mid(UCase(url), 1, 4) = "HTTP" Or Mid(UCase(url), 1, 3) = "FTP" Then
                btnPDF4.Enabled = True
            Else
                btnPDF4.Enabled = compruebaFichero(url)
            End If
            ' The path is stored even when the button is disabled, so NumFotoOp4_ValueChanged can
            ' still call btnPDF4.PerformClick with it.
            btnPDF4.Tag = url

            ' Loads the answers that belong to this contact, contact type and header ID.
            Me.GridR4.DataSource = TablaRespuestasXCabecera(Me.ContactoID, Me.ContactoTipo, btnOpc4FS.Tag)


            ' The ID and Tipo columns are hidden, and the answer grid is shown, only when at least
            ' one answer row came back.
            If GridR4.Rows.Count > 0 Then
                GridR4.Columns("ID").Visible = False
                GridR4.Columns("Tipo").Visible = False
                GridR4.Visible = True
            Else
                GridR4.Visible = False
            End If
        Else
            ' With no rows in GridOp4, the answer grid's data source is dropped, so no answers
            ' from an earlier row remain bound.
            Me.GridR4.DataSource = Nothing
        End If

    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles chkPDF1.CheckedChanged

    End Sub

    ''' <summary>
    ''' Deletes the selected panel 4 record in the same order as btnBorrar1_Click: answers first,
    ''' then the header. It skips when the ID Tag is 0 or the user answers No.
    ''' </summary>
    Private Sub btnBorrar4_Click(sender As Object, e As EventArgs) Handles btnBorrar4.Click
        If btnOpc4FS.Tag = 0 Then Exit Sub
        Dim Resultado As Microsoft.VisualBasic.MsgBoxResult
        Resultado = MsgBox("Va a Borrar el registro seleccionado de " & vvvOpc4 & vbCrLf & "¿ Seguro ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, vTabla)
        If Resultado = vbNo Then
            Exit Sub
        End If
        Dim Sql As String = "delete from CuestionariosR where idcabecera=" & btnOpc4FS.Tag
        EjecutaBD(Sql)
        Sql = "delete from CuestionariosC where id=" & btnOpc4FS.Tag
        EjecutaBD(Sql)
        btnRefresca4.PerformClick()
    End Sub

    ''' <summary>
    ''' Same delete sequence for panel 3, keyed on btnOpc3FS.Tag and followed by a reload through
    ''' btnRefresca3.
    ''' </summary>
    Private Sub btnBorrar3_Click(sender As Object, e As EventArgs) Handles btnBorrar3.Click
        If btnOpc3FS.Tag = 0 Then Exit Sub
        Dim Resultado As Microsoft.VisualBasic.MsgBoxResult
        Resultado = MsgBox("Va a Borrar el registro seleccionado de " & vvvOpc3 & vbCrLf & "¿ Seguro ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, vTabla)
        If Resultado = vbNo Then
            Exit Sub
        End If
        Dim Sql As String = "delete from CuestionariosR where idcabecera=" & btnOpc3FS.Tag
        EjecutaBD(Sql)
        Sql = "delete from CuestionariosC where id=" & btnOpc3FS.Tag
        EjecutaBD(Sql)
        btnRefresca3.PerformClick()
    End Sub

    ''' <summary>
    ''' Same delete sequence for panel 2, keyed on btnOpc2FS.Tag and followed by a reload through
    ''' btnRefresca2.
    ''' </summary>
    Private Sub btnBorrar2_Click(sender As Object, e As EventArgs) Handles btnBorrar2.Click
        If btnOpc2FS.Tag = 0 Then Exit Sub
        Dim Resultado As Microsoft.VisualBasic.MsgBoxResult
        Resultado = MsgBox("Va a Borrar el registro seleccionado de " & vvvOpc2 & vbCrLf & "¿ Seguro ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, vTabla)
        If Resultado = vbNo Then
            Exit Sub
        End If
        Dim Sql As String = "delete from CuestionariosR where idcabecera=" & btnOpc2FS.Tag
        EjecutaBD(Sql)
        Sql = "delete from CuestionariosC where id=" & btnOpc2FS.Tag
        EjecutaBD(Sql)
        btnRefresca2.PerformClick()
    End Sub

End Class

' Handles the four questionnaire tabs of the contact record (photos, documents, status changes and
' deletion), plus the country and status lookups, the creation-time stamp and the colouring of the
' history grid. Tab buttons share state through control Tags: the Localizador textbox Tag holds
' the selected questionnaire locator, the btnOpcNFS Tag holds its header id, the btnPDFN Tag holds
' its document path and each FotoOpN Tag holds a photo path. GridOp4_SelectionChanged fills these
' Tags for tab 4, and the photo, PDF, status and delete handlers then read them. Every change ends
' by clicking the matching refresh button or calling CargarOpN so the grid is reloaded.
Imports NorviNor.CRM.Agenda
Imports NorviNor.CRM.ApiData
Imports System.Data.OleDb

Partial Public Class frmFicha2
  Inherits System.Windows.Forms.Form

  Private Sub btnBorrar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBorrar1.Click
    ' BORRADO DE DATOS
    If btnOpc1FS.Tag = 0 Then Exit Sub
    If MsgBox("Va a Borrar el registro seleccionado de " & modFunciones.vvvOpc1 & vbCrLf & "¿ Seguro ?",
      MsgBoxStyle.Question + MsgBoxStyle.YesNo, vTabla) = MsgBoxResult.No Then Exit Sub
    Dim mSQL As String
    ' Responses are deleted before their header so that no CuestionariosR row is left pointing at
    ' a header id that no longer exists.
    mSQL = "delete from CuestionariosR where idcabecera=" & btnOpc1FS.Tag
    modFunciones.EjecutaBD(mSQL, False)
    mSQL = "delete from CuestionariosC where id=" & btnOpc1FS.Tag
    modFunciones.EjecutaBD(mSQL, False)
    ' Reloads the tab so the deleted row disappears from the grid.
    btnRefresca1.PerformClick()
  End Sub

  Private Sub btnFotoOp2_Click_2(sender As Object, e As EventArgs) Handles btnFotoOp2.Click
    MostrarFotoOP(2)
  End Sub

  Private Sub NumFotoOp2_ValueChanged(sender As Object, e As EventArgs) Handles NumFotoOp2.ValueChanged
    ' An empty locator Tag means no row has been loaded yet, so spinning the photo number then
    ' does nothing.
    If txtLocalizador2.Tag <> "" Then MostrarFotoOP(2)
  End Sub

  Private Sub btnOpc2FS_Click(sender As Object, e As EventArgs) Handles btnOpc2FS.Click
    If MsgBox("¿ Seguro ? ", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Cambio de Situación") = MsgBoxResult.Yes Then
      Dim mSQL As String
      ' Replace doubles any single quote so the value stays inside the SQL string literal, and
      ' concatenating with "" turns a Nothing SelectedValue into an empty string.
      mSQL = "UPDATE CUESTIONARIOSC set FecSituacion=" & FecSql(fecOp2Sit.Text) & ", " &
             "Situacion='" & Replace(cboOp2Stit.SelectedValue & "", "'", "''") & "' where "
      ' The status update is limited to the header whose id is held in the button Tag.
      mSQL = mSQL & " id=" & btnOpc2FS.Tag
      EjecutaBD(mSQL, False)
      ' Refreshing reloads the grid so it shows the new status and date.
      btnRefresca2.PerformClick()
    End If
  End Sub

  Private Sub FotoOp2_Click(sender As Object, e As EventArgs) Handles FotoOp2.Click
    ' Muestro Foto Ampliada
    If compruebaFichero(FotoOp2.Tag) Then

      Dim f As New NorviNor.CRM.Mantenimientos.clsCallaRiaWeb
      f.VerFoto(FotoOp2.Tag)
      f = Nothing
    End If
  End Sub

  Private Sub GridOp2_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridOp2.CellContentClick

  End Sub

  Private Sub btnNuevo3_Click(sender As Object, e As EventArgs) Handles btnNuevo3.Click
    Dim cue As New NorviNor.CRM.Cuestionarios.clsCuestionarios
    ' New questionnaires are opened with the locator typed in the textbox; the list is reloaded
    ' afterwards to show whatever was saved.
    cue.AbrirCuestionario(txtLocalizador3.Text, vvvCue3, ContactoID, ContactoTipo, 0, vvvAplicacion, "", False, False, txt_CIF.Text)
    cue = Nothing
    CargarOp3()
  End Sub

  Private Sub btnVerC3_Click_1(sender As Object, e As EventArgs) Handles btnVerC3.Click
    Dim cue As New NorviNor.CRM.Cuestionarios.clsCuestionarios
    ' Viewing uses the locator held in the Tag rather than the typed text.
    cue.AbrirCuestionario(txtLocalizador3.Tag, vvvCue3, ContactoID, ContactoTipo, 0, vvvAplicacion, "", False, False, txt_CIF.Text)
    cue = Nothing
    CargarOp3()
  End Sub

  Private Sub btnPDF3_Click(sender As Object, e As EventArgs) Handles btnPDF3.Click
    Dim vArchivo As String
    vArchivo = btnPDF3.Tag

    ' Remote documents are opened through clsCallaRiaWeb. Local paths are started only when the
    ' file exists, so a missing file does nothing.
    If UCase(Mid(vArchivo, 1, 4)) = "HTTP" Or UCase(Mid(vArchivo, 1, 3)) = "FTP" Then
      Dim f As New NorviNor.CRM.Mantenimientos.clsCallaRiaWeb
      f.Mostrar(vArchivo, True, False, Me.Name)
    Else
      vArchivo = btnPDF3.Tag
      If compruebaFichero(vArchivo) Then Process.Start(vArchivo)         ' Si no es Fichero en NAS
    End If
  End Sub

  Private Sub btnRefresca3_Click(sender As Object, e As EventArgs) Handles btnRefresca3.Click
    CargarOp3()
  End Sub

  Private Sub btnFotoOp3_Click_1(sender As Object, e As EventArgs) Handles btnFotoOp3.Click
    MostrarFotoOP(3)
  End Sub

  Private Sub NumFotoOp3_ValueChanged(sender As Object, e As EventArgs) Handles NumFotoOp3.ValueChanged
    If txtLocalizador3.Tag <> "" Then MostrarFotoOP(3)
  End Sub

  Private Sub FotoOp3_Click(sender As Object, e As EventArgs) Handles FotoOp3.Click
    ' Muestro Foto Ampliada
    If compruebaFichero(FotoOp3.Tag) Then

      Dim f As New NorviNor.CRM.Mantenimientos.clsCallaRiaWeb
      f.VerFoto(FotoOp3.Tag)
      f = Nothing
    End If
  End Sub

  Private Sub Button5_Click_2(sender As Object, e As EventArgs) Handles btnOpc3FS.Click
    If MsgBox("¿ Seguro ? ", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Cambio de Situación") = MsgBoxResult.Yes Then
      Dim mSQL As String
      ' Same status update as tab 2, but it reads the tab 3 date, combo and header id.
      mSQL = "UPDATE CUESTIONARIOSC set FecSituacion=" & FecSql(fecOp3Sit.Text) & ", " &
             "Situacion='" & Replace(cboOp3Stit.SelectedValue & "", "'", "''") & "' where "
      mSQL = mSQL & " id=" & btnOpc3FS.Tag
      EjecutaBD(mSQL, False)
      btnRefresca3.PerformClick()
    End If
  End Sub

  Private Sub GridOp3_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridOp3.CellContentClick

  End Sub

  Private Sub FotoOp4_Click(sender As Object, e As EventArgs) Handles FotoOp4.Click
    ' Muestro Foto Ampliada
    If compruebaFichero(FotoOp4.Tag) Then

      Dim f As New NorviNor.CRM.Mantenimientos.clsCallaRiaWeb
      f.VerFoto(FotoOp4.Tag)
      f = Nothing
    End If
  End Sub

  Private Sub btnNuevo4_Click(sender As Object, e As EventArgs) Handles btnNuevo4.Click
    Dim cue As New NorviNor.CRM.Cuestionarios.clsCuestionarios
    ' Opens a new tab 4 questionnaire for the typed locator, then reloads the tab 4 list.
    cue.AbrirCuestionario(txtLocalizador4.Text, vvvCue4, ContactoID, ContactoTipo, 0, vvvAplicacion, "", False, False, txt_CIF.Text)
    cue = Nothing
    CargarOp4()
  End Sub

  Private Sub btnVerC4_Click(sender As Object, e As EventArgs) Handles btnVerC4.Click
    Dim cue As New NorviNor.CRM.Cuestionarios.clsCuestionarios
    cue.AbrirCuestionario(txtLocalizador4.Tag, vvvCue4, ContactoID, ContactoTipo, 0, vvvAplicacion, "", False, False, txt_CIF.Text)
    cue = Nothing
    CargarOp4()
  End Sub

  Private Sub btnPDF4_Click(sender As Object, e As EventArgs) Handles btnPDF4.Click
    Dim vArchivo As String
    vArchivo = btnPDF4.Tag

    ' Same rule as btnPDF3_Click: an HTTP or FTP prefix means a remote document, and any other
    ' value is treated as a local path.
    If UCase(Mid(vArchivo, 1, 4)) = "HTTP" Or UCase(Mid(vArchivo, 1, 3)) = "FTP" Then
      Dim f As New NorviNor.CRM.Mantenimientos.clsCallaRiaWeb
      f.Mostrar(vArchivo, True, False, Me.Name)
    Else
      vArchivo = btnPDF4.Tag
      If compruebaFichero(vArchivo) Then Process.Start(vArchivo)         ' Si no es Fichero en NAS
    End If
  End Sub

  Private Sub btnRefresca4_Click(sender As Object, e As EventArgs) Handles btnRefresca4.Click
    CargarOp4()
  End Sub

  Private Sub btnFotoOp4_Click(sender As Object, e As EventArgs) Handles btnFotoOp4.Click
    MostrarFotoOP(4)
  End Sub

  Private Sub NumFotoOp4_ValueChanged(sender As Object, e As EventArgs) Handles NumFotoOp4.ValueChanged
    ' With the PDF checkbox ticked, changing the number opens the document instead of a photo.
    If chkPDF4.Checked Then
      btnPDF4.PerformClick()
    Else
      If txtLocalizador4.Tag <> "" Then MostrarFotoOP(4)
    End If

  End Sub

  Private Sub txtLocalizador4_TextChanged(sender As Object, e As EventArgs) Handles txtLocalizador4.TextChanged
    ' The list is reloaded on every text change, so each keystroke in the locator reruns
    ' CargarOp4.
    CargarOp4()
  End Sub

  Private Sub btnOpc4FS_Click(sender As Object, e As EventArgs) Handles btnOpc4FS.Click
    If MsgBox("¿ Seguro ? ", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Cambio de Situación") = MsgBoxResult.Yes Then
      Dim mSQL As String
      mSQL = "UPDATE CUESTIONARIOSC set FecSituacion=" & FecSql(fecOp4Sit.Text) & ", " &
             "Situacion='" & Replace(cboOp4Stit.SelectedValue & "", "'", "''") & "' where "
      ' The header id comes from the Tag that GridOp4_SelectionChanged filled from the selected
      ' row's ID column.
      mSQL = mSQL & " id=" & btnOpc4FS.Tag
      EjecutaBD(mSQL, False)
      btnRefresca4.PerformClick()
    End If
  End Sub

  Private Sub GridOp4_SelectionChanged(sender As Object, e As EventArgs) Handles GridOp4.SelectionChanged
    ' The status fields and the responses grid are cleared first, so they stay blank when no row
    ' is selected or the grid is empty.
    fecOp4Sit.Text = ""
    cboOp4Stit.SelectedValue = ""
    GridR4.Visible = False
    ' Resetting to photo 1 does not run NumFotoOp4_ValueChanged, as the Tags still hold the previous row.
    RemoveHandler NumFotoOp4.ValueChanged, AddressOf NumFotoOp4_ValueChanged
    NumFotoOp4.Value = "1"
    AddHandler NumFotoOp4.ValueChanged, AddressOf NumFotoOp4_ValueChanged
    ' sender is GridOp4; with no current row the fields simply stay cleared.
    If IsNothing(sender) Then Exit Sub
    If IsNothing(sender.CurrentRow) Then Exit Sub
    If GridOp4.RowCount > 0 Then
      ' Setting the locator Tag here also lets later NumFotoOp4 changes redisplay photos for this
      ' row.
      txtLocalizador4.Tag = NoNulos(sender.CurrentRow.DataBoundItem("Localizador"))        ' Actualizo el Control del cuestionario
      btnOpc4FS.Tag = fsqEntero(sender.CurrentRow.DataBoundItem("ID").ToString)  ' El Id del cuestionario se muestra aquí a pesar de que no se ve
      ' MostrarFotoOP(4) is called here, once the locator Tag and id Tag hold the new row.
      MostrarFotoOP(4)

      fecOp4Sit.Text = fmtFecha(sender.CurrentRow.DataBoundItem("F Situación").ToString)
      cboOp4Stit.SelectedValue = NoNulos(sender.CurrentRow.DataBoundItem("Situacion"))

      Dim Archivo As String = NoNulos(GridOp4.CurrentRow.DataBoundItem("Archivo"))
      ' A remote document is enabled without checking it; a local one is enabled only when
      ' compruebaFichero accepts the path, so an empty Archivo disables the button through that
      ' check.
      If UCase(Mid(Archivo, 1, 4)) = "HTTP" Or UCase(Mid(Archivo, 1, 3)) = "FTP" Then
        btnPDF4.Enabled = True
      Else
        btnPDF4.Enabled = compruebaFichero(Archivo)
      End If
      ' The path is stored even when the button is disabled, so btnPDF4_Click and the chkPDF4 path
      ' read the same value.
      btnPDF4.Tag = Archivo

      ' The responses are loaded for the current contact and the selected header id.
      GridR4.DataSource = TablaRespuestasXCabecera(ContactoID, ContactoTipo, btnOpc4FS.Tag)
      ' The ID and Tipo columns are hidden only when rows exist; with no rows the grid stays
      ' hidden and those columns are not touched.
      If GridR4.Rows.Count > 0 Then
        GridR4.Columns("ID").Visible = False
        GridR4.Columns("Tipo").Visible = False
        GridR4.Visible = True
      Else
        GridR4.Visible = False
      End If
    Else
      ' With no rows the responses grid is unbound, not left showing the previous header's
      ' answers.
      GridR4.DataSource = Nothing
    End If
  End Sub

  Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles chkPDF1.CheckedChanged

  End Sub

  Private Sub btnBorrar4_Click(sender As Object, e As EventArgs) Handles btnBorrar4.Click
    ' BORRADO DE DATOS
    If btnOpc4FS.Tag = 0 Then Exit Sub
    If MsgBox("Va a Borrar el registro seleccionado de " & modFunciones.vvvOpc4 & vbCrLf & "¿ Seguro ?",
      MsgBoxStyle.Question + MsgBoxStyle.YesNo, vTabla) = MsgBoxResult.No Then Exit Sub
    Dim mSQL As String
    mSQL = "delete from CuestionariosR where idcabecera=" & btnOpc4FS.Tag
    modFunciones.EjecutaBD(mSQL, False)
    mSQL = "delete from CuestionariosC where id=" & btnOpc4FS.Tag
    modFunciones.EjecutaBD(mSQL, False)
    btnRefresca4.PerformClick()
  End Sub

  Private Sub btnBorrar3_Click(sender As Object, e As EventArgs) Handles btnBorrar3.Click
    ' BORRADO DE DATOS
    If btnOpc3FS.Tag = 0 Then Exit Sub
    If MsgBox("Va a Borrar el registro seleccionado de " & modFunciones.vvvOpc3 & vbCrLf & "¿ Seguro ?",
      MsgBoxStyle.Question + MsgBoxStyle.YesNo, vTabla) = MsgBoxResult.No Then Exit Sub
    Dim mSQL As String
    mSQL = "delete from CuestionariosR where idcabecera=" & btnOpc3FS.Tag
    modFunciones.EjecutaBD(mSQL, False)
    mSQL = "delete from CuestionariosC where id=" & btnOpc3FS.Tag
    modFunciones.EjecutaBD(mSQL, False)
    btnRefresca3.PerformClick()
  End Sub

  Private Sub btnBorrar2_Click(sender As Object, e As EventArgs) Handles btnBorrar2.Click
    ' BORRADO DE DATOS
    If btnOpc2FS.Tag = 0 Then Exit Sub
    If MsgBox("Va a Borrar el registro seleccionado de " & modFunciones.vvvOpc2 & vbCrLf & "¿ Seguro ?",
      MsgBoxStyle.Question + MsgBoxStyle.YesNo, vTabla) = MsgBoxResult.No Then Exit Sub
    Dim mSQL As String
    mSQL = "delete from CuestionariosR where idcabecera=" & btnOpc2FS.Tag
    modFunciones.EjecutaBD(mSQL, False)
    mSQL = "delete from CuestionariosC where id=" & btnOpc2FS.Tag
    modFunciones.EjecutaBD(mSQL, False)
    btnRefresca2.PerformClick()
  End Sub

  Private Sub Button2_Click(sender As Object, e As EventArgs) Handles btnPais.Click
    Dim m As New NorviNor.CRM.Mantenimientos.clsMantenimientos
    Dim s As String
    ' The country maintenance returns the chosen code, or an empty string when none was chosen.
    s = m.Mantenimiento("Paises", vvvAplicacion)
    CargarPaises()
    ' The combo is reloaded and pending messages are processed before the returned code is
    ' selected, so the new entry can be chosen.
    Application.DoEvents()
    ' An empty result keeps the combo's reloaded selection unchanged.
    If s <> "" Then cboPais.SelectedValue = s
    txt_CIF.Focus()
  End Sub

  Private Sub chkPC_CheckedChanged(sender As Object, e As EventArgs) Handles chkPC.CheckedChanged

  End Sub

  Private Sub Button1_Click_2(sender As Object, e As EventArgs) Handles Button1.Click
    ' Stamps the current date and time as day/month/year with 24-hour hours and minutes.
    Alta.Text = Format(Now, "dd/MM/yyyy HH:mm")
  End Sub

  Private Sub Button2_Click_1(sender As Object, e As EventArgs) Handles btnSituacion.Click
    Dim m As New NorviNor.CRM.Mantenimientos.clsMantenimientos
    Dim s As String
    ' The maintenance screen receives the current status code, or an empty string when nothing is
    ' selected in the combo.
    s = m.MantenimientoCol("TiposEC", vvvAplicacion, IIf(cboEC.SelectedIndex >= 0, cboEC.SelectedValue, ""))
    CargarEC()
    Application.DoEvents()
    If s <> "" Then cboEC.SelectedValue = s
    cboEC.Focus()
  End Sub

  Private Sub btnEditar_Click(sender As Object, e As EventArgs) Handles btnEditar.Click
    If IsNothing(GridCue) Then Exit Sub
    If IsNothing(GridCue.CurrentRow) Then Exit Sub

    ' Levanto el Cuestionario
    Dim wCue As New NorviNor.CRM.Cuestionarios.clsCuestionarios
    ' The questionnaire code comes from the Código column of the selected GridCue row, and the
    ' locator comes from the txtLocalizadorC Tag.
    wCue.AbrirCuestionario(txtLocalizadorC.Tag, GridCue.CurrentRow.DataBoundItem("Código"), ContactoID, ContactoTipo, 0, vvvAplicacion, "", False, False, txt_CIF.Text)
    wCue = Nothing

    ' Muestro el Detalle en pantalla
    btnVerC.PerformClick()

  End Sub

  Private Sub GridH_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles GridH.CellFormatting
    Dim vActividad As Long
    ' Limpieza del campo del Simbolo
    If GridH.Columns(e.ColumnIndex).Name = "_" Then
      If NoNulos(e.Value) <> "" Then e.Value = "="
    End If

    ' Rellena de Color el campo Etiqueta
    If GridH.Columns(e.ColumnIndex).Name = "Etiqueta" Then
      Dim vcolor As String
      ' The label colour is read from the ColorEt column of the same row.
      vcolor = NoNulos(GridH.Rows(e.RowIndex).Cells("ColorEt").Value)

      If vcolor <> "" Then
        ' The colour is a packed ARGB number. TryParse sets vActividad to 0 when parsing fails, so
        ' a bad value is treated like no colour and no stale colour from an earlier cell carries
        ' over. For example "-65536" gives opaque red.
        Long.TryParse(vcolor, vActividad)
        If vActividad <> 0 Then
          GridH.Rows(e.RowIndex).Cells("Etiqueta").Style.BackColor = Color.FromArgb(vActividad)
        End If
      End If
    End If

    ' Rellena de Color el campo Prioridad
    If GridH.Columns(e.ColumnIndex).Name = "Prioridad" Then
      Dim vcolor As String
      ' The priority colour follows the same rule, read from the ColorPr column.
      vcolor = NoNulos(sender.Rows(e.RowIndex).Cells("ColorPr").Value)

      If vcolor <> "" Then
        Long.TryParse(vcolor, vActividad)
        If vActividad <> 0 Then
          sender.Rows(e.RowIndex).Cells("Prioridad").Style.BackColor = Color.FromArgb(vActividad)
        End If
      End If
    End If

  End Sub


End Class

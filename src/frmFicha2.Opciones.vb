' Drives the option tabs of the contact record form. Selecting a row in an option grid copies the
' row's locator, ID, situation date, situation value and attached file into control properties,
' loads that option's numbered photo and fills the answers grid below it. Many controls keep
' working data in their Tag: each locator box holds the row's locator, the photo boxes hold the
' loaded image path and the PDF buttons hold the file or link. Clicks and text changes reload the
' grids through CargarOp1 to CargarOp3 or CargarCuestionarios. Links starting with HTTP or FTP
' open through clsCallaRiaWeb, and other paths open through Process.Start.
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports NorviNor.CRM.Mantenimientos
Imports NorviNor.CRM.Cuestionarios
Imports NorviNor.CRM.Impresion
Imports NorviNor.CRM.documentos.callaRia

Partial Public Class frmFicha2
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Clears the situation fields, hides the answers and resets the photo number before any early
	''' exit, so a selection with no current row leaves the option 2 panel empty.
	''' </summary>
	Private Sub GridOp2_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridOp2.SelectionChanged
        Me.fecOp2Sit.Text = ""
		cboOp2Stit.SelectedValue = ""
		GridR2.Visible = False
		NumFotoOp2.Value = "1"
		If IsNothing(sender) Then Exit Sub
		If IsNothing(sender.CurrentRow) Then Exit Sub
		If GridOp2.RowCount > 0 Then
			' This Tag must be set before MostrarFotoOP(2), because the photo path is built from
			' it.
			txtLocalizador2.Tag = NoNulos(sender.CurrentRow.DataBoundItem("Localizador"))
			' The row ID kept in this Tag is the header key used below to load the answers; for
			' option 1, btn_Click uses the matching Tag as the row id in its UPDATE.
			Me.btnOpc2FS.Tag = fsqEntero(sender.CurrentRow.DataBoundItem("ID").ToString)
			MostrarFotoOP(2)
            Me.fecOp2Sit.Text = fmtFecha(sender.CurrentRow.DataBoundItem("F Situación").ToString)
            cboOp2Stit.SelectedValue = NoNulos(sender.CurrentRow.DataBoundItem("Situacion"))
			Dim sArch As String = NoNulos(GridOp2.CurrentRow.DataBoundItem("Archivo"))
            If UCase(Mid(sArch, 1, 4)) = "HTTP" Or UCase(Mid(sArch, 1, 3)) = "FTP" Then
                Me.btnPDF2.Enabled = True
            Else
                Me.btnPDF2.Enabled = compruebaFichero(sArch)
            End If
			' btnPDF2_Click reads the path back from this Tag.
			btnPDF2.Tag = sArch
			GridR2.DataSource = TablaRespuestasXCabecera(ContactoID, ContactoTipo, btnOpc2FS.Tag)
			' The ID and Tipo columns are hidden only when there are rows to show; an empty result
			' keeps the grid hidden.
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
	''' Works the same as GridOp2_SelectionChanged, using the option 3 controls, photo slot 3 and
	''' btnOpc3FS.Tag as the answers header key.
	''' </summary>
	Private Sub GridOp3_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridOp3.SelectionChanged
		Me.fecOp3Sit.Text = ""
		cboOp3Stit.SelectedValue = ""
		GridR3.Visible = False
		NumFotoOp3.Value = "1"
		If IsNothing(sender) Then Exit Sub
		If IsNothing(sender.CurrentRow) Then Exit Sub
		If GridOp3.RowCount > 0 Then
			txtLocalizador3.Tag = NoNulos(sender.CurrentRow.DataBoundItem("Localizador"))
			Me.btnOpc3FS.Tag = fsqEntero(sender.CurrentRow.DataBoundItem("ID").ToString)
			MostrarFotoOP(3)
            Me.fecOp3Sit.Text = fmtFecha(sender.CurrentRow.DataBoundItem("F Situación").ToString)
            cboOp3Stit.SelectedValue = NoNulos(sender.CurrentRow.DataBoundItem("Situacion"))
			Dim sArch As String = NoNulos(GridOp3.CurrentRow.DataBoundItem("Archivo"))
            If UCase(Mid(sArch, 1, 4)) = "HTTP" Or UCase(Mid(sArch, 1, 3)) = "FTP" Then
                Me.btnPDF3.Enabled = True
            Else
                Me.btnPDF3.Enabled = compruebaFichero(sArch)
            End If
			btnPDF3.Tag = sArch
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

	Private Sub txtLocalizador1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocalizador1.TextChanged
		CargarOp1()
	End Sub

	Private Sub txtLocalizador2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocalizador2.TextChanged
		CargarOp2()
	End Sub
	Private Sub txtLocalizador3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocalizador3.TextChanged
		CargarOp3()
	End Sub

	''' <summary>
	''' Builds the path from MiRutaFotos, QuitarAcentos of the option's name, the locator in the
	''' Tag, the photo number and vvvExtFotos. Locator ABC with photo 2 therefore ends in "\ABC\2"
	''' plus the extension. Values other than 1 to 4 do nothing.
	''' </summary>
	Private Sub MostrarFotoOP(ByRef vOpcion As Byte)
		Dim nomfich As String
		Select Case vOpcion
			Case 1
				nomfich = MiRutaFotos & QuitarAcentos(vvvOpc1) & "\" & txtLocalizador1.Tag & "\" & NumFotoOp1.Value.ToString & vvvExtFotos
				' The path is stored before the existence check, so a successful load leaves it in
				' the Tag for FotoOp1_Click.
				Me.FotoOp1.Tag = nomfich
				'Foto
				If compruebaFichero(nomfich) Then
					Me.FotoOp1.Load(nomfich)
					Me.FotoOp1.Visible = True
				Else
					' On a missing file the image and Tag are both cleared, so the click handler
					' finds nothing to open. Visible is not reset, so an earlier visible state
					' remains.
					Me.FotoOp1.Image = Nothing
					Me.FotoOp1.Tag = ""
				End If
			Case 2
				nomfich = MiRutaFotos & QuitarAcentos(vvvOpc2) & "\" & txtLocalizador2.Tag & "\" & NumFotoOp2.Value.ToString & vvvExtFotos
				Me.FotoOp2.Tag = nomfich
				'Foto
				If compruebaFichero(nomfich) Then
					Me.FotoOp2.Load(nomfich)
					Me.FotoOp2.Visible = True
				Else
					Me.FotoOp2.Image = Nothing
					Me.FotoOp2.Tag = ""
				End If
			Case 3
				nomfich = MiRutaFotos & QuitarAcentos(vvvOpc3) & "\" & txtLocalizador3.Tag & "\" & NumFotoOp3.Value.ToString & vvvExtFotos
				Me.FotoOp3.Tag = nomfich
				'Foto
				If compruebaFichero(nomfich) Then
					Me.FotoOp3.Load(nomfich)
					Me.FotoOp3.Visible = True
				Else
					Me.FotoOp3.Image = Nothing
					Me.FotoOp3.Tag = ""
				End If
			Case 4
				nomfich = MiRutaFotos & QuitarAcentos(vvvOpc4) & "\" & txtLocalizador4.Tag & "\" & NumFotoOp4.Value.ToString & vvvExtFotos
				Me.FotoOp4.Tag = nomfich
				'Foto
				If compruebaFichero(nomfich) Then
					Me.FotoOp4.Load(nomfich)
					Me.FotoOp4.Visible = True
				Else
					Me.FotoOp4.Image = Nothing
					Me.FotoOp4.Tag = ""
				End If
		End Select
	End Sub

	Private Sub btnFotoOp2_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		MostrarFotoOP(2)
	End Sub

	Private Sub btnFotoOp3_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		MostrarFotoOP(3)
	End Sub

	''' <summary>
	''' Shared by three text boxes through late binding on sender: the focused box gets the
	''' highlight colour and its text is selected, and LostFocus restores vvvColorE.
	''' </summary>
	Private Sub txtContenido_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtContenido.GotFocus, _
					 txtDirectorio.GotFocus, txtVersion.GotFocus
		sender.backcolor = vvvColorF
		sender.selectall()
	End Sub

	''' <summary>
	''' Enter moves forward from Contenido to Version to Directorio and then to the save button. Up
	''' moves back one box, and Contenido keeps the focus.
	''' </summary>
	Private Sub txtContenido_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtContenido.KeyDown, _
			 txtDirectorio.KeyDown, txtVersion.KeyDown
		Select Case e.KeyCode
			Case Keys.Enter
				Select Case sender.NAME
					Case txtContenido.Name
						Me.txtVersion.Focus()
					Case txtVersion.Name
						Me.txtDirectorio.Focus()
					Case txtDirectorio.Name
						Me.btnGDGrabar.Select()
				End Select
			Case Keys.Up
				Select Case sender.NAME
					Case txtContenido.Name
						Me.txtContenido.Focus()
					Case txtVersion.Name
						Me.txtContenido.Focus()
					Case txtDirectorio.Name
						Me.txtVersion.Focus()
				End Select
		End Select
	End Sub

	Private Sub txtContenido_lostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtContenido.LostFocus, _
				txtDirectorio.LostFocus, txtVersion.LostFocus
		sender.backcolor = vvvColorE
	End Sub

	Private Sub Nacimiento_MaskInputRejected(ByVal sender As Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles Nacimiento.MaskInputRejected
	End Sub


	''' <summary>
	''' Also wired to btnImprimir. The report parameter string holds the contact type letter and the
	''' ID. For a potential contact with ID 42 it is "Tipo;P,ID;" plus fsqEntero(42), and the PDF
	''' path ends in ContactoTipo &amp; "-0000042" plus vvvPDFext.
	''' </summary>
	Private Sub btnImprimeLOPD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImprimeLOPD.Click, btnImprimir.Click
		Dim oImpre As New Imprimir
		Dim sScriptRPT As String

		Select Case ContactoTipo
			Case vvvTipoContacto
				sScriptRPT = "Tipo;T,ID;" & fsqEntero(ContactoID)
			Case vvvTipoPotencial
				sScriptRPT = "Tipo;P,ID;" & fsqEntero(ContactoID)
			' Any type other than contact or potential is sent as "C".
			Case Else
				sScriptRPT = "Tipo;C,ID;" & fsqEntero(ContactoID)
		End Select
		oImpre.ImprimirRpt(vvvAplicacion, "Informe IRPF", "rptCltesLOPD.rpt", "", sScriptRPT, True, MiRutaLOPD & Me.ContactoTipo & "-" & Format(Me.ContactoID, "0000000") & vvvPDFext)
	End Sub

	''' <summary>
	''' The print button is shown only while the consent box is unchecked.
	''' </summary>
	Private Sub chkLOPD_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLOPD.CheckedChanged
		If chkLOPD.Checked Then
			btnImprimeLOPD.Visible = False
		Else
			btnImprimeLOPD.Visible = True
		End If
	End Sub
	''' <summary>
	''' Unchecking copies the LOPD box's colour rather than a fixed colour, so both boxes match.
	''' </summary>
	Private Sub chkRobinson_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRobinson.CheckedChanged
		If Me.chkRobinson.Checked Then
			chkRobinson.BackColor = Color.Red
		Else
			chkRobinson.BackColor = chkLOPD.BackColor
		End If
	End Sub

	Private Sub btnRefresca1_Click(sender As System.Object, e As System.EventArgs) Handles btnRefresca1.Click
		CargarOp1()
	End Sub

	''' <summary>
	''' Web links open in clsCallaRiaWeb. Local files open in the program Windows associates with
	''' them. A missing local file does nothing.
	''' </summary>
	Private Sub btnPDF1_Click(sender As System.Object, e As System.EventArgs) Handles btnPDF1.Click
		Dim sArch As String = btnPDF1.Tag
		If UCase(Mid(sArch, 1, 4)) = "HTTP" Or UCase(Mid(sArch, 1, 3)) = "FTP" Then
			Dim oVer As New clsCallaRiaWeb
			oVer.Mostrar(sArch, True, False, Me.Name)
		Else
			sArch = btnPDF1.Tag
			If compruebaFichero(sArch) Then
				Dim LpsPDFDocument As Process = System.Diagnostics.Process.Start(sArch)
			End If
		End If
	End Sub

	''' <summary>
	''' With chkPDF1 checked, changing the number opens the attached document instead. Otherwise the
	''' photo is reloaded only when a locator is set, so no path is built from an empty Tag.
	''' </summary>
	Private Sub NumFotoOp1_ValueChanged(sender As System.Object, e As System.EventArgs) Handles NumFotoOp1.ValueChanged
		If chkPDF1.Checked Then
			btnPDF1.PerformClick()
		Else
			If txtLocalizador1.Tag <> "" Then MostrarFotoOP(1)
		End If
	End Sub

	Private Sub cboOp1Stit_SelectedValueChanged(sender As System.Object, e As System.EventArgs) Handles cboOp1Stit.SelectedValueChanged
    End Sub

	Private Sub NumFotoOp1_VisibleChanged(sender As System.Object, e As System.EventArgs) Handles NumFotoOp1.VisibleChanged
		If txtLocalizador1.Tag <> "" Then MostrarFotoOP(1)
    End Sub

    ''' <summary>
    ''' After confirmation, writes the date and situation shown in the option 1 fields to the
    ''' CUESTIONARIOSC row whose id is btnOpc1FS.Tag. Single quotes in the situation are doubled for
    ''' the SQL literal, and the refresh button click then reloads the grid.
    ''' </summary>
    Private Sub btn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOpc1FS.Click
        If MsgBox("¿ Seguro ? ", vbQuestion + vbYesNo, "Cambio de Situación") = vbYes Then
            Dim sql As String = "UPDATE CUESTIONARIOSC set FecSituacion=" & FecSql(fecOp1Sit.Text) & ", Situacion='" & Replace(CStr(cboOp1Stit.SelectedValue), "'", "''") & "' where "
            sql &= " id=" & btnOpc1FS.Tag
            EjecutaBD(sql, False)
            btnRefresca1.PerformClick()
        End If
    End Sub

    Private Sub GridOP1_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridOP1.CellContentClick
    End Sub

    ''' <summary>
    ''' Opens the path stored by MostrarFotoOP(1); after a failed load the Tag is empty and nothing
    ''' opens.
    ''' </summary>
    Private Sub FotoOp1_Click(sender As System.Object, e As System.EventArgs) Handles FotoOp1.Click
        If compruebaFichero(FotoOp1.Tag) Then
            Dim oVer As New clsCallaRiaWeb
            oVer.VerFoto(FotoOp1.Tag)
            oVer = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Also wired to Button3. With chkENIF1 checked, up to two images are opened, from btnDNIR.Tag
    ''' and chkENIF1.Tag, each only if its file exists; otherwise only btnFotoTomador.Tag is used.
    ''' </summary>
    Private Sub FotoTomador_Click(sender As System.Object, e As System.EventArgs) Handles FotoTomador.Click, Button3.Click
        If Me.chkENIF1.Checked Then
            If compruebaFichero(Me.btnDNIR.Tag) Then
                Dim oVer As New clsCallaRiaWeb
                oVer.VerFoto(Me.btnDNIR.Tag)
            End If
            If compruebaFichero(Me.chkENIF1.Tag) Then
                Dim oVer As New clsCallaRiaWeb
                oVer.VerFoto(Me.chkENIF1.Tag)
            End If
        Else
            If compruebaFichero(Me.btnFotoTomador.Tag) Then
                Dim oVer As New clsCallaRiaWeb
                oVer.VerFoto(Me.btnFotoTomador.Tag)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Follows the same link-or-file rule as btnPDF1_Click, using the path kept in btnPDFC.Tag.
    ''' </summary>
    Private Sub btnPDFC_Click(sender As System.Object, e As System.EventArgs) Handles btnPDFC.Click
        Dim sArch As String = btnPDFC.Tag
        If UCase(Mid(sArch, 1, 4)) = "HTTP" Or UCase(Mid(sArch, 1, 3)) = "FTP" Then
            Dim oVer As New clsCallaRiaWeb
            oVer.Mostrar(sArch, True, False, Me.Name)
        Else
            If compruebaFichero(sArch) Then
                Dim LpsPDFDocument As Process = System.Diagnostics.Process.Start(sArch)
            End If
        End If
    End Sub

    Private Sub btnVerC_Click(sender As System.Object, e As System.EventArgs) Handles btnVerC.Click
        CargarCuestionarios()
    End Sub

    ''' <summary>
    ''' Every text change reloads the questionnaire list, so typing a locator runs one reload per
    ''' keystroke.
    ''' </summary>
    Private Sub txtLocalizadorC_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtLocalizadorC.TextChanged
        CargarCuestionarios()
    End Sub

    ''' <summary>
    ''' Opens a questionnaire for the typed locator with an empty second argument, whereas the
    ''' option buttons pass vvvCue1 or vvvCue2. The list is reloaded afterwards so it includes the
    ''' result.
    ''' </summary>
    Private Sub btnNuevoC_Click(sender As System.Object, e As System.EventArgs) Handles btnNuevoC.Click
        Dim oCliente As New clsCuestionarios
        oCliente.AbrirCuestionario(txtLocalizadorC.Text, "", ContactoID, ContactoTipo, 0, vvvAplicacion, "", False, False, txt_CIF.Text)
        oCliente = Nothing
        CargarCuestionarios()
    End Sub

    Private Sub GridCue_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridCue.CellContentClick

    End Sub

    ''' <summary>
    ''' Uses the typed locator in txtLocalizador1.Text to create a new entry, while btnVerC1 uses
    ''' the selected row's locator kept in its Tag.
    ''' </summary>
    Private Sub btnNuevo1_Click(sender As System.Object, e As System.EventArgs) Handles btnNuevo1.Click
        Dim oCliente As New clsCuestionarios
        oCliente.AbrirCuestionario(txtLocalizador1.Text, vvvCue1, ContactoID, ContactoTipo, 0, vvvAplicacion, "", False, False, txt_CIF.Text)
        oCliente = Nothing
        CargarOp1()
    End Sub

    ''' <summary>
    ''' Reopens the questionnaire of the selected grid row, because the Tag was filled by the
    ''' selection handler.
    ''' </summary>
    Private Sub btnVerC1_Click(sender As System.Object, e As System.EventArgs) Handles btnVerC1.Click
        Dim oCliente As New clsCuestionarios
        oCliente.AbrirCuestionario(txtLocalizador1.Tag, vvvCue1, ContactoID, ContactoTipo, 0, vvvAplicacion, "", False, False, txt_CIF.Text)
        oCliente = Nothing
        CargarOp1()
    End Sub

    ''' <summary>
    ''' Same as btnNuevo1_Click for option 2, passing vvvCue2 and reloading with CargarOp2.
    ''' </summary>
    Private Sub btnNuevo2_Click(sender As System.Object, e As System.EventArgs) Handles btnNuevo2.Click
        Dim oCliente As New clsCuestionarios
        oCliente.AbrirCuestionario(txtLocalizador2.Text, vvvCue2, ContactoID, ContactoTipo, 0, vvvAplicacion, "", False, False, txt_CIF.Text)
        oCliente = Nothing
        CargarOp2()
    End Sub

    Private Sub btnVerC2_Click(sender As System.Object, e As System.EventArgs) Handles btnVerC2.Click
        Dim oCliente As New clsCuestionarios
        oCliente.AbrirCuestionario(txtLocalizador2.Tag, vvvCue2, ContactoID, ContactoTipo, 0, vvvAplicacion, "", False, False, txt_CIF.Text)
        oCliente = Nothing
        CargarOp2()
    End Sub

    ''' <summary>
    ''' Applies the link-or-file rule to the path that GridOp2_SelectionChanged stored in this Tag.
    ''' </summary>
    Private Sub btnPDF2_Click(sender As System.Object, e As System.EventArgs) Handles btnPDF2.Click
        Dim sArch As String = btnPDF2.Tag
        If UCase(Mid(sArch, 1, 4)) = "HTTP" Or UCase(Mid(sArch, 1, 3)) = "FTP" Then
            Dim oVer As New clsCallaRiaWeb
            oVer.Mostrar(sArch, True, False, Me.Name)
        Else
            sArch = btnPDF2.Tag
            If compruebaFichero(sArch) Then
                Dim LpsPDFDocument As Process = System.Diagnostics.Process.Start(sArch)
            End If
        End If
    End Sub

    Private Sub btnRefresca2_Click(sender As System.Object, e As System.EventArgs) Handles btnRefresca2.Click
        CargarOp2()
    End Sub
End Class

''' <summary>
''' Edits one row of the Personas table that belongs to the owner identified by ContactoTipo and
''' ContactoId, with PersonaId choosing the row and 0 meaning a new one. When the form is shown it
''' fills the lookup combos and the custom labels, then loads the row. Saving builds an INSERT or an
''' UPDATE from the controls, depending on PersonaId. While the record is still new, leaving the
''' name or NIF box looks for a matching row under the same owner and offers to switch to editing
''' it. Shared key and focus handlers move the caret between fields and colour the active box.
''' </summary>
Public Class frmPersonas

    ''' <summary>
    ''' Row ID being edited; 0 means a new record. SaveContacto inserts when it is 0 and updates
    ''' when it is positive, so a negative value saves nothing. BuscarPersona changes it when the
    ''' user accepts an existing match.
    ''' </summary>
    Property PersonaId As Long
    ''' <summary>
    ''' ContactoTipo and ContactoId identify the owner. They are written only by the INSERT and are
    ''' used to limit the duplicate lookups to that owner.
    ''' </summary>
    Property ContactoTipo As String
    Property ContactoId As Long

    ''' <summary>
    ''' Resetting PersonaId to 0 after clearing makes the next save insert a new row instead of
    ''' overwriting the one that was shown.
    ''' </summary>
    Private Sub btnNuevoCon_Click(sender As Object, e As EventArgs) Handles btnNuevoCon.Click
        If MsgBox("¿ Seguro ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "LIMPIAR PANTALLA") = vbNo Then Exit Sub
        LimpiarPersona()
        PersonaId = 0
        btnNuevoCon.Tag = "N" : btnGrabarCon.Visible = True
        txtNombreC.Focus()
    End Sub

    ''' <summary>
    ''' Clears every input except cboTratamientoC, which keeps its selection. It does not touch
    ''' PersonaId, so callers decide whether the record becomes new.
    ''' </summary>
    Private Sub LimpiarPersona()
        Me.cboCargoC.SelectedIndex = -1
        Me.txtNombreC.Clear()
        Me.txtEmailC.Clear()
        Me.txtNombrePC.Clear()
        Me.txtT1C.Clear() : Me.txtT2C.Clear()
        Me.txtTMC.Clear() : Me.txtFaxC.Clear()
        txtExtension.Clear() : Me.txtNIFC.Clear() : FecNacC.Clear()
        Me.txtC1.Clear() : Me.txtC2.Clear()
        Me.txtC3.Clear() : Me.txtC4.Clear()
        txtC5.Clear()
        chkRobinsonC.Checked = False : chkEmailC.Checked = False : chkSMSC.Checked = False
        chkLOPDC.Checked = False : chkFaxC.Checked = False : Me.txtAfiliacion.Clear()
        ' Sexo and Discapacidad are cleared, loaded and saved through Text rather than through a
        ' selected index or value.
        txtGrupoCotizacion.Clear() : Me.txtPerCampoLibre.Clear() : cboSexo.Text = "" : cboDiscapacidad.Text = ""
    End Sub
    ''' <summary>
    ''' Reads the row for PersonaId and ignores rows flagged DELETED, where NULL counts as 0. When
    ''' no row comes back, the form is cleared. With PersonaId 0 this leaves a blank form unless a
    ''' row has ID 0.
    ''' </summary>
    Private Sub MostrarPersona()
        Dim sql = $"Select * from Personas  WHERE ISNULL(DELETED,0)=0 AND  ID={PersonaId}"
        Dim dtPersona As DataTable = modFunciones.ObtenerDatos(sql)
        If dtPersona.Rows.Count > 0 Then
            ' Cargo and Tratamiento are matched by SelectedValue, so the combos must already be
            ' loaded. frmPersonas_Shown loads them before calling this method.
            Me.cboCargoC.SelectedValue = modFunciones.NoNulos(dtPersona.Rows(0)("Cargo"))
            Me.txtNombreC.Text = modFunciones.NoNulos(dtPersona.Rows(0)("Nombre"))
            Me.cboTratamientoC.SelectedValue = modFunciones.NoNulos(dtPersona.Rows(0)("Tratamiento"))
            Me.txtNombrePC.Text = modFunciones.NoNulos(dtPersona.Rows(0)("NombreP"))
            Me.txtEmailC.Text = modFunciones.NoNulos(dtPersona.Rows(0)("email"))
            Me.txtAfiliacion.Text = modFunciones.NoNulos(dtPersona.Rows(0)("AfiliacionSS"))
            Me.txtGrupoCotizacion.Text = modFunciones.NoNulos(dtPersona.Rows(0)("GrupoCotizacion"))
            Me.txtPerCampoLibre.Text = modFunciones.NoNulos(dtPersona.Rows(0)("CampoLibre"))
            Me.txtC1.Text = modFunciones.NoNulos(dtPersona.Rows(0)("D1"))
            Me.txtC2.Text = modFunciones.NoNulos(dtPersona.Rows(0)("D2"))
            Me.txtC3.Text = modFunciones.NoNulos(dtPersona.Rows(0)("D3"))
            Me.txtC4.Text = modFunciones.NoNulos(dtPersona.Rows(0)("D4"))
            Me.txtC5.Text = modFunciones.NoNulos(dtPersona.Rows(0)("D5"))
            Me.txtT1C.Text = modFunciones.NoNulos(dtPersona.Rows(0)("Telefono1"))
            Me.txtExtension.Text = modFunciones.NoNulos(dtPersona.Rows(0)("Extension"))
            Me.txtT2C.Text = modFunciones.NoNulos(dtPersona.Rows(0)("Telefono2"))
            Me.txtTMC.Text = modFunciones.NoNulos(dtPersona.Rows(0)("Movil"))
            Me.txtFaxC.Text = modFunciones.NoNulos(dtPersona.Rows(0)("Fax"))
            Me.txtNIFC.Text = modFunciones.NoNulos(dtPersona.Rows(0)("NIF"))
            cboSexo.Text = modFunciones.NoNulos(dtPersona.Rows(0)("Sexo"))
            cboDiscapacidad.Text = modFunciones.NoNulos(dtPersona.Rows(0)("Discapacidad"))
            ' Runs on the NIF box only after its loaded text has been set, so it sees the stored
            ' value.
            modFunciones.ValidateTextBoxCIForNIF(Me.txtNIFC)
            ' The date is shown as text through fmtFechaddmmyyyy. SaveContacto turns that text
            ' back into SQL with FecSql, so the box must keep a form FecSql accepts.
            Me.FecNacC.Text = modFunciones.fmtFechaddmmyyyy(dtPersona.Rows(0)("Nacimiento"))
            Me.chkRobinsonC.Checked = modFunciones.NoNulosBool(dtPersona.Rows(0)("Robinson"))
            Me.chkEmailC.Checked = modFunciones.NoNulosBool(dtPersona.Rows(0)("Emails"))
            Me.chkSMSC.Checked = modFunciones.NoNulosBool(dtPersona.Rows(0)("SMSs"))
            Me.chkFaxC.Checked = modFunciones.NoNulosBool(dtPersona.Rows(0)("Faxes"))
            Me.chkLOPDC.Checked = modFunciones.NoNulosBool(dtPersona.Rows(0)("LOPD"))
        Else
            LimpiarPersona()
        End If
    End Sub

    ''' <summary>
    ''' Closes right after saving; no result from the save is checked here.
    ''' </summary>
    Private Sub btnGrabarCon_Click(sender As Object, e As EventArgs) Handles btnGrabarCon.Click
        SaveContacto()
        Me.Close()
    End Sub

    Private Sub SaveContacto()
        Dim sql As String = ""
        If modFunciones.NoNulosN(PersonaId) = 0 Then
            ' Insert path. The 29 column names below must stay in the same order as the 29 values
            ' that follow; Sexo and Discapacidad come last in both lists.
            sql = "INSERT INTO Personas ("
            sql += "ContactoID,"
            sql += "ContactoTipo,"
            sql += "Cargo,"
            sql += "Nombre,"
            sql += "Tratamiento,"
            sql += "NombreP,"
            sql += "D1,"
            sql += "D2,"
            sql += "D3,"
            sql += "D4,"
            sql += "D5,"
            sql += "Telefono1,"
            sql += "Extension,"
            sql += "Telefono2,"
            sql += "Movil,"
            sql += "Fax,"
            sql += "NIF,"
            sql += "Nacimiento,"
            sql += "Email,"
            sql += "AfiliacionSS,"
            sql += "GrupoCotizacion,"
            sql += "CampoLibre,"
            sql += "Robinson,"
            sql += "Emails,"
            sql += "SMSs,"
            sql += "Faxes,"
            sql += "LOPD,Sexo,Discapacidad) VALUES ("
            ' The owner columns come from the properties set by the caller, not from any control.
            sql += modFunciones.fsqEntero(ContactoId) & ","
            sql += modFunciones.preTexto(ContactoTipo) & ","
            sql += modFunciones.preTexto(Me.cboCargoC.SelectedValue) & ","
            sql += modFunciones.preTexto(Me.txtNombreC.Text) & ","
            sql += modFunciones.preTexto(Me.cboTratamientoC.SelectedValue) & ","
            sql += modFunciones.preTexto(Me.txtNombrePC.Text) & ","
            sql += modFunciones.preTexto(Me.txtC1.Text) & ","
            sql += modFunciones.preTexto(Me.txtC2.Text) & ","
            sql += modFunciones.preTexto(Me.txtC3.Text) & ","
            sql += modFunciones.preTexto(Me.txtC4.Text) & ","
            sql += modFunciones.preTexto(Me.txtC5.Text) & ","
            sql += modFunciones.preTexto(Me.txtT1C.Text) & ","
            sql += modFunciones.preTexto(Me.txtExtension.Text) & ","
            sql += modFunciones.preTexto(Me.txtT2C.Text) & ","
            sql += modFunciones.preTexto(Me.txtTMC.Text) & ","
            sql += modFunciones.preTexto(Me.txtFaxC.Text) & ","
            sql += modFunciones.preTexto(Me.txtNIFC.Text) & ","
            sql += modFunciones.FecSql(Me.FecNacC.Text) & ","
            sql += modFunciones.preTexto(Me.txtEmailC.Text) & ","
            sql += modFunciones.preTexto(Me.txtAfiliacion.Text) & ","
            sql += modFunciones.preTexto(Me.txtGrupoCotizacion.Text) & ","
            sql += modFunciones.preTexto(txtPerCampoLibre.Text) & ","
            ' CInt of a CheckState gives 0 for Unchecked, 1 for Checked and 2 for Indeterminate,
            ' so a three-state box could store 2.
            sql += CInt(Me.chkRobinsonC.CheckState) & ","
            sql += CInt(Me.chkEmailC.CheckState) & ","
            sql += CInt(Me.chkSMSC.CheckState) & ","
            sql += CInt(Me.chkFaxC.CheckState) & ","
            sql += CInt(Me.chkLOPDC.CheckState) & "," & modFunciones.preTexto(Me.cboSexo.Text) & "," & modFunciones.preTexto(Me.cboDiscapacidad.Text) & ")"
            modFunciones.InsertaBD(sql)
        ElseIf modFunciones.NoNulosN(PersonaId) > 0 Then
            ' Update path. It leaves ContactoID and ContactoTipo alone, so a person stays with the
            ' owner it was inserted under.
            sql = "UPDATE Personas SET "
            sql += "Cargo=" & modFunciones.preTexto(Me.cboCargoC.SelectedValue) & ","
            sql += "Nombre=" & modFunciones.preTexto(Me.txtNombreC.Text) & ","
            sql += "Tratamiento=" & modFunciones.preTexto(Me.cboTratamientoC.SelectedValue) & ","
            sql += "NombreP=" & modFunciones.preTexto(Me.txtNombrePC.Text) & ","
            sql += "Sexo=" & modFunciones.preTexto(Me.cboSexo.Text) & ","
            sql += "Discapacidad=" & modFunciones.preTexto(Me.cboDiscapacidad.Text) & ","
            sql += "D1=" & modFunciones.preTexto(Me.txtC1.Text) & ","
            sql += "D2=" & modFunciones.preTexto(Me.txtC2.Text) & ","
            sql += "D3=" & modFunciones.preTexto(Me.txtC3.Text) & ","
            sql += "D4=" & modFunciones.preTexto(Me.txtC4.Text) & ","
            sql += "D5=" & modFunciones.preTexto(Me.txtC5.Text) & ","
            sql += "Telefono1=" & modFunciones.preTexto(Me.txtT1C.Text) & ","
            sql += "Extension=" & modFunciones.preTexto(Me.txtExtension.Text) & ","
            sql += "Telefono2=" & modFunciones.preTexto(Me.txtT2C.Text) & ","
            sql += "Movil=" & modFunciones.preTexto(Me.txtTMC.Text) & ","
            sql += "Fax=" & modFunciones.preTexto(Me.txtFaxC.Text) & ","
            sql += "NIF=" & modFunciones.preTexto(Me.txtNIFC.Text) & ","
            sql += "Nacimiento=" & modFunciones.FecSql(Me.FecNacC.Text) & ","
            sql += "Email=" & modFunciones.preTexto(Me.txtEmailC.Text) & ","
            sql += "AfiliacionSS=" & modFunciones.preTexto(Me.txtAfiliacion.Text) & ","
            sql += "GrupoCotizacion=" & modFunciones.preTexto(Me.txtGrupoCotizacion.Text) & ","
            sql += "CampoLibre=" & modFunciones.preTexto(txtPerCampoLibre.Text) & ","
            sql += "Robinson=" & CInt(Me.chkRobinsonC.CheckState) & ","
            sql += "Emails=" & CInt(Me.chkEmailC.CheckState) & ","
            sql += "SMSs=" & CInt(Me.chkSMSC.CheckState) & ","
            sql += "Faxes=" & CInt(Me.chkFaxC.CheckState) & ","
            ' The last assignment ends with a space instead of a comma so that the WHERE clause
            ' follows valid SQL.
            sql += "LOPD=" & CInt(Me.chkLOPDC.CheckState) & " "
            ' The row is matched by ID alone, without the DELETED filter that MostrarPersona uses.
            sql += "WHERE ID=" & PersonaId.ToString
            modFunciones.EjecutaBD(sql, False)
        End If
    End Sub

    Private Sub frmPersonas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    Private Sub btnVerCon_Click(sender As Object, e As EventArgs) Handles btnVerCon.Click
        MostrarPersona()
    End Sub

    ''' <summary>
    ''' Loading runs here rather than in Load. The combos are filled first, then the labels, then
    ''' the record, because MostrarPersona sets combo values that must already exist.
    ''' </summary>
    Private Sub frmPersonas_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        BC.Base.CargarTiposTrabajadores(cboCargoC)
        BC.Base.CargarTratamientos(cboTratamientoC)
        MostrarLiterales()
        MostrarPersona()
        Me.txtNombreC.Focus()
    End Sub

    ''' <summary>
    ''' Uses the first six entries from GetLitPersonas, so the list needs at least six. Entries 0 to
    ''' 4 caption the five custom D1–D5 boxes, and entry 5 renames the chkFaxC checkbox.
    ''' </summary>
    Private Sub MostrarLiterales()
        Dim lits = BC.Base.GetLitPersonas
        lblC1.Text = lits(0)
        lblC2.Text = lits(1)
        lblC3.Text = lits(2)
        lblC4.Text = lits(3)
        lblC5.Text = lits(4)
        chkFaxC.Text = lits(5)
    End Sub

    Private Sub btnBorrarCon_Click(sender As Object, e As EventArgs) Handles btnBorrarCon.Click
        ' Has no effect on a record that was never saved (PersonaId 0). After confirmation the
        ' deletion goes through DAOPersonas and the form closes.
        If modFunciones.NoNulosN(PersonaId) > 0 Then
            If MsgBox("¿ Seguro ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "BORRADO DE DATOS DE PERSONA") = vbNo Then Exit Sub
            DAOPersonas.Delete(PersonaId)
            Me.Close()
        End If
    End Sub

    Private Sub frmPersonas_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks the carriage-return character as handled, so Enter works only as the navigation
        ' key in the KeyDown handlers.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub
    ''' <summary>
    ''' The duplicate check runs only for a new record. It matches the exact name within the same
    ''' owner among rows that are not deleted. The colour handler below also handles this same
    ''' LostFocus event.
    ''' </summary>
    Private Sub txtNombreC_LostFocus(sender As Object, e As EventArgs) Handles txtNombreC.LostFocus
        If PersonaId = 0 Then
            ' ContactoTipo is quoted by hand with single quotes doubled, so a value such as O'Neil
            ' becomes 'O''Neil'. The name goes through preTexto instead.
            BuscarPersona($" WHERE CONTACTOTIPO='{Replace(ContactoTipo, "'", "''")}' AND CONTACTOID={ContactoId} AND ISNULL(DELETED,0)=0 AND NOMBRE={modFunciones.preTexto(Me.txtNombreC.Text)}", "NOMBRE DE TRABAJADOR EXISTE")
        End If
    End Sub

    ''' <summary>
    ''' FindPersona returns Nothing when nothing matches. For a match with a positive ID, the user
    ''' is asked using literal as the dialog title. Accepting switches PersonaId and reloads the
    ''' form, which overwrites anything already typed, and later saves then update that row instead
    ''' of adding a duplicate.
    ''' </summary>
    Private Sub BuscarPersona(filtro As String, literal As String)
        Dim c As Personas = DAOPersonas.FindPersona(filtro)
        If IsNothing(c) Then Exit Sub
        If modFunciones.NoNulosN(c.ID) > 0 Then
            If MsgBox("¿ Editar sus datos ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, literal) = vbNo Then Exit Sub
            PersonaId = c.ID
            MostrarPersona()
        End If
    End Sub

    Private Sub txtNIFC_TextChanged(sender As Object, e As EventArgs) Handles txtNIFC.TextChanged
    End Sub

    ''' <summary>
    ''' Same duplicate check as for the name, but keyed on the NIF value.
    ''' </summary>
    Private Sub txtNIFC_LostFocus(sender As Object, e As EventArgs) Handles txtNIFC.LostFocus
        If PersonaId = 0 Then
            BuscarPersona($" WHERE CONTACTOTIPO='{Replace(ContactoTipo, "'", "''")}' AND CONTACTOID={ContactoId} AND ISNULL(DELETED,0)=0 AND NIF={modFunciones.preTexto(Me.txtNIFC.Text)}", "NIF DE TRABAJADOR EXISTE")
        End If
    End Sub

    Private Sub txtNombreC_TextChanged(sender As Object, e As EventArgs) Handles txtNombreC.TextChanged
    End Sub

    ''' <summary>
    ''' Shared by the text boxes and the date box. It relies on late binding through the Object
    ''' sender to set the highlight colour. It then starts the selection at Text.Length, which
    ''' places the caret after the last character instead of selecting the whole text.
    ''' </summary>
    Private Sub txtNombreC_GotFocus(sender As Object, e As EventArgs) Handles txtNombreC.GotFocus, txtAfiliacion.GotFocus, txtGrupoCotizacion.GotFocus, txtT2C.GotFocus, txtC5.GotFocus, txtC4.GotFocus, txtC3.GotFocus, txtC2.GotFocus, txtC1.GotFocus, txtNombrePC.GotFocus, txtEmailC.GotFocus, txtPerCampoLibre.GotFocus, txtT1C.GotFocus, txtTMC.GotFocus, txtFaxC.GotFocus, txtExtension.GotFocus, FecNacC.GotFocus, txtNIFC.GotFocus
        sender.backcolor = modFunciones.vvvColorF
        sender.Select(sender.Text.Length, 1)
    End Sub

    Private Sub txtTMC_LostFocus(sender As Object, e As EventArgs) Handles FecNacC.LostFocus, txtFaxC.LostFocus, txtTMC.LostFocus, txtT1C.LostFocus, txtT2C.LostFocus, txtNombrePC.LostFocus, txtC5.LostFocus, txtC4.LostFocus, txtC3.LostFocus, txtC2.LostFocus, txtC1.LostFocus, txtPerCampoLibre.LostFocus, txtNIFC.LostFocus, txtNombreC.LostFocus, txtExtension.LostFocus, txtGrupoCotizacion.LostFocus, txtEmailC.LostFocus, txtAfiliacion.LostFocus
        ' Puts back the normal colour when any of the same boxes loses focus.
        sender.backcolor = modFunciones.vvvColorE
    End Sub

    ''' <summary>
    ''' Down or Enter moves forward along one fixed loop: Nombre, Email, NombreP, T1, T2, Movil,
    ''' Fax, NIF, birth date, Afiliacion, GrupoCotizacion, C1 to C5, CampoLibre, then back to
    ''' Nombre. Extension is outside the loop but jumps to T2.
    ''' </summary>
    Private Sub txtTMC_KeyDown(sender As Object, e As KeyEventArgs) Handles FecNacC.KeyDown, txtFaxC.KeyDown, txtTMC.KeyDown, txtT1C.KeyDown, txtT2C.KeyDown, txtNombrePC.KeyDown, txtC5.KeyDown, txtC4.KeyDown, txtC3.KeyDown, txtC2.KeyDown, txtC1.KeyDown, txtPerCampoLibre.KeyDown, txtNIFC.KeyDown, txtNombreC.KeyDown, txtExtension.KeyDown, txtGrupoCotizacion.KeyDown, txtEmailC.KeyDown, txtAfiliacion.KeyDown
        Select Case e.KeyCode
            Case Keys.Down, Keys.Enter
                ' Dispatch compares the sender's Name with each control's Name, so control names
                ' must be unique on the form.
                Select Case sender.NAME
                    Case txtNombreC.Name : txtEmailC.Focus()
                    Case txtEmailC.Name : txtNombrePC.Focus()
                    Case txtNombrePC.Name : txtT1C.Focus()
                    Case txtT1C.Name : txtT2C.Focus()
                    Case txtT2C.Name : txtTMC.Focus()
                    Case txtTMC.Name : txtFaxC.Focus()
                    Case txtFaxC.Name : txtNIFC.Focus()
                    Case txtExtension.Name : txtT2C.Focus()
                    Case txtNIFC.Name : FecNacC.Focus()
                    Case txtAfiliacion.Name : txtGrupoCotizacion.Focus()
                    Case txtGrupoCotizacion.Name : txtC1.Focus()
                    Case FecNacC.Name : txtAfiliacion.Focus()
                    Case txtC1.Name : txtC2.Focus()
                    Case txtC2.Name : txtC3.Focus()
                    Case txtC3.Name : txtC4.Focus()
                    Case txtC4.Name : txtC5.Focus()
                    Case txtC5.Name : txtPerCampoLibre.Focus()
                    Case txtPerCampoLibre.Name : txtNombreC.Focus()
                End Select
            ' Up is not the exact reverse of the forward loop. For example, T1 and Extension go up
            ' to cboTratamientoC, C3 goes to C1 and C2 goes to GrupoCotizacion.
            Case Keys.Up
                Select Case sender.NAME
                    Case txtNombreC.Name : cboCargoC.Focus()
                    Case txtEmailC.Name : txtNombreC.Focus()
                    Case txtNombrePC.Name : txtEmailC.Focus()
                    Case txtT1C.Name : cboTratamientoC.Focus()
                    Case txtT2C.Name : txtNombrePC.Focus()
                    Case txtTMC.Name : txtT1C.Focus()
                    Case txtFaxC.Name : txtT2C.Focus()
                    Case txtExtension.Name : cboTratamientoC.Focus()
                    Case txtNIFC.Name : txtTMC.Focus()
                    Case FecNacC.Name : txtFaxC.Focus()
                    Case txtC1.Name : txtAfiliacion.Focus()
                    Case txtC2.Name : txtGrupoCotizacion.Focus()
                    Case txtC3.Name : txtC1.Focus()
                    Case txtC4.Name : txtC2.Focus()
                    Case txtC5.Name : txtC3.Focus()
                    Case txtAfiliacion.Name : txtNIFC.Focus()
                    Case txtGrupoCotizacion.Name : FecNacC.Focus()
                    Case txtPerCampoLibre.Name : txtC5.Focus()
                End Select
        End Select
    End Sub

    Private Sub cboTratamientoC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTratamientoC.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Combos have their own map. Enter moves Cargo to Nombre, Tratamiento to NombreP, Sexo to
    ''' Discapacidad and Discapacidad to Afiliacion. Left works only for Sexo, which goes to Fax,
    ''' and Discapacidad, which goes to the birth date. The text-box handlers never move focus into
    ''' Sexo or Discapacidad.
    ''' </summary>
    Private Sub cboTratamientoC_KeyDown(sender As Object, e As KeyEventArgs) Handles cboTratamientoC.KeyDown, cboDiscapacidad.KeyDown, cboCargoC.KeyDown, cboSexo.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                Select Case sender.name
                    Case cboCargoC.Name : txtNombreC.Focus()
                    Case cboTratamientoC.Name : txtNombrePC.Focus()
                    Case cboSexo.Name : cboDiscapacidad.Focus()
                    Case cboDiscapacidad.Name : txtAfiliacion.Focus()
                End Select
            Case Keys.Left
                Select Case sender.name
                    Case cboSexo.Name : txtFaxC.Focus()
                    Case cboDiscapacidad.Name : FecNacC.Focus()
                End Select
        End Select
    End Sub
End Class

Imports NorviNor.CRM.BC

Partial Public Class frmCltesBuscar
    Inherits System.Windows.Forms.Form

    Private Sub btnWeb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWeb.Click

        If IsNothing(GridS) Then Exit Sub
        If IsNothing(GridS.CurrentRow) Then Exit Sub

        ' The ! syntax looks up Web by name on the bound item at run time, so the grid's data
        ' source must supply a field called Web; an empty value stops here and the viewer is never
        ' opened.
        If NoNulos(GridS.CurrentRow.DataBoundItem!Web) = "" Then Exit Sub

        Dim Web As New NorviNor.CRM.Mantenimientos.clsCiTiWeb

        Web.Mostrar(GridS.CurrentRow.DataBoundItem!Web, True, False, Me.Name)

    End Sub

    Private Sub Label11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Desde.Text = fmtFecha(Now)
        Hasta.Text = fmtFecha(Now)
        Desde.Focus()
    End Sub

    Private Sub Label12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Hasta.Text = fmtFecha(Now)
    End Sub

    Private Sub frmCltesBuscar_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim vParam As String
        ' Mono raises Shown again when Visible turns True below; the form loads once.
        Static vMostrado As Boolean : If vMostrado Then Exit Sub Else vMostrado = True

        ' The form stays hidden from here until Me.Visible = True at the end, so every list and
        ' default is in place before the user sees it.
        Me.Visible = False
        lblC1.Text = vvvCat1
        lblC2.Text = vvvCat2
        lblC3.Text = vvvCat3
        lblC4.Text = vvvCat4
        lblCategoria.Text = vvvContactC
        lblPrioridad.Text = vvvContactP
        lblSituacion.Text = vvvContactS
        lblCampoLibre.Text = vvvContactCL

        ' These loads must come before btnNuevo.PerformClick and TipoUsuarioOperador, which select
        ' values in combos such as cboColaborador that need their lists first.
        Call CargarTCltes()
        Call CargarSituaciones()
        Call CargarResultados()
        Call CargarZonas()
        Call CargarColaboladores()
        Call CargarActividades()
        Call CargarOrigenes()
        Call CargarTratamientos()
        CargarPrioridades(cboPrioridad)
        CargarCategorias(cboCategoria)

        btnNuevo.PerformClick()
        ' Setting the calendars can raise ValueChanged, which writes today's date into Desde and
        ' Hasta, so both boxes are cleared straight after and the form starts with no date range.
        calD.Value = Now
        calH.Value = Now
        Desde.Text = ""
        Hasta.Text = ""
        TipoUsuarioOperador()
        cboPropios.Enabled = True
        ' Company and supervisor profiles get the copy button; every other profile loses it, and
        ' unless vvvFindAllContacts is set, cboPropios is locked on index 0.
        If vvvTipoUsuario = vvvPerfilEmpresa Or vvvTipoUsuario = vvvPerfilSupervisor Then
            btnCopiar.Visible = True
        Else
            If Not vvvFindAllContacts Then
                cboPropios.SelectedIndex = 0
                cboPropios.Enabled = False
            End If
            btnCopiar.Visible = False
        End If
        vParam = GetSetting(vvvAplicacion, Me.Name, "cboPropios", "Todos")
        If Not cboPropios.Enabled Then
            cboPropios.SelectedIndex = 0
        ElseIf vParam = "Todos" Then
            cboPropios.SelectedIndex = 1
        Else
            cboPropios.SelectedIndex = 0
        End If
        vParam = GetSetting(vvvAplicacion, Me.Name, "cboLineas", "10")
        ' A saved value that isn't numeric, such as "abc", falls back to 10 lines.
        If Not IsNumeric(vParam) Then vParam = "10"
        cboLineas.Text = vParam
        Call CursorDefecto()
        Call BloquearBotones()
        If frmOrigen = "frmMenuEmpresa" Then
            btnSeleccionar.Visible = False
            ToolStripSeparator11.Visible = False
        End If
        Me.Visible = True
        Me.BringToFront()

    End Sub

    ''' <summary>
    ''' Preselects the logged-in user as collaborator; commercial and operator profiles then can't
    ''' change it, while this method leaves other profiles' Enabled state untouched.
    ''' </summary>
    Private Sub TipoUsuarioOperador()
        cboColaborador.SelectedValue = vvvUsu
        If vvvTipoUsuario = vvvPerfilComercial Or vvvTipoUsuario = vvvPerfilOperador Then
            cboColaborador.Enabled = False
        End If
    End Sub

    Private Sub cboResultado_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboResultado.SelectedIndexChanged
        ' chkBloqueados also writes lblResultado, so whichever control changed last sets the
        ' wording.
        If cboResultado.SelectedValue <> "" Then
            lblResultado.Text = "Resultados entre"
        Else
            lblResultado.Text = "Altas entre"
        End If
    End Sub

    Private Sub btnLimpiaFecha_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLimpiaFecha.Click
        Desde.Clear()
        Hasta.Clear()
    End Sub

    Private Sub Label4_Click(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Private Sub Desde_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Desde.GotFocus, Hasta.GotFocus
        ' Desde and Hasta share these handlers; the late-bound sender gets the focus colour here
        ' and vvvColorE back in LostFocus.
        sender.backcolor = vvvColorF
        sender.selectall()
    End Sub

    Private Sub Desde_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Desde.KeyDown, Hasta.KeyDown
        ' Enter and Tab toggle between the two date boxes; Up moves from Desde to txt_Telefono and
        ' from Hasta to Desde; Down does nothing.
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Tab
                Select Case sender.name
                    Case Desde.Name : Hasta.Focus()
                    Case Hasta.Name : Desde.Focus()

                End Select
            Case Keys.Up
                Select Case sender.name
                    Case Desde.Name : txt_Telefono.Focus()
                    Case Hasta.Name : Desde.Focus()

                End Select
            Case Keys.Down

        End Select
    End Sub

    Private Sub Desde_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Desde.LostFocus, Hasta.LostFocus
        sender.backcolor = vvvColorE
    End Sub

    Private Sub calD_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calD.ValueChanged
        Desde.Text = calD.Value.ToString("dd/MM/yyyy")
    End Sub

    Private Sub calH_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calH.ValueChanged
        Hasta.Text = calH.Value.ToString("dd/MM/yyyy")
    End Sub

    Private Sub btnAcciones_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAcciones.Click
        Dim oAccion As New NorviNor.CRM.Acciones.clsAccion

        ' A non-empty list of campaign default actions switches to the campaign-default variant;
        ' both calls take the vContactoID and vContactoTipo fields.
        If vvvCampaingDefaultActions.Length > 0 Then
            oAccion.NuevaAccionCampaingDefault(vContactoID, vContactoTipo, 0, 0, True, Application.ProductName, True)
        Else
            oAccion.NuevaAccion(vContactoID, vContactoTipo, 0, 0, True, Application.ProductName, True)
        End If
        oAccion = Nothing
    End Sub

    Private Sub btnMovimientos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMovimientos.Click
        ' History opens only for a known contact, with a nonzero ID and a non-empty type, in a new
        ' non-modal frmHistorico each time.
        If ContactoID = 0 Then Exit Sub
        If ContactoTipo = "" Then Exit Sub
        Dim Movimientos As New frmHistorico

        Movimientos.ContactoID = Me.ContactoID
        Movimientos.ContactoTipo = Me.ContactoTipo
        Movimientos.Show()

    End Sub

    Private Sub btnBuscar_ButtonClick(sender As Object, e As EventArgs) Handles btnBuscar.ButtonClick

        If NoNulos(Me.Tag) = "" Then Me.Tag = "Todo"

        EjecutarBusqueda()

    End Sub

    Private Sub GridS_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles GridS.CellFormatting
        Try

            ' The colour columns hold ARGB values; TryParse leaves Pr at 0 when the value is empty
            ' or unparsable, so those cells come out white.
            Select Case sender.Columns(e.ColumnIndex).Name
                Case "Prioridad"
                    Dim Pr As Long
                    With sender.Rows(e.RowIndex).Cells("ColorPr")
                        Long.TryParse(NoNulos(.Value), Pr)

                        If Pr <> 0 Then
                            e.CellStyle.BackColor = Color.FromArgb(Pr)
                        Else
                            e.CellStyle.BackColor = Color.White
                        End If
                    End With

                Case "Categoría"
                    Dim Pr As Long
                    With sender.Rows(e.RowIndex).Cells("ColorCat")
                        Long.TryParse(NoNulos(.Value), Pr)

                        If Pr <> 0 Then
                            e.CellStyle.BackColor = Color.FromArgb(Pr)
                        Else
                            e.CellStyle.BackColor = Color.White
                        End If
                    End With
            End Select

            ' The whole row is tinted on every formatted cell: "N" gives light grey, "S" light
            ' green, anything else white.
            If AccesoAlCliente(e.RowIndex) = "N" Then
                sender.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightGray
            ElseIf AccesoAlCliente(e.RowIndex) = "S" Then
                sender.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightGreen
            Else
                sender.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.White
            End If

        Catch ex As Exception
            ' Formatting errors are shown as a warning instead of being raised out of the paint
            ' event.
            Avisos.Exclamacion(ex.Message, "CellFormating")
        End Try
    End Sub

    ''' <summary>
    ''' Decides the row's ownership against vvvUsu: "A" outright when all contacts may be searched;
    ''' otherwise mode "C" checks CColaborador, "U" checks Operador, and any other mode checks both.
    ''' A match gives "S", empty owners give "A", anything else "N". Example, in the combined mode
    ''' with user "Y": CColaborador "" and Operador "X" match neither and aren't both empty, so the
    ''' result is "N".
    ''' </summary>
    Private Function AccesoAlCliente(_l As Long) As String
        If vvvFindAllContacts Then
            Return "A"
        Else
            Select Case vvvTeleoperadorFindType
                Case "C"
                    If NoNulos(GridS.Rows(_l).Cells("CColaborador").Value) = vvvUsu Then
                        Return "S"
                    ElseIf NoNulos(GridS.Rows(_l).Cells("CColaborador").Value) = "" Then
                        Return "A"
                    Else
                        Return "N"
                    End If
                Case "U"
                    If NoNulos(GridS.Rows(_l).Cells("Operador").Value) = vvvUsu Then
                        Return "S"
                    ElseIf NoNulos(GridS.Rows(_l).Cells("Operador").Value) = "" Then
                        Return "A"
                    Else
                        Return "N"
                    End If
                Case Else
                    If NoNulos(GridS.Rows(_l).Cells("CColaborador").Value) = vvvUsu _
                        Or NoNulos(GridS.Rows(_l).Cells("Operador").Value) = vvvUsu Then
                        Return "S"
                    ElseIf NoNulos(GridS.Rows(_l).Cells("CColaborador").Value) = "" _
                        And NoNulos(GridS.Rows(_l).Cells("Operador").Value) = "" Then
                        Return "A"
                    Else
                        Return "N"
                    End If
            End Select
        End If

    End Function

    Private Sub CopyToClipboardWithHeaders()

        ' Header copying is enabled only for this call and set back to Disable afterwards;
        ' GetClipboardContent gives Nothing when no cells are selected, and the clipboard is then
        ' left as it was.
        Me.GridS.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Dim dataObj As DataObject = GridS.GetClipboardContent()
        If Not IsNothing(dataObj) Then Clipboard.SetDataObject(dataObj)

        GridS.ClipboardCopyMode = DataGridViewClipboardCopyMode.Disable

    End Sub

    Private Sub btnCopiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopiar.Click
        ' Selects every cell so the copy covers the whole grid, then clears the selection again.
        GridS.SelectAll()
        CopyToClipboardWithHeaders()
        GridS.ClearSelection()
    End Sub

    Private Sub btnTodo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTodo.Click
        Me.Tag = "Todo"
        EjecutarBusqueda()
    End Sub


    Private Sub chkBloqueados_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBloqueados.CheckedChanged
        If chkBloqueados.Checked Then
            lblResultado.Text = "Bloqueos entre"
        Else
            lblResultado.Text = "Altas entre"
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Desde.Text = Now.ToString("dd/MM/yyy")
        Hasta.Text = Now.ToString("dd/MM/yyy")
    End Sub

    Private Sub frmCltesBuscar_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' These two values are the ones read back by GetSetting in the Shown handler.
        SaveSetting(vvvAplicacion, Me.Name, "cboLineas", cboLineas.Text)
        SaveSetting(vvvAplicacion, Me.Name, "cboPropios", cboPropios.Text)
    End Sub
End Class

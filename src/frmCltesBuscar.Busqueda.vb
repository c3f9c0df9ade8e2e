Imports NorviNor.CRM.DAO

' The search's members that no piece holds: the picked contact, the list loaders, the search itself and the handlers of its buttons and fields.
Partial Public Class frmCltesBuscar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads and writes vContactoID, the same field GridS_SelectionChanged fills from the current
    ''' row. A value of 0 means no row is chosen, and the open, select and history actions do
    ''' nothing while it is 0.
    ''' </summary>
    Public Property ContactoID As Long
        Get
            Return vContactoID
        End Get
        Set(value As Long)
            vContactoID = value
        End Set
    End Property

    ''' <summary>
    ''' Holds vvvTipoCliente, vvvTipoPotencial or vvvTipoContacto, chosen from the row's Entidad
    ''' cell. It is "" when no row is current or the Entidad text matches none of the three.
    ''' </summary>
    Public Property ContactoTipo As String
        Get
            Return vContactoTipo
        End Get
        Set(value As String)
            vContactoTipo = value
        End Set
    End Property

#Region "Listas"
    Private Sub CargarTCltes()
        NorviNor.CRM.BC.Base.CargarTCltes(cboTclte)
    End Sub
    Private Sub CargarSituaciones()
        NorviNor.CRM.BC.Base.CargarEC(cboSituacion)
    End Sub
    Private Sub CargarResultados()
        With cboResultado
            .DisplayMember = "Descripcion" : .ValueMember = "Codigo"
            ' The UNION adds a row with an empty code and description. Choosing that row makes
            ' SelectedValue "", and EjecutarBusqueda then adds no result filter and keeps the date
            ' test on the default column.
            .DataSource = ObtenerDatos("SELECT '' AS Codigo, '' AS Descripcion UNION SELECT Codigo, Descripcion FROM Resultados")
        End With
    End Sub
    Private Sub CargarZonas()
        NorviNor.CRM.BC.Base.CargarZonas(cboZona)
    End Sub
    Private Sub CargarColaboladores()
        NorviNor.CRM.BC.Base.CargarColaboradores(cboColaborador, "", "", "")
    End Sub
    Private Sub CargarActividades()
        NorviNor.CRM.BC.Base.CargarActividades(cboActividad)
    End Sub
    Private Sub CargarOrigenes()
        NorviNor.CRM.BC.Base.CargarOrigenes(cboRelacion)
    End Sub
    Private Sub CargarTratamientos()
        NorviNor.CRM.BC.Base.CargarTratamientos(cboTipo1)
    End Sub
    Private Sub CargarPrioridades(c As ComboBox)
        NorviNor.CRM.BC.Base.CargarPrioridades(c)
    End Sub
    Private Sub CargarCategorias(c As ComboBox)
        NorviNor.CRM.BC.Base.CargarCategorias(c)
    End Sub
#End Region

#Region "Búsqueda"
    ' Tag names what is searched: Clientes, Potenciales, Contactos; anything else searches them all.
    Private Function TipoBusqueda() As String
        Select Case NoNulos(Me.Tag)
            Case "Clientes" : Return "C"
            Case "Potenciales" : Return "P"
            Case "Contactos" : Return "T"
            Case Else : Return "*"
        End Select
    End Function

    ''' <summary>
    ''' Appends to the caller's string through ByRef. Blank or whitespace-only values add nothing,
    ''' so unfilled fields never narrow the search. For example, Cond(w, "t0.CP", " 28001 ", True)
    ''' on "1=1" gives "1=1 AND t0.CP LIKE " plus preTexto("%28001%"). Without parecido, the trimmed
    ''' value is compared with "=".
    ''' </summary>
    Private Shared Sub Cond(ByRef w As String, campo As String, valor As String, Optional parecido As Boolean = False)
        If Trim(valor) = "" Then Exit Sub
        w &= " AND " & campo & If(parecido, " LIKE " & preTexto("%" & Trim(valor) & "%"), "=" & preTexto(Trim(valor)))
    End Sub

    ''' <summary>Builds the conditions from the filled fields and the advanced list, runs DAOBuscador.Buscar and shows the rows found.</summary>
    Private Sub EjecutarBusqueda()
        CursorEspera()
        ' Both strings start as "1=1" so every later condition can begin with " AND ". w collects
        ' every condition. wl gets only the seven text fields and the phone test, and both go to
        ' DAOBuscador.Buscar.
        Dim w = "1=1", wl = "1=1"
        Dim campos = {"t0.Nombre", "t0.CIF", "t0.Email", "t0.Direccion", "t0.CP", "t0.Poblacion", "t0.Provincia"}
        Dim valores = {txt_Nombre.Text, txt_CIF.Text, txt_Email.Text, txt_Direccion.Text, txt_CPostal.Text, txt_Poblacion.Text, txt_Provincia.Text}
        For i = 0 To campos.Length - 1
            Cond(w, campos(i), valores(i), True) : Cond(wl, campos(i), valores(i), True)
        Next
        ' With "Móvil" picked, w matches only the Movil column; otherwise it matches any of the
        ' two phones, Movil or Fax. wl always tests the three phone columns, without Fax, whatever
        ' the picker says.
        If txt_Telefono.Text <> "" Then
            Dim t = preTexto("%" & Trim(txt_Telefono.Text) & "%")
            w &= If(cboTelefono.Text = "Móvil", " AND t0.Movil LIKE " & t, " AND (t0.Telefono1 LIKE " & t & " OR t0.Telefono2 LIKE " & t & " OR t0.Movil LIKE " & t & " OR t0.Fax LIKE " & t & ")")
            wl &= " AND (t0.Telefono1 LIKE " & t & " OR t0.Telefono2 LIKE " & t & " OR t0.Movil LIKE " & t & ")"
        End If
        Cond(w, "t0.Contacto", txtContacto.Text, True)
        Cond(w, "t0.CampoLibre", txt_CampoLibre.Text, True)
        ' cboTipo1 is filtered by its shown text, and the other combos by SelectedValue. A combo
        ' cleared to index -1 yields "" through NoNulos and adds no condition.
        Cond(w, "t0.Tipo", cboTipo1.Text)
        Cond(w, "t0.TipoClte", NoNulos(cboTclte.SelectedValue))
        Cond(w, "t0.Zona", NoNulos(cboZona.SelectedValue))
        Cond(w, "t0.Actividad", NoNulos(cboActividad.SelectedValue))
        Cond(w, "t0.Origen", NoNulos(cboRelacion.SelectedValue))
        Cond(w, "t0.Categoria", NoNulos(cboCategoria.SelectedValue))
        Cond(w, "t0.Prioridad", NoNulos(cboPrioridad.SelectedValue))
        Cond(w, "t0.ECivil", NoNulos(cboSituacion.SelectedValue))
        ' "Propios" restricts rows to the current user vvvUsu. Any other choice uses the picked
        ' collaborator, or no collaborator filter when none is picked.
        If cboPropios.Text = "Propios" Then Cond(w, "t0.Colaborador", vvvUsu) Else Cond(w, "t0.Colaborador", NoNulos(cboColaborador.SelectedValue))
        If chkFax.Checked Then w &= " AND t0.AceptaFax=1"
        ' The date range applies to Alta by default and to BloqueoF when blocked contacts are
        ' asked for. A chosen result then overrides both with UltimaF, because that check runs
        ' afterwards.
        Dim fecha = If(chkBloqueados.Checked, "t0.BloqueoF", "t0.Alta")
        If chkBloqueados.Checked Then w &= " AND t0.Bloqueo=1"
        If NoNulos(cboResultado.SelectedValue) <> "" Then
            w &= " AND t0.UltimoR=" & preTexto(cboResultado.SelectedValue) : fecha = "t0.UltimaF"
        End If
        If IsDate(Desde.Text) Then w &= " AND " & fecha & ">=" & FecSql(Desde.Text)
        ' The upper bound is the day after Hasta with "<", so the whole Hasta day is included. For
        ' example, Hasta 15/03/2024 gives fecha < 16/03/2024.
        If IsDate(Hasta.Text) Then w &= " AND " & fecha & "<" & FecSql(CDate(Hasta.Text).AddDays(1).ToString("dd/MM/yyyy"))
        ' Each item is a complete condition built by btnNuevaCondicion, and each is ANDed into w
        ' only, never into wl.
        For Each c As String In Lista.Items : w &= " AND " & c : Next
        GridS.DataSource = ObtenerDatos(DAOBuscador.Buscar(w, wl, TipoBusqueda(), chkIncluirLista.Checked, cboLineas.Text))
        ' ID, ColorPr and ColorCat stay in the data for GridS_SelectionChanged and
        ' GridS_CellFormatting but are not shown. The Contains check skips any column the result
        ' lacks.
        For Each c In New String() {"ID", "ColorPr", "ColorCat"}
            If GridS.Columns.Contains(c) Then GridS.Columns(c).Visible = False
        Next
        Ayuda.Text = GridS.Rows.Count & " registros"
        ' Runs after rebinding, so the row buttons follow whether the new result has a current
        ' row.
        BloquearBotones()
        CursorDefecto()
    End Sub

    ' Row buttons are usable only while a row is chosen.
    Private Sub BloquearBotones()
        Dim hay = GridS.CurrentRow IsNot Nothing
        For Each b As ToolStripItem In New ToolStripItem() {btnAbrir, btnSeleccionar, btnAcciones, btnMovimientos, btnEmail, btnSMS, btnWeb, btnImprimir}
            b.Enabled = hay
        Next
    End Sub

    Private Sub GridS_SelectionChanged(sender As Object, e As EventArgs) Handles GridS.SelectionChanged
        ' The contact is reset first so a previous row's values never survive. An unknown Entidad
        ' leaves the ID set but the type "", which still blocks open and select, since both need
        ' the two values.
        vContactoID = 0 : vContactoTipo = ""
        If GridS.CurrentRow IsNot Nothing Then
            ' The result must carry ID and Entidad columns; the cells are looked up by those
            ' names.
            vContactoID = NoNulosN(GridS.CurrentRow.Cells("ID").Value)
            Select Case NoNulos(GridS.CurrentRow.Cells("Entidad").Value)
                Case "Cliente" : vContactoTipo = vvvTipoCliente
                Case "Potencial" : vContactoTipo = vvvTipoPotencial
                Case "Contacto" : vContactoTipo = vvvTipoContacto
            End Select
        End If
        BloquearBotones()
    End Sub

    Private Sub btnTipo_Click(sender As Object, e As EventArgs) Handles btnClientes.Click, btnPotenciales.Click, btnContactos.Click
        ' The caption becomes the Tag that TipoBusqueda reads, so one handler serves all three
        ' buttons.
        Me.Tag = CType(sender, ToolStripItem).Text
        EjecutarBusqueda()
    End Sub

    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        ' Clears every filter the user types. cboColaborador, cboPropios and cboLineas are left
        ' alone, so the user's own restrictions and the row limit survive.
        For Each t In New TextBox() {txt_Nombre, txt_CIF, txt_Telefono, txt_Email, txt_Direccion, txt_CPostal, txt_Poblacion, txt_Provincia, txtContacto, txt_CampoLibre} : t.Text = "" : Next
        For Each c In New ComboBox() {cboTipo1, cboTclte, cboZona, cboActividad, cboRelacion, cboCategoria, cboPrioridad, cboSituacion, cboResultado} : c.SelectedIndex = -1 : Next
        Desde.Text = "" : Hasta.Text = "" : Lista.Items.Clear() : chkFax.Checked = False : chkBloqueados.Checked = False
        ' Unbinding leaves no current row, so the BloquearBotones call that follows disables every
        ' row button.
        GridS.DataSource = Nothing
        BloquearBotones()
        txt_Nombre.Focus()
    End Sub
#End Region

#Region "Condiciones avanzadas"
    ''' <summary>
    ''' Keys are the captions offered in cboCampo. A caption not listed here makes btnNuevaCondicion
    ''' add nothing.
    ''' </summary>
    Private Shared ReadOnly Campos As New Dictionary(Of String, String) From {{"Código Postal", "t0.CP"}, {"Zona", "t0.Zona"}, {"Actividad", "t0.Actividad"}, {"Tipo", "t0.TipoClte"},
        {"Colaborador", "t0.Colaborador"}, {"Teléfonos", "t0.Telefono1"}, {"Móvil", "t0.Movil"}, {"Edad", "t0.Edad"}, {"NIF/CIF", "t0.CIF"}, {"Dirección", "t0.Direccion"},
        {"Población", "t0.Poblacion"}, {"Provincia", "t0.Provincia"}}

    Private Sub btnAvanzado_Click(sender As Object, e As EventArgs) Handles btnAvanzado.Click
        frameAvanzado.Visible = Not frameAvanzado.Visible
    End Sub

    Private Sub cboCondicion_TextChanged(sender As Object, e As EventArgs) Handles cboCondicion.TextChanged
        ' The second value box and its label appear only for "Entre", the one condition that uses
        ' two values.
        lblV2.Visible = cboCondicion.Text = "Entre" : txtValor2.Visible = lblV2.Visible
    End Sub

    Private Sub btnNuevaCondicion_Click(sender As Object, e As EventArgs) Handles btnNuevaCondicion.Click
        ' Needs a known field and a condition; the value itself may be blank and is still added.
        If Not Campos.ContainsKey(cboCampo.Text) Or cboCondicion.Text = "" Then Exit Sub
        Dim c = Campos(cboCampo.Text), v = Trim(txtValor1.Text)
        Select Case cboCondicion.Text
            Case "Empieza" : Lista.Items.Add(c & " LIKE " & preTexto(v & "%"))
            Case "Contiene" : Lista.Items.Add(c & " LIKE " & preTexto("%" & v & "%"))
            Case "Entre" : Lista.Items.Add(c & " BETWEEN " & preTexto(v) & " AND " & preTexto(Trim(txtValor2.Text)))
            ' Any other condition text is used as the SQL operator. For example, "=" with Código
            ' Postal 28001 gives "t0.CP = " plus preTexto("28001").
            Case Else : Lista.Items.Add(c & " " & cboCondicion.Text & " " & preTexto(v))
        End Select
        ' Only the values are cleared, so several conditions on the same field and operator can be
        ' added in a row.
        txtValor1.Text = "" : txtValor2.Text = ""
    End Sub

    Private Sub btnQuitar_Click(sender As Object, e As EventArgs) Handles btnQuitar.Click
        If Lista.SelectedIndex >= 0 Then Lista.Items.RemoveAt(Lista.SelectedIndex)
    End Sub
#End Region

#Region "Acciones sobre el resultado"
    Private Sub btnAbrir_Click(sender As Object, e As EventArgs) Handles btnAbrir.Click
        If vContactoID = 0 Or vContactoTipo = "" Then Exit Sub
        ' Access is checked on the current row's index. An "N" result stops the open, while "S"
        ' and "A" both allow it.
        If AccesoAlCliente(GridS.CurrentRow.Index) = "N" Then MsgBox("No tiene acceso a este contacto", MsgBoxStyle.Exclamation, Text) : Exit Sub
        ' Opened without a modal wait, so the search form stays usable while the card is open.
        Call New Contactos.Contactos().AbrirNoModal(vContactoID, vContactoTipo, vvvAplicacion, "")
    End Sub

    ' A caller waiting for a contact gets the chosen one; opened from the menu the row opens its card.
    Private Sub btnSeleccionar_Click(sender As Object, e As EventArgs) Handles btnSeleccionar.Click
        If vContactoID = 0 Or vContactoTipo = "" Then Exit Sub
        ' On a form shown modally, setting DialogResult closes it, and the caller then reads
        ' ContactoID and ContactoTipo. Shown modelessly, the form has to be closed explicitly.
        DialogResult = DialogResult.OK
        If Not Modal Then Close()
    End Sub

    Private Sub GridS_DoubleClick(sender As Object, e As EventArgs) Handles GridS.DoubleClick
        ' Selects when the select button is visible, and otherwise opens the card with the same
        ' checks as btnAbrir.
        If btnSeleccionar.Visible Then btnSeleccionar.PerformClick() Else btnAbrir.PerformClick()
    End Sub

    Private Sub GridS_KeyDown(sender As Object, e As KeyEventArgs) Handles GridS.KeyDown
        ' Enter is marked handled and treated exactly as a double-click on the grid.
        If e.KeyCode = Keys.Enter Then e.Handled = True : GridS_DoubleClick(sender, e)
    End Sub

    Private Sub btnEmail_Click(sender As Object, e As EventArgs) Handles btnEmail.Click
        If GridS.CurrentRow Is Nothing Then Exit Sub
        ' Rows with an empty Email cell send nothing.
        Dim m = NoNulos(GridS.CurrentRow.Cells("Email").Value)
        If m <> "" Then MailSMS.EMAIL.EnviarEmail(vvvAplicacion, vvvUsuCampana, vvvUsuLista, "", vvvUsuExt, vContactoID, vContactoTipo, NoNulos(GridS.CurrentRow.Cells("Nombre").Value), m)
    End Sub

    Private Sub btnSMS_Click(sender As Object, e As EventArgs) Handles btnSMS.Click
        If GridS.CurrentRow Is Nothing Then Exit Sub
        ' The Móvil cell is passed as it is, even when empty.
        MailSMS.SMS.EnviarSMS(vvvAplicacion, NoNulos(GridS.CurrentRow.Cells("Nombre").Value), vContactoID, vContactoTipo, NoNulos(GridS.CurrentRow.Cells("Móvil").Value), "", False, True)
    End Sub

    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        ' Prints what the grid currently holds under the "Buscador" name.
        Call New NorviNor.CRM.Impresion.Imprimir().ImprimirGrid(vvvAplicacion, "Buscador", "", CType(GridS.DataSource, DataTable), GridS)
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Close()
    End Sub

    Private Sub btnAyuda_Click(sender As Object, e As EventArgs) Handles btnAyuda.Click, btnYouTube.Click
        Ayuda.Text = "F4 buscar, Intro abrir o seleccionar, Esc salir"
    End Sub

    Private Sub frmCltesBuscar_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape : btnSalir.PerformClick()
            Case Keys.F4 : btnBuscar.PerformButtonClick()
        End Select
    End Sub

    Private Sub frmCltesBuscar_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The advanced panel starts hidden, and btnAvanzado toggles it.
        frameAvanzado.Visible = False
    End Sub
#End Region

    ' Fields coloured while edited; Enter in a search field searches.
    Private Sub campo_GotFocus(sender As Object, e As EventArgs) Handles txtContacto.GotFocus, txtValor1.GotFocus, txtValor2.GotFocus, txt_CIF.GotFocus, txt_CPostal.GotFocus,
        txt_Direccion.GotFocus, txt_Email.GotFocus, txt_Nombre.GotFocus, txt_Poblacion.GotFocus, txt_Provincia.GotFocus, txt_Telefono.GotFocus,
        cboActividad.GotFocus, cboColaborador.GotFocus, cboRelacion.GotFocus, cboTclte.GotFocus, cboTipo1.GotFocus, cboZona.GotFocus
        ' The property is reached late-bound on sender, so every control listed here must expose
        ' BackColor.
        sender.backcolor = vvvColorF
    End Sub
    Private Sub campo_LostFocus(sender As Object, e As EventArgs) Handles txtContacto.LostFocus, txtValor1.LostFocus, txtValor2.LostFocus, txt_CIF.LostFocus, txt_CPostal.LostFocus,
        txt_Direccion.LostFocus, txt_Email.LostFocus, txt_Nombre.LostFocus, txt_Poblacion.LostFocus, txt_Provincia.LostFocus, txt_Telefono.LostFocus,
        cboActividad.LostFocus, cboRelacion.LostFocus, cboTclte.LostFocus, cboTipo1.LostFocus, cboZona.LostFocus
        sender.backcolor = vvvColorE
    End Sub
    Private Sub campo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtContacto.KeyDown, txtValor1.KeyDown, txtValor2.KeyDown, txt_CIF.KeyDown, txt_CPostal.KeyDown,
        txt_Direccion.KeyDown, txt_Email.KeyDown, txt_Nombre.KeyDown, txt_Poblacion.KeyDown, txt_Provincia.KeyDown, txt_Telefono.KeyDown, cboColaborador.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the two value boxes adds an advanced condition instead of searching, and
            ' Enter in any other listed field runs the search.
            If sender Is txtValor1 Or sender Is txtValor2 Then btnNuevaCondicion.PerformClick() Else btnBuscar.PerformButtonClick()
        End If
    End Sub
End Class

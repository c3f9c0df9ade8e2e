Imports System.Math
Imports NorviNor.CRM.DTO
Imports NorviNor.CRM.DAO
Imports NorviNor.CRM.BC
Imports NorviNor.CRM.Utils
Imports NorviNor.CRM.MailSMS
Imports NorviNor.CRM.Impresion

Partial Public Class frmLista
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends an order confirmation to the current contact in Grid, with the header taken from the
    ''' current order row in GridO. Nothing is sent unless both grids have a current row. The
    ''' address is checked before GridO is looked at, so a bad address is reported even with no
    ''' order row.
    ''' </summary>
    Private Sub btnEnviar_Click(sender As Object, e As EventArgs) Handles btnEnviar.Click
        If IsNothing(Grid) Then Exit Sub
        If IsNothing(Grid.CurrentRow) Then Exit Sub
        If CompruebaEmail(Grid.CurrentRow.DataBoundItem("Email")) = False Then
            MsgBox("El Email " & NoNulos(Grid.CurrentRow.DataBoundItem("Email")) & " no es válido ", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If IsNothing(GridO) Then Exit Sub
        If IsNothing(GridO.CurrentRow) Then Exit Sub
        ' The header joins the trade name, the Sr column and the Pedido number passed through
        ' fsqEntero. NoNulos and NoNulosN keep a null Sr or Pedido out of the concatenation.
        Dim cabeza As String = MiNombreCial & " / " & "Confirmación de Pedido " & NoNulos(GridO.CurrentRow.DataBoundItem("Sr")) & " " & fsqEntero(NoNulosN(GridO.CurrentRow.DataBoundItem("Pedido")))
        Dim vID As Long = Grid.CurrentRow.DataBoundItem("ContactoID")
        Dim vTipo As String = Grid.CurrentRow.DataBoundItem("ContactoTipo")
        Dim vNombre As String = NoNulos(Grid.CurrentRow.DataBoundItem("Nombre"))
        Dim vEmail As String = Grid.CurrentRow.DataBoundItem("Email")


        Dim vAsunto As String = ""
        Dim vMensaje As String = ""
        Dim vfichero As String = "ConfirmacionPedido.txt"
        Dim vpies As Boolean = True
        ' btnVerVenta.Tag supplies the file passed as vArchivo, and whatever vArchivo holds after
        ' the call goes back into the Tag.
        Dim vArchivo As String = btnVerVenta.Tag
        EMAIL.EnviarEmail(vvvAplicacion, vvvUsuCampana, vvvUsuLista, "", vvvUsuExt, vID, vTipo, vNombre, vEmail, vAsunto, vMensaje, cabeza, vfichero, vpies, vArchivo, False, "N", False, False)
        btnVerVenta.Tag = vArchivo
        ' The email, type and id locals are copied back onto the bound row, so the row holds
        ' whatever those locals contain once EnviarEmail returns.
        Grid.CurrentRow.DataBoundItem("Email") = vEmail
        Grid.CurrentRow.DataBoundItem("ContactoTipo") = vTipo
        Grid.CurrentRow.DataBoundItem("ContactoID") = vID

    End Sub
    ''' <summary>
    ''' Opens the contact record for the current row by its ContactoID and ContactoTipo, with nulls
    ''' guarded by NoNulosN and NoNulos. It then calls Mostrar with vPantalla, the zero-based page
    ''' set in cboPagina_TextChanged, so the list reloads on the same page.
    ''' </summary>
    Private Sub btnFichaCllte_Click(sender As Object, e As EventArgs) Handles btnFichaCllte.Click
        If IsNothing(Grid) Then Exit Sub
        If IsNothing(Grid.CurrentRow) Then Exit Sub
        Dim m_Contactos As New NorviNor.CRM.Contactos.Contactos
        Dim m_IDTipoContacto As New IDTipoContacto
        m_IDTipoContacto.ID = NoNulosN(Grid.CurrentRow.DataBoundItem("ContactoID"))
        m_IDTipoContacto.Tipo = NoNulos(Grid.CurrentRow.DataBoundItem("ContactoTipo"))
        m_IDTipoContacto = m_Contactos.AbrirContactoNotNew(m_IDTipoContacto.ID, m_IDTipoContacto.Tipo, "", "")
        Mostrar(vPantalla)
    End Sub
    Private Sub lblNCampana_MouseEnter(sender As Object, e As EventArgs) Handles lblNCampana.MouseEnter
        ' While the pointer is over the campaign label, the status strip tooltip shows the
        ' campaign name kept in the label's Tag. MouseLeave empties it again.
        ToolTip1.SetToolTip(Me.StatusStrip1, lblNCampana.Tag)
    End Sub
    Private Sub lblNCampana_MouseLeave(sender As Object, e As EventArgs) Handles lblNCampana.MouseLeave
        ToolTip1.SetToolTip(Me.StatusStrip1, "")
    End Sub

    ''' <summary>
    ''' The context menu of GridO uses the clicked item's Name to choose between editing and
    ''' deleting the action in the current row, found by its ID column. LeerHistorico reloads the
    ''' history afterwards.
    ''' </summary>
    Private Sub MenuC_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles MenuC.ItemClicked
        Select Case e.ClickedItem.Name
            Case "MenuCEditar"
                If IsNothing(GridO) Then Exit Sub
                If IsNothing(GridO.CurrentRow) Then Exit Sub
                Dim vID As Long = NoNulos(GridO.CurrentRow.DataBoundItem("ID"))
                NorviNor.CRM.Acciones.clsAccion.Editar(vID, False)
                LeerHistorico()
            Case "MenuCBorrar"
                If IsNothing(GridO) Then Exit Sub
                If IsNothing(GridO.CurrentRow) Then Exit Sub
                ' DefaultButton2 makes No the default answer, so pressing Enter leaves the action
                ' in place.
                If MsgBox("Se va(n) a Borrar la(s) Acción(es) seleccionada(s)" & vbCrLf & "No se puede recuperar" & vbCrLf & "¿ Seguro ?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENCIÓN") = MsgBoxResult.No Then Exit Sub
                Dim vID As Long = NoNulos(GridO.CurrentRow.DataBoundItem("ID"))
                NorviNor.CRM.Acciones.clsAccion.BorrarAccion(vID)
                LeerHistorico()
        End Select
    End Sub
    ''' <summary>
    ''' The form Tag, "." while loading, is cleared first so that cboPagina_TextChanged stops
    ''' ignoring page changes. vvvMostrarVencidas is True only for the single CompruebaVencidas call
    ''' made here.
    ''' </summary>
    Private Sub frmLista_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.Tag = ""
        PoneTitulo()
        vvvMostrarVencidas = True
        CompruebaVencidas()
        vvvMostrarVencidas = False
        txtFiltro.Focus()
        ' Supervisor, sales director and company profiles keep the mark and print buttons. Every
        ' other profile has them hidden together with their separators.
        If vvvUsuPerfil = vvvPerfilSupervisor Or vvvUsuPerfil = vvvPerfilDirectorComercial Or vvvUsuPerfil = vvvPerfilEmpresa Then Exit Sub
        Me.btnMarcar.Visible = False : Me.sepSR.Visible = False
        Me.btnImprimir.Visible = False : Me.sepImprimir.Visible = False
    End Sub

    ''' <summary>
    ''' Builds the title from the product version and the campaign, list and operator names kept in
    ''' the label Tags, giving "Lista de Trabajo V. &lt;version&gt; Campaña [name] Lista [name]
    ''' Operador(a) [name]". An error is shown in a message box.
    ''' </summary>
    Private Sub PoneTitulo()
        Try
            Dim cs As String = ""
            cs = cs & "Lista de Trabajo V. " & Application.ProductVersion.ToString
            cs += " Campaña [" + lblNCampana.Tag + "] "
            cs += " Lista [" & lblLista.Tag
            cs += "] Operador(a) [" & lblNombreUsuario.Tag & "]"
            Me.Text = cs
            lblLista.ToolTipText = lblLista.Tag
            lblNombreUsuario.ToolTipText = lblNombreUsuario.Tag
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The option buttons choose where the note is saved. opcLista writes the ListaTrabajo row by
    ''' its ID, and opcAccion writes the Acciones row selected in GridO. Otherwise the contact's own
    ''' table is chosen from ContactoTipo and updated by ContactoID. The note text goes through
    ''' preTexto before it is joined into the statement.
    ''' </summary>
    Private Sub btnGrabaNota_Click(sender As Object, e As EventArgs) Handles btnGrabaNota.Click
        Dim vcommand As String
        If opcLista.Checked Then
            If IsNothing(Grid.CurrentRow) Then Exit Sub
            vcommand = "update ListaTrabajo set nota=" & preTexto(txtNota.Text)
            vcommand += " WHERE "
            vcommand += "ID =" & Grid.CurrentRow.DataBoundItem("ID").ToString
            EjecutaBD(vcommand, False)
            Dim vmRow As Integer
            ' The row index is taken before CargarGrid reloads the data. That index is then
            ' reselected and Grid_SelectionChanged is run by hand, so the detail panels follow the
            ' same row.
            If Grid.RowCount > 0 Then vmRow = Grid.CurrentRow.Index
            CargarGrid()
            If Grid.RowCount > 0 Then
                Grid.Rows(vmRow).Selected = True
                Grid.CurrentCell = Grid.Rows(vmRow).Cells("Nombre")
                Grid_SelectionChanged(Grid, EventArgs.Empty)
            End If
        ElseIf opcAccion.Checked Then
            If IsNothing(GridO.CurrentRow) Then Exit Sub
            vcommand = "update Acciones set nota=" & preTexto(txtNota.Text)
            vcommand += " WHERE "
            vcommand += "ID =" & GridO.CurrentRow.DataBoundItem("ID").ToString
            EjecutaBD(vcommand, False)
            Dim vmRow As Integer
            If GridO.RowCount > 0 Then vmRow = GridO.CurrentRow.Index
            ' The main grid is not reloaded here. Its selection handler is rerun instead, after
            ' which the saved GridO index is reselected and GridO's own handler is called.
            Grid_SelectionChanged(Grid, EventArgs.Empty)
            If GridO.RowCount > 0 Then
                GridO.Rows(vmRow).Selected = True
                GridO.CurrentCell = GridO.Rows(vmRow).Cells("Fecha")
                GridO_SelectionChanged(GridO, EventArgs.Empty)
            End If
        Else
            If IsNothing(Grid.CurrentRow) Then Exit Sub
            vcommand = "update "
            ' Clients, contacts and prospects each keep their note in their own table, so the
            ' table name follows the row's ContactoTipo.
            Select Case Grid.CurrentRow.DataBoundItem("ContactoTipo").ToString
                Case vvvTipoCliente : vcommand += " Clientes "
                Case vvvTipoContacto : vcommand += " Contactos "
                Case vvvTipoPotencial : vcommand += " Potenciales "
            End Select
            vcommand = vcommand & " set nota=" & preTexto(txtNota.Text)
            vcommand += " WHERE "
            vcommand += "ID =" & Grid.CurrentRow.DataBoundItem("ContactoID").ToString
            EjecutaBD(vcommand, False)
            Dim vmRow As Integer
            If Grid.RowCount > 0 Then vmRow = Grid.CurrentRow.Index
            CargarGrid()
            If Grid.RowCount > 0 Then
                Grid.Rows(vmRow).Selected = True
                Grid.CurrentCell = Grid.Rows(vmRow).Cells("Nombre")
                Grid_SelectionChanged(Grid, EventArgs.Empty)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Bloquear sets Duracion to -1 on the ListaTrabajo row behind grid row i, found by that row's
    ''' ID column. DesBloquear sets it back to 0.
    ''' </summary>
    Private Sub Bloquear(i As Long)
        Dim vsql As String
        vsql = "UPDATE ListaTrabajo set Duracion=-1 where ID=" & fsqEntero(Grid.Rows(i).DataBoundItem("ID"))
        EjecutaBD(vsql, False)

    End Sub
    Private Sub DesBloquear(i As Long)
        Dim vsql As String
        vsql = "UPDATE ListaTrabajo set Duracion=0 where ID=" & fsqEntero(Grid.Rows(i).DataBoundItem("ID"))
        EjecutaBD(vsql, False)
    End Sub
    ''' <summary>
    ''' Each selected grid row gets its own UPDATE, and the grid is reloaded once after the loop.
    ''' </summary>
    Private Sub btnBloquearS_Click(sender As Object, e As EventArgs) Handles btnBloquearS.Click
        Dim i As Long
        For i = 0 To Grid.RowCount - 1
            If Grid.Rows(i).Selected Then
                Bloquear(i)
            End If
        Next
        CargarGrid()
    End Sub

    ''' <summary>
    ''' Every row currently in the grid is updated, selected or not, and then the grid is reloaded
    ''' once.
    ''' </summary>
    Private Sub btnBloquearT_Click(sender As Object, e As EventArgs) Handles btnBloquearT.Click
        Dim i As Long
        For i = 0 To Grid.RowCount - 1
            Bloquear(i)
        Next
        CargarGrid()
    End Sub

    ''' <summary>
    ''' Works like btnBloquearS_Click, but resets Duracion to 0 on the selected rows.
    ''' </summary>
    Private Sub btnDesbloquearS_Click(sender As Object, e As EventArgs) Handles btnDesbloquearS.Click
        Dim i As Long
        For i = 0 To Grid.RowCount - 1
            If Grid.Rows(i).Selected Then
                DesBloquear(i)
            End If
        Next
        CargarGrid()
    End Sub

    ''' <summary>
    ''' Resets Duracion to 0 on every row currently in the grid.
    ''' </summary>
    Private Sub btnDesbloquearT_Click(sender As Object, e As EventArgs) Handles btnDesbloquearT.Click
        Dim i As Long
        For i = 0 To Grid.RowCount - 1
            DesBloquear(i)
        Next
        CargarGrid()
    End Sub
    ''' <summary>
    ''' The page box holds a one-based page number, and vPantalla keeps it zero-based: "3" gives 2,
    ''' and "0" or a negative value gives 0. The query is rebuilt in the admin or normal form before
    ''' the grid is reloaded.
    ''' </summary>
    Private Sub cboPagina_TextChanged(sender As Object, e As EventArgs) Handles cboPagina.TextChanged
        ' Nothing runs while the form Tag is "." during loading. Setting cboPagina.Tag to "." also
        ' blocks the TextChanged raised when non-numeric text is rewritten to "1" below.
        If Me.Tag = "." OrElse cboPagina.Tag = "." Then Exit Sub
        cboPagina.Tag = "."
        If IsNumeric(cboPagina.Text) = False Then cboPagina.Text = "1"
        Dim i As Long = CLng(cboPagina.Text)
        If i < 1 Then vPantalla = 0 Else vPantalla = i - 1
        If vvvAdminLlamadas Then CargarSQLAdministrada() Else CargarSQL()
        CargarGrid()
        cboPagina.Tag = ""
    End Sub


    Private Sub cboPagina_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPagina.SelectedIndexChanged
    End Sub


    ''' <summary>
    ''' Changing SelectedIndex changes the text, which runs cboPagina_TextChanged to load that page.
    ''' On the last item nothing happens.
    ''' </summary>
    Private Sub btnS_Click(sender As Object, e As EventArgs) Handles btnS.Click
        If cboPagina.SelectedIndex >= cboPagina.Items.Count - 1 Then Exit Sub
        cboPagina.SelectedIndex = cboPagina.SelectedIndex + 1
    End Sub

    ''' <summary>
    ''' Steps back one page. It does nothing on the first item or when no item is selected.
    ''' </summary>
    Private Sub btnR_Click(sender As Object, e As EventArgs) Handles btnR.Click
        If cboPagina.SelectedIndex <= 0 Then Exit Sub
        cboPagina.SelectedIndex = cboPagina.SelectedIndex - 1
    End Sub

    Private Sub lblNCampana_Click(sender As Object, e As EventArgs) Handles lblNCampana.Click
        CambiarCampana()
    End Sub
    ''' <summary>
    ''' Shows the campaign panel and fills campaigns, then lists, then operators, because each box
    ''' is filtered by the selection in the one before it.
    ''' </summary>
    Private Sub CambiarCampana()

        PanelCampana.Visible = True
        CargarCampanas()
        CargarListas()
        CargarOperadores()
    End Sub

    Private Sub CargarCampanas()
        With Me.cboCampana
            .DataSource = CampanasconN(True, True, "")
            .DisplayMember = "Descripcion"
            .ValueMember = "Codigo"
            .ResetText()
            .SelectedValue = ""
        End With
    End Sub
    ''' <summary>
    ''' Needs both a campaign and a list selected. The query returns only the current user's
    ''' CampanasOPE row for that campaign. It is labelled with the number of ListaTrabajo rows
    ''' assigned to that user in the chosen campaign and list, so the name is followed by something
    ''' like "(12)". When there is no row, activation is disabled.
    ''' </summary>
    Private Sub CargarOperadores()
        If IsNothing(cboCampana) Then Exit Sub
        If IsNothing(cboCampana.SelectedValue) Then Exit Sub
        If IsNothing(cboLista) Then Exit Sub
        If IsNothing(cboLista.SelectedValue) Then Exit Sub
        Dim vsql As String = "select t0.Operador as Codigo,  "
        vsql &= " t1.Nombre + '(' + cast((select count(*) from "
        vsql &= " ListaTrabajo  where ListaTrabajo.Asignado=t0.Operador and ListaTrabajo.campana=" & preTexto(cboCampana.SelectedValue.ToString)
        vsql &= " and ListaTrabajo.Lista=" & preTexto(cboLista.SelectedValue.ToString)
        vsql &= ") as varchar(max))+ ')' as [Nombre] "
        vsql &= "  from (CampanasOPE as t0 left join Colaboradores as t1 ON t0.Operador=t1.codigo) "
        vsql &= " left join Perfiles as t2 ON t1.perfil=t2.codigo "
        vsql &= " WHERE Campana = " & preTexto(cboCampana.SelectedValue.ToString)
        vsql &= " and  t0.operador=" & preTexto(vvvUsu)
        vsql &= " order by t0.Operador "
        With Me.cboOperador
            .DataSource = ObtenerDatos(vsql)
            .DisplayMember = "Nombre"
            .ValueMember = "Codigo"
            .ResetText()
            If .Items.Count > 0 Then
                .SelectedValue = vvvUsu
                Me.btnActivar.Enabled = True
            Else
                Me.btnActivar.Enabled = False
                MsgBox("Posición no asignada a esta campaña")
            End If
        End With
    End Sub
    ''' <summary>
    ''' Lists the work lists of the selected campaign in Orden order, each labelled with a count, as
    ''' in "Ventas(25)". In environment "0" the count is of Acciones rows for that list and
    ''' campaign; otherwise it is of ListaTrabajo rows. The first list is then selected.
    ''' </summary>
    Private Sub CargarListas()

        If IsNothing(cboCampana) Then Exit Sub
        If IsNothing(cboCampana.SelectedValue) Then Exit Sub
        Dim vsql As String = "select t0.listat as Codigo, "
        If vvvEntorno = "0" Then
            vsql &= " (select count(Accion) from acciones where acciones.Lista=t0.ListaT and acciones.campana=" & preTexto(cboCampana.SelectedValue.ToString) & ") as Num "
            vsql &= ", t1.descripcion + ' (' + format(num,'#######0') +')' as Descripcion "
        Else
            vsql &= " t1.descripcion + '(' + cast((select count(*) from "
            vsql &= " ListaTrabajo  where ListaTrabajo.Lista=t0.ListaT and ListaTRabajo.campana=" & preTexto(cboCampana.SelectedValue.ToString)
            vsql &= ") as varchar(max))+ ')' as [Descripcion] "
        End If

        vsql &= " from CampanasLT as t0 left join listast as t1 ON t0.listat=t1.codigo "
        vsql &= " WHERE Campana = " & preTexto(cboCampana.SelectedValue.ToString)
        vsql &= " order by t1.Orden "
        With Me.cboLista
            .DataSource = ObtenerDatos(vsql)
            .DisplayMember = "Descripcion"
            .ValueMember = "Codigo"
            .ResetText()
            If .Items.Count > 0 Then .SelectedIndex = 0
        End With
    End Sub
    ''' <summary>
    ''' Lists are reloaded before operators because the operator count depends on the selected list.
    ''' </summary>
    Private Sub cboCampana_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCampana.SelectedIndexChanged
        CargarListas()
        CargarOperadores()
    End Sub
    Private Sub btnSalir_Click_1(sender As Object, e As EventArgs) Handles btnSalir.Click
        PanelCampana.Visible = False
    End Sub
    ''' <summary>
    ''' Company and supervisor profiles take the operator chosen in the panel as the current user.
    ''' The campaign and list are stored in the globals and saved for that user. ProcesoInicial then
    ''' rebuilds the form before PoneTitulo reads the new label Tags.
    ''' </summary>
    Private Sub btnActivar_Click(sender As Object, e As EventArgs) Handles btnActivar.Click
        If vvvUsuPerfil = vvvPerfilEmpresa Or vvvUsuPerfil = vvvPerfilSupervisor Then vvvUsu = cboOperador.SelectedValue
        vvvUsuCampana = cboCampana.SelectedValue

        vvvUsuLista = cboLista.SelectedValue
        PanelCampana.Visible = False
        DAOColaboradores.UpdateCampanaListaActual(vvvUsuCampana, vvvUsuLista, vvvUsu)
        ProcesoInicial()
        PoneTitulo()
    End Sub
    Private Sub btnVerVideos_Click(sender As Object, e As EventArgs)
        Base.VerVideos()
    End Sub
    Private Sub btnVerManual_Click(sender As Object, e As EventArgs)
        MostrarManual("Acciones", "Lista")
    End Sub

    Private Sub btnMarcarSR_Click(sender As Object, e As EventArgs)
        Dim vvv As String = InputBox("Clave", "Se requiere clave", "**********")
        If NorviNor.CRM.Utils.CriptoUtil.Encriptar(vvv) <> "<ENCRYPTED_ADMIN_KEY>" Then Exit Sub
        Dim vcommand As String
        vcommand = "update listatrabajo set contactado=1,sinrespuesta=1 where isnull(contactado,0)=0 and isnull(resultado,'')='998' and isnull(sinrespuesta,0)=0"
        EjecutaBD(vcommand, False)
        btnUltimo.PerformClick()
    End Sub
    ''' <summary>
    ''' Runs vConsulta again, so the printout comes from a fresh query rather than from the grid's
    ''' rows. The subtitle names the campaign, the list and, when set, the filter, as in "Campaña
    ''' (X) Lista (Y) Filtro Nombre (garcia)".
    ''' </summary>
    Private Sub ImprimirLista()
        If Grid.RowCount <= 0 Then Exit Sub
        If Grid.Columns.Count <= 0 Then Exit Sub
        If vConsulta = "" Then Exit Sub
        Dim dt As DataTable = ObtenerDatos(vConsulta)
        Dim w As New NorviNor.CRM.Impresion.Imprimir
        Dim s As String = "Campaña (" & lblNCampana.Tag & ") Lista (" & lblLista.Tag & ")"
        If txtFiltro.Text <> "" Then
            s += " Filtro " & cboTipoFiltro.Text & " (" & txtFiltro.Text & ")"
        End If
        w.ImprimirGrid(vvvAplicacion, "Lista de Trabajo", s, dt, Grid)
        dt.Dispose()
        w = Nothing
    End Sub
    Private Sub btnImprimirLista_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub btnEditar_Click(sender As Object, e As EventArgs)
        Dim f As New frmEditorPedidos2
        f.Show()
    End Sub

    ''' <summary>
    ''' vComprobarAcciones is False while the overdue dialog is open, so CompruebaVencidas returns
    ''' before opening a second one. Afterwards the count is refreshed and the flag is set back.
    ''' </summary>
    Private Sub btnVencidas_Click(sender As Object, e As EventArgs) Handles btnVencidas.Click
        vComprobarAcciones = False
        frmLlamadasAgendadas.ShowDialog()
        MuestraNVencidas()
        vComprobarAcciones = True

    End Sub
    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        ' While vComprobarAcciones is False, CompruebaVencidas does not open the overdue dialog.
        vComprobarAcciones = False
        Dim res As New IDTipoContacto
        Dim c As New NorviNor.CRM.Contactos.Contactos
        res = NorviNor.CRM.Contactos.Contactos.BuscarContacto(vvvShowByDefaultInBuscador, False, vvvAplicacion)
    End Sub

    ''' <summary>
    ''' Refreshes the overdue count and stops the blinking. A count above zero shows the number in
    ''' red, and zero restores btnAgenda's colour and clears the text. An error is swallowed and
    ''' leaves the button as it was.
    ''' </summary>
    Private Sub MuestraNVencidas()
        Try
            Dim num As Long = DAOAcciones.ComprobarAccionesNumero(vvvUsu, False)
            Timer2.Stop()
            If num > 0 Then
                btnVencidas.Text = num.ToString
                btnVencidas.Visible = True
                btnVencidas.BackColor = Color.Red
            Else
                btnVencidas.BackColor = btnAgenda.BackColor
                btnVencidas.Text = ""
            End If
        Catch ex As Exception
        Finally
        End Try

    End Sub
    ''' <summary>
    ''' Runs when the form is first shown and on each Timer1 tick. Timer2 is switched off first, so
    ''' the button blinks only when overdue actions exist and the dialog is not opened. With both
    ''' vvvMostrarFRMVencidas and FlagMostrarVencidas set, the dialog opens instead, unless
    ''' vComprobarAcciones is False. For example, 3 overdue actions with the flags off give a
    ''' blinking red "3".
    ''' </summary>
    Private Sub CompruebaVencidas()
        Try
            Dim num As Long = DAOAcciones.ComprobarAccionesNumero(vvvUsu, False)
            Timer2.Enabled = False
            If num > 0 Then
                btnVencidas.Text = num.ToString
                btnVencidas.Visible = True
                btnVencidas.BackColor = Color.Red
                If vvvMostrarFRMVencidas And FlagMostrarVencidas Then
                    If vComprobarAcciones = False Then Exit Sub
                    frmLlamadasAgendadas.ShowDialog()
                Else
                    Timer2.Enabled = True
                End If
            Else
                btnVencidas.BackColor = btnAgenda.BackColor
                btnVencidas.Text = ""
            End If
        Catch ex As Exception
        Finally
        End Try
    End Sub

    Private Sub CompruebaMsg()
        Try

            ' Unread messages are looked up for today's date in yyyy.MM.dd form. A non-empty reply
            ' is appended to "Chat" and opens the message viewer, and this repeats on every Timer1
            ' tick while the reply stays non-empty.
            Dim vnum As String = DAOMensajes.FindSinLeer(Now.ToString("yyyy.MM.dd"), vvvUsu)
            If vnum.Length > 0 Then
                btnMSG.Text = "Chat" + vnum
                btnMSG.Visible = True
                btnMSG.BackColor = Color.GreenYellow
                BCMensajes.VerMensajes()

            Else
                btnMSG.BackColor = btnAgenda.BackColor
                btnMSG.Text = "Chat"
            End If
        Catch ex As Exception
        Finally
        End Try
    End Sub
End Class

Imports NorviNor.CRM.DAO
Imports NorviNor.CRM.BC
Imports NorviNor.CRM.DTO

Partial Public Class frmAccionesDetalle
    Inherits System.Windows.Forms.Form

#Region " PROPIEDADES "
    Public Property Usuario As String
        Get
            Return vUsuario
        End Get
        Set(value As String)
            vUsuario = value
        End Set
    End Property
    ''' <summary>
    ''' Backing field vCampana is what the cart dialog receives as _campana when opened from the
    ''' order lines.
    ''' </summary>
    Public Property Campana As String
        Get
            Return vCampana
        End Get
        Set(value As String)
            vCampana = value
        End Set
    End Property
    ''' <summary>
    ''' Backing field vLista is passed to the cart dialog as _lista.
    ''' </summary>
    Public Property Lista As String
        Get
            Return vLista
        End Get
        Set(value As String)
            vLista = value
        End Set
    End Property
    ''' <summary>
    ''' When true, GrabarOperacion closes the form after a successful save; quick-result buttons
    ''' close it regardless.
    ''' </summary>
    Public Property SalirAlGrabar As Boolean
        Get
            Return vSalir
        End Get
        Set(value As Boolean)
            vSalir = value
        End Set
    End Property

    ''' <summary>
    ''' Forwards the status text with True to EstadoColaborador; hanging up uses it to set "Activo".
    ''' </summary>
    Public Sub PoneEstadoColaborador(s As String)
        EstadoColaborador(s, True)
    End Sub
#End Region

#Region " LECTURA "
    Private Function Consulta(texto As String, ParamArray v() As Object) As DataTable
        Try
            Return DAO.DAOComandos.SqlTabla(texto, v.Select(Function(x, i) DAO.DAOComandos.Prm("@p" & i, x)).ToArray())
        Catch ex As Exception
            Base.MostrarError(ex.Message, texto, "Consulta", "BD")
            Return New DataTable
        End Try
    End Function

    ''' <summary>
    ''' Table name for the current contact type, resolved through BCContactos. Callers compare it
    ''' with an empty string and then skip the contact read or update.
    ''' </summary>
    Private Function TablaContacto() As String
        Return NoNulos(BCContactos.ReturnTableByContactType(vTipoContacto))
    End Function

    ''' <summary>
    ''' Loads the row of the campaign in vvvUsuCampana. If no row is found, vMotivoUnico,
    ''' vchkMotivoU and vPedirFechaEnvio keep their previous values. CargarArticulos reads the
    ''' single-reason flags and GrabarOperacion reads the shipping-date flag, so this must run
    ''' before both.
    ''' </summary>
    Private Sub LeerDatosCampana()
        Dim dt As DataTable = Consulta("select * from Campanas where Codigo=@p0", vvvUsuCampana)
        If dt.Rows.Count > 0 Then
            lblIntentos.Text = NoNulosN(dt.Rows(0)("Intentos"))
            vvvCampanaSector = NoNulos(dt.Rows(0)("Sector"))
            vMotivoUnico = NoNulos(dt.Rows(0)("MotivoUnico"))
            vchkMotivoU = NoNulosBool(dt.Rows(0)("chkMotivoU"))
            vPedirFechaEnvio = NoNulosBool(dt.Rows(0)("FechaEnvio"))
        End If
        dt.Dispose()
        vvvNombreCampana = NombreCampana(vvvUsuCampana)
        DAOConfiguracion.GetConfBotonesAcciones()
        ' The campaign's questionnaire code goes into btnCuestionario.Tag, or an empty string when
        ' there is none. LeeTipoResultado can replace it with the result's own questionnaire, and
        ' GrabarOperacion saves whatever the Tag holds.
        dt = Consulta("select Cuestionario from CampanasCu where Campana=@p0", vvvUsuCampana)
        btnCuestionario.Tag = If(dt.Rows.Count > 0, NoNulos(dt.Rows(0)(0)), "")
    End Sub

    ''' <summary>
    ''' Articles come from the campaign; when it has none, the full article table is used instead. A
    ''' single reason is preselected only when the flag is on and a code is present.
    ''' </summary>
    Private Sub CargarArticulos()
        cboArticulo.DisplayMember = "NDescripcion" : cboArticulo.ValueMember = "Codigo"
        cboArticulo.DataSource = ArticulosCampana(vvvUsuCampana)
        If cboArticulo.Items.Count = 0 Then cboArticulo.DataSource = TablaArticulos()
        If vchkMotivoU And vMotivoUnico <> "" Then cboArticulo.SelectedValue = vMotivoUnico
        cboResultado.DisplayMember = "NDescripcion" : cboResultado.ValueMember = "Codigo"
        cboResultado.DataSource = ResultadosCampana(vvvUsuCampana)
        ' Binding a DataSource selects its first row, so the index is reset to -1. This leaves no
        ' result chosen, which makes GrabarOperacion ask for one.
        cboResultado.SelectedIndex = -1
    End Sub

    Private Sub CargarFP()
        cboFP.DisplayMember = "NDescripcion" : cboFP.ValueMember = "Codigo"
        cboFP.DataSource = FPCampana(vvvUsuCampana)
    End Sub

    Private Sub CargarCargos()
        cboCargo.DisplayMember = "Descripcion" : cboCargo.ValueMember = "Codigo"
        ' Positions are listed in their configured order, and none is preselected until the
        ' contact record sets one.
        cboCargo.DataSource = ObtenerDatos("Select Codigo,Descripcion from Cargos order by orden")
        cboCargo.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Fills the work-list fields for vIDLista. When no row exists, every form field and variable
    ''' is left as it was.
    ''' </summary>
    Private Sub LeerListaTrabajo()
        Dim dt As DataTable = Consulta("select * from ListaTrabajo where ID=@p0", vIDLista)
        If dt.Rows.Count > 0 Then
            Dim r As DataRow = dt.Rows(0)
            ' In a single-line If every statement after Then is conditional, so both the contact
            ' ID and its type come from the list only when no contact is set yet. A contact
            ' already loaded, for example by LeerAccion, is kept.
            If vIDContacto = 0 Then vIDContacto = NoNulosN(r("ContactoID")) : vTipoContacto = NoNulos(r("ContactoTipo"))
            lblLlamadas.Text = NoNulosN(r("Intentos"))
            vNota = NoNulos(r("Nota"))
            txtSr.Text = NoNulos(r("PedidoSr")) : txtNumero.Text = NoNulosN(r("PedidoNr"))
            ' A Duracion of -1 in the list row marks the entry as blocked, which shows
            ' panelBloqueo below.
            vBloqueado = NoNulosN(r("Duracion")) = -1
            ' Only the list's Robinson flag is taken here; LeerFichaContacto later ORs in the
            ' contact's own flag.
            vRobinson = NoNulosBool(r("Robinson"))
            ' The next date is copied only when the column holds a valid date, so a null keeps the
            ' previous vProxima.
            If IsDate(r("Proxima")) Then vProxima = r("Proxima")
            vProximaA = NoNulos(r("ProximaA"))
            If NoNulos(r("TA")) <> "" Then cboTA.SelectedValue = NoNulos(r("TA"))
            panelBloqueo.Visible = vBloqueado
        End If
        dt.Dispose()
    End Sub

    ''' <summary>
    ''' For predictive dialling only the list ID is known. The contact is zeroed so that
    ''' LeerListaTrabajo takes it from the list row. The campaign and list are also read from that
    ''' row, and both assignments are skipped together when no row exists.
    ''' </summary>
    Private Sub LeerListaTrabajoPredictiva()
        vIDContacto = 0
        Dim dt As DataTable = Consulta("select Campana, Lista from ListaTrabajo where ID=@p0", vIDLista)
        If dt.Rows.Count > 0 Then vvvUsuCampana = NoNulos(dt.Rows(0)("Campana")) : vvvUsuLista = NoNulos(dt.Rows(0)("Lista"))
        LeerListaTrabajo()
    End Sub

    ''' <summary>
    ''' Fills the contact form from the table that belongs to the contact type. It does nothing when
    ''' that table is unknown or no contact is set.
    ''' </summary>
    Private Sub LeerFichaContacto()
        If TablaContacto() = "" Or vIDContacto = 0 Then Exit Sub
        Dim dt As DataTable = Consulta("select * from " & TablaContacto() & " where ID=@p0", vIDContacto)
        If dt.Rows.Count > 0 Then
            Dim r As DataRow = dt.Rows(0)
            cboTipoC.SelectedValue = vTipoContacto
            txtNombre.Text = NoNulos(r("Nombre")) : txtNemonico.Text = NoNulos(r("Codigo"))
            txtNombrePropio.Text = NoNulos(r("NombrePropio")) : txtTratamiento.Text = NoNulos(r("Tratamiento"))
            txtContacto.Text = NoNulos(r("Contacto")) : cboCargo.SelectedValue = NoNulos(r("ContactoCargo"))
            txtDireccion.Text = NoNulos(r("Direccion")) : txtCPostal.Text = NoNulos(r("CP"))
            txtPoblacion.Text = NoNulos(r("Poblacion")) : txtProvincia.Text = NoNulos(r("Provincia"))
            txtCif.Text = NoNulos(r("CIF")) : txtMail.Text = NoNulos(r("Email"))
            txtTelefono.Text = NoNulos(r("Telefono1")) : txtTelefono2.Text = NoNulos(r("Telefono2"))
            txtMovil.Text = NoNulos(r("Movil")) : txtFax.Text = NoNulos(r("Fax"))
            txtCampoLibre.Text = NoNulos(r("CampoLibre")) : txtSaldo.Text = NoNulos(r("Saldo"))
            Desde.Text = NoNulos(r("Desde")) : Hasta.Text = NoNulos(r("Hasta"))
            Desde2.Text = NoNulos(r("Desde2")) : Hasta2.Text = NoNulos(r("Hasta2"))
            FecVacDesde.Text = NoNulos(r("FecVacDesde")) : FecVacHasta.Text = NoNulos(r("FecVacHasta"))
            cboOrigen.SelectedValue = NoNulos(r("Origen")) : cboActividad.SelectedValue = NoNulos(r("Actividad"))
            cboZona.SelectedValue = NoNulos(r("Zona")) : cboTipoClte.SelectedValue = NoNulos(r("TipoClte"))
            cboCategoria.SelectedValue = NoNulos(r("Categoria")) : cboPrioridad.SelectedValue = NoNulos(r("Prioridad"))
            cboRutas.SelectedValue = NoNulos(r("Ruta"))
            chkLOPD.Checked = NoNulosBool(r("LOPD")) : chkSMS.Checked = NoNulosBool(r("SMS"))
            chkEmails.Checked = NoNulosBool(r("Emails")) : chkCorreo.Checked = NoNulosBool(r("Correspondencia"))
            ' ORed so that a Robinson mark coming from the work list is not cleared by the contact
            ' record.
            vRobinson = vRobinson Or NoNulosBool(r("Robinson"))
            ' The contact's note is a fallback only: a note already held from the list or the
            ' action takes precedence.
            If IsNothing(vNota) OrElse vNota = "" Then vNota = NoNulos(r("Nota"))
        End If
        dt.Dispose()
        ' Both note boxes are set from vNota even when no contact row was found. The notes label
        ' and the recent-actions grid are refreshed afterwards.
        txtNota.Text = vNota : txtNotaC.Text = vNota
        lblNota.Text = MostrarAcciones(vIDContacto, vTipoContacto, vvvUsuCampana, vvvUsuLista)
        LeerUltimasAcciones()
    End Sub

    ''' <summary>
    ''' Reopens a saved action by vIDLlamada and returns False when it does not exist. The action's
    ''' contact, list, campaign and list code are set before ProcesoInicial and the other loaders
    ''' run, so those loaders read the right records.
    ''' </summary>
    Private Function LeerAccion() As Boolean
        Dim dt As DataTable = Consulta("select * from Acciones where ID=@p0", vIDLlamada)
        If dt.Rows.Count = 0 Then dt.Dispose() : Return False
        Dim r As DataRow = dt.Rows(0)
        vIDContacto = NoNulosN(r("ContactoID")) : vTipoContacto = NoNulos(r("ContactoTipo"))
        vIDLista = NoNulosN(r("IdLista"))
        vvvUsuCampana = NoNulos(r("Campana")) : vvvUsuLista = NoNulos(r("Lista"))
        ProcesoInicial()
        vNota = NoNulos(r("Nota"))
        LeerListaTrabajo()
        ' The note is assigned again because LeerListaTrabajo replaces vNota with the list's note
        ' whenever the list row exists. After this, the action's note wins, and LeerFichaContacto
        ' fills it from the contact only when the action's note is empty.
        vNota = NoNulos(r("Nota"))
        LeerFichaContacto()
        ' These values are applied after the list and contact loaders, so the action's own type,
        ' result, article and order number override what those loaders set.
        FechaAccion.Value = r("Fecha")
        cboTA.SelectedValue = NoNulos(r("Accion"))
        cboResultado.SelectedValue = NoNulos(r("Resultado"))
        cboArticulo.SelectedValue = NoNulos(r("Articulo"))
        Duracion.Text = NoNulosN(r("Duracion"))
        txtSr.Text = NoNulos(r("PedidoSr")) : txtNumero.Text = NoNulosN(r("PedidoNr"))
        cboEtiqueta.SelectedValue = NoNulos(r("Etiqueta"))
        vCuestionario.Localizador = NoNulos(r("Localizador")) : vAdjuntos = NoNulos(r("Adjuntos"))
        dt.Dispose()
        Return True
    End Function

    ''' <summary>
    ''' Reads the logged-in operator (vvvUsu) for name, mobile, email, inspector and extension. The
    ''' extension vMiExt is saved with each action.
    ''' </summary>
    Private Sub LeerColaborador()
        Dim dt As DataTable = Consulta("select Nombre, Movil, Email, Inspector, Extension from Colaboradores where Codigo=@p0", vvvUsu)
        If dt.Rows.Count > 0 Then
            vvvNombreColaborador = NoNulos(dt.Rows(0)("Nombre"))
            vMovilColaborador = NoNulos(dt.Rows(0)("Movil")) : vEmailColaborador = NoNulos(dt.Rows(0)("Email"))
            vInspector = NoNulos(dt.Rows(0)("Inspector")) : vMiExt = NoNulos(dt.Rows(0)("Extension"))
        End If
        dt.Dispose()
        cboColaborador.DisplayMember = "Nombre" : cboColaborador.ValueMember = "Codigo"
        ' Rows with a null Activo count as active. The operator picked here becomes the owner of
        ' the next scheduled action in GrabarOperacion.
        cboColaborador.DataSource = ObtenerDatos("select Codigo, Nombre from Colaboradores where isnull(Activo,1)=1 order by Nombre")
        cboColaborador.SelectedValue = vvvUsu
    End Sub

    ''' <summary>
    ''' Recomputes the result-dependent state whenever the result changes and again at save time.
    ''' Without a selected result, only the two codes are cleared and the panels are left untouched.
    ''' </summary>
    Private Sub LeeTipoResultado()
        vTipoResultado = "" : vConfirmarAccion = ""
        HayResultado = cboResultado.SelectedIndex >= 0
        If Not HayResultado Then Exit Sub
        Dim dt As DataTable = Consulta("select * from Resultados where Codigo=@p0", NoNulos(cboResultado.SelectedValue))
        If dt.Rows.Count > 0 Then
            Dim r As DataRow = dt.Rows(0)
            ' Later checks override earlier ones, so Agenda beats Led and Led beats Venta. For
            ' example, a result with both Venta and Agenda set yields "A", and vVenta becomes
            ' false.
            If NoNulosBool(r("Venta")) Then vTipoResultado = "V"
            If NoNulosBool(r("Led")) Then vTipoResultado = "L"
            If NoNulosBool(r("Agenda")) Then vTipoResultado = "A"
            ' vVenta and vLed change only when the result row exists; otherwise they keep their
            ' previous values.
            vVenta = vTipoResultado = "V" : vLed = vTipoResultado = "L"
            vConfirmarAccion = NoNulos(r("CONFIRMARACCION"))
            If NoNulos(r("Cuestionario")) <> "" Then btnCuestionario.Tag = NoNulos(r("Cuestionario"))
            ' A non-empty Nueva on the result replaces vProximaA, which GrabarOperacion uses as
            ' the type of the next action.
            If NoNulos(r("Nueva")) <> "" Then vProximaA = NoNulos(r("Nueva"))
        End If
        dt.Dispose()
        ' The sale panel stays visible on the sales tab even for non-sale results. The next-action
        ' date group is disabled only for sales.
        PanelVenta.Visible = vTipoResultado = "V" Or Pestanas.SelectedTab Is tabVentas
        grpFechaPA.Enabled = vTipoResultado <> "V"
    End Sub
#End Region

#Region " GRIDS Y PESTAÑAS "
    Private Sub LeerHistorico()
        GridH.DataSource = ObtenerHistoricoContactos(vIDContacto, vTipoContacto)
        OcultarID(GridH)
    End Sub

    Private Function SqlAcciones(pendientes As Boolean) As String
        Return "select t0.ID, t0.Fecha, t0.Campana, t0.Lista, t0.Operador, t1.Descripcion as [Acción], t2.Descripcion as Resultado, SUBSTRING(t0.Nota,1,80) as Nota " &
               " from (Acciones as t0 left join AccionesTipo as t1 on t0.Accion=t1.Codigo) left join Resultados as t2 on t0.Resultado=t2.Codigo " &
               " where t0.ContactoID=@p0 and t0.ContactoTipo=@p1" &
               If(pendientes, " and isnull(t0.Resultado,'')='' order by t0.Fecha", " and isnull(t0.Resultado,'')<>'' order by t0.Fecha desc")
    End Function

    Private Sub LeerProximasAcciones()
        GridP.DataSource = Consulta(SqlAcciones(True), vIDContacto, vTipoContacto)
        OcultarID(GridP)
    End Sub

    Private Sub LeerUltimasAcciones()
        GridA.DataSource = Consulta(SqlAcciones(False), vIDContacto, vTipoContacto)
        OcultarID(GridA)
    End Sub

    ''' <summary>
    ''' The comparison ignores case, so "ID", "Id" and "id" columns are all hidden.
    ''' </summary>
    Private Sub OcultarID(g As DataGridView)
        For Each c As DataGridViewColumn In g.Columns
            If c.Name.ToUpper = "ID" Then c.Visible = False
        Next
    End Sub

    ''' <summary>
    ''' Each width is read from the registry under this form's name, section "GridHV", key = column
    ''' name, defaulting to 100.
    ''' </summary>
    Private Sub DimensionarHV()
        For Each col As DataGridViewColumn In GridHV.Columns
            col.Width = CLng(GetSetting(Me.Name, "GridHV", col.Name, 100))
        Next
    End Sub

    ''' <summary>
    ''' GridI is not among the grids whose width changes are saved automatically, so its widths are
    ''' written here explicitly.
    ''' </summary>
    Private Sub SalvarAnchoColumnas()
        For Each col As DataGridViewColumn In GridI.Columns
            SaveSetting(Me.Name, "GridI", col.Name, col.Width)
        Next
    End Sub

    ''' <summary>
    ''' A Tag of "." means widths are being restored by DataBindingComplete. Skipping at that point
    ''' stops the restored widths from being written straight back.
    ''' </summary>
    Private Sub Grid_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles Grid.ColumnWidthChanged, GridA.ColumnWidthChanged, GridC.ColumnWidthChanged, GridH.ColumnWidthChanged, GridHV.ColumnWidthChanged, GridP.ColumnWidthChanged, gridIVA.ColumnWidthChanged
        If sender.Tag = "." Then Exit Sub
        SaveSetting(Me.Name, sender.Name, e.Column.Name, e.Column.Width)
    End Sub

    ''' <summary>
    ''' Restores saved widths with the current width as the default, guarding the loop with the "."
    ''' Tag. The Tag is then cleared so that later resizes by the user are saved again.
    ''' </summary>
    Private Sub Grid_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles Grid.DataBindingComplete, GridA.DataBindingComplete, GridC.DataBindingComplete, GridH.DataBindingComplete, GridHV.DataBindingComplete, GridP.DataBindingComplete, gridIVA.DataBindingComplete
        sender.Tag = "."
        For Each col As DataGridViewColumn In sender.Columns
            col.Width = CLng(GetSetting(Me.Name, sender.Name, col.Name, col.Width))
        Next
        sender.Tag = ""
    End Sub

    ''' <summary>
    ''' Any row whose "V" column is non-zero is painted green-yellow; rows are coloured only when
    ''' their V cell is formatted.
    ''' </summary>
    Private Sub GridH_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles GridH.CellFormatting
        If sender.Columns(e.ColumnIndex).Name = "V" AndAlso NoNulosN(e.Value) <> 0 Then sender.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.GreenYellow
    End Sub

    Private Sub Grid_SelectionChanged(sender As Object, e As EventArgs) Handles Grid.SelectionChanged, gridG.SelectionChanged
    End Sub

    Private Sub Pestanas_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Pestanas.SelectedIndexChanged
        MostrarPestanas()
    End Sub

    ''' <summary>
    ''' The ID is read before the menu closes. The edit item edits that action; any other item
    ''' deletes it, but only after BCAcciones confirms. The history is reloaded in both cases.
    ''' </summary>
    Private Sub MenuC_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles MenuC.ItemClicked
        If GridH.CurrentRow Is Nothing Then Exit Sub
        Dim id As Long = NoNulosN(GridH.CurrentRow.Cells("ID").Value)
        MenuC.Close()
        If e.ClickedItem Is MenuCEditar Then
            Acciones.clsAccion.Editar(id)
        ElseIf BCAcciones.ConfirmErasedAccciones() Then
            Acciones.clsAccion.BorrarAccion(id)
        End If
        LeerHistorico()
    End Sub

    Private Sub btnBuscarHVentas_Click(sender As Object, e As EventArgs) Handles btnBuscarHVentas.Click, btnHVMeses.Click
        LeerVentas()
    End Sub

    ''' <summary>
    ''' Clears every sales-history filter and then reruns the search with none applied.
    ''' </summary>
    Private Sub btnLimpiarHV_Click(sender As Object, e As EventArgs) Handles btnLimpiarHV.Click
        cboFecHV.Text = "" : cboSrHV.Text = "" : cboNRHV.Text = "" : txtfiltroCodHV.Text = "" : txtFiltroHV.Text = ""
        LeerVentas()
    End Sub

    ''' <summary>
    ''' The debt label is cleared first so an old warning does not linger. No check runs when the
    ''' service URI is empty; otherwise GVDeuda is filled, and any row at all shows the alert text.
    ''' </summary>
    Private Sub ControlDeuda()
        lblMoroso.Text = ""
        If NoNulos(vvvURIWSEF) = "" Then Exit Sub
        BCClientes.ControlDeuda("GVDeuda", txtNemonico.Text, GVDeuda)
        If GVDeuda.Rows.Count > 0 Then lblMoroso.Text = vvvAlertaDeuda
    End Sub

    Private Sub btnConsultarDeuda_Click(sender As Object, e As EventArgs) Handles btnConsultarDeuda.Click
        ControlDeuda()
    End Sub
#End Region

#Region " PANELES "
    Private Sub PosicionaNota()
        txtNota.SelectionStart = txtNota.TextLength
    End Sub

    ''' <summary>
    ''' Converts the button's bottom-left corner from its parent's coordinates to screen and then to
    ''' form coordinates. This keeps the characteristics list just under the button however deeply
    ''' the button is nested.
    ''' </summary>
    Private Sub SituarUC()
        nc.Location = PointToClient(btnCaracteristicas.Parent.PointToScreen(New Point(btnCaracteristicas.Left, btnCaracteristicas.Bottom)))
    End Sub

    ''' <summary>
    ''' Acts as a toggle: a second click closes the list. The second column of the result is
    ''' displayed when there is more than one column.
    ''' </summary>
    Private Sub btnCaracteristicas_Click(sender As Object, e As EventArgs) Handles btnCaracteristicas.Click
        If nc.Abierto Then CerrarCaracteristicas() : Exit Sub
        Dim dt As DataTable = CaracteristicaControler.GetAllCaracteristicasByContacts("", vTipoContacto, vIDContacto)
        nc.DataSource = dt : If dt.Columns.Count > 1 Then nc.DisplayMember = dt.Columns(1).ColumnName
        nc.Location = PointToClient(btnCaracteristicas.Parent.PointToScreen(New Point(btnCaracteristicas.Left, btnCaracteristicas.Bottom)))
        nc.Width = 260 : nc.Visible = True : nc.BringToFront() : nc.Abierto = True : nc.DroppedDown = True
    End Sub

    Private Sub CerrarCaracteristicas()
        nc.Visible = False : nc.Abierto = False
    End Sub

    ''' <summary>
    ''' The stored string "True" or "False" converts to Boolean, with hidden detail as the default.
    ''' The "more" and "less" labels are always shown opposite to each other.
    ''' </summary>
    Private Sub SetShowDetail()
        Dim ver As Boolean = GetSetting(Me.Name, "frm", "Detalle", "False")
        PanelA.Visible = ver : lblShowDetail.Visible = Not ver : lblMenosDetalle.Visible = ver
    End Sub

    ''' <summary>
    ''' Saves "True" when the show-detail label is clicked and "False" for the less-detail label,
    ''' then reapplies the layout.
    ''' </summary>
    Private Sub lblShowDetail_Click(sender As Object, e As EventArgs) Handles lblShowDetail.Click, lblMenosDetalle.Click
        SaveSetting(Me.Name, "frm", "Detalle", (sender Is lblShowDetail).ToString)
        SetShowDetail()
    End Sub

    ''' <summary>
    ''' Category and priority are hidden together whenever vvvHideOpc contains "categoria".
    ''' </summary>
    Private Sub MostrarOcularCategoria()
        Dim ver As Boolean = Not vvvHideOpc.Contains("categoria")
        lblCategoria.Visible = ver : cboCategoria.Visible = ver : lblPrioridad.Visible = ver : cboPrioridad.Visible = ver
    End Sub

    Private Sub MuestraBotonesVentas()
        chkImprimir.Visible = True : chkPDF.Visible = True : chkEnviar.Visible = True : chkEnviarSMS.Visible = True
    End Sub

    Private Sub OcultaBotonesVentas()
        chkImprimir.Visible = False : chkPDF.Visible = False : chkEnviar.Visible = False : chkEnviarSMS.Visible = False
    End Sub

    ''' <summary>
    ''' Sending email needs both the email-consent box and an address containing "@".
    ''' </summary>
    Private Sub txtMail_TextChanged(sender As Object, e As EventArgs) Handles txtMail.TextChanged
        btnEnviarEmail.Enabled = chkEmails.Checked And txtMail.Text.Contains("@")
    End Sub

    Private Sub btnCerrarAviso_Click(sender As Object, e As EventArgs) Handles btnCerrarAviso.Click
        PanelAviso.Visible = False
    End Sub

    Private Sub TimerParpadeo_Tick(sender As Object, e As EventArgs) Handles TimerParpadeo.Tick
        lblInbound.Visible = Not lblInbound.Visible
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        lblTll.Text = Chrono.Elapsed.ToString("hh\:mm\:ss")
    End Sub

    ''' <summary>
    ''' Polls the operator's overdue actions and shows the button only while there is at least one.
    ''' The form's Load disables this timer in predictive mode.
    ''' </summary>
    Private Sub TimerVencidas_Tick(sender As Object, e As EventArgs) Handles TimerVencidas.Tick
        btnVencidas.Visible = DAOAcciones.ComprobarAccionesNumero(vvvUsu, False) > 0
    End Sub

    ''' <summary>
    ''' The button's colour follows its visibility: salmon when shown, the normal control colour
    ''' otherwise.
    ''' </summary>
    Private Sub btnVencidas_VisibleChanged(sender As Object, e As EventArgs) Handles btnVencidas.VisibleChanged
        btnVencidas.BackColor = If(btnVencidas.Visible, Color.Salmon, SystemColors.Control)
    End Sub

    Private Sub btnVencidas_Click(sender As Object, e As EventArgs) Handles btnVencidas.Click
        Dim f As New frmLlamadasAgendadas
        f.Operador = vvvUsu
        f.ShowDialog()
        f.Dispose()
    End Sub
#End Region

#Region " COMBOS "
    ''' <summary>
    ''' Ignored until SWProcesoInicial is set. It reloads the results allowed for the chosen action
    ''' type and tries to keep the previous result. When there was none, the selection is cleared,
    ''' because rebinding would otherwise select the first row.
    ''' </summary>
    Private Sub cboTA_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTA.SelectedIndexChanged
        If cboTA.SelectedIndex < 0 Or Not SWProcesoInicial Then Exit Sub
        Dim v As Object = cboResultado.SelectedValue
        cboResultado.DataSource = ResultadosCampana(vvvUsuCampana, NoNulos(cboTA.SelectedValue))
        cboResultado.SelectedValue = NoNulos(v)
        If NoNulos(v) = "" Then cboResultado.SelectedIndex = -1
    End Sub

    Private Sub cboResultado_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboResultado.SelectedIndexChanged
        LeeTipoResultado()
    End Sub

    Private Sub cboArticulo_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboArticulo.SelectedValueChanged
        If cboArticulo.SelectedIndex >= 0 Then ToolTip1.SetToolTip(btnArgumentario, LeerArgumentario(NoNulos(cboArticulo.SelectedValue)))
    End Sub

    ''' <summary>
    ''' Skipped while the combo's Tag is ".". The chosen questionnaire becomes the one saved with
    ''' the action, and its localizers are reloaded.
    ''' </summary>
    Private Sub cboCuestionario_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCuestionario.SelectedIndexChanged
        If cboCuestionario.Tag = "." Or cboCuestionario.SelectedIndex < 0 Then Exit Sub
        btnCuestionario.Tag = cboCuestionario.SelectedValue
        LeerCuestionario()
    End Sub

    Private Sub cboLocalizadores_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLocalizadores.SelectedIndexChanged
        If cboLocalizadores.SelectedIndex < 0 Then Exit Sub
        GridC.DataSource = DAOCuestionarios.GetAnswersByLocator(cboLocalizadores.Text)
    End Sub

    ''' <summary>
    ''' Lists the distinct localizers this contact has for the selected questionnaire. The localizer
    ''' held in vCuestionario (from the saved action or the editor) is preselected, and its answers
    ''' are shown whenever a localizer text is present.
    ''' </summary>
    Private Sub LeerCuestionario()
        cboLocalizadores.DataSource = Consulta("select distinct Localizador from CuestionariosC where Cuestionario=@p0 and ContactoID=@p1 and ContactoTipo=@p2", NoNulos(cboCuestionario.SelectedValue), vIDContacto, vTipoContacto)
        cboLocalizadores.DisplayMember = "Localizador"
        If Not IsNothing(vCuestionario.Localizador) AndAlso vCuestionario.Localizador <> "" Then cboLocalizadores.Text = vCuestionario.Localizador
        If cboLocalizadores.Text <> "" Then GridC.DataSource = DAOCuestionarios.GetAnswersByLocator(cboLocalizadores.Text)
    End Sub

    ''' <summary>
    ''' The editor's return value replaces vCuestionario. GrabarOperacion saves its Localizador with
    ''' the action.
    ''' </summary>
    Private Sub btnEditarCue_Click(sender As Object, e As EventArgs) Handles btnEditarCue.Click
        If cboCuestionario.SelectedIndex < 0 Then Exit Sub
        Dim c As New NorviNor.CRM.Cuestionarios.clsCuestionarios
        vCuestionario = c.AbrirCuestionario(cboLocalizadores.Text, cboCuestionario.SelectedValue, vIDContacto, vTipoContacto, vIDLista, vvvAplicacion, "", True, False, txtCif.Text)
        LeerCuestionario()
    End Sub

    ''' <summary>
    ''' Of all these combos only cboFP has an effect: the payment tab is shown while a payment
    ''' method is selected.
    ''' </summary>
    Private Sub Combos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboActividad.SelectedIndexChanged, cboCategoria.SelectedIndexChanged, cboOrigen.SelectedIndexChanged, cboPrioridad.SelectedIndexChanged, cboSituacion.SelectedIndexChanged, cboTipoClte.SelectedIndexChanged, cboZona.SelectedIndexChanged, cboEtiqueta.SelectedIndexChanged, cboColaborador.SelectedIndexChanged, cboFP.SelectedIndexChanged
        If sender Is cboFP Then tabFP.Visible = cboFP.SelectedIndex >= 0
    End Sub

    ''' <summary>
    ''' Requeries on every keystroke with the text wrapped in % wildcards. An empty box therefore
    ''' lists every client with a non-null name.
    ''' </summary>
    Private Sub txtfiltroMayor_TextChanged(sender As Object, e As EventArgs) Handles txtfiltroMayor.TextChanged
        cboMayor.DataSource = Consulta("select Codigo, Nombre from Clientes where Nombre like @p0 order by Nombre", "%" & txtfiltroMayor.Text & "%")
        cboMayor.DisplayMember = "Nombre" : cboMayor.ValueMember = "Codigo"
    End Sub
#End Region

#Region " FOCO Y TECLADO "
    ''' <summary>
    ''' Late-bound: every listed control gets the focus colour.
    ''' </summary>
    Private Sub Campo_GotFocus(sender As Object, e As EventArgs) Handles Desde.GotFocus, Desde2.GotFocus, FecVacDesde.GotFocus, FecVacHasta.GotFocus, Hasta.GotFocus, Hasta2.GotFocus, cboActividad.GotFocus, cboCategoria.GotFocus, cboOrigen.GotFocus, cboPrioridad.GotFocus, cboResultado.GotFocus, cboSituacion.GotFocus, cboTipoClte.GotFocus, cboZona.GotFocus, numImporte.GotFocus, txtCPostal.GotFocus, txtCampoLibre.GotFocus, txtCif.GotFocus, txtDireccion.GotFocus, txtFax.GotFocus, txtIBAN1.GotFocus, txtIBAN2.GotFocus, txtIBAN3.GotFocus, txtIBAN4.GotFocus, txtIBAN5.GotFocus, txtIBAN6.GotFocus, txtMail.GotFocus, txtMovil.GotFocus, txtNombre.GotFocus, txtNombrePropio.GotFocus, txtNota.GotFocus, txtNotaC.GotFocus, txtNotaPedido.GotFocus, txtPoblacion.GotFocus, txtPortes.GotFocus, txtProvincia.GotFocus, txtRefVenta.GotFocus, txtTarjeta.GotFocus, txtTelefono.GotFocus, txtTelefono2.GotFocus, txtTratamiento.GotFocus
        sender.backcolor = vvvColorF
    End Sub

    ''' <summary>
    ''' When a note box loses focus, its text becomes vNota and is copied into both boxes, so the
    ''' two boxes never stay different after editing.
    ''' </summary>
    Private Sub Campo_LostFocus(sender As Object, e As EventArgs) Handles Desde.LostFocus, Desde2.LostFocus, FecVacDesde.LostFocus, FecVacHasta.LostFocus, Hasta.LostFocus, Hasta2.LostFocus, cboActividad.LostFocus, cboCategoria.LostFocus, cboOrigen.LostFocus, cboPrioridad.LostFocus, cboResultado.LostFocus, cboSituacion.LostFocus, cboTipoClte.LostFocus, cboZona.LostFocus, numImporte.LostFocus, txtCPostal.LostFocus, txtCampoLibre.LostFocus, txtCif.LostFocus, txtDireccion.LostFocus, txtFax.LostFocus, txtIBAN1.LostFocus, txtIBAN2.LostFocus, txtIBAN3.LostFocus, txtIBAN4.LostFocus, txtIBAN5.LostFocus, txtIBAN6.LostFocus, txtMail.LostFocus, txtMovil.LostFocus, txtNombre.LostFocus, txtNombrePropio.LostFocus, txtNota.LostFocus, txtNotaC.LostFocus, txtNotaPedido.LostFocus, txtPoblacion.LostFocus, txtPortes.LostFocus, txtProvincia.LostFocus, txtTarjeta.LostFocus, txtTelefono.LostFocus, txtTelefono2.LostFocus, txtTratamiento.LostFocus
        sender.backcolor = vvvColorE
        If sender Is txtNota Or sender Is txtNotaC Then vNota = sender.Text : txtNota.Text = vNota : txtNotaC.Text = vNota
    End Sub

    ''' <summary>
    ''' Enter moves forward to the next tab stop, wrapping at the end. Suppressing the key stops a
    ''' beep or a line break.
    ''' </summary>
    Private Sub Campo_KeyDown(sender As Object, e As KeyEventArgs) Handles Desde.KeyDown, Desde2.KeyDown, FecVacDesde.KeyDown, FecVacHasta.KeyDown, Fecha.KeyDown, Hasta.KeyDown, Hasta2.KeyDown, cboFP.KeyDown, numImporte.KeyDown, txtCCV.KeyDown, txtCPostal.KeyDown, txtCampoLibre.KeyDown, txtCif.KeyDown, txtDireccion.KeyDown, txtFax.KeyDown, txtIBAN1.KeyDown, txtIBAN2.KeyDown, txtIBAN3.KeyDown, txtIBAN4.KeyDown, txtIBAN5.KeyDown, txtIBAN6.KeyDown, txtMail.KeyDown, txtMovil.KeyDown, txtNombre.KeyDown, txtNombrePropio.KeyDown, txtNotaPedido.KeyDown, txtPoblacion.KeyDown, txtPortes.KeyDown, txtProvincia.KeyDown, txtTarjeta.KeyDown, txtTelefono.KeyDown, txtTelefono2.KeyDown, txtTratamiento.KeyDown, txtValidez.KeyDown
        If e.KeyCode = Keys.Enter Then Me.SelectNextControl(sender, True, True, True, True) : e.SuppressKeyPress = True
    End Sub

    ''' <summary>
    ''' Clearing vNota marks the note as edited; GrabarOperacion then rebuilds it from the text box.
    ''' </summary>
    Private Sub txtNota_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNota.KeyPress, txtNotaC.KeyPress
        vNota = Nothing
    End Sub

    Private Sub txtNota_TextChanged(sender As Object, e As EventArgs) Handles txtNota.TextChanged, txtNotaC.TextChanged
        BtnBorrarNota.Enabled = sender.Text <> ""
    End Sub

    Private Sub BtnBorrarNota_Click(sender As Object, e As EventArgs) Handles BtnBorrarNota.Click
        txtNota.Text = "" : txtNotaC.Text = "" : vNota = ""
    End Sub

    ''' <summary>
    ''' Appends a stamp in the form dd/MM/yyyy HH:mm followed by the user code and ": ", adding a
    ''' line break first only when the note already has text.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        txtNota.AppendText(IIf(txtNota.TextLength > 0, vbCrLf, "") & Format(Now, "dd/MM/yyyy HH:mm") & " " & vvvUsu & ": ")
        txtNota.Focus() : PosicionaNota()
    End Sub

    ''' <summary>
    ''' Only the phone boxes matter here. Calling is enabled when phone, second phone or mobile is
    ''' non-empty, because their concatenation is then non-empty.
    ''' </summary>
    Private Sub Numeros_TextChanged(sender As Object, e As EventArgs) Handles numImporte.TextChanged, txtPortes.TextChanged, txtCif.TextChanged, txtTarjeta.TextChanged, txtIBAN1.TextChanged, txtIBAN2.TextChanged, txtIBAN3.TextChanged, txtIBAN4.TextChanged, txtIBAN5.TextChanged, txtIBAN6.TextChanged, txtTelefono.TextChanged, txtTelefono2.TextChanged
        If sender Is txtTelefono Or sender Is txtTelefono2 Then btnLlamar.Enabled = txtTelefono.Text & txtTelefono2.Text & txtMovil.Text <> ""
    End Sub

    ''' <summary>
    ''' Accepts only digits, control keys, comma and period; every other character is dropped.
    ''' </summary>
    Private Sub txtPortes_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPortes.KeyPress
        If Not (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or e.KeyChar = ","c Or e.KeyChar = "."c) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Once the reservation has been read, leaving the shipping-cost box reads it again, and the
    ''' cart receives this same value as Portes.
    ''' </summary>
    Private Sub txtPortes_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtPortes.Validating
        If vReservaLeida Then LeerReserva()
    End Sub

    Private Sub Mascara_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles Desde.MaskInputRejected, FecVacDesde.MaskInputRejected, Fecha.MaskInputRejected
        Beep()
    End Sub

    ''' <summary>
    ''' Copies the picker into FechaP in the general "g" format only when the two differ.
    ''' FechaP_TextChanged makes the same check, so the two handlers do not keep triggering each
    ''' other.
    ''' </summary>
    Private Sub Fechas_ValueChanged(sender As Object, e As EventArgs) Handles FechaAccion.ValueChanged, FechaPA.ValueChanged, FechaEnvio.ValueChanged
        If sender Is FechaPA AndAlso Not (IsDate(FechaP.Text) AndAlso CDate(FechaP.Text) = FechaPA.Value) Then FechaP.Text = FechaPA.Value.ToString("g")
    End Sub

    ''' <summary>
    ''' Hiding the next-action picker clears FechaP, so the save schedules no next action.
    ''' </summary>
    Private Sub Fechas_VisibleChanged(sender As Object, e As EventArgs) Handles FechaAccion.VisibleChanged, FechaPA.VisibleChanged
        If Not sender.Visible And sender Is FechaPA Then FechaP.Text = ""
    End Sub

    ''' <summary>
    ''' The text is pushed into the picker only when it parses as a date, is not before MinDate (the
    ''' picker would reject it) and actually differs.
    ''' </summary>
    Private Sub FechaP_TextChanged(sender As Object, e As EventArgs) Handles FechaP.TextChanged
        If IsDate(FechaP.Text) AndAlso CDate(FechaP.Text) >= FechaPA.MinDate AndAlso FechaPA.Value <> CDate(FechaP.Text) Then FechaPA.Value = CDate(FechaP.Text)
    End Sub
#End Region

#Region " BOTONES "
    ''' <summary>
    ''' The action and article quick-filter boxes are cleared before their lists drop down; the
    ''' single-line If makes both statements conditional.
    ''' </summary>
    Private Sub btnFiltroAccion_Click(sender As Object, e As EventArgs) Handles btnAccion.Click, btnResultado.Click, btnArticulo.Click
        If sender Is btnAccion Then txtQAccion.Text = "" : cboTA.DroppedDown = True
        If sender Is btnResultado Then cboResultado.DroppedDown = True
        If sender Is btnArticulo Then txtQArt.Text = "" : cboArticulo.DroppedDown = True
    End Sub

    ''' <summary>
    ''' These options decide where ActualizarMarcas stores the note: opcLista writes the list and
    ''' opcFicha writes the contact. The click just returns the cursor to the end of the note.
    ''' </summary>
    Private Sub opcAccion_Click(sender As Object, e As EventArgs) Handles opcAccion.Click, opcFicha.Click, opcLista.Click
        txtNota.Focus() : PosicionaNota()
    End Sub

    ''' <summary>
    ''' Without a valid next date, defaults to the same time tomorrow. Without an action type,
    ''' defaults to the first one in the list.
    ''' </summary>
    Private Sub btnNueva_Click(sender As Object, e As EventArgs) Handles btnNueva.Click
        If Not IsDate(FechaP.Text) Then FechaPA.Value = DateAdd(DateInterval.Day, 1, Now) : FechaP.Text = FechaPA.Value.ToString("g")
        If cboTA.SelectedIndex < 0 And cboTA.Items.Count > 0 Then cboTA.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Select Case True takes the first Case whose test is true. Second phone, mobile and fax
    ''' record a number type code and dial that box. The main call button uses automatic dialling
    ''' and exits, so it never reaches LanzarLlamada.
    ''' </summary>
    Private Sub btnLlamar_Click(sender As Object, e As EventArgs) Handles btnLlamar.Click, btnTel2.Click, btnMovil.Click, btnFax.Click
        Select Case True
            Case sender Is btnTel2 : vTipoNumeroTelefono = "2" : vTelefonoMarcado = txtTelefono2.Text
            Case sender Is btnMovil : vTipoNumeroTelefono = "M" : vTelefonoMarcado = txtMovil.Text
            Case sender Is btnFax : vTipoNumeroTelefono = "F" : vTelefonoMarcado = txtFax.Text
            Case Else : LanzarLlamadaAutomatica() : btnColgar.Visible = vLlamadaLanzada : Exit Sub
        End Select
        LanzarLlamada(vTelefonoMarcado)
        btnColgar.Visible = vLlamadaLanzada
    End Sub

    Private Sub btnColgar_Click(sender As Object, e As EventArgs) Handles btnColgar.Click
        Dialer.clsDialer.Colgar(vvvCentralitaActiva)
        btnLlamar.BackColor = SystemColors.Control : btnColgar.BackColor = Color.Azure
        PoneEstadoColaborador("Activo")
        ' Call length in minutes to two decimals; for example, 95 seconds gives 1.58.
        Duracion.Text = Math.Round(Chrono.Elapsed.TotalMinutes, 2)
    End Sub

    Private Sub btnLista_Click(sender As Object, e As EventArgs) Handles btnLista.Click
        If btnLista.Tag = "R" Then Me.Close() : Exit Sub
        Me.Close()
    End Sub

    ''' <summary>
    ''' vSolicitudNA is true only while the break dialog is open.
    ''' </summary>
    Private Sub btnNA_Click(sender As Object, e As EventArgs) Handles btnNA.Click
        vSolicitudNA = True
        Dim f As New frmDescanso
        f.ShowDialog()
        f.Dispose()
        vSolicitudNA = False
    End Sub

    Private Sub btnArgumentario_Click(sender As Object, e As EventArgs) Handles btnArgumentario.Click
        PanelAviso.Visible = True
        Ayuda.Text = LeerArgumentario(NoNulos(cboArticulo.SelectedValue))
    End Sub

    Private Sub btnManual_Click(sender As Object, e As EventArgs) Handles btnManual.Click
        MostrarManual("AC", "")
    End Sub

    Private Sub btnVideo_Click(sender As Object, e As EventArgs) Handles btnVideo.Click
        Base.VerVideos()
    End Sub

    ''' <summary>
    ''' Places the list's memo before any existing note, separated by a line break only when the
    ''' note already has text.
    ''' </summary>
    Private Sub btnMemo_Click(sender As Object, e As EventArgs) Handles btnMemo.Click
        txtNota.Text = ObtenerNotaLista(vIDLista) & IIf(txtNota.TextLength > 0, vbCrLf & txtNota.Text, "")
        vNota = txtNota.Text
    End Sub

    ''' <summary>
    ''' Toggles the free field between multiline at 80 pixels high and single line at 20.
    ''' </summary>
    Private Sub btnMasCampo_Click(sender As Object, e As EventArgs) Handles btnMasCampo.Click
        txtCampoLibre.Multiline = Not txtCampoLibre.Multiline
        txtCampoLibre.Height = If(txtCampoLibre.Multiline, 80, 20)
    End Sub

    Private Sub btnFichaCllte_Click(sender As Object, e As EventArgs) Handles btnFichaCllte.Click, btnPersonas.Click
        Base.VerHistorico(vvvAplicacion, vIDContacto, vTipoContacto)
    End Sub

    ''' <summary>
    ''' Zeroing both IDs detaches the form from the current contact and list, and every contact text
    ''' box is emptied. The default contact type is set only when none is selected.
    ''' </summary>
    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        vIDContacto = 0 : vIDLista = 0
        For Each t As TextBox In {txtNombre, txtNombrePropio, txtTratamiento, txtContacto, txtDireccion, txtCPostal, txtPoblacion, txtProvincia, txtCif, txtTelefono, txtTelefono2, txtMovil, txtFax, txtMail, txtCampoLibre, txtNemonico}
            t.Text = ""
        Next
        If cboTipoC.SelectedIndex < 0 Then cboTipoC.SelectedValue = vvvTipoContacto
    End Sub

    ''' <summary>
    ''' The provisional button writes "P" plus a yyMMddHHmmss timestamp, 13 characters in all, and
    ''' stops there. Both other buttons look up the CIF for the selected contact type and load the
    ''' contact found.
    ''' </summary>
    Private Sub btnBuscarNIF_Click(sender As Object, e As EventArgs) Handles btnBuscarNIF.Click, btnCIFProvisional.Click, btnClteWS.Click
        If sender Is btnCIFProvisional Then txtCif.Text = "P" & Format(Now, "yyMMddHHmmss") : Exit Sub
        Dim c As DTOCliente = BCContactos.GetByCIF(txtCif.Text, NoNulos(cboTipoC.SelectedValue))
        If IsNothing(c) Then MsgBox("No encontrado") : Exit Sub
        vIDContacto = c.ID : vTipoContacto = NoNulos(cboTipoC.SelectedValue)
        LeerFichaContacto()
    End Sub

    ''' <summary>
    ''' The shop button sends through BCAcciones with the selected shop and article. The plain email
    ''' button goes to the contact's own address.
    ''' </summary>
    Private Sub btnEnviarEmail_Click(sender As Object, e As EventArgs) Handles btnEnviarEmail.Click, btnEmailaTienda.Click
        If sender Is btnEmailaTienda Then
            BCAcciones.ShowEmailToShop(txtCif.Text, NoNulos(cboTienda.SelectedValue), vTipoContacto, vIDContacto, vIDLista, NoNulos(cboArticulo.Text))
        Else
            NorviNor.CRM.MailSMS.EMAIL.EnviarEmail(vvvAplicacion, vvvUsuCampana, vvvUsuLista, "", vvvUsuExt, vIDContacto, vTipoContacto, txtNombre.Text, txtMail.Text)
        End If
    End Sub

    ''' <summary>
    ''' Stops the blinking and leaves the label shown. The inbound call is attached to this action
    ''' only when both the call ID and the action ID are positive.
    ''' </summary>
    Private Sub btnInbound_Click(sender As Object, e As EventArgs) Handles btnInbound.Click, lblInbound.Click
        TimerParpadeo.Stop() : lblInbound.Visible = True
        If CallInboundID > 0 And vIDLlamada > 0 Then BCAcciones.Acciones_UpdateContactoInbound(vIDLlamada, vIDLista, vTipoContacto, vIDContacto, CallInboundID)
    End Sub

    Private Sub lblFP_Click(sender As Object, e As EventArgs) Handles lblFP.Click
        PanelFP.Visible = Not PanelFP.Visible
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
#End Region

#Region " GRABACIONES "
    ''' <summary>
    ''' Searches every subfolder of the configured path for .wav files whose full path contains the
    ''' main phone number. Nothing is listed when the path is missing or the phone box is empty.
    ''' </summary>
    Private Sub MostrarGrabaciones()
        lstGrabaciones.Items.Clear()
        Dim ruta As String = GetSetting("NorviNor", "Configuracion", "RutaLogLlamadas", "")
        If ruta = "" OrElse Not IO.Directory.Exists(ruta) Then Exit Sub
        For Each f As String In IO.Directory.GetFiles(ruta, "*.wav", IO.SearchOption.AllDirectories)
            If txtTelefono.Text <> "" AndAlso f.Contains(txtTelefono.Text) Then lstGrabaciones.Items.Add(f)
        Next
    End Sub

    ''' <summary>
    ''' Lists every file in the destination folder with its last write time. An empty table is bound
    ''' when the folder is not set or does not exist.
    ''' </summary>
    Private Sub MostrarAcreditaciones()
        Dim t As New DataTable
        t.Columns.Add("Fichero") : t.Columns.Add("Fecha")
        Dim ruta As String = lblDestino.Text
        If ruta <> "" AndAlso IO.Directory.Exists(ruta) Then
            For Each f As String In IO.Directory.GetFiles(ruta)
                t.Rows.Add(f, IO.File.GetLastWriteTime(f))
            Next
        End If
        gridG.DataSource = t
    End Sub

    ''' <summary>
    ''' Only the routes button opens the dialog, thanks to AndAlso. The chosen file's folder is
    ''' stored with a trailing backslash and its file name separately, so GrabacionSel can join them
    ''' directly. Both buttons then reload the routes and the list.
    ''' </summary>
    Private Sub btnGrabarRutas_Click(sender As Object, e As EventArgs) Handles btnGrabarRutas.Click, btnAplicar.Click
        Dim f As New OpenFileDialog
        If sender Is btnGrabarRutas AndAlso f.ShowDialog() = DialogResult.OK Then
            SaveSetting("NorviNor", "Configuracion", "RutaLogLlamadas", IO.Path.GetDirectoryName(f.FileName) & "\")
            SaveSetting("NorviNor", "Configuracion", "FicheroLogLlamadas", IO.Path.GetFileName(f.FileName))
        End If
        LeeRutasGrabaciones() : MostrarGrabaciones()
    End Sub

    ''' <summary>
    ''' Returns the selected recording, or else the configured folder joined with the log file name;
    ''' this is empty when neither is stored.
    ''' </summary>
    Private Function GrabacionSel() As String
        If lstGrabaciones.SelectedIndex >= 0 Then Return lstGrabaciones.SelectedItem.ToString
        Return GetSetting("NorviNor", "Configuracion", "RutaLogLlamadas", "") & GetSetting("NorviNor", "Configuracion", "FicheroLogLlamadas", "")
    End Function

    ''' <summary>
    ''' Double-clicking the list does the same as the button, and with nothing selected it opens the
    ''' configured log file.
    ''' </summary>
    Private Sub btnRepoducir_Click(sender As Object, e As EventArgs) Handles btnRepoducir.Click, lstGrabaciones.DoubleClick
        ' Mono hands no document to a player or file manager (the start fails): the reason is shown and the window stays.
        If compruebaFichero(GrabacionSel()) Then Try : Process.Start(GrabacionSel()) : Catch ex As Exception : MsgBox(ex.Message, MsgBoxStyle.Exclamation, Text) : End Try
    End Sub

    Private Sub lstGrabaciones_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstGrabaciones.SelectedIndexChanged
        btnCopiarGrabacion.Enabled = lstGrabaciones.SelectedIndex >= 0
    End Sub

    ''' <summary>
    ''' Needs an existing recording and a destination path. The folder is created when missing, a
    ''' file with the same name is overwritten, and the grid is refreshed.
    ''' </summary>
    Private Sub btnCopiarGrabacion_Click(sender As Object, e As EventArgs) Handles btnCopiarGrabacion.Click
        If Not compruebaFichero(GrabacionSel()) Then Exit Sub
        If lblDestino.Text = "" Then MsgBox("No hay ruta de acreditaciones (Paramétrica PathAccreditationsSale)", MsgBoxStyle.Exclamation, Text) : Exit Sub
        If Not IO.Directory.Exists(lblDestino.Text) Then IO.Directory.CreateDirectory(lblDestino.Text)
        IO.File.Copy(GrabacionSel(), IO.Path.Combine(lblDestino.Text, IO.Path.GetFileName(GrabacionSel())), True)
        MostrarAcreditaciones()
    End Sub

    Private Sub btnRefrescar_Click(sender As Object, e As EventArgs) Handles btnRefrescar.Click
        LeeRutasGrabaciones() : MostrarGrabaciones()
    End Sub

    Private Sub btnAbrir_Click(sender As Object, e As EventArgs) Handles btnAbrir.Click
        If IO.Directory.Exists(lblDestino.Text) Then Try : Process.Start(lblDestino.Text) : Catch ex As Exception : MsgBox(ex.Message, MsgBoxStyle.Exclamation, Text) : End Try
    End Sub

    ''' <summary>
    ''' Sends to vvvEmailAccreditationsSale with "Acreditación" plus the contact's name, passing the
    ''' selected row's file path as the last argument.
    ''' </summary>
    Private Sub btnEmailAcreditacion_Click(sender As Object, e As EventArgs) Handles btnEmailAcreditacion.Click
        If gridG.CurrentRow Is Nothing Then Exit Sub
        NorviNor.CRM.MailSMS.EMAIL.EnviarEmail(vvvAplicacion, vvvUsuCampana, vvvUsuLista, "", vvvUsuExt, vIDContacto, vTipoContacto, "", vvvEmailAccreditationsSale, "", "", "Acreditación " & txtNombre.Text, "", False, NoNulos(gridG.CurrentRow.Cells("Fichero").Value))
    End Sub

    Private Sub btnSubirFTP_Click(sender As Object, e As EventArgs) Handles btnSubirFTP.Click
        If gridG.CurrentRow Is Nothing Then Exit Sub
        Dim fichero As String = gridG.CurrentRow.Cells("Fichero").Value
        ' Paramétrica SalesFTPConfig: servidor[:puerto]|usuario|contraseña
        Dim cfg() As String = (vvvSalesFTPConfig & "||").Split("|"c), host As String = cfg(0)
        ' Appending "||" before splitting guarantees at least three parts. For example,
        ' "srv:21|u|p" splits into "srv:21","u","p","","", and an empty setting gives "","","",
        ' which stops here with the message.
        If host = "" Then MsgBox("No hay servidor FTP (Paramétrica SalesFTPConfig)", MsgBoxStyle.Exclamation, Text) : Exit Sub
        Dim ftp As New ClsFTP(host, cfg(1), cfg(2))
        lblFTPConfig.Text = ftp.subirFichero(fichero, "ftp://" & host & "/" & vIDContacto & "/" & IO.Path.GetFileName(fichero), "ftp://" & host & "/" & vIDContacto & "/")
    End Sub
#End Region

#Region " FORMULARIO "
    ''' <summary>
    ''' The overdue-actions timer stays off in predictive mode; the calendar and Outlook boxes start
    ''' from the lead flags.
    ''' </summary>
    Private Sub frmAccionesDetalle_Load(sender As Object, e As EventArgs) Handles Me.Load
        TimerVencidas.Enabled = Not IsPredictiva
        chkCalendar.Checked = vLeadCalendar : chkOutLook.Checked = vLeadOutLook
    End Sub

    ''' <summary>
    ''' Keeps the open characteristics list attached under its button while the form changes size.
    ''' </summary>
    Private Sub frmAccionesDetalle_Resize(sender As Object, e As EventArgs) Handles Me.Resize, Me.SizeChanged
        If nc.Abierto Then SituarUC()
    End Sub

    Private Sub frmAccionesDetalle_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then PosicionaNota()
    End Sub

    ''' <summary>
    ''' Position and size are stored only in the normal window state, so maximised or minimised
    ''' bounds are never saved.
    ''' </summary>
    Private Sub frmAccionesDetalle_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        CerrarCaracteristicas()
        If Me.WindowState = FormWindowState.Normal Then
            SaveSetting(Me.Name, "frm", "Width", Me.Width) : SaveSetting(Me.Name, "frm", "Height", Me.Height)
            SaveSetting(Me.Name, "frm", "Left", Me.Left) : SaveSetting(Me.Name, "frm", "Top", Me.Top)
        End If
    End Sub

    ''' <summary>
    ''' Both timers are stopped before RestoreUser runs.
    ''' </summary>
    Private Sub frmAccionesDetalle_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Stop() : TimerVencidas.Stop()
        RestoreUser()
    End Sub
#End Region

#Region " GRABAR "
    Private Sub btnGrabaOperacion_Click(sender As Object, e As EventArgs) Handles btnGrabaOperacion.Click
        vEsBotonRapido = False
        GrabarOperacion()
    End Sub

    ''' <summary>
    ''' Each button's Tag holds a result code, and an empty Tag does nothing. The result list is
    ''' reloaded without the action-type filter. If the code is still not found, the full results
    ''' table is used before saving. The quick flag means no next action is scheduled and the form
    ''' closes after saving.
    ''' </summary>
    Private Sub btnRapidos_Click(sender As Object, e As EventArgs) Handles btnSinRpta.Click, btnErrorNumero.Click, btnErrorFax.Click, btnNoInteresa.Click, btnRobinson.Click
        If NoNulos(sender.Tag) = "" Then Exit Sub
        vEsBotonRapido = True
        cboResultado.DataSource = ResultadosCampana(vvvUsuCampana)
        cboResultado.SelectedValue = sender.Tag
        If cboResultado.SelectedIndex < 0 Then cboResultado.DataSource = TablaResultados("") : cboResultado.SelectedValue = sender.Tag
        GrabarOperacion()
    End Sub

    ''' <summary>Saves the action through BCAcciones (stored procedure Acciones_CRUD), then the contact's flags and the work-list row.</summary>
    Public Function GrabarOperacion() As Boolean
        ' Refreshes vVenta, vLed, vProximaA and vConfirmarAccion from the current result before
        ' anything is validated or saved.
        LeeTipoResultado()
        If Not HayResultado Then MsgBox("Seleccione un resultado", MsgBoxStyle.Exclamation) : cboResultado.Focus() : Return False
        If cboTA.SelectedIndex < 0 Then MsgBox("Seleccione una acción", MsgBoxStyle.Exclamation) : cboTA.Focus() : Return False
        ' If either box differs from vNota, the note counts as edited. vNota is then rebuilt from
        ' txtNota after SincronizarNotas runs.
        If txtNota.Text <> NoNulos(vNota) Or txtNotaC.Text <> NoNulos(vNota) Then vNota = Nothing
        SincronizarNotas()
        If IsNothing(vNota) Then vNota = txtNota.Text
        Dim a As New DTOAccion
        a.id = vIDLlamada
        a.Fecha = FechaAccion.Value : a.Campana = vvvUsuCampana : a.Lista = vvvUsuLista
        a.Operador = vvvUsu : a.Supervisor = vvvUsuSupervisor : a.Extension = vMiExt
        a.Accion = NoNulos(cboTA.SelectedValue) : a.Resultado = NoNulos(cboResultado.SelectedValue)
        a.Articulo = NoNulos(cboArticulo.SelectedValue) : a.Nota = vNota
        ' Duration is the elapsed chronometer time in minutes to two decimals, the same figure
        ' shown on hanging up.
        a.Duracion = Math.Round(Chrono.Elapsed.TotalMinutes, 2)
        a.ContactoID = vIDContacto : a.ContactoTipo = vTipoContacto : a.IdLista = vIDLista
        a.Venta = vVenta : a.LED = vLed
        a.PedidoSr = txtSr.Text : a.PedidoNr = NoNulosN(txtNumero.Text)
        a.Cuestionario = NoNulos(btnCuestionario.Tag) : a.Localizador = NoNulos(vCuestionario.Localizador) : a.Adjuntos = NoNulos(vAdjuntos)
        a.Categoria = NoNulos(cboCategoria.SelectedValue) : a.Prioridad = NoNulos(cboPrioridad.SelectedValue) : a.Etiqueta = NoNulos(cboEtiqueta.SelectedValue)
        ' The shipping date is sent only when the campaign asks for it.
        If vPedirFechaEnvio Then a.FechaEnvio = FechaEnvio.Value
        ' A next action is sent only with a valid date and not from a quick button. Its type is
        ' vProximaA (from the list or the result's Nueva) or else the current action type, and its
        ' owner is the chosen collaborator or the current user.
        If IsDate(FechaP.Text) And Not vEsBotonRapido Then
            a.AccionNueva = If(NoNulos(vProximaA) <> "", vProximaA, NoNulos(cboTA.SelectedValue))
            a.FechaNA = CDate(FechaP.Text)
            a.OperadorNA = NoNulos(IIf(cboColaborador.SelectedIndex >= 0, cboColaborador.SelectedValue, vvvUsu))
        End If
        Dim r As String = BCAcciones.AccionesInsertWithConfirm(a, IIf(vConfirmarAccion <> "", FConfirmacion.Text, ""))
        ' The reply must start with "OK" and carry the new ID after "|"; for example, "OK|1234"
        ' sets vIDNuevaAccion to 1234. Any other reply is shown and the save stops with False.
        If Mid(NoNulos(r), 1, 2) <> "OK" Then MsgBox("No se ha podido grabar la acción" & vbCrLf & r, MsgBoxStyle.Critical) : Return False
        vIDNuevaAccion = NoNulosN(Split(r, "|")(1))
        ActualizarMarcas(a.Resultado)
        ' Calendar and Outlook events are created only when a next action was scheduled and the
        ' matching box is checked.
        If a.AccionNueva <> "" And chkCalendar.Checked Then BCGoogle.InsertEventGoogleCalendarAPIV3(a.OperadorNA, FechaP.Text, txtNombre.Text, vNota, txtDireccion.Text & " " & txtPoblacion.Text)
        If a.AccionNueva <> "" And chkOutLook.Checked Then BCOutlook.AddEventOutlook(a.OperadorNA, txtNombre.Text, txtDireccion.Text & " " & txtPoblacion.Text, vNota, FechaP.Text)
        Acciones.clsAccion.Seguir = True
        ' The form closes after a save when SalirAlGrabar is set or the save came from a quick
        ' button.
        If vSalir Or vEsBotonRapido Then Me.Close()
        Return True
    End Function

    ''' <summary>
    ''' Writes the result's flags to the work-list row. For example, a result with Venta and Cierra
    ''' set produces
    ''' "Venta=1,Led=0,SinRespuesta=0,NoInteresa=0,Robinson=0,Agenda=0,ErrorFax=0,ErrorNumero=0,Cerrado=1,
    ''' Contactado=1". Nothing is written when the result code has no row.
    ''' </summary>
    Private Sub ActualizarMarcas(res As String)
        Dim dt As DataTable = Consulta("select * from Resultados where Codigo=@p0", res)
        If dt.Rows.Count = 0 Then dt.Dispose() : Exit Sub
        Dim r As DataRow = dt.Rows(0), s As String = ""
        For Each c As String In {"Venta", "Led", "SinRespuesta", "NoInteresa", "Robinson", "Agenda", "ErrorFax", "ErrorNumero"}
            s &= c & "=" & IIf(NoNulosBool(r(c)), 1, 0) & ","
        Next
        ' Contactado becomes 0 when the result is no answer, a wrong number or a fax error, and 1
        ' otherwise.
        s &= "Cerrado=" & IIf(NoNulosBool(r("Cierra")), 1, 0) & ", Contactado=" & IIf(Not (NoNulosBool(r("SinRespuesta")) Or NoNulosBool(r("ErrorNumero")) Or NoNulosBool(r("ErrorFax"))), 1, 0)
        Dim prox As Boolean = IsDate(FechaP.Text) And Not vEsBotonRapido
        If prox Then s &= ", Proxima=@p3, ProximaA=@p4"
        If opcLista.Checked Then s &= ", Nota=@p1"
        ' Parameters are @p0 list ID, @p1 note, @p2 article, @p3 next date and @p4 action type.
        ' @p1, @p3 and @p4 are referenced only when the note option or a next date added them to
        ' the statement. The list row is updated only when a list ID is set.
        If vIDLista > 0 Then Consulta("update ListaTrabajo set " & s & ", Articulo=@p2 where ID=@p0", vIDLista, vNota, NoNulos(cboArticulo.SelectedValue), IIf(prox, FechaPA.Value, Nothing), NoNulos(cboTA.SelectedValue))
        If opcFicha.Checked And TablaContacto() <> "" Then Consulta("update " & TablaContacto() & " set Nota=@p1 where ID=@p0", vIDContacto, vNota)
        ' A Robinson result marks the contact as Robinson; this code only sets the mark and never
        ' clears it.
        If NoNulosBool(r("Robinson")) And TablaContacto() <> "" Then Consulta("update " & TablaContacto() & " set Robinson=1 where ID=@p0", vIDContacto)
        dt.Dispose()
    End Sub
#End Region

End Class

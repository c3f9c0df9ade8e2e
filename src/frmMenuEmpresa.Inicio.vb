Partial Public Class frmMenuEmpresa
    Inherits System.Windows.Forms.Form

#Region "CARGA"
    ''' <summary>
    ''' Runs the main menu form: Load restores the search combos saved by CTMenuE_FormClosed, binds
    ''' the questionnaire and campaign combos and selects the session's campaign, list and operator.
    ''' Shown and each Timer1 tick run the same three status checks (network, overdue actions,
    ''' unread messages). Search events call CargarGrid with an empty query, so the search controls
    ''' drive it, and a grid selection sets vContactoID and vContactotipo, which the row buttons
    ''' read. The dashboard runs one parameterized query in Indicadores, and Pintar spreads its
    ''' eleven counts over label and bar rows. The remaining handlers open other modules or
    ''' maintenance tables.
    ''' </summary>
    Private Sub frmMenuEmpresa_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblUsu.Text = vvvUsu
        lblUsuNombre.Text = vvvUsuNombre
        lblPerfil.Text = "(" & vvvUsuPerfil & ")"
        lblUsuario.Text = MiNombreCial
        lblLicencia.Text = If(vvvModoDemo, "DEMO", MiLicencia)
        ' These texts must match the Case labels in CargarGrid exactly, or its Select matches
        ' nothing and vtipobus stays "1", the phone search.
        cboNivel.Items.AddRange(New Object() {"TODO", "TELÉFONO", "ID", "NEMÓNICO", "CIF/NIF", "NOMBRE", "COLABORADOR", "EMAIL", "Altas (hoy)", "Altas (ayer)", "Altas (anteayer)", "Altas (día)"})
        cboNivel.Text = GetSetting(Application.ProductName, Name, "cboNivel", "TODO")
        cboEntidad.Text = GetSetting(Application.ProductName, Name, "cboEntidad", "TODO")
        cboREsultados.Text = GetSetting(Application.ProductName, Name, "cboResultados", "100")
        With cboCuestionarios
            .DisplayMember = "Descripcion" : .ValueMember = "Codigo"
            .DataSource = modAccesoDatos.TablaCuestionarios()
            ' Binding a DataSource selects the first item, so the index is reset afterwards to
            ' start with no questionnaire chosen.
            .SelectedIndex = -1
        End With
        Fecha.Value = Today
        ' Campaigns are loaded before SelectedValue is set, so the session's campaign code has an
        ' item to match.
        NorviNor.CRM.BC.Base.CargarCampanasActivas(cboCampana)
        cboCampana.SelectedValue = NoNulos(vvvUsuCampana)
        ' List and operator are set only when their combo already has a bound data source to match
        ' against.
        If Not IsNothing(cboLista.DataSource) Then cboLista.SelectedValue = NoNulos(vvvUsuLista)
        If Not IsNothing(cboOperador.DataSource) Then cboOperador.SelectedValue = NoNulos(vvvUsu)
        vMostrar = True
        For Each b As ToolStripSplitButton In {btnConfiguracionGeneral, btnColaboradores, btnImportaciones, btnListaT, btnComboAyuda} : b.Width = b.Owner.DisplayRectangle.Width : Next ' Mono draws a split button's arrow at its own Width but hit-tests it at the right edge of the strip that stretches it
        If NorviNor.CRM.DAO.DAOConfiguracion.MostrarVencidas() Then frmRobotAgenda.Show() : frmRobotAgenda.Hide() ' the tray robot that checks overdue actions (its Load hides it too soon to hold)
        WindowState = FormWindowState.Maximized
    End Sub

    ' Mono tests a click on a split button's arrow as if the button stood at the top of its strip: the lower ones open their list here
    Private Sub Desplegables_MouseUp(sender As Object, e As MouseEventArgs) Handles btnConfiguracionGeneral.MouseUp, btnColaboradores.MouseUp, btnImportaciones.MouseUp, btnListaT.MouseUp, btnComboAyuda.MouseUp
        ' sender is Object, so DropDownButtonBounds and ShowDropDown resolve late, at run time.
        ' The list opens only for a click at or right of the arrow's left edge that the arrow's
        ' bounds don't contain, which is where Mono misses it.
        If e.X >= sender.DropDownButtonBounds.X AndAlso Not sender.DropDownButtonBounds.Contains(e.Location) Then sender.ShowDropDown()
    End Sub

    Private Sub frmMenuEmpresa_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The same checks as Timer1_Tick run here, so the indicators are filled as soon as the
        ' form appears instead of after the first tick.
        HayInternet()
        CompruebaVencidas()
        CompruebaMsg()
        txtBuscar.Focus()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        HayInternet()
        CompruebaVencidas()
        CompruebaMsg()
    End Sub

    Private Sub HayInternet()
        ' The result goes into the shared vvvRedDisponible, and the warning label shows only while
        ' the network is down.
        vvvRedDisponible = My.Computer.Network.IsAvailable
        lblEstadoRed.Visible = Not vvvRedDisponible
    End Sub

    Private Sub CompruebaVencidas()
        ' The overdue count for the current user sets the button. Above 0 it shows the number in
        ' red; at 0 the text is cleared and btnAgenda's colour is borrowed so the button looks
        ' ordinary.
        Dim num As Long = NorviNor.CRM.DAO.DAOAcciones.ComprobarAccionesNumero(vvvUsu, False)
        btnVencidas.Text = If(num > 0, num.ToString, "")
        btnVencidas.BackColor = If(num > 0, Color.Red, btnAgenda.BackColor)
    End Sub

    Private Sub CompruebaMsg()
        ' The day is passed as yyyy.MM.dd text. The returned string is appended to "Chat", and any
        ' non-empty result turns the button green.
        Dim vnum As String = NorviNor.CRM.DAO.DAOMensajes.FindSinLeer(Now.ToString("yyyy.MM.dd"), vvvUsu)
        btnMsg.Text = "Chat" & vnum
        btnMsg.BackColor = If(vnum.Length > 0, Color.GreenYellow, btnAgenda.BackColor)
    End Sub

    Private Sub btnDetener_Click(sender As Object, e As EventArgs) Handles btnDetener.Click
        ' Both timers stop. btnVerActividad_Click refreshes the overdue count and starts them
        ' again.
        Timer1.Stop()
        Timer2.Stop()
    End Sub

    Private Sub btnVerActividad_Click(sender As Object, e As EventArgs) Handles btnVerActividad.Click
        CompruebaVencidas()
        Timer1.Start()
        Timer2.Start()
    End Sub
#End Region

#Region "BUSQUEDA"
    Private Sub btnBuscarN_Click(sender As Object, e As EventArgs) Handles btnBuscarN.Click
        ' An empty query makes CargarGrid read the search combos and text and call FindMulti.
        CargarGrid("")
    End Sub

    Private Sub txtBuscar_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBuscar.KeyDown
        ' SuppressKeyPress keeps Enter from reaching the text box, so only the search runs.
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True : CargarGrid("")
    End Sub

    Private Sub txtBuscar_GotFocus(sender As Object, e As EventArgs) Handles txtBuscar.GotFocus
        ' Selecting all lets the next typed search replace the previous text.
        txtBuscar.SelectAll()
    End Sub

    ''' <summary>The current row gives the contact the row buttons act on.</summary>
    Private Sub Lista_SelectionChanged(sender As Object, e As EventArgs) Handles Lista.SelectionChanged
        If IsNothing(Lista.CurrentRow) Then Exit Sub
        ' ContactoTipo is read only when that column exists, else "". BuscaTelefono's results have
        ' a Tipo column and no ContactoTipo, so after a phone search vContactotipo is "" and
        ' btnAbrir and btnAccion return without acting.
        vContactoID = NoNulosN(Lista.CurrentRow.Cells("ID").Value)
        vContactotipo = If(Lista.Columns.Contains("ContactoTipo"), NoNulos(Lista.CurrentRow.Cells("ContactoTipo").Value), "")
        For Each c As Control In New Control() {btnAbrir, btnAccion, btnMovimientos, btnEnviarEmail, btnEnvianUnSMS, cboCuestionarios, btnAddtoLW}
            c.Visible = True
        Next
    End Sub

    Private Sub Lista_DoubleClick(sender As Object, e As EventArgs) Handles Lista.DoubleClick
        btnAbrir.PerformClick()
    End Sub

    Private Sub btnAbrir_Click(sender As Object, e As EventArgs) Handles btnAbrir.Click
        ' Both an ID and a contact type are needed to open a card.
        If vContactoID = 0 Or vContactotipo = "" Then Exit Sub
        Dim C As New NorviNor.CRM.Contactos.Contactos
        C.AbrirContacto(vContactoID, vContactotipo, Application.ProductName)
    End Sub

    Private Sub btnAccion_Click(sender As Object, e As EventArgs) Handles btnAccion.Click
        If vContactoID = 0 Or vContactotipo = "" Then Exit Sub
        Dim oAccion As New NorviNor.CRM.Acciones.clsAccion
        ' When campaign default actions are configured (non-empty), the campaign-default variant
        ' creates the action; otherwise the plain one does.
        If vvvCampaingDefaultActions.Length > 0 Then
            oAccion.NuevaAccionCampaingDefault(vContactoID, vContactotipo, 0, 0, True, Application.ProductName, True)
        Else
            oAccion.NuevaAccion(vContactoID, vContactotipo, 0, 0, True, Application.ProductName, True)
        End If
    End Sub

    Private Sub EnviarEmail(vAplicacion As String, vCampana As String, vLista As String, vMotivo As String, vExt As String, vID As Long, vTipo As String, vNombre As String, vEmail As String, Optional vAsunto As String = "")
        ' Only the caller's values vary. Every other parameter of the library call is fixed here.
        NorviNor.CRM.MailSMS.EMAIL.EnviarEmail(vAplicacion, vCampana, vLista, vMotivo, vExt, vID, vTipo, vNombre, vEmail, vAsunto, "", "", "", False, "", True, "N", False, False)
    End Sub

    Private Sub EnviarSMS(vAplicacion As String, vNombre As String, vID As Long, vTipo As String, vTelefono As String)
        NorviNor.CRM.MailSMS.SMS.EnviarSMS(vAplicacion, vNombre, vID, vTipo, vTelefono, "", False, True)
    End Sub

    Private Function InsertInListWork(funcion As String, entidad As String, id As Long, campana As String, lista As String, colaborador As String) As String
        Return NorviNor.CRM.BC.BCContactos.InsertInListWork(funcion, entidad, id, campana, lista, colaborador)
    End Function
#End Region

#Region "CUADRO DE MANDO"
    Private Sub CargarListas()
        ' The lists shown belong to whatever campaign is selected when this runs.
        NorviNor.CRM.BC.Base.CargarListas(cboLista, NoNulos(cboCampana.SelectedValue))
    End Sub

    Private Sub CargarOperadores()
        NorviNor.CRM.BC.Base.CargarColaboradoresCampana(NoNulos(cboCampana.SelectedValue), cboOperador, False)
    End Sub

    ''' <summary>
    ''' Actions of the campaign (and of the list or operator when given) on the chosen day, or on
    ''' every day when lblTodaslasFechas is on: the total, those with a result, then one count per
    ''' result flag in the order of the panel's rows, and last the overdue ones (any day).
    ''' </summary>
    Private Function Indicadores(columna As String, valor As Object) As Long()
        ' Result column layout: 0 is all actions, 1 is those with a result, 2 to 9 are one per
        ' result flag in this loop's order, and 10 is the overdue count from the subquery.
        Dim sql As String = "select count(t0.Id), sum(case when isnull(t0.Resultado,'')<>'' then 1 else 0 end)"
        For Each f As String In {"Agenda", "Led", "Venta", "NOInteresa", "Robinson", "SINRespuesta", "ErrorNumero", "ErrorFax"}
            sql &= ", sum(case when isnull(t1." & f & ",0)<>0 then 1 else 0 end)"
        Next
        ' The overdue subquery has no date filter. It counts actions without a result dated up to
        ' now, so it covers any day. columna is concatenated into the SQL and is only ever "",
        ' "Lista" or "Operador" here.
        sql &= ", (select count(Id) from Acciones where Campana=@c" & If(columna = "", "", " and " & columna & "=@v") & " and isnull(Resultado,'')='' and Fecha<=@ahora)"
        sql &= " from Acciones t0 left join Resultados t1 on t0.Resultado=t1.Codigo where t0.Campana=@c"
        ' With no column, @v is still added below but the SQL never references it.
        If columna <> "" Then sql &= " and t0." & columna & "=@v"
        ' The range is half-open over one day: for a picker date of 5 March it keeps Fecha from
        ' 00:00 on the 5th up to, but not including, 00:00 on the 6th, so every time of day is
        ' counted.
        If lblTodaslasFechas.Tag <> "." Then sql &= " and t0.Fecha>=@desde and t0.Fecha<@hasta"
        ' Eleven slots, indices 0 to 10, stay 0 if no row is read. SUM gives NULL when no action
        ' matches, which is why each value goes through NoNulosN.
        Dim n(10) As Long
        Using cn As New SqlClient.SqlConnection(strConexion), cmd As New SqlClient.SqlCommand(sql, cn)
            cmd.Parameters.AddWithValue("@c", NoNulos(cboCampana.SelectedValue))
            cmd.Parameters.AddWithValue("@v", NoNulos(valor))
            cmd.Parameters.AddWithValue("@ahora", Now)
            cmd.Parameters.AddWithValue("@desde", Fecha.Value.Date)
            cmd.Parameters.AddWithValue("@hasta", Fecha.Value.Date.AddDays(1))
            cn.Open()
            Using r = cmd.ExecuteReader()
                If r.Read() Then
                    For i As Integer = 0 To 10
                        n(i) = NoNulosN(r(i))
                    Next
                End If
            End Using
        End Using
        Return n
    End Function

    ''' <summary>Row i of the panel: caption from its Tag (the list column shares the campaign's), bar over the actions, count beside it.</summary>
    Private Sub Pintar(n() As Long, rotulos() As Label, barras() As ProgressBar, valores() As Label)
        ' Panel row i shows n(i+1): row 0 is "with result", rows 1 to 8 are the flags. n(0) is
        ' only the bar maximum, and n(10) is shown by the callers.
        For i As Integer = 0 To 8
            ' A Nothing label leaves that caption unchanged, as MuestraDatosLista does for all
            ' nine rows.
            If Not IsNothing(rotulos(i)) Then rotulos(i).Text = rotulos(i).Tag
            If IsNothing(barras(i)) Then Continue For
            ' The maximum is at least 1, so a campaign with no actions still gives a valid bar.
            ' Each flag counts a subset of the actions, so the value never exceeds n(0): 12
            ' results out of 40 actions draws 12/40.
            barras(i).Maximum = Math.Max(n(0), 1)
            barras(i).Value = n(i + 1)
            valores(i).Text = n(i + 1).ToString
        Next
    End Sub

    Private Sub MuestraDatosCampana()
        If IsNothing(cboCampana.SelectedValue) Then Exit Sub
        ' An empty column means no extra filter, so the whole campaign is counted.
        Dim n() As Long = Indicadores("", "")
        Pintar(n, {lblP1, lblP2, lblP3, lblP4, lblP5, lblP6, lblP7, lblP8, lblP9}, {pb1, pb2, pb3, pb4, pb5, pb6, pb7, pb8, pb9}, {lblP11, lblP22, lblP33, lblP44, lblP55, lblP66, lblP77, lblP88, lblP99})
        ' Index 10 is the overdue count, which ignores the date choice.
        lblAVC.Text = lblAVC.Tag & " (" & n(10).ToString & ")"
    End Sub

    Private Sub MuestraDatosLista()
        If IsNothing(cboCampana.SelectedValue) OrElse IsNothing(cboLista.SelectedValue) Then Exit Sub
        Dim n() As Long = Indicadores("Lista", cboLista.SelectedValue)
        ' New Label(8) {} is nine Nothing entries, so no caption changes. Row 0 is passed as
        ' Nothing and drawn below on lblL1 and pbLista instead.
        Pintar(n, New Label(8) {}, {Nothing, pbL2, pbL3, pbL4, pbL5, pbL6, pbL7, pbL8, pbL9}, {Nothing, lblL22, lblL33, lblL44, lblL55, lblL66, lblL77, lblL88, lblL99})
        lblL1.Text = "(" & n(1).ToString & ")"
        ' The same minimum of 1 as in Pintar keeps the maximum valid when the list has no actions.
        pbLista.Maximum = Math.Max(n(0), 1)
        pbLista.Value = n(1)
    End Sub

    Private Sub MuestraDatosPosicion()
        If IsNothing(cboCampana.SelectedValue) OrElse IsNothing(cboOperador.SelectedValue) Then Exit Sub
        ' The same counts are filtered by the selected operator's code.
        Dim n() As Long = Indicadores("Operador", cboOperador.SelectedValue)
        Pintar(n, {lblR1, lblR2, lblR3, lblR4, lblR5, lblR6, lblR7, lblR8, lblR9}, {pbR1, pbR2, pbR3, pbR4, pbR5, pbR6, pbR7, pbR8, pbR9}, {lblR11, lblR22, lblR33, lblR44, lblR55, lblR66, lblR77, lblR88, lblR99})
        lblAVP.Text = lblAVP.Tag & " (" & n(10).ToString & ")"
    End Sub

    Private Sub Campanas_GetAutoClicks()
        NorviNor.CRM.DAO.DAOCampanas.Campanas_GetAutoClicks()
    End Sub
#End Region

#Region "AVISOS - AYUDA"
    Private Sub Comprobar(vAplicacion As String)
        NorviNor.CRM.Acciones.LlamadasAgendadas.Comprobar(vAplicacion)
    End Sub

    Private Sub VerVideos()
        NorviNor.CRM.Base.VerVideos()
    End Sub

    Private Sub Productividad(vAplicacion As String)
        Dim F As New frmProductividad
        F.Show()
    End Sub
#End Region

#Region "ABRIR"
    Private Sub btnEmpresas_Click(sender As Object, e As EventArgs) Handles btnEmpresas.Click
        NorviNor.CRM.Empresas.clsEmpresas.AbreEmpresas(0, Application.ProductName)
    End Sub

    Private Sub btnCampanas_Click(sender As Object, e As EventArgs) Handles btnCampanas.Click
        NorviNor.CRM.Empresas.clsEmpresas.AbreCampanas("", Application.ProductName)
    End Sub

    Private Sub mnuColFicha_Click(sender As Object, e As EventArgs) Handles btnColaboradores.ButtonClick, mnuColFicha.Click
        NorviNor.CRM.Cls.Colaboradores.Ficha.Abrir("", False, Application.ProductName)
    End Sub

    Private Sub mnuColLq_Click(sender As Object, e As EventArgs) Handles mnuColLq.Click
        NorviNor.CRM.Cls.Colaboradores.Ficha.Liquidar(Application.ProductName)
    End Sub

    Private Sub mnuColCuenta_Click(sender As Object, e As EventArgs) Handles mnuColCuenta.Click
        NorviNor.CRM.Cls.Colaboradores.Ficha.Cta(Application.ProductName)
    End Sub

    Private Sub mnuColIRPF_Click(sender As Object, e As EventArgs) Handles mnuColIRPF.Click
        NorviNor.CRM.Cls.Colaboradores.Ficha.IRPF(Application.ProductName)
    End Sub

    ''' <summary>Clientes, Potenciales and Contactos open the card of that kind at its first record.</summary>
    Private Sub btnCltes_Click(sender As Object, e As EventArgs) Handles btnCltes.Click, btnPotenciales.Click, btnContactos.Click
        Dim C As New NorviNor.CRM.Contactos.Contactos
        ' sender is compared by reference to pick the type code: C, P or T, the same codes
        ' CargarGrid uses for the entity filter. ID 0 means no particular record.
        C.AbrirContacto(0, If(sender Is btnCltes, "C", If(sender Is btnPotenciales, "P", "T")), Application.ProductName)
    End Sub

    Private Sub btnBuscadorAvanzado_Click(sender As Object, e As EventArgs) Handles btnBuscadorAvanzado.Click
        Dim F As New frmCltesBuscar
        ' The search form is told which form opened it by name.
        F.frmOrigen = Name
        F.Show()
    End Sub

    Private Sub btnListaTrabajo_Click(sender As Object, e As EventArgs) Handles btnListaTrabajo.Click, btnLista.Click
        NorviNor.CRM.Acciones.Lista.Abrir(Application.ProductName)
    End Sub

    Private Sub btnExportar_Click(sender As Object, e As EventArgs) Handles btnExportar.Click
        NorviNor.CRM.Importar.Exportar.ExportarActividad(Application.ProductName)
    End Sub

    Private Sub btnAgenda_Click(sender As Object, e As EventArgs) Handles btnAgenda.Click
        NorviNor.CRM.Agenda.cslAgenda.Abrir(vvvUsu, Application.ProductName, False)
    End Sub

    Private Sub btnEmailMasivo_Click(sender As Object, e As EventArgs) Handles btnEmailMasivo.Click
        Dim F As New frmMailMasivo
        F.Show()
    End Sub

    Private Sub btnSMS_Click(sender As Object, e As EventArgs) Handles btnSMS.Click
        ' The grid's selected rows are the recipients.
        Dim f As New frmSMS
        ' f.Grid goes through ComponerGrid before any row is added, since rows added by value need
        ' the grid's columns to exist.
        ComponerGrid(f.Grid)
        For Each r As DataGridViewRow In Lista.SelectedRows
            ' Each selected row's bound DataRowView supplies ID, type ("" when there is no
            ' ContactoTipo column), Nombre and Móvil, in that order.
            f.Grid.Rows.Add(r.DataBoundItem("ID"), If(Lista.Columns.Contains("ContactoTipo"), r.DataBoundItem("ContactoTipo"), ""), r.DataBoundItem("Nombre"), r.DataBoundItem("Móvil"))
        Next
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        f.ShowDialog()
        f.Dispose()
    End Sub

    Private Sub ConfigurarSMS_Click(sender As Object, e As EventArgs) Handles ConfigurarSMS.Click
        NorviNor.CRM.MailSMS.SMS.Configurar(Application.ProductName)
    End Sub

    Private Sub btnInformes_Click(sender As Object, e As EventArgs) Handles btnInformes.Click
        Dim F As New frmInformes
        F.Show()
    End Sub

    Private Sub btnConfiguracion_Click(sender As Object, e As EventArgs) Handles btnConfiguracion.Click
        NorviNor.CRM.Base.Configuracion(Application.ProductName)
    End Sub
#End Region

#Region "MANTENIMIENTOS"
    Private Sub Cargarmantenimiento(tabla As String)
        Dim M As New NorviNor.CRM.Mantenimientos.clsMantenimientos
        M.Mantenimiento(tabla, Application.ProductName)
    End Sub

    Private Sub Cargarmantenimiento3C(tabla As String)
        Dim M As New NorviNor.CRM.Mantenimientos.clsMantenimientos
        M.Mantenimiento3C(tabla, Application.ProductName, "")
    End Sub

    ''' <summary>Each item of Archivos edits the table its caption names.</summary>
    Private Sub Tablas_Click(sender As Object, e As EventArgs) Handles FormasDePago.Click, Perfiles.Click, TiposDeVias.Click, CodigosPostales.Click, Provincias.Click, Paises.Click, TiposIVAToolStripMenuItem.Click,
            ListasDeTrabajo.Click, AccionesTipos.Click, MotivosArtículos.Click, Resultados.Click, ExpedientesCuestionarios.Click, Tratamientos.Click, C1Actividades.Click, C2Origenes.Click, C3Tipos.Click, C4Zonas.Click,
            Cargos.Click, Relaciones.Click, Departamentos.Click, Situaciones.Click, TiposC.Click, TiposGD.Click, SituacionContacto.Click, Centralitas.Click, Manuales.Click, Videos.Click, TiposComision.Click,
            sysCaptions.Click, SysMSG.Click, SysTab.Click
        ' sender.Name is resolved late. Items whose name differs from their table are mapped here,
        ' ExpedientesCuestionarios opens the questionnaire configurator, and every other item
        ' passes its own name as the table, for example Provincias edits "Provincias".
        Select Case sender.Name
            Case "FormasDePago" : Cargarmantenimiento("TiposFP")
            Case "TiposDeVias" : Cargarmantenimiento("TiposVia")
            Case "CodigosPostales" : Cargarmantenimiento("CPostales")
            Case "TiposIVAToolStripMenuItem" : Cargarmantenimiento("TiposIva")
            Case "ListasDeTrabajo" : Cargarmantenimiento("ListasT")
            Case "AccionesTipos" : Cargarmantenimiento("AccionesTipo")
            Case "MotivosArtículos" : Cargarmantenimiento("Motivos")
            Case "ExpedientesCuestionarios" : NorviNor.CRM.Cuestionarios.clsCuestionarios.Configurador(Application.ProductName)
            Case "C1Actividades" : Cargarmantenimiento("Actividades")
            Case "C2Origenes" : Cargarmantenimiento("Origenes")
            Case "C3Tipos" : Cargarmantenimiento("TiposCltes")
            Case "C4Zonas" : Cargarmantenimiento("Zonas")
            Case "Departamentos" : Cargarmantenimiento("Dptos")
            Case "SituacionContacto" : Cargarmantenimiento("TiposEC")
            Case "SysMSG" : Cargarmantenimiento("sysMsg")
            Case "SysTab" : Cargarmantenimiento("sysTab")
            Case Else : Cargarmantenimiento(sender.Name)
        End Select
    End Sub
#End Region

End Class

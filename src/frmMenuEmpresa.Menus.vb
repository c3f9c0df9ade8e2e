' Handlers for the main company menu form. Most buttons simply open another form or a maintenance
' screen keyed by a table name. One group drives a dashboard panel (Panel2): the Tag of btnCuadro
' holds "." while the dashboard is open, and the flag vMostrar can hold off refreshes.
' MostrarDatos refreshes it by calling EstadoLista, then MuestraDatosLista, then
' MuestraDatosPosicion. Contact actions work on vContactoID, vContactotipo and the current row of
' the Lista grid. Two batch jobs write to LISTATRABAJO: one copies outcome flags from acciones,
' the other inserts the selected grid contacts into a work list.
Imports System.Math
Imports System.Windows.Forms

Imports NorviNor.CRM.BC
Imports NorviNor.CRM.DAO
Imports NorviNor.CRM.WEB
Imports NorviNor.CRM.Campanas
Imports NorviNor.CRM.Lugares
Imports NorviNor.CRM.Sistema
Imports NorviNor.CRM.Acciones
Imports NorviNor.CRM.Impresion
Imports NorviNor.CRM.Mantenimientos
Imports NorviNor.CRM.Importar

Imports EntityFramework.bgrBRSistemas


Imports Microsoft.VisualBasic.Strings

Partial Public Class frmMenuEmpresa
    Inherits Form

#Region "MENU OTROS"


    ''' <summary>
    ''' Each click creates and shows a new, non-modal frmPanelEstado, so several status panels can
    ''' be open at once.
    ''' </summary>
    Private Sub btnPanel_Click(sender As Object, e As EventArgs) Handles btnPanel.Click

        Dim F As New frmPanelEstado
        F.Show()

    End Sub

    Private Sub btnGrabaciones_Click(sender As Object, e As EventArgs) Handles btnGrabaciones.Click

        Dim F As New frmGrabaciones
        F.Show()

    End Sub

#End Region
#Region "CUESTIONARIOS"

    ''' <summary>
    ''' Returns silently unless all of these hold: the grid exists and has a current row, a contact
    ''' is chosen (nonzero ID and non-empty type), and a questionnaire is selected. Only then is the
    ''' questionnaire opened for that contact.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles btnCuestionarios.Click

        If IsNothing(Lista) Then Exit Sub
        If IsNothing(Lista.CurrentRow) Then Exit Sub

        If vContactoID = 0 Then Exit Sub
        If vContactotipo = "" Then Exit Sub

        If cboCuestionarios.SelectedIndex < 0 Then Exit Sub


        Dim C As New NorviNor.CRM.Cuestionarios.clsCuestionarios

        C.AbrirCuestionario("", cboCuestionarios.SelectedValue, vContactoID, vContactotipo, 0, Application.ProductName)

        C = Nothing


    End Sub
#End Region
#Region "LISTAS"

    ''' <summary>
    ''' Moves focus back to the search box, so the user can type straight after changing the level.
    ''' </summary>
    Private Sub cboNivel_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboNivel.SelectedIndexChanged

        txtBuscar.Focus()

    End Sub


#End Region
#Region "CONTACTOS"

    ''' <summary>
    ''' Needs a chosen contact; its ID and type are set on frmHistorico before Show() so the history
    ''' form has them.
    ''' </summary>
    Private Sub btnMovimientos_Click(sender As Object, e As EventArgs) Handles btnMovimientos.Click

        If vContactoID = 0 Then Exit Sub
        If vContactotipo = "" Then Exit Sub

        Dim F As New frmHistorico

        F.ContactoID = vContactoID
        F.ContactoTipo = vContactotipo
        F.Show()


    End Sub

    ''' <summary>
    ''' The e-mail goes out only when CompruebaEmail accepts the row's Email value. The trailing
    ''' comma in the call leaves the last optional argument omitted.
    ''' </summary>
    Private Sub btnEnviarEmail_Click(sender As Object, e As EventArgs) Handles btnEnviarEmail.Click

        If vContactoID = 0 Then Exit Sub
        If vContactotipo = "" Then Exit Sub

        If IsNothing(Lista) Then Exit Sub
        If IsNothing(Lista.CurrentRow) Then Exit Sub

        ' DataBoundItem is indexed by column name, so the grid's bound data must expose Email and
        ' Nombre.
        If CompruebaEmail(Lista.CurrentRow.DataBoundItem("Email")) = True Then
            EnviarEmail(Application.ProductName, vvvUsuCampana, vvvUsuLista, "", vvvUsuExt,
                        vContactoID, vContactotipo,
                        Lista.CurrentRow.DataBoundItem("Nombre"),
                        Lista.CurrentRow.DataBoundItem("Email"),)
        End If

    End Sub


    ''' <summary>
    ''' Checks only the grid and its current row, not the contact fields. The SMS is attempted only
    ''' when the row's Móvil value, passed through NoNulos, is not an empty string.
    ''' </summary>
    Private Sub btnEnvianUnSMS_Click(sender As Object, e As EventArgs) Handles btnEnvianUnSMS.Click

        If IsNothing(Lista) Then Exit Sub
        If IsNothing(Lista.CurrentRow) Then Exit Sub

        If NoNulos(Lista.CurrentRow.DataBoundItem("Móvil")) <> "" Then

            EnviarSMS(Application.ProductName,
                      Lista.CurrentRow.DataBoundItem("Nombre"),
                      vContactoID, vContactotipo,
                      Lista.CurrentRow.DataBoundItem("Móvil"))

        End If


    End Sub

    ''' <summary>
    ''' Toggles the label on or off. Tag "." with a pale green background means on; an empty Tag
    ''' with white means off. For example, the first click on a label with an empty Tag sets "." and
    ''' turns it green. The refresh after it does nothing unless the dashboard is open.
    ''' </summary>
    Private Sub lblTodaslasFechas_Click(sender As Object, e As EventArgs) Handles lblTodaslasFechas.Click

        If sender.tag = "." Then
            sender.tag = ""
            sender.backcolor = Color.White
        Else
            sender.tag = "."
            sender.backcolor = Color.PaleGreen
        End If
        MostrarDatos()

    End Sub

    ''' <summary>
    ''' vMostrar is cleared while lists and operators reload, so any MostrarDatos call made during
    ''' the reload returns at once. After the reload the flag is restored and the dashboard is
    ''' refreshed once, only if it is open.
    ''' </summary>
    Private Sub cboCampana_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCampana.SelectedIndexChanged
        vMostrar = False
        CargarListas()
        CargarOperadores()

        vMostrar = True

        If btnCuadro.Tag = "." Then MostrarDatos()

    End Sub

    ''' <summary>
    ''' A list change refreshes only the list figures, and only while the dashboard is open.
    ''' </summary>
    Private Sub cboLista_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLista.SelectedIndexChanged
        If btnCuadro.Tag = "." Then MuestraDatosLista()


    End Sub

    ''' <summary>
    ''' Hides the per-contact actions and the questionnaire selector; called when the dashboard
    ''' replaces the contact view.
    ''' </summary>
    Private Sub OcultarBotones()

        btnAbrir.Visible = False
        btnAccion.Visible = False
        btnMovimientos.Visible = False
        btnEnvianUnSMS.Visible = False
        btnEnviarEmail.Visible = False
        btnCuestionarios.Visible = False

        cboCuestionarios.Visible = False

    End Sub

    ''' <summary>
    ''' Browser emulation is set before navigating. A new Guid in the query string makes every
    ''' request's address distinct, so a cached copy of the page is not reused. The web panel is
    ''' then shown on top.
    ''' </summary>
    Private Sub MostrarWeb()

        WBEmulator.SetBrowserEmulationVersion()

        Dim web As String = String.Format("https://newsletter-host.example/NewsLetters/news.html?Guid={0}", Guid.NewGuid())
        WB.Navigate(web, False)

        Panel1.Visible = True
        Panel1.BringToFront()

    End Sub

    ''' <summary>
    ''' The Tag of btnCuadro is the dashboard state that MostrarDatos and the combo handlers test.
    ''' When it is ".", this click closes the dashboard and returns to Panel1. Otherwise it opens
    ''' the dashboard.
    ''' </summary>
    Private Sub btnCuadro_Click(sender As Object, e As EventArgs) Handles btnCuadro.Click

        If btnCuadro.Tag = "." Then
            Panel2.Visible = False
            pbCam.Visible = False
            pbLista.Visible = False

            Panel1.Visible = True
            Panel1.BringToFront()
            btnCuadro.Tag = ""
        Else

            btnAddtoLW.Visible = False

            ' Must be set before MostrarDatos below, which exits unless this Tag is ".".
            btnCuadro.Tag = "."

            OcultarBotones()

            pbCam.Visible = True
            pbLista.Visible = True
            Panel2.Visible = True

            Panel2.BringToFront()

            Lista.Visible = False

            ' Lets the newly shown panel and the hidden grid repaint before the refresh.
            Application.DoEvents()

            MostrarDatos()

        End If
    End Sub

    Private Sub Fecha_ValueChanged(sender As Object, e As EventArgs) Handles Fecha.ValueChanged
        MostrarDatos()
    End Sub

    ''' <summary>
    ''' Shared refresh entry point. It does nothing while a reload has vMostrar off or while the
    ''' dashboard is closed; otherwise it updates the state, the list figures and the position
    ''' figures, in that order.
    ''' </summary>
    Private Sub MostrarDatos()

        If vMostrar = False Then Exit Sub
        If btnCuadro.Tag <> "." Then Exit Sub


        EstadoLista()

        MuestraDatosLista()
        MuestraDatosPosicion()
    End Sub

    ''' <summary>
    ''' An operator change refreshes only the position figures, and only while the dashboard is
    ''' open.
    ''' </summary>
    Private Sub cboOperador_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboOperador.SelectedIndexChanged
        If btnCuadro.Tag = "." Then MuestraDatosPosicion()

    End Sub
#End Region
#Region "MAINS"
    ''' <summary>
    ''' All numbered picture boxes share this one handler, and each opens a new status panel.
    ''' </summary>
    Private Sub pb1_Click(sender As Object, e As EventArgs) Handles pb1.Click, pb9.Click, pb8.Click, pb7.Click, pb6.Click, pb5.Click, pb4.Click, pb3.Click, pb2.Click, pbR4.Click, pbR9.Click, pbR8.Click, pbR7.Click, pbR6.Click, pbR5.Click, pbR3.Click, pbR2.Click, pbR1.Click
        Dim F As New frmPanelEstado
        F.Show()
    End Sub

    ''' <summary>
    ''' Same behaviour for the numbered and summary labels.
    ''' </summary>
    Private Sub lblAVC_Click(sender As Object, e As EventArgs) Handles lblP4.Click, lblP3.Click, lblP2.Click, lblP1.Click, lblP5.Click, lblP8.Click, lblP6.Click, lblP7.Click, lblAVP.Click, lblAVC.Click, lblR4.Click, lblR1.Click, lblR2.Click, lblR3.Click, lblR8.Click, lblR7.Click, lblR6.Click, lblR5.Click
        Dim F As New frmPanelEstado
        F.Show()
    End Sub


    ''' <summary>
    ''' Opens the link's text through clsCallaRiaWeb, together with vvvWeb and this form's name.
    ''' </summary>
    Private Sub linkNorvinor_Click(sender As Object, e As EventArgs) Handles linkNorvinor.Click

        Dim W As New clsCallaRiaWeb

        W.Mostrar(linkNorvinor.Text, vvvWeb, False, Me.Name)

    End Sub
    ''' <summary>
    ''' Clicking the network status label runs the HayInternet check again.
    ''' </summary>
    Private Sub lblEstadoRed_Click(sender As Object, e As EventArgs) Handles lblEstadoRed.Click

        HayInternet()

    End Sub

#End Region

#Region "COMISIONES"
    Private Sub btnProductividad_Click_1(sender As Object, e As EventArgs) Handles btnProductividad.Click
        Productividad(Application.ProductName)
    End Sub
#End Region


    Private Sub btnMasInfo_Click(sender As Object, e As EventArgs) Handles btnMasInfo.Click

        Dim F As New frmPanel

        F.Show()

    End Sub

#Region "MANTENIMIENTOS"
    Private Sub btnTiposBloqueos_Click(sender As Object, e As EventArgs) Handles btnTiposBloqueos.Click
        Cargarmantenimiento3C("TiposBloqueos")
    End Sub

    Private Sub btnMotivosNA_Click(sender As Object, e As EventArgs) Handles btnMotivosNA.Click
        Cargarmantenimiento3C("MotivosNA")
    End Sub


#End Region

    ''' <summary>
    ''' Each tick swaps the text colour of btnVencidas between white and red, which makes it blink.
    ''' The timer runs only while the form is visible.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick

        If btnVencidas.ForeColor = Color.White Then
            btnVencidas.ForeColor = Color.Red
        Else
            btnVencidas.ForeColor = Color.White
        End If

    End Sub

    ''' <summary>
    ''' FlagMostrarVencidas is True only for the duration of the two checks, so they show the
    ''' notice; it is reset afterwards.
    ''' </summary>
    Private Sub btnVencidas_Click(sender As Object, e As EventArgs) Handles btnVencidas.Click

        FlagMostrarVencidas = True   '------ PARA MOSTRAR EL CARTEL

        Comprobar(Application.ProductName)

        CompruebaVencidas()


        FlagMostrarVencidas = False

    End Sub


    ''' <summary>
    ''' A vvvTipoCarroCompra of 2 opens frmEditorPedidos2; any other value opens frmEditorPedidos.
    ''' </summary>
    Private Sub btnEditorPedidos_Click(sender As Object, e As EventArgs) Handles btnEditorPedidos.Click
        If vvvTipoCarroCompra = 2 Then
            Dim F As New frmEditorPedidos2
            F.Show()
        Else
            Dim F As New frmEditorPedidos
            F.Show()
        End If
    End Sub


    ''' <summary>
    ''' Batch job run after confirmation. It reads every action that has at least one outcome flag
    ''' set, oldest first, and writes those flags onto the matching LISTATRABAJO row, marking that
    ''' row Contactado=1.
    ''' </summary>
    Private Sub btnActListas_Click(sender As Object, e As EventArgs) Handles btnActListas.Click

        If MsgBox("¿ Seguro ?", vbQuestion + vbYesNo) = vbNo Then Exit Sub

        Dim Sql As String
        Dim D As New DataTable
        Dim i As Long
        Dim ID As Long

        ' The left join keeps actions whose resultado has no match in resultados, and ISNULL
        ' treats missing flags as 0.
        Sql = "select * from acciones t0 left join resultados t1 on t0.resultado=t1.codigo "
        Sql = Sql & " where 1=1 "

        Sql = Sql & " AND (ISNULL(t0.VENTA,0)<>0 "
        Sql = Sql & " OR ISNULL(t0.led,0)<>0 "
        Sql = Sql & " OR ISNULL(SINRespuesta,0)<>0 "
        Sql = Sql & " OR ISNULL(NOInteresa,0)<>0 "
        Sql = Sql & " OR ISNULL(Robinson,0)<>0 "
        Sql = Sql & " OR ISNULL(Agenda,0)<>0 "
        Sql = Sql & " OR ISNULL(Cierra,0)<>0 "
        Sql = Sql & " OR ISNULL(ErrorFax,0)<>0 "
        Sql = Sql & " OR ISNULL(ErrorNumero,0)<>0) "

        Sql = Sql & " order by fecha "

        D = ObtenerDatos(Sql)

        If D.Rows.Count > 0 Then

            ' The progress range 0 to Count-1 matches the loop index passed to Avance.
            frmProgreso.Inicializar(0, D.Rows.Count - 1)

            For i = 0 To D.Rows.Count - 1

                ID = NoNulosN(D.Rows(i)("IDLista"))

                Sql = "UPDATE LISTATRABAJO SET "

                Sql = Sql & "Contactado=1"
                ' Each flag goes through NoNulosBool, then Convert.ToInt32 and fsqEntero. For
                ' example, a True NOInteresa becomes ",NoInteresa=1" and a False one becomes
                ' ",NoInteresa=0".
                Sql = Sql & ",NoInteresa=" & fsqEntero(Convert.ToInt32(NoNulosBool(D.Rows(i)("NOInteresa"))))
                Sql = Sql & ",SinRespuesta=" & fsqEntero(Convert.ToInt32(NoNulosBool(D.Rows(i)("SINRespuesta"))))
                Sql = Sql & ",Robinson=" & fsqEntero(Convert.ToInt32(NoNulosBool(D.Rows(i)("Robinson"))))
                Sql = Sql & ",Agenda=" & fsqEntero(Convert.ToInt32(NoNulosBool(D.Rows(i)("Agenda"))))
                ' Venta and Led are read from the Venta1 and Led1 columns of the result.
                Sql = Sql & ",Venta=" & fsqEntero(Convert.ToInt32(NoNulosBool(D.Rows(i)("Venta1"))))
                Sql = Sql & ",Led=" & fsqEntero(Convert.ToInt32(NoNulosBool(D.Rows(i)("Led1"))))

                Sql = Sql & ",ErrorFax=" & fsqEntero(Convert.ToInt32(NoNulosBool(D.Rows(i)("ErrorFax"))))
                Sql = Sql & ",ErrorNumero=" & fsqEntero(Convert.ToInt32(NoNulosBool(D.Rows(i)("ErrorNumero"))))
                ' LISTATRABAJO.Cerrado takes the value of the Cierra column.
                Sql = Sql & ",Cerrado=" & fsqEntero(Convert.ToInt32(NoNulosBool(D.Rows(i)("Cierra"))))

                Sql = Sql & " WHERE "

                ' A nonzero IDLista targets the work-list row directly by ID. When it is zero, the
                ' row is matched by campaign, list, contact ID and contact type.
                If ID <> 0 Then

                    Sql = Sql & " ID=" & ID.ToString

                Else
                    '---------------------------------------PARA LAS DE ANTES
                    Sql = Sql & " Campana=" & preTexto(D.Rows(i)("Campana"))
                    Sql = Sql & " and Lista=" & preTexto(D.Rows(i)("Lista"))
                    Sql = Sql & " and ContactoID=" & NoNulosN(D.Rows(i)("ContactoID")).ToString
                    Sql = Sql & " and ContactoTipo=" & preTexto(D.Rows(i)("ContactoTipo"))

                End If

                ' Each update runs straight away. Because rows come ordered by fecha, a later
                ' action on the same work-list row overwrites the flags set by an earlier one.
                EjecutaBD(Sql)

                frmProgreso.Avance(i)

            Next

            ' Closing the progress form and the final message happen only when rows were found;
            ' with no rows the job ends silently.
            frmProgreso.Close()

            MsgBox("Proceso Terminado")

        End If


    End Sub
#Region "SELECCIONAR"
    ''' <summary>
    ''' Copies the selected operator, campaign and list into the global values, using "" when a
    ''' combo has no selection. It saves them with SaveSetting under the "Printer" section and then
    ''' calls Campanas_GetAutoClicks.
    ''' </summary>
    Private Sub btnSelecccionar_Click(sender As Object, e As EventArgs) Handles btnSelecccionar.Click

        vvvUsu = IIf(Not IsNothing(cboOperador.SelectedValue), cboOperador.SelectedValue, "")
        vvvUsuCampana = IIf(Not IsNothing(cboCampana.SelectedValue), cboCampana.SelectedValue, "")
        vvvUsuLista = IIf(Not IsNothing(cboLista.SelectedValue), cboLista.SelectedValue, "")

        SaveSetting(vvvAplicacion, "Printer", "User", vvvUsu)
        SaveSetting(vvvAplicacion, "Printer", "Campaña", vvvUsuCampana)
        SaveSetting(vvvAplicacion, "Printer", "Lista", vvvUsuLista)

        Campanas_GetAutoClicks()

    End Sub

    ''' <summary>
    ''' The questionnaire button shows only while a questionnaire is selected and the form is
    ''' visible.
    ''' </summary>
    Private Sub cboCuestionarios_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCuestionarios.SelectedIndexChanged

        If cboCuestionarios.SelectedIndex >= 0 And Me.Visible Then
            btnCuestionarios.Visible = True
        Else
            btnCuestionarios.Visible = False
        End If


    End Sub


#End Region
#Region "AZURE"
    ''' <summary>
    ''' Opens the generic maintenance screen for the SMSConfigWS table.
    ''' </summary>
    Private Sub ConfigurarSMSWS_Click(sender As Object, e As EventArgs) Handles ConfigurarSMSWS.Click
        Cargarmantenimiento("SMSConfigWS")
    End Sub


    Private Sub btnSMSEsendexConfigTest_Click(sender As Object, e As EventArgs) Handles btnSMSEsendexConfigTest.Click
        frmSMSEsendexTest.Show()
    End Sub


    Private Sub btnServicioEmails_Click(sender As Object, e As EventArgs) Handles btnServicioEmails.Click
        frmEmailsIntegracion.Show()
    End Sub

#End Region
#Region "IMPORTAR"

    ''' <summary>
    ''' Runs the Excel import through clsImportar, passing the product name.
    ''' </summary>
    Private Sub btnImportar_Click_1(sender As Object, e As EventArgs) Handles btnImportar.Click

        Dim I As New clsImportar

        I.ImportarExcell(Application.ProductName)

    End Sub


    Private Sub btnPruebasWSBGR_Click(sender As Object, e As EventArgs) Handles btnPruebasWSBGR.Click
        frmPruebaServicios.Show()
    End Sub

    Private Sub btnImportarArt_Click(sender As Object, e As EventArgs) Handles btnImportarArt.Click
        frmImportTeleventa.Show()
    End Sub


#End Region
#Region "CATEGORIAS-PRIORIDADES-ETIQUETAS"

    ''' <summary>
    ''' Opens the column maintenance for Categorias. Prioridades, Etiquetas and Lotes follow the
    ''' same pattern, each with its own table name.
    ''' </summary>
    Private Sub btnCategorias_Click(sender As Object, e As EventArgs) Handles btnCategorias.Click

        Dim M As New clsMantenimientos

        Dim F As String = M.MantenimientoCol("Categorias", Application.ProductName)

    End Sub

    Private Sub btnPrioridades_Click(sender As Object, e As EventArgs) Handles btnPrioridades.Click

        Dim M As New clsMantenimientos

        Dim F As String = M.MantenimientoCol("Prioridades", Application.ProductName)

    End Sub

    Private Sub btnEtiquetas_Click(sender As Object, e As EventArgs) Handles btnEtiquetas.Click

        Dim M As New clsMantenimientos

        Dim F As String = M.MantenimientoCol("Etiquetas", Application.ProductName)

    End Sub

#End Region
#Region "OTROS FACTURACION-RUTAS"
    ''' <summary>
    ''' Route definitions are edited in the three-column maintenance screen; btnModificarRutas opens
    ''' frmRutas instead.
    ''' </summary>
    Private Sub btnRutas_Click(sender As Object, e As EventArgs) Handles btnRutas.Click
        Cargarmantenimiento3C("Rutas")
    End Sub

    Private Sub btnModificarRutas_Click(sender As Object, e As EventArgs) Handles btnModificarRutas.Click
        frmRutas.Show()
    End Sub

    ''' <summary>
    ''' Wired to btnPlanificador; it opens the action planner.
    ''' </summary>
    Private Sub btnAgendarFestivos_Click(sender As Object, e As EventArgs) Handles btnPlanificador.Click

        frmPlanificadorAcciones.Show()

    End Sub


#End Region
#Region "PANELES OTROS"

    Private Sub PanelVentas_Click(sender As Object, e As EventArgs) Handles PanelVentas.Click
        Dim F As New frmPanelVentas

        F.Show()
    End Sub

    Private Sub PbtnPanelConcertaciones_Click(sender As Object, e As EventArgs) Handles PbtnPanelConcertaciones.Click
        Dim F As New frmPanelLEADs

        F.Show()
    End Sub


    Private Sub btnPipe_Click(sender As Object, e As EventArgs) Handles btnPipe.Click

        Dim F As New frmPanelPipe

        F.Show()

    End Sub

#End Region
#Region "CITISAT"
    Private Sub btnCallaRiaSAT_Click(sender As Object, e As EventArgs) Handles btnCallaRiaSAT.Click
        frmSATInicio.Show()
    End Sub


#End Region
#Region "INBOUND"
    Private Sub btnConfInbound_Click(sender As Object, e As EventArgs) Handles btnConfInbound.Click
        frmConfiguracionInbound.Show()
    End Sub

    ''' <summary>
    ''' Ties both timers to visibility: hiding the form stops them, showing it starts them again.
    ''' </summary>
    Private Sub frmMenuEmpresa_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Me.Visible = False Then
            Timer1.Stop()
            Timer2.Stop()
        Else
            Timer1.Start()
            Timer2.Start()
        End If
    End Sub
#End Region
#Region "TELETIENDA"
    ''' <summary>
    ''' Adds the grid rows the user selected to the work list for the campaign, list and operator
    ''' chosen in the combos. All three combos must have a value and the grid must have rows.
    ''' </summary>
    Private Sub btnAddtoLW_Click(sender As Object, e As EventArgs) Handles btnAddtoLW.Click

        Dim Mensaje As String

        ' These locals hide the same-named contact values used by other handlers, so the loop
        ' leaves those values untouched.
        Dim vContactoTipo As String
        Dim vContactoID As Long


        If IsNothing(Lista) Then Exit Sub
        If Lista.Rows.Count <= 0 Then Exit Sub

        If IsNothing(cboCampana.SelectedValue) Then Exit Sub
        If IsNothing(cboLista.SelectedValue) Then Exit Sub
        If IsNothing(cboOperador.SelectedValue) Then Exit Sub


        ' Argument {3} is vbCrLf, so campaign, list and operator each appear on their own line in
        ' the prompt.
        Mensaje = String.Format(vbCrLf & "Va a añadir los Contactos seleccionados a la {3}Campaña [{0}]{3}Lista de Trabajo [{1}]{3}Operador [{2}]{3}{3} ¿ Seguro ?",
                                                             cboCampana.Text, cboLista.Text, cboOperador.Text, vbCrLf)

        If MsgBox(Mensaje, vbQuestion + vbYesNo, "AÑADIR CONTACTOS A LISTA DE TRABAJO") = vbNo Then Exit Sub

        Dim Linea As String
        Dim Reg As Long = 0

        Progreso.Ver("", 0, Lista.Rows.Count, 0, True)

        For Each FILA As DataGridViewRow In Lista.Rows

            If FILA.Selected Then

                vContactoTipo = NoNulos(FILA.Cells("ContactoTipo").Value)
                vContactoID = NoNulosN(FILA.Cells("ID").Value)

                ' Only contact types C, P and T are inserted. Selected rows of any other type are
                ' skipped but still counted in Reg.
                If vContactoTipo = "C" Or vContactoTipo = "P" Or vContactoTipo = "T" Then

                    Linea = InsertInListWork("NL", vContactoTipo, vContactoID,
                                   cboCampana.SelectedValue, cboLista.SelectedValue, cboOperador.SelectedValue)

                    ' An InsertInListWork result starting with "KO" is shown as a warning, and the
                    ' loop then moves on to the next row.
                    If Linea.Substring(0, 2) = "KO" Then
                        Avisos.Exclamacion(Linea, "ERROR AÑADIENDO CONTACTOS A LISTA")
                    End If

                End If

                Reg += 1

                Progreso.Ver("Añadiendo", 0, Lista.Rows.Count, Reg, True)

                ' A Tag of "." on frmWait.btnDetener means the stop button was pressed; the loop
                ' ends after the current row.
                If frmWait.btnDetener.Tag = "." Then Exit For

            End If

        Next

        Progreso.Ocultar()

        Avisos.Info("Proceso Terminado", "AÑADIR CONTACTOS A LISTA")

        ' The summary reports Reg, the number of selected rows processed, together with the chosen
        ' campaign, list and operator.
        lblAyuda.Text = String.Format("Añadidos ({0}) registros  a la Campaña [{1}] Lista [{2}] Colaborador [{3}]", Reg,
                cboCampana.Text, cboLista.Text, cboOperador.Text)

    End Sub

#End Region
#Region "CREACION EDICION DE RUTAS"
    Private Sub btnRutasexcepciones_Click(sender As Object, e As EventArgs) Handles btnRutasexcepciones.Click

        frmExcepcionesRutas.Show()

    End Sub
#End Region
#Region "MANTENIMIENTOS"
    Private Sub btnLotes_Click(sender As Object, e As EventArgs) Handles btnLotes.Click

        Dim M As New clsMantenimientos

        Dim F As String = M.MantenimientoCol("Lotes", Application.ProductName)

    End Sub


    Private Sub btnEscalados_Click(sender As Object, e As EventArgs) Handles btnEscalados.Click

        frmEscalados.Show()

    End Sub

#End Region

    ''' <summary>
    ''' Opens a new totals panel on each click; the call and knowledge buttons below work the same
    ''' way with their own forms.
    ''' </summary>
    Private Sub btnPanelVentasTotales_Click(sender As Object, e As EventArgs) Handles btnPanelVentasTotales.Click

        Dim F As New frmPanelImportes

        F.Show()

    End Sub

    Private Sub btnLlamadasRecibidas_Click(sender As Object, e As EventArgs) Handles btnLlamadasRecibidas.Click

        Dim F As New frmPanelLlamadas

        F.Show()

    End Sub

    Private Sub btnConocimiento_Click(sender As Object, e As EventArgs) Handles btnConocimiento.Click

        Dim F As New frmKnowledge

        F.Show()

    End Sub
#Region "PRESCRIPTOR"
    ''' <summary>
    ''' Opens the three-column maintenance screen for Caracteristicas; the questionnaire field
    ''' definitions use the same screen with the key CUESTIONARIOS_P.
    ''' </summary>
    Private Sub BtnCaracteristicas_Click(sender As Object, e As EventArgs) Handles btnCaracteristicas.Click
        Cargarmantenimiento3C("Caracteristicas")
    End Sub

    Private Sub BtnDefinicionCamposCuestionarios_Click(sender As Object, e As EventArgs) Handles btnDefinicionCamposCuestionarios.Click
        Cargarmantenimiento3C("CUESTIONARIOS_P")
    End Sub


    ''' <summary>
    ''' Opens the generic maintenance screen for Oficinas.
    ''' </summary>
    Private Sub OficinasTiendas_Click(sender As Object, e As EventArgs) Handles OficinasTiendas.Click
        Dim Concepto As String = "Oficinas"
        Cargarmantenimiento(Concepto)
    End Sub

#End Region


    ''' <summary>
    ''' Shows the sales import form.
    ''' </summary>
    Private Sub btnImportarVentas_Click(sender As Object, e As EventArgs) Handles btnImportarVentas.Click

        frmImportarVentas.Show()

    End Sub
End Class

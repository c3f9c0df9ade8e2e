Partial Class frmAccionesDetalle
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.txtIBAN4 = New TextBox() : Me.txtIBAN4.Name = "txtIBAN4" : Me.cboFP = New ComboBox() : Me.cboFP.Name = "cboFP" : Me.txtIBAN3 = New TextBox() : Me.txtIBAN3.Name = "txtIBAN3"
        Me.txtIBAN2 = New TextBox() : Me.txtIBAN2.Name = "txtIBAN2" : Me.txtIBAN1 = New TextBox() : Me.txtIBAN1.Name = "txtIBAN1" : Me.Label16 = New Label() : Me.Label16.Name = "Label16"
        Me.txtTarjeta = New TextBox() : Me.txtTarjeta.Name = "txtTarjeta" : Me.Label3 = New Label() : Me.Label3.Name = "Label3" : Me.txtValidez = New MaskedTextBox() : Me.txtValidez.Name = "txtValidez"
        Me.cboArticulo = New ComboBox() : Me.cboArticulo.Name = "cboArticulo" : Me.cboTA = New ComboBox() : Me.cboTA.Name = "cboTA" : Me.cboResultado = New ComboBox() : Me.cboResultado.Name = "cboResultado"
        Me.numImporte = New MaskedTextBox() : Me.numImporte.Name = "numImporte" : Me.FechaAccion = New DateTimePicker() : Me.FechaAccion.Name = "FechaAccion" : Me.FechaPA = New DateTimePicker() : Me.FechaPA.Name = "FechaPA"
        Me.btnGrabaOperacion = New Button() : Me.btnGrabaOperacion.Name = "btnGrabaOperacion" : Me.txtNombre = New TextBox() : Me.txtNombre.Name = "txtNombre" : Me.txtDireccion = New TextBox() : Me.txtDireccion.Name = "txtDireccion"
        Me.txtCPostal = New TextBox() : Me.txtCPostal.Name = "txtCPostal" : Me.Label7 = New Label() : Me.Label7.Name = "Label7" : Me.txtPoblacion = New TextBox() : Me.txtPoblacion.Name = "txtPoblacion"
        Me.txtProvincia = New TextBox() : Me.txtProvincia.Name = "txtProvincia" : Me.txtCif = New TextBox() : Me.txtCif.Name = "txtCif" : Me.txtTelefono = New TextBox() : Me.txtTelefono.Name = "txtTelefono"
        Me.lblLlamadasDiaC = New Label() : Me.lblLlamadasDiaC.Name = "lblLlamadasDiaC" : Me.LLD = New Label() : Me.LLD.Name = "LLD" : Me.lblLlamadas = New Label() : Me.lblLlamadas.Name = "lblLlamadas"
        Me.lblMinutosCampana = New Label() : Me.lblMinutosCampana.Name = "lblMinutosCampana" : Me.lblTll = New Label() : Me.lblTll.Name = "lblTll" : Me.Label10 = New Label() : Me.Label10.Name = "Label10"
        Me.Label12 = New Label() : Me.Label12.Name = "Label12" : Me.Intento = New Label() : Me.Intento.Name = "Intento" : Me.Label13 = New Label() : Me.Label13.Name = "Label13"
        Me.Label14 = New Label() : Me.Label14.Name = "Label14" : Me.lblIntentos = New Label() : Me.lblIntentos.Name = "lblIntentos" : Me.cboTipoC = New ComboBox() : Me.cboTipoC.Name = "cboTipoC"
        Me.btnEnviarEmail = New Button() : Me.btnEnviarEmail.Name = "btnEnviarEmail" : Me.txtMail = New TextBox() : Me.txtMail.Name = "txtMail" : Me.btnSinRpta = New Button() : Me.btnSinRpta.Name = "btnSinRpta"
        Me.btnNoInteresa = New Button() : Me.btnNoInteresa.Name = "btnNoInteresa" : Me.btnRobinson = New Button() : Me.btnRobinson.Name = "btnRobinson" : Me.lblFP = New Label() : Me.lblFP.Name = "lblFP"
        Me.PanelFP = New Panel() : Me.PanelFP.Name = "PanelFP" : Me.Timer1 = New System.Windows.Forms.Timer(Me.components) : Me.btnLista = New Button() : Me.btnLista.Name = "btnLista"
        Me.btnManual = New Button() : Me.btnManual.Name = "btnManual" : Me.btnArgumentario = New Button() : Me.btnArgumentario.Name = "btnArgumentario" : Me.btnCuestionario = New Button() : Me.btnCuestionario.Name = "btnCuestionario"
        Me.btnLlamar = New Button() : Me.btnLlamar.Name = "btnLlamar" : Me.ToolTip1 = New ToolTip(Me.components) : Me.txtRefVenta = New TextBox() : Me.txtRefVenta.Name = "txtRefVenta"
        Me.txtMovil = New TextBox() : Me.txtMovil.Name = "txtMovil" : Me.txtTelefono2 = New TextBox() : Me.txtTelefono2.Name = "txtTelefono2" : Me.txtFax = New TextBox() : Me.txtFax.Name = "txtFax"
        Me.btnFax = New Button() : Me.btnFax.Name = "btnFax" : Me.btnMovil = New Button() : Me.btnMovil.Name = "btnMovil" : Me.btnEnviarSMS = New Button() : Me.btnEnviarSMS.Name = "btnEnviarSMS"
        Me.btnTel2 = New Button() : Me.btnTel2.Name = "btnTel2" : Me.PanelAviso = New Panel() : Me.PanelAviso.Name = "PanelAviso" : Me.PanelAccion = New Panel() : Me.PanelAccion.Name = "PanelAccion"
        Me.btnAccion = New Button() : Me.btnAccion.Name = "btnAccion" : Me.txtQAccion = New TextBox() : Me.txtQAccion.Name = "txtQAccion" : Me.btnResultado = New Button() : Me.btnResultado.Name = "btnResultado"
        Me.txtQArt = New TextBox() : Me.txtQArt.Name = "txtQArt" : Me.PanelOpciones = New Panel() : Me.PanelOpciones.Name = "PanelOpciones" : Me.chkLOPD = New CheckBox() : Me.chkLOPD.Name = "chkLOPD"
        Me.chkSMS = New CheckBox() : Me.chkSMS.Name = "chkSMS" : Me.chkEmails = New CheckBox() : Me.chkEmails.Name = "chkEmails" : Me.chkCorreo = New CheckBox() : Me.chkCorreo.Name = "chkCorreo"
        Me.btnImprimeLOPD = New Button() : Me.btnImprimeLOPD.Name = "btnImprimeLOPD" : Me.btnArticulo = New Button() : Me.btnArticulo.Name = "btnArticulo" : Me.opcFicha = New RadioButton() : Me.opcFicha.Name = "opcFicha"
        Me.opcLista = New RadioButton() : Me.opcLista.Name = "opcLista" : Me.PanelVenta = New Panel() : Me.PanelVenta.Name = "PanelVenta" : Me.Grid = New DataGridView() : Me.Grid.Name = "Grid"
        Me.Duracion = New MaskedTextBox() : Me.Duracion.Name = "Duracion" : Me.opcAccion = New RadioButton() : Me.opcAccion.Name = "opcAccion" : Me.btnMasCampo = New Button() : Me.btnMasCampo.Name = "btnMasCampo"
        Me.GridI = New DataGridView() : Me.GridI.Name = "GridI" : Me.GridC = New DataGridView() : Me.GridC.Name = "GridC" : Me.chkPDF = New CheckBox() : Me.chkPDF.Name = "chkPDF"
        Me.chkImprimir = New CheckBox() : Me.chkImprimir.Name = "chkImprimir" : Me.txtNumero = New TextBox() : Me.txtNumero.Name = "txtNumero" : Me.txtSr = New TextBox() : Me.txtSr.Name = "txtSr"
        Me.chkEnviar = New CheckBox() : Me.chkEnviar.Name = "chkEnviar" : Me.FechaP = New MaskedTextBox() : Me.FechaP.Name = "FechaP" : Me.Fecha = New MaskedTextBox() : Me.Fecha.Name = "Fecha"
        Me.btnNueva = New Button() : Me.btnNueva.Name = "btnNueva" : Me.chkEnviarSMS = New CheckBox() : Me.chkEnviarSMS.Name = "chkEnviarSMS" : Me.btnNuevo = New Button() : Me.btnNuevo.Name = "btnNuevo"
        Me.PanelCita = New Panel() : Me.PanelCita.Name = "PanelCita" : Me.GridA = New DataGridView() : Me.GridA.Name = "GridA" : Me.cboColaborador = New ComboBox() : Me.cboColaborador.Name = "cboColaborador"
        Me.btnOperador = New Button() : Me.btnOperador.Name = "btnOperador" : Me.Foto = New PictureBox() : Me.Foto.Name = "Foto" : Me.btnFichaCllte = New Button() : Me.btnFichaCllte.Name = "btnFichaCllte"
        Me.chkCalendar = New CheckBox() : Me.chkCalendar.Name = "chkCalendar" : Me.lblNota = New Label() : Me.lblNota.Name = "lblNota" : Me.PanelCampana = New Panel() : Me.PanelCampana.Name = "PanelCampana"
        Me.ImageList1 = New ImageList(Me.components) : Me.MenuC = New ContextMenuStrip(Me.components) : Me.MenuC.Name = "MenuC" : Me.MenuCEditar = New ToolStripMenuItem() : Me.MenuCEditar.Name = "MenuCEditar"
        Me.MenuCBorrar = New ToolStripMenuItem() : Me.MenuCBorrar.Name = "MenuCBorrar" : Me.cboCargo = New ComboBox() : Me.cboCargo.Name = "cboCargo" : Me.txtContacto = New TextBox() : Me.txtContacto.Name = "txtContacto"
        Me.Label9 = New Label() : Me.Label9.Name = "Label9" : Me.btnErrorNumero = New Button() : Me.btnErrorNumero.Name = "btnErrorNumero" : Me.btnErrorFax = New Button() : Me.btnErrorFax.Name = "btnErrorFax"
        Me.chkEmailContacto = New CheckBox() : Me.chkEmailContacto.Name = "chkEmailContacto" : Me.chkOutLook = New CheckBox() : Me.chkOutLook.Name = "chkOutLook" : Me.chkSMSContacto = New CheckBox() : Me.chkSMSContacto.Name = "chkSMSContacto"
        Me.chkFax = New CheckBox() : Me.chkFax.Name = "chkFax" : Me.lblCtaSI = New Label() : Me.lblCtaSI.Name = "lblCtaSI" : Me.lblCtaNO = New Label() : Me.lblCtaNO.Name = "lblCtaNO"
        Me.txtIBAN6 = New TextBox() : Me.txtIBAN6.Name = "txtIBAN6" : Me.txtIBAN5 = New TextBox() : Me.txtIBAN5.Name = "txtIBAN5" : Me.txtCCV = New TextBox() : Me.txtCCV.Name = "txtCCV"
        Me.Label18 = New Label() : Me.Label18.Name = "Label18" : Me.lblNOT = New Label() : Me.lblNOT.Name = "lblNOT" : Me.lblOKT = New Label() : Me.lblOKT.Name = "lblOKT"
        Me.Pestanas = New TabControl() : Me.Pestanas.Name = "Pestanas" : Me.tabNotas = New TabPage() : Me.tabNotas.Name = "tabNotas" : Me.tabVentas = New TabPage() : Me.tabVentas.Name = "tabVentas"
        Me.tabConcertacion = New TabPage() : Me.tabConcertacion.Name = "tabConcertacion" : Me.tabEncuesta = New TabPage() : Me.tabEncuesta.Name = "tabEncuesta" : Me.btnNA = New Button() : Me.btnNA.Name = "btnNA"
        Me.tabHistorico = New TabPage() : Me.tabHistorico.Name = "tabHistorico" : Me.tabProximas = New TabPage() : Me.tabProximas.Name = "tabProximas" : Me.txtNota = New RichTextBox() : Me.txtNota.Name = "txtNota"
        Me.btnMemo = New Button() : Me.btnMemo.Name = "btnMemo" : Me.GridH = New DataGridView() : Me.GridH.Name = "GridH" : Me.GridP = New DataGridView() : Me.GridP.Name = "GridP"
        Me.txtNotaC = New RichTextBox() : Me.txtNotaC.Name = "txtNotaC" : Me.lblCantP = New Label() : Me.lblCantP.Name = "lblCantP" : Me.lblDesPie = New Label() : Me.lblDesPie.Name = "lblDesPie"
        Me.lblImporteP = New Label() : Me.lblImporteP.Name = "lblImporteP" : Me.lblCTotalP = New Label() : Me.lblCTotalP.Name = "lblCTotalP" : Me.lblBonfT = New Label() : Me.lblBonfT.Name = "lblBonfT"
        Me.gridIVA = New DataGridView() : Me.gridIVA.Name = "gridIVA" : Me.txtNotaPedido = New TextBox() : Me.txtNotaPedido.Name = "txtNotaPedido" : Me.tabHV = New TabPage() : Me.tabHV.Name = "tabHV"
        Me.txtFiltroHV = New TextBox() : Me.txtFiltroHV.Name = "txtFiltroHV" : Me.btnBuscarHVentas = New Button() : Me.btnBuscarHVentas.Name = "btnBuscarHVentas" : Me.GridHV = New DataGridView() : Me.GridHV.Name = "GridHV"
        Me.tblHV = New TableLayoutPanel() : Me.tblHV.Name = "tblHV" : Me.btnLimpiarHV = New Button() : Me.btnLimpiarHV.Name = "btnLimpiarHV" : Me.cboNRHV = New ComboBox() : Me.cboNRHV.Name = "cboNRHV"
        Me.cboSrHV = New ComboBox() : Me.cboSrHV.Name = "cboSrHV" : Me.cboFecHV = New ComboBox() : Me.cboFecHV.Name = "cboFecHV" : Me.txtfiltroCodHV = New TextBox() : Me.txtfiltroCodHV.Name = "txtfiltroCodHV"
        Me.cboMayor = New ComboBox() : Me.cboMayor.Name = "cboMayor" : Me.txtMayor = New TextBox() : Me.txtMayor.Name = "txtMayor" : Me.Label17 = New Label() : Me.Label17.Name = "Label17"
        Me.txtfiltroMayor = New TextBox() : Me.txtfiltroMayor.Name = "txtfiltroMayor" : Me.panelBloqueo = New Panel() : Me.panelBloqueo.Name = "panelBloqueo" : Me.lblTBloqueo = New Label() : Me.lblTBloqueo.Name = "lblTBloqueo"
        Me.lblBloqueo = New Label() : Me.lblBloqueo.Name = "lblBloqueo" : Me.cboAno = New ComboBox() : Me.cboAno.Name = "cboAno" : Me.btnHVMeses = New Button() : Me.btnHVMeses.Name = "btnHVMeses"
        Me.btnVencidas = New Button() : Me.btnVencidas.Name = "btnVencidas" : Me.TimerVencidas = New System.Windows.Forms.Timer(Me.components) : Me.TimerParpadeo = New System.Windows.Forms.Timer(Me.components)
        Me.btnBuscarNIF = New Button() : Me.btnBuscarNIF.Name = "btnBuscarNIF" : Me.BtnBorrarNota = New Button() : Me.BtnBorrarNota.Name = "BtnBorrarNota" : Me.btnCIFProvisional = New Button() : Me.btnCIFProvisional.Name = "btnCIFProvisional"
        Me.Button3 = New Button() : Me.Button3.Name = "Button3" : Me.txtCampoLibre = New TextBox() : Me.txtCampoLibre.Name = "txtCampoLibre" : Me.txtNombrePropio = New TextBox() : Me.txtNombrePropio.Name = "txtNombrePropio"
        Me.txtTratamiento = New TextBox() : Me.txtTratamiento.Name = "txtTratamiento" : Me.lblOrigen = New Label() : Me.lblOrigen.Name = "lblOrigen" : Me.lblActividad = New Label() : Me.lblActividad.Name = "lblActividad"
        Me.lblZona = New Label() : Me.lblZona.Name = "lblZona" : Me.lblTipoClte = New Label() : Me.lblTipoClte.Name = "lblTipoClte" : Me.lblPrioridad = New Label() : Me.lblPrioridad.Name = "lblPrioridad"
        Me.lblCategoria = New Label() : Me.lblCategoria.Name = "lblCategoria" : Me.cboPrioridad = New ComboBox() : Me.cboPrioridad.Name = "cboPrioridad" : Me.cboCategoria = New ComboBox() : Me.cboCategoria.Name = "cboCategoria"
        Me.cboOrigen = New ComboBox() : Me.cboOrigen.Name = "cboOrigen" : Me.cboZona = New ComboBox() : Me.cboZona.Name = "cboZona" : Me.cboTipoClte = New ComboBox() : Me.cboTipoClte.Name = "cboTipoClte"
        Me.cboActividad = New ComboBox() : Me.cboActividad.Name = "cboActividad" : Me.PanelDetalleNotas = New TableLayoutPanel() : Me.PanelDetalleNotas.Name = "PanelDetalleNotas" : Me.lblSituacion = New Label() : Me.lblSituacion.Name = "lblSituacion"
        Me.cboSituacion = New ComboBox() : Me.cboSituacion.Name = "cboSituacion" : Me.cboEtiqueta = New ComboBox() : Me.cboEtiqueta.Name = "cboEtiqueta" : Me.Hasta2 = New MaskedTextBox() : Me.Hasta2.Name = "Hasta2"
        Me.Desde2 = New MaskedTextBox() : Me.Desde2.Name = "Desde2" : Me.Hasta = New MaskedTextBox() : Me.Hasta.Name = "Hasta" : Me.Desde = New MaskedTextBox() : Me.Desde.Name = "Desde"
        Me.btnClteWS = New Button() : Me.btnClteWS.Name = "btnClteWS" : Me.txtNemonico = New TextBox() : Me.txtNemonico.Name = "txtNemonico" : Me.txtAutorizacion = New TextBox() : Me.txtAutorizacion.Name = "txtAutorizacion"
        Me.Label21 = New Label() : Me.Label21.Name = "Label21" : Me.grpFechaPA = New GroupBox() : Me.grpFechaPA.Name = "grpFechaPA" : Me.FechaEnvio = New DateTimePicker() : Me.FechaEnvio.Name = "FechaEnvio"
        Me.tabFP = New TabControl() : Me.tabFP.Name = "tabFP" : Me.tabFPCTA = New TabPage() : Me.tabFPCTA.Name = "tabFPCTA" : Me.tabFPMAY = New TabPage() : Me.tabFPMAY.Name = "tabFPMAY"
        Me.tabFPTA = New TabPage() : Me.tabFPTA.Name = "tabFPTA" : Me.cboRutas = New ComboBox() : Me.cboRutas.Name = "cboRutas" : Me.GroupBox2 = New GroupBox() : Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox3 = New GroupBox() : Me.GroupBox3.Name = "GroupBox3" : Me.TabControl1 = New TabControl() : Me.TabControl1.Name = "TabControl1" : Me.TabPage1 = New TabPage() : Me.TabPage1.Name = "TabPage1"
        Me.GroupBox5 = New GroupBox() : Me.GroupBox5.Name = "GroupBox5" : Me.GroupBox4 = New GroupBox() : Me.GroupBox4.Name = "GroupBox4" : Me.TabPage2 = New TabPage() : Me.TabPage2.Name = "TabPage2"
        Me.lblAlternativa = New Label() : Me.lblAlternativa.Name = "lblAlternativa" : Me.lblPlanificado = New Label() : Me.lblPlanificado.Name = "lblPlanificado" : Me.Panel3 = New Panel() : Me.Panel3.Name = "Panel3"
        Me.Label2 = New Label() : Me.Label2.Name = "Label2" : Me.Label1 = New Label() : Me.Label1.Name = "Label1" : Me.Label19 = New Label() : Me.Label19.Name = "Label19"
        Me.lblTotalPedido = New Label() : Me.lblTotalPedido.Name = "lblTotalPedido" : Me.lblPortes = New Label() : Me.lblPortes.Name = "lblPortes" : Me.lblPlanif = New GroupBox() : Me.lblPlanif.Name = "lblPlanif"
        Me.txtPortes = New MaskedTextBox() : Me.txtPortes.Name = "txtPortes" : Me.Panel4 = New Panel() : Me.Panel4.Name = "Panel4" : Me.Label23 = New Label() : Me.Label23.Name = "Label23"
        Me.FecVacHasta = New MaskedTextBox() : Me.FecVacHasta.Name = "FecVacHasta" : Me.PanelVacDesde = New Panel() : Me.PanelVacDesde.Name = "PanelVacDesde" : Me.Label22 = New Label() : Me.Label22.Name = "Label22"
        Me.FecVacDesde = New MaskedTextBox() : Me.FecVacDesde.Name = "FecVacDesde" : Me.btnCerrarAviso = New Button() : Me.btnCerrarAviso.Name = "btnCerrarAviso" : Me.btnColgar = New Button() : Me.btnColgar.Name = "btnColgar"
        Me.btnVideo = New Button() : Me.btnVideo.Name = "btnVideo" : Me.PanelInbound = New Panel() : Me.PanelInbound.Name = "PanelInbound" : Me.btnInbound = New Button() : Me.btnInbound.Name = "btnInbound"
        Me.lblInbound = New Label() : Me.lblInbound.Name = "lblInbound" : Me.Button1 = New Button() : Me.Button1.Name = "Button1" : Me.btnPersonas = New Button() : Me.btnPersonas.Name = "btnPersonas"
        Me.PanelNota = New Panel() : Me.PanelNota.Name = "PanelNota" : Me.lblShowDetail = New Label() : Me.lblShowDetail.Name = "lblShowDetail" : Me.lblMenosDetalle = New Label() : Me.lblMenosDetalle.Name = "lblMenosDetalle"
        Me.PanelA = New Panel() : Me.PanelA.Name = "PanelA" : Me.btnCaracteristicas = New Button() : Me.btnCaracteristicas.Name = "btnCaracteristicas" : Me.txtSaldo = New TextBox() : Me.txtSaldo.Name = "txtSaldo"
        Me.lblSaldo = New Label() : Me.lblSaldo.Name = "lblSaldo" : Me.cboCuestionario = New ComboBox() : Me.cboCuestionario.Name = "cboCuestionario" : Me.Ayuda = New Label() : Me.Ayuda.Name = "Ayuda"
        Me.cboTienda = New ComboBox() : Me.cboTienda.Name = "cboTienda" : Me.btnEmailaTienda = New Button() : Me.btnEmailaTienda.Name = "btnEmailaTienda" : Me.lblPhone = New Label() : Me.lblPhone.Name = "lblPhone"
        Me.tabDeuda = New TabPage() : Me.tabDeuda.Name = "tabDeuda" : Me.lblMoroso = New Label() : Me.lblMoroso.Name = "lblMoroso" : Me.btnConsultarDeuda = New Button() : Me.btnConsultarDeuda.Name = "btnConsultarDeuda"
        Me.GVDeuda = New DataGridView() : Me.GVDeuda.Name = "GVDeuda" : Me.btnEditarCue = New Button() : Me.btnEditarCue.Name = "btnEditarCue" : Me.cboLocalizadores = New ComboBox() : Me.cboLocalizadores.Name = "cboLocalizadores"
        Me.tabGrabaciones = New TabPage() : Me.tabGrabaciones.Name = "tabGrabaciones" : Me.gridG = New DataGridView() : Me.gridG.Name = "gridG" : Me.btnCopiarGrabacion = New Button() : Me.btnCopiarGrabacion.Name = "btnCopiarGrabacion"
        Me.btnRefrescar = New Button() : Me.btnRefrescar.Name = "btnRefrescar" : Me.btnRepoducir = New Button() : Me.btnRepoducir.Name = "btnRepoducir" : Me.TableLayoutPanel1 = New TableLayoutPanel() : Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.Label8 = New Label() : Me.Label8.Name = "Label8" : Me.lblRutaGrabaciones = New Label() : Me.lblRutaGrabaciones.Name = "lblRutaGrabaciones" : Me.lblDestino = New Label() : Me.lblDestino.Name = "lblDestino"
        Me.lblTextoDestino = New Label() : Me.lblTextoDestino.Name = "lblTextoDestino" : Me.btnGrabarRutas = New Button() : Me.btnGrabarRutas.Name = "btnGrabarRutas" : Me.btnAplicar = New Button() : Me.btnAplicar.Name = "btnAplicar"
        Me.Label11 = New Label() : Me.Label11.Name = "Label11" : Me.txtIDSMS = New TextBox() : Me.txtIDSMS.Name = "txtIDSMS" : Me.GroupBox6 = New GroupBox() : Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox1 = New GroupBox() : Me.GroupBox1.Name = "GroupBox1" : Me.lstGrabaciones = New ListBox() : Me.lstGrabaciones.Name = "lstGrabaciones" : Me.btnEmailAcreditacion = New Button() : Me.btnEmailAcreditacion.Name = "btnEmailAcreditacion"
        Me.btnAbrir = New Button() : Me.btnAbrir.Name = "btnAbrir" : Me.OFD = New OpenFileDialog() : Me.PanelBotones = New Panel() : Me.PanelBotones.Name = "PanelBotones"
        Me.btnSubirFTP = New Button() : Me.btnSubirFTP.Name = "btnSubirFTP" : Me.lblFTPConfig = New Label() : Me.lblFTPConfig.Name = "lblFTPConfig" : Me.lblCL = New Label() : Me.lblCL.Name = "lblCL"
        Me.FConfirmacion = New MaskedTextBox() : Me.FConfirmacion.Name = "FConfirmacion"
        Me.SuspendLayout()
        Me.Pestanas.Dock = DockStyle.Fill : Me.Controls.Add(Me.Pestanas)
        Me.PanelOpciones.Dock = DockStyle.Top : Me.PanelOpciones.Height = 48 : Me.Controls.Add(Me.PanelOpciones)
        Me.PanelAccion.Dock = DockStyle.Top : Me.PanelAccion.Height = 236 : Me.Controls.Add(Me.PanelAccion)
        Me.TabControl1.Dock = DockStyle.Left : Me.TabControl1.Width = 500 : Me.Controls.Add(Me.TabControl1)
        Me.PanelCampana.Dock = DockStyle.Top : Me.PanelCampana.Height = 26 : Me.Controls.Add(Me.PanelCampana)
        Me.panelBloqueo.Dock = DockStyle.Top : Me.panelBloqueo.Height = 28 : Me.Controls.Add(Me.panelBloqueo)
        Me.PanelAviso.Dock = DockStyle.Top : Me.PanelAviso.Height = 28 : Me.Controls.Add(Me.PanelAviso)
        Me.PanelInbound.Dock = DockStyle.Top : Me.PanelInbound.Height = 30 : Me.Controls.Add(Me.PanelInbound)
        Me.PanelBotones.Dock = DockStyle.Top : Me.PanelBotones.Height = 34 : Me.Controls.Add(Me.PanelBotones)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.PanelA.Dock = DockStyle.Fill : Me.TabPage1.Controls.Add(Me.PanelA)
        Me.GroupBox3.Dock = DockStyle.Top : Me.GroupBox3.Height = 180 : Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Dock = DockStyle.Top : Me.GroupBox2.Height = 370 : Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.Pestanas.Controls.Add(Me.tabNotas)
        Me.Pestanas.Controls.Add(Me.tabVentas)
        Me.Pestanas.Controls.Add(Me.tabConcertacion)
        Me.Pestanas.Controls.Add(Me.tabEncuesta)
        Me.Pestanas.Controls.Add(Me.tabHistorico)
        Me.Pestanas.Controls.Add(Me.tabProximas)
        Me.Pestanas.Controls.Add(Me.tabHV)
        Me.Pestanas.Controls.Add(Me.tabDeuda)
        Me.Pestanas.Controls.Add(Me.tabGrabaciones)
        Me.PanelDetalleNotas.Dock = DockStyle.Fill : Me.tabNotas.Controls.Add(Me.PanelDetalleNotas)
        Me.GridA.Dock = DockStyle.Bottom : Me.GridA.Height = 170 : Me.tabNotas.Controls.Add(Me.GridA)
        Me.PanelNota.Dock = DockStyle.Top : Me.PanelNota.Height = 56 : Me.tabNotas.Controls.Add(Me.PanelNota)
        Me.PanelVenta.Dock = DockStyle.Fill : Me.tabVentas.Controls.Add(Me.PanelVenta)
        Me.GridI.Dock = DockStyle.Fill : Me.PanelVenta.Controls.Add(Me.GridI)
        Me.Grid.Dock = DockStyle.Bottom : Me.Grid.Height = 100 : Me.PanelVenta.Controls.Add(Me.Grid)
        Me.gridIVA.Dock = DockStyle.Bottom : Me.gridIVA.Height = 90 : Me.PanelVenta.Controls.Add(Me.gridIVA)
        Me.PanelFP.Dock = DockStyle.Bottom : Me.PanelFP.Height = 120 : Me.PanelVenta.Controls.Add(Me.PanelFP)
        Me.tabFP.Dock = DockStyle.Bottom : Me.tabFP.Height = 70 : Me.PanelFP.Controls.Add(Me.tabFP)
        Me.tabFP.Controls.Add(Me.tabFPCTA)
        Me.tabFP.Controls.Add(Me.tabFPTA)
        Me.tabFP.Controls.Add(Me.tabFPMAY)
        Me.PanelCita.Dock = DockStyle.Fill : Me.tabConcertacion.Controls.Add(Me.PanelCita)
        Me.txtNotaC.Dock = DockStyle.Fill : Me.PanelCita.Controls.Add(Me.txtNotaC)
        Me.GridC.Dock = DockStyle.Fill : Me.tabEncuesta.Controls.Add(Me.GridC)
        Me.GridH.Dock = DockStyle.Fill : Me.tabHistorico.Controls.Add(Me.GridH)
        Me.GridP.Dock = DockStyle.Fill : Me.tabProximas.Controls.Add(Me.GridP)
        Me.GridHV.Dock = DockStyle.Fill : Me.tabHV.Controls.Add(Me.GridHV)
        Me.tblHV.Dock = DockStyle.Top : Me.tblHV.Height = 34 : Me.tabHV.Controls.Add(Me.tblHV)
        Me.GVDeuda.Dock = DockStyle.Fill : Me.tabDeuda.Controls.Add(Me.GVDeuda)
        Me.GroupBox6.Dock = DockStyle.Fill : Me.tabGrabaciones.Controls.Add(Me.GroupBox6)
        Me.GroupBox1.Dock = DockStyle.Bottom : Me.GroupBox1.Height = 150 : Me.tabGrabaciones.Controls.Add(Me.GroupBox1)
        Me.TableLayoutPanel1.Dock = DockStyle.Top : Me.TableLayoutPanel1.AutoSize = True : Me.tabGrabaciones.Controls.Add(Me.TableLayoutPanel1)
        Me.gridG.Dock = DockStyle.Fill : Me.GroupBox1.Controls.Add(Me.gridG)
        Me.lstGrabaciones.Dock = DockStyle.Fill : Me.GroupBox6.Controls.Add(Me.lstGrabaciones)
        Me.btnLista.Location = New Point(6, 6) : Me.btnLista.Size = New Size(56, 26) : Me.PanelBotones.Controls.Add(Me.btnLista)
        Me.btnLlamar.Location = New Point(68, 6) : Me.btnLlamar.Size = New Size(64, 26) : Me.PanelBotones.Controls.Add(Me.btnLlamar)
        Me.btnColgar.Location = New Point(138, 6) : Me.btnColgar.Size = New Size(64, 26) : Me.PanelBotones.Controls.Add(Me.btnColgar)
        Me.btnGrabaOperacion.Location = New Point(208, 6) : Me.btnGrabaOperacion.Size = New Size(64, 26) : Me.PanelBotones.Controls.Add(Me.btnGrabaOperacion)
        Me.btnNA.Location = New Point(278, 6) : Me.btnNA.Size = New Size(88, 26) : Me.PanelBotones.Controls.Add(Me.btnNA)
        Me.btnVencidas.Location = New Point(372, 6) : Me.btnVencidas.Size = New Size(80, 26) : Me.PanelBotones.Controls.Add(Me.btnVencidas)
        Me.btnFichaCllte.Location = New Point(458, 6) : Me.btnFichaCllte.Size = New Size(56, 26) : Me.PanelBotones.Controls.Add(Me.btnFichaCllte)
        Me.btnPersonas.Location = New Point(520, 6) : Me.btnPersonas.Size = New Size(80, 26) : Me.PanelBotones.Controls.Add(Me.btnPersonas)
        Me.btnArgumentario.Location = New Point(606, 6) : Me.btnArgumentario.Size = New Size(112, 26) : Me.PanelBotones.Controls.Add(Me.btnArgumentario)
        Me.btnCuestionario.Location = New Point(724, 6) : Me.btnCuestionario.Size = New Size(112, 26) : Me.PanelBotones.Controls.Add(Me.btnCuestionario)
        Me.btnManual.Location = New Point(842, 6) : Me.btnManual.Size = New Size(64, 26) : Me.PanelBotones.Controls.Add(Me.btnManual)
        Me.btnVideo.Location = New Point(912, 6) : Me.btnVideo.Size = New Size(56, 26) : Me.PanelBotones.Controls.Add(Me.btnVideo)
        Me.lblPhone.Location = New Point(974, 6) : Me.lblPhone.Size = New Size(120, 20) : Me.PanelBotones.Controls.Add(Me.lblPhone)
        Me.Foto.Location = New Point(1100, 6) : Me.Foto.Size = New Size(32, 28) : Me.PanelBotones.Controls.Add(Me.Foto)
        Me.Label10.Location = New Point(6, 6) : Me.Label10.AutoSize = True : Me.PanelCampana.Controls.Add(Me.Label10)
        Me.lblLlamadasDiaC.Location = New Point(111, 6) : Me.lblLlamadasDiaC.Size = New Size(30, 20) : Me.PanelCampana.Controls.Add(Me.lblLlamadasDiaC)
        Me.LLD.Location = New Point(147, 6) : Me.LLD.Size = New Size(30, 20) : Me.PanelCampana.Controls.Add(Me.LLD)
        Me.Label12.Location = New Point(183, 6) : Me.Label12.AutoSize = True : Me.PanelCampana.Controls.Add(Me.Label12)
        Me.lblMinutosCampana.Location = New Point(253, 6) : Me.lblMinutosCampana.Size = New Size(30, 20) : Me.PanelCampana.Controls.Add(Me.lblMinutosCampana)
        Me.Label14.Location = New Point(289, 6) : Me.Label14.AutoSize = True : Me.PanelCampana.Controls.Add(Me.Label14)
        Me.lblTll.Location = New Point(352, 6) : Me.lblTll.Size = New Size(60, 20) : Me.PanelCampana.Controls.Add(Me.lblTll)
        Me.Intento.Location = New Point(418, 6) : Me.Intento.AutoSize = True : Me.PanelCampana.Controls.Add(Me.Intento)
        Me.lblLlamadas.Location = New Point(481, 6) : Me.lblLlamadas.Size = New Size(25, 20) : Me.PanelCampana.Controls.Add(Me.lblLlamadas)
        Me.Label13.Location = New Point(512, 6) : Me.Label13.AutoSize = True : Me.PanelCampana.Controls.Add(Me.Label13)
        Me.lblIntentos.Location = New Point(540, 6) : Me.lblIntentos.Size = New Size(25, 20) : Me.PanelCampana.Controls.Add(Me.lblIntentos)
        Me.lblCL.Location = New Point(571, 6) : Me.lblCL.AutoSize = True : Me.PanelCampana.Controls.Add(Me.lblCL)
        Me.lblInbound.Location = New Point(6, 6) : Me.lblInbound.Size = New Size(400, 20) : Me.PanelInbound.Controls.Add(Me.lblInbound)
        Me.btnInbound.Location = New Point(412, 6) : Me.btnInbound.Size = New Size(72, 26) : Me.PanelInbound.Controls.Add(Me.btnInbound)
        Me.Ayuda.Location = New Point(6, 6) : Me.Ayuda.Size = New Size(600, 20) : Me.PanelAviso.Controls.Add(Me.Ayuda)
        Me.btnCerrarAviso.Location = New Point(612, 6) : Me.btnCerrarAviso.Size = New Size(30, 26) : Me.PanelAviso.Controls.Add(Me.btnCerrarAviso)
        Me.lblTBloqueo.Location = New Point(6, 6) : Me.lblTBloqueo.AutoSize = True : Me.panelBloqueo.Controls.Add(Me.lblTBloqueo)
        Me.lblBloqueo.Location = New Point(83, 6) : Me.lblBloqueo.Size = New Size(400, 20) : Me.panelBloqueo.Controls.Add(Me.lblBloqueo)
        Me.cboTipoC.Location = New Point(96, 18) : Me.cboTipoC.Size = New Size(140, 21) : Me.GroupBox2.Controls.Add(Me.cboTipoC)
        Me.btnNuevo.Location = New Point(242, 18) : Me.btnNuevo.Size = New Size(56, 26) : Me.GroupBox2.Controls.Add(Me.btnNuevo)
        Me.txtNemonico.Location = New Point(304, 18) : Me.txtNemonico.Size = New Size(140, 20) : Me.GroupBox2.Controls.Add(Me.txtNemonico)
        Me.txtNombre.Location = New Point(96, 50) : Me.txtNombre.Size = New Size(300, 20) : Me.GroupBox2.Controls.Add(Me.txtNombre)
        Me.btnClteWS.Location = New Point(402, 50) : Me.btnClteWS.Size = New Size(32, 26) : Me.GroupBox2.Controls.Add(Me.btnClteWS)
        Me.txtNombrePropio.Location = New Point(96, 82) : Me.txtNombrePropio.Size = New Size(300, 20) : Me.GroupBox2.Controls.Add(Me.txtNombrePropio)
        Me.txtTratamiento.Location = New Point(96, 112) : Me.txtTratamiento.Size = New Size(140, 20) : Me.GroupBox2.Controls.Add(Me.txtTratamiento)
        Me.cboCargo.Location = New Point(242, 112) : Me.cboCargo.Size = New Size(140, 21) : Me.GroupBox2.Controls.Add(Me.cboCargo)
        Me.Label9.Location = New Point(6, 142) : Me.Label9.AutoSize = True : Me.GroupBox2.Controls.Add(Me.Label9)
        Me.txtContacto.Location = New Point(76, 142) : Me.txtContacto.Size = New Size(200, 20) : Me.GroupBox2.Controls.Add(Me.txtContacto)
        Me.txtDireccion.Location = New Point(96, 172) : Me.txtDireccion.Size = New Size(300, 20) : Me.GroupBox2.Controls.Add(Me.txtDireccion)
        Me.Label7.Location = New Point(6, 202) : Me.Label7.AutoSize = True : Me.GroupBox2.Controls.Add(Me.Label7)
        Me.txtCPostal.Location = New Point(118, 202) : Me.txtCPostal.Size = New Size(60, 20) : Me.GroupBox2.Controls.Add(Me.txtCPostal)
        Me.txtPoblacion.Location = New Point(184, 202) : Me.txtPoblacion.Size = New Size(170, 20) : Me.GroupBox2.Controls.Add(Me.txtPoblacion)
        Me.txtProvincia.Location = New Point(96, 232) : Me.txtProvincia.Size = New Size(140, 20) : Me.GroupBox2.Controls.Add(Me.txtProvincia)
        Me.cboRutas.Location = New Point(242, 232) : Me.cboRutas.Size = New Size(140, 21) : Me.GroupBox2.Controls.Add(Me.cboRutas)
        Me.txtCif.Location = New Point(96, 262) : Me.txtCif.Size = New Size(140, 20) : Me.GroupBox2.Controls.Add(Me.txtCif)
        Me.btnBuscarNIF.Location = New Point(242, 262) : Me.btnBuscarNIF.Size = New Size(64, 26) : Me.GroupBox2.Controls.Add(Me.btnBuscarNIF)
        Me.btnCIFProvisional.Location = New Point(312, 262) : Me.btnCIFProvisional.Size = New Size(104, 26) : Me.GroupBox2.Controls.Add(Me.btnCIFProvisional)
        Me.txtCampoLibre.Location = New Point(96, 294) : Me.txtCampoLibre.Size = New Size(250, 20) : Me.GroupBox2.Controls.Add(Me.txtCampoLibre)
        Me.btnMasCampo.Location = New Point(352, 294) : Me.btnMasCampo.Size = New Size(30, 26) : Me.GroupBox2.Controls.Add(Me.btnMasCampo)
        Me.lblSaldo.Location = New Point(6, 326) : Me.lblSaldo.AutoSize = True : Me.GroupBox2.Controls.Add(Me.lblSaldo)
        Me.txtSaldo.Location = New Point(55, 326) : Me.txtSaldo.Size = New Size(140, 20) : Me.GroupBox2.Controls.Add(Me.txtSaldo)
        Me.lblShowDetail.Location = New Point(201, 326) : Me.lblShowDetail.AutoSize = True : Me.GroupBox2.Controls.Add(Me.lblShowDetail)
        Me.lblMenosDetalle.Location = New Point(292, 326) : Me.lblMenosDetalle.AutoSize = True : Me.GroupBox2.Controls.Add(Me.lblMenosDetalle)
        L(Me.GroupBox2, "Tipo", 6, 21)
        L(Me.GroupBox2, "Nombre", 6, 53)
        L(Me.GroupBox2, "Nombre propio", 6, 85)
        L(Me.GroupBox2, "Tratamiento", 6, 115)
        L(Me.GroupBox2, "Dirección", 6, 175)
        L(Me.GroupBox2, "Provincia", 6, 235)
        L(Me.GroupBox2, "CIF", 6, 265)
        L(Me.GroupBox2, "Campo libre", 6, 297)
        Me.txtTelefono.Location = New Point(96, 18) : Me.txtTelefono.Size = New Size(140, 20) : Me.GroupBox3.Controls.Add(Me.txtTelefono)
        Me.lblOKT.Location = New Point(242, 18) : Me.lblOKT.AutoSize = True : Me.GroupBox3.Controls.Add(Me.lblOKT)
        Me.lblNOT.Location = New Point(268, 18) : Me.lblNOT.AutoSize = True : Me.GroupBox3.Controls.Add(Me.lblNOT)
        Me.txtTelefono2.Location = New Point(96, 48) : Me.txtTelefono2.Size = New Size(140, 20) : Me.GroupBox3.Controls.Add(Me.txtTelefono2)
        Me.btnTel2.Location = New Point(242, 48) : Me.btnTel2.Size = New Size(64, 26) : Me.GroupBox3.Controls.Add(Me.btnTel2)
        Me.txtMovil.Location = New Point(96, 80) : Me.txtMovil.Size = New Size(140, 20) : Me.GroupBox3.Controls.Add(Me.txtMovil)
        Me.btnMovil.Location = New Point(242, 80) : Me.btnMovil.Size = New Size(64, 26) : Me.GroupBox3.Controls.Add(Me.btnMovil)
        Me.btnEnviarSMS.Location = New Point(312, 80) : Me.btnEnviarSMS.Size = New Size(40, 26) : Me.GroupBox3.Controls.Add(Me.btnEnviarSMS)
        Me.txtFax.Location = New Point(96, 112) : Me.txtFax.Size = New Size(140, 20) : Me.GroupBox3.Controls.Add(Me.txtFax)
        Me.btnFax.Location = New Point(242, 112) : Me.btnFax.Size = New Size(64, 26) : Me.GroupBox3.Controls.Add(Me.btnFax)
        Me.txtMail.Location = New Point(96, 144) : Me.txtMail.Size = New Size(220, 20) : Me.GroupBox3.Controls.Add(Me.txtMail)
        Me.btnEnviarEmail.Location = New Point(322, 144) : Me.btnEnviarEmail.Size = New Size(56, 26) : Me.GroupBox3.Controls.Add(Me.btnEnviarEmail)
        L(Me.GroupBox3, "Teléfono", 6, 21)
        L(Me.GroupBox3, "Teléfono 2", 6, 51)
        L(Me.GroupBox3, "Móvil", 6, 83)
        L(Me.GroupBox3, "Fax", 6, 115)
        L(Me.GroupBox3, "Email", 6, 147)
        Me.lblOrigen.Location = New Point(6, 6) : Me.lblOrigen.AutoSize = True : Me.PanelA.Controls.Add(Me.lblOrigen)
        Me.cboOrigen.Location = New Point(62, 6) : Me.cboOrigen.Size = New Size(140, 21) : Me.PanelA.Controls.Add(Me.cboOrigen)
        Me.lblActividad.Location = New Point(208, 6) : Me.lblActividad.AutoSize = True : Me.PanelA.Controls.Add(Me.lblActividad)
        Me.cboActividad.Location = New Point(285, 6) : Me.cboActividad.Size = New Size(140, 21) : Me.PanelA.Controls.Add(Me.cboActividad)
        Me.lblZona.Location = New Point(6, 36) : Me.lblZona.AutoSize = True : Me.PanelA.Controls.Add(Me.lblZona)
        Me.cboZona.Location = New Point(48, 36) : Me.cboZona.Size = New Size(140, 21) : Me.PanelA.Controls.Add(Me.cboZona)
        Me.lblTipoClte.Location = New Point(194, 36) : Me.lblTipoClte.AutoSize = True : Me.PanelA.Controls.Add(Me.lblTipoClte)
        Me.cboTipoClte.Location = New Point(292, 36) : Me.cboTipoClte.Size = New Size(140, 21) : Me.PanelA.Controls.Add(Me.cboTipoClte)
        Me.lblPrioridad.Location = New Point(6, 66) : Me.lblPrioridad.AutoSize = True : Me.PanelA.Controls.Add(Me.lblPrioridad)
        Me.cboPrioridad.Location = New Point(83, 66) : Me.cboPrioridad.Size = New Size(140, 21) : Me.PanelA.Controls.Add(Me.cboPrioridad)
        Me.lblCategoria.Location = New Point(229, 66) : Me.lblCategoria.AutoSize = True : Me.PanelA.Controls.Add(Me.lblCategoria)
        Me.cboCategoria.Location = New Point(306, 66) : Me.cboCategoria.Size = New Size(140, 21) : Me.PanelA.Controls.Add(Me.cboCategoria)
        Me.lblSituacion.Location = New Point(6, 96) : Me.lblSituacion.AutoSize = True : Me.PanelA.Controls.Add(Me.lblSituacion)
        Me.cboSituacion.Location = New Point(83, 96) : Me.cboSituacion.Size = New Size(140, 21) : Me.PanelA.Controls.Add(Me.cboSituacion)
        Me.cboEtiqueta.Location = New Point(319, 96) : Me.cboEtiqueta.Size = New Size(140, 21) : Me.PanelA.Controls.Add(Me.cboEtiqueta)
        Me.btnCaracteristicas.Location = New Point(6, 126) : Me.btnCaracteristicas.Size = New Size(136, 26) : Me.PanelA.Controls.Add(Me.btnCaracteristicas)
        L(Me.PanelA, "Etiqueta", 229, 99)
        Me.Label1.Location = New Point(6, 18) : Me.Label1.AutoSize = True : Me.GroupBox5.Controls.Add(Me.Label1)
        Me.Desde.Location = New Point(69, 18) : Me.Desde.Size = New Size(80, 20) : Me.GroupBox5.Controls.Add(Me.Desde)
        Me.Hasta.Location = New Point(155, 18) : Me.Hasta.Size = New Size(80, 20) : Me.GroupBox5.Controls.Add(Me.Hasta)
        Me.Label2.Location = New Point(6, 48) : Me.Label2.AutoSize = True : Me.GroupBox5.Controls.Add(Me.Label2)
        Me.Desde2.Location = New Point(83, 48) : Me.Desde2.Size = New Size(80, 20) : Me.GroupBox5.Controls.Add(Me.Desde2)
        Me.Hasta2.Location = New Point(169, 48) : Me.Hasta2.Size = New Size(80, 20) : Me.GroupBox5.Controls.Add(Me.Hasta2)
        Me.GroupBox5.Location = New Point(6, 6) : Me.GroupBox5.Size = New Size(261, 82) : Me.TabPage2.Controls.Add(Me.GroupBox5)
        Me.Label22.Location = New Point(6, 4) : Me.Label22.AutoSize = True : Me.PanelVacDesde.Controls.Add(Me.Label22)
        Me.FecVacDesde.Location = New Point(132, 4) : Me.FecVacDesde.Size = New Size(80, 20) : Me.PanelVacDesde.Controls.Add(Me.FecVacDesde)
        Me.PanelVacDesde.Location = New Point(6, 18) : Me.PanelVacDesde.Size = New Size(224, 38) : Me.GroupBox4.Controls.Add(Me.PanelVacDesde)
        Me.Label23.Location = New Point(6, 4) : Me.Label23.AutoSize = True : Me.Panel4.Controls.Add(Me.Label23)
        Me.FecVacHasta.Location = New Point(55, 4) : Me.FecVacHasta.Size = New Size(80, 20) : Me.Panel4.Controls.Add(Me.FecVacHasta)
        Me.Panel4.Location = New Point(236, 18) : Me.Panel4.Size = New Size(147, 38) : Me.GroupBox4.Controls.Add(Me.Panel4)
        Me.GroupBox4.Location = New Point(6, 94) : Me.GroupBox4.Size = New Size(395, 66) : Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.Panel3.Location = New Point(6, 166) : Me.Panel3.Size = New Size(12, 38) : Me.TabPage2.Controls.Add(Me.Panel3)
        Me.FechaAccion.Location = New Point(96, 6) : Me.FechaAccion.Size = New Size(140, 20) : Me.PanelAccion.Controls.Add(Me.FechaAccion)
        Me.Duracion.Location = New Point(332, 6) : Me.Duracion.Size = New Size(60, 20) : Me.PanelAccion.Controls.Add(Me.Duracion)
        Me.opcFicha.Location = New Point(398, 6) : Me.opcFicha.Size = New Size(64, 22) : Me.PanelAccion.Controls.Add(Me.opcFicha)
        Me.opcLista.Location = New Point(468, 6) : Me.opcLista.Size = New Size(64, 22) : Me.PanelAccion.Controls.Add(Me.opcLista)
        Me.opcAccion.Location = New Point(538, 6) : Me.opcAccion.Size = New Size(72, 22) : Me.PanelAccion.Controls.Add(Me.opcAccion)
        Me.txtQAccion.Location = New Point(96, 36) : Me.txtQAccion.Size = New Size(40, 20) : Me.PanelAccion.Controls.Add(Me.txtQAccion)
        Me.cboTA.Location = New Point(142, 36) : Me.cboTA.Size = New Size(120, 21) : Me.PanelAccion.Controls.Add(Me.cboTA)
        Me.btnAccion.Location = New Point(268, 36) : Me.btnAccion.Size = New Size(30, 26) : Me.PanelAccion.Controls.Add(Me.btnAccion)
        Me.cboResultado.Location = New Point(364, 36) : Me.cboResultado.Size = New Size(110, 21) : Me.PanelAccion.Controls.Add(Me.cboResultado)
        Me.btnResultado.Location = New Point(478, 36) : Me.btnResultado.Size = New Size(30, 26) : Me.PanelAccion.Controls.Add(Me.btnResultado)
        Me.txtQArt.Location = New Point(96, 68) : Me.txtQArt.Size = New Size(40, 20) : Me.PanelAccion.Controls.Add(Me.txtQArt)
        Me.cboArticulo.Location = New Point(142, 68) : Me.cboArticulo.Size = New Size(180, 21) : Me.PanelAccion.Controls.Add(Me.cboArticulo)
        Me.btnArticulo.Location = New Point(328, 68) : Me.btnArticulo.Size = New Size(40, 26) : Me.PanelAccion.Controls.Add(Me.btnArticulo)
        Me.Label21.Location = New Point(374, 68) : Me.Label21.AutoSize = True : Me.PanelAccion.Controls.Add(Me.Label21)
        Me.txtAutorizacion.Location = New Point(472, 68) : Me.txtAutorizacion.Size = New Size(140, 20) : Me.PanelAccion.Controls.Add(Me.txtAutorizacion)
        Me.btnSinRpta.Location = New Point(6, 100) : Me.btnSinRpta.Size = New Size(120, 26) : Me.PanelAccion.Controls.Add(Me.btnSinRpta)
        Me.btnErrorNumero.Location = New Point(132, 100) : Me.btnErrorNumero.Size = New Size(112, 26) : Me.PanelAccion.Controls.Add(Me.btnErrorNumero)
        Me.btnErrorFax.Location = New Point(250, 100) : Me.btnErrorFax.Size = New Size(40, 26) : Me.PanelAccion.Controls.Add(Me.btnErrorFax)
        Me.btnNoInteresa.Location = New Point(296, 100) : Me.btnNoInteresa.Size = New Size(104, 26) : Me.PanelAccion.Controls.Add(Me.btnNoInteresa)
        Me.btnRobinson.Location = New Point(406, 100) : Me.btnRobinson.Size = New Size(80, 26) : Me.PanelAccion.Controls.Add(Me.btnRobinson)
        Me.FechaPA.Location = New Point(6, 18) : Me.FechaPA.Size = New Size(140, 20) : Me.grpFechaPA.Controls.Add(Me.FechaPA)
        Me.FechaP.Location = New Point(152, 18) : Me.FechaP.Size = New Size(110, 20) : Me.grpFechaPA.Controls.Add(Me.FechaP)
        Me.cboColaborador.Location = New Point(268, 18) : Me.cboColaborador.Size = New Size(140, 21) : Me.grpFechaPA.Controls.Add(Me.cboColaborador)
        Me.btnOperador.Location = New Point(414, 18) : Me.btnOperador.Size = New Size(40, 26) : Me.grpFechaPA.Controls.Add(Me.btnOperador)
        Me.btnNueva.Location = New Point(460, 18) : Me.btnNueva.Size = New Size(56, 26) : Me.grpFechaPA.Controls.Add(Me.btnNueva)
        Me.FConfirmacion.Location = New Point(96, 50) : Me.FConfirmacion.Size = New Size(110, 20) : Me.grpFechaPA.Controls.Add(Me.FConfirmacion)
        L(Me.grpFechaPA, "Confirmación", 6, 53)
        Me.grpFechaPA.Location = New Point(6, 132) : Me.grpFechaPA.Size = New Size(528, 84) : Me.PanelAccion.Controls.Add(Me.grpFechaPA)
        Me.lblPlanificado.Location = New Point(6, 18) : Me.lblPlanificado.Size = New Size(200, 20) : Me.lblPlanif.Controls.Add(Me.lblPlanificado)
        Me.lblAlternativa.Location = New Point(6, 48) : Me.lblAlternativa.Size = New Size(200, 20) : Me.lblPlanif.Controls.Add(Me.lblAlternativa)
        Me.lblPlanif.Location = New Point(540, 132) : Me.lblPlanif.Size = New Size(218, 82) : Me.PanelAccion.Controls.Add(Me.lblPlanif)
        L(Me.PanelAccion, "Fecha", 6, 9)
        L(Me.PanelAccion, "Duración", 242, 9)
        L(Me.PanelAccion, "Acción", 6, 39)
        L(Me.PanelAccion, "Resultado", 302, 39)
        L(Me.PanelAccion, "Motivo", 6, 71)
        Me.chkLOPD.Location = New Point(6, 6) : Me.chkLOPD.Size = New Size(56, 22) : Me.PanelOpciones.Controls.Add(Me.chkLOPD)
        Me.btnImprimeLOPD.Location = New Point(68, 6) : Me.btnImprimeLOPD.Size = New Size(120, 26) : Me.PanelOpciones.Controls.Add(Me.btnImprimeLOPD)
        Me.chkSMS.Location = New Point(194, 6) : Me.chkSMS.Size = New Size(48, 22) : Me.PanelOpciones.Controls.Add(Me.chkSMS)
        Me.chkEmails.Location = New Point(248, 6) : Me.chkEmails.Size = New Size(72, 22) : Me.PanelOpciones.Controls.Add(Me.chkEmails)
        Me.chkCorreo.Location = New Point(326, 6) : Me.chkCorreo.Size = New Size(72, 22) : Me.PanelOpciones.Controls.Add(Me.chkCorreo)
        Me.chkPDF.Location = New Point(404, 6) : Me.chkPDF.Size = New Size(48, 22) : Me.PanelOpciones.Controls.Add(Me.chkPDF)
        Me.chkImprimir.Location = New Point(458, 6) : Me.chkImprimir.Size = New Size(88, 22) : Me.PanelOpciones.Controls.Add(Me.chkImprimir)
        Me.chkEnviar.Location = New Point(552, 6) : Me.chkEnviar.Size = New Size(72, 22) : Me.PanelOpciones.Controls.Add(Me.chkEnviar)
        Me.chkEnviarSMS.Location = New Point(630, 6) : Me.chkEnviarSMS.Size = New Size(112, 22) : Me.PanelOpciones.Controls.Add(Me.chkEnviarSMS)
        Me.chkCalendar.Location = New Point(748, 6) : Me.chkCalendar.Size = New Size(88, 22) : Me.PanelOpciones.Controls.Add(Me.chkCalendar)
        Me.chkOutLook.Location = New Point(842, 6) : Me.chkOutLook.Size = New Size(80, 22) : Me.PanelOpciones.Controls.Add(Me.chkOutLook)
        Me.chkEmailContacto.Location = New Point(928, 6) : Me.chkEmailContacto.Size = New Size(136, 22) : Me.PanelOpciones.Controls.Add(Me.chkEmailContacto)
        Me.chkSMSContacto.Location = New Point(1070, 6) : Me.chkSMSContacto.Size = New Size(120, 22) : Me.PanelOpciones.Controls.Add(Me.chkSMSContacto)
        Me.chkFax.Location = New Point(1196, 6) : Me.chkFax.Size = New Size(48, 22) : Me.PanelOpciones.Controls.Add(Me.chkFax)
        Me.lblNota.Location = New Point(6, 38) : Me.lblNota.AutoSize = True : Me.PanelNota.Controls.Add(Me.lblNota)
        Me.btnMemo.Location = New Point(48, 6) : Me.btnMemo.Size = New Size(48, 26) : Me.PanelNota.Controls.Add(Me.btnMemo)
        Me.BtnBorrarNota.Location = New Point(102, 6) : Me.BtnBorrarNota.Size = New Size(104, 26) : Me.PanelNota.Controls.Add(Me.BtnBorrarNota)
        Me.Button3.Location = New Point(212, 6) : Me.Button3.Size = New Size(96, 26) : Me.PanelNota.Controls.Add(Me.Button3)
        Me.Button1.Location = New Point(314, 6) : Me.Button1.Size = New Size(64, 26) : Me.PanelNota.Controls.Add(Me.Button1)
        Me.txtSr.Location = New Point(96, 6) : Me.txtSr.Size = New Size(40, 20) : Me.PanelVenta.Controls.Add(Me.txtSr)
        Me.txtNumero.Location = New Point(142, 6) : Me.txtNumero.Size = New Size(70, 20) : Me.PanelVenta.Controls.Add(Me.txtNumero)
        Me.Fecha.Location = New Point(308, 6) : Me.Fecha.Size = New Size(110, 20) : Me.PanelVenta.Controls.Add(Me.Fecha)
        Me.Label19.Location = New Point(424, 6) : Me.Label19.AutoSize = True : Me.PanelVenta.Controls.Add(Me.Label19)
        Me.FechaEnvio.Location = New Point(515, 6) : Me.FechaEnvio.Size = New Size(140, 20) : Me.PanelVenta.Controls.Add(Me.FechaEnvio)
        Me.txtRefVenta.Location = New Point(751, 6) : Me.txtRefVenta.Size = New Size(140, 20) : Me.PanelVenta.Controls.Add(Me.txtRefVenta)
        Me.numImporte.Location = New Point(987, 6) : Me.numImporte.Size = New Size(80, 20) : Me.PanelVenta.Controls.Add(Me.numImporte)
        Me.cboTienda.Location = New Point(96, 36) : Me.cboTienda.Size = New Size(140, 21) : Me.PanelVenta.Controls.Add(Me.cboTienda)
        Me.btnEmailaTienda.Location = New Point(242, 36) : Me.btnEmailaTienda.Size = New Size(128, 26) : Me.PanelVenta.Controls.Add(Me.btnEmailaTienda)
        Me.lblPortes.Location = New Point(376, 36) : Me.lblPortes.AutoSize = True : Me.PanelVenta.Controls.Add(Me.lblPortes)
        Me.txtPortes.Location = New Point(432, 36) : Me.txtPortes.Size = New Size(80, 20) : Me.PanelVenta.Controls.Add(Me.txtPortes)
        Me.lblCantP.Location = New Point(518, 36) : Me.lblCantP.AutoSize = True : Me.PanelVenta.Controls.Add(Me.lblCantP)
        Me.lblBonfT.Location = New Point(544, 36) : Me.lblBonfT.AutoSize = True : Me.PanelVenta.Controls.Add(Me.lblBonfT)
        Me.lblCTotalP.Location = New Point(570, 36) : Me.lblCTotalP.AutoSize = True : Me.PanelVenta.Controls.Add(Me.lblCTotalP)
        Me.lblTotalPedido.Location = New Point(596, 36) : Me.lblTotalPedido.AutoSize = True : Me.PanelVenta.Controls.Add(Me.lblTotalPedido)
        Me.lblImporteP.Location = New Point(687, 36) : Me.lblImporteP.AutoSize = True : Me.PanelVenta.Controls.Add(Me.lblImporteP)
        Me.lblDesPie.Location = New Point(713, 36) : Me.lblDesPie.AutoSize = True : Me.PanelVenta.Controls.Add(Me.lblDesPie)
        L(Me.PanelVenta, "Serie/Nº", 6, 9)
        L(Me.PanelVenta, "Fecha", 218, 9)
        L(Me.PanelVenta, "Ref.", 661, 9)
        L(Me.PanelVenta, "Importe", 897, 9)
        L(Me.PanelVenta, "Tienda", 6, 39)
        Me.PanelVenta.Padding = New Padding(0, 72, 0, 0)
        Me.lblFP.Location = New Point(6, 6) : Me.lblFP.AutoSize = True : Me.PanelFP.Controls.Add(Me.lblFP)
        Me.cboFP.Location = New Point(111, 6) : Me.cboFP.Size = New Size(140, 21) : Me.PanelFP.Controls.Add(Me.cboFP)
        Me.txtNotaPedido.Location = New Point(347, 6) : Me.txtNotaPedido.Size = New Size(400, 20) : Me.PanelFP.Controls.Add(Me.txtNotaPedido)
        L(Me.PanelFP, "Nota pedido", 257, 9)
        Me.Label16.Location = New Point(6, 6) : Me.Label16.AutoSize = True : Me.tabFPCTA.Controls.Add(Me.Label16)
        Me.txtIBAN1.Location = New Point(48, 6) : Me.txtIBAN1.Size = New Size(50, 20) : Me.tabFPCTA.Controls.Add(Me.txtIBAN1)
        Me.txtIBAN2.Location = New Point(104, 6) : Me.txtIBAN2.Size = New Size(50, 20) : Me.tabFPCTA.Controls.Add(Me.txtIBAN2)
        Me.txtIBAN3.Location = New Point(160, 6) : Me.txtIBAN3.Size = New Size(50, 20) : Me.tabFPCTA.Controls.Add(Me.txtIBAN3)
        Me.txtIBAN4.Location = New Point(216, 6) : Me.txtIBAN4.Size = New Size(50, 20) : Me.tabFPCTA.Controls.Add(Me.txtIBAN4)
        Me.txtIBAN5.Location = New Point(272, 6) : Me.txtIBAN5.Size = New Size(50, 20) : Me.tabFPCTA.Controls.Add(Me.txtIBAN5)
        Me.txtIBAN6.Location = New Point(328, 6) : Me.txtIBAN6.Size = New Size(50, 20) : Me.tabFPCTA.Controls.Add(Me.txtIBAN6)
        Me.lblCtaSI.Location = New Point(384, 6) : Me.lblCtaSI.AutoSize = True : Me.tabFPCTA.Controls.Add(Me.lblCtaSI)
        Me.lblCtaNO.Location = New Point(410, 6) : Me.lblCtaNO.AutoSize = True : Me.tabFPCTA.Controls.Add(Me.lblCtaNO)
        Me.Label3.Location = New Point(6, 6) : Me.Label3.AutoSize = True : Me.tabFPTA.Controls.Add(Me.Label3)
        Me.txtTarjeta.Location = New Point(69, 6) : Me.txtTarjeta.Size = New Size(140, 20) : Me.tabFPTA.Controls.Add(Me.txtTarjeta)
        Me.txtValidez.Location = New Point(305, 6) : Me.txtValidez.Size = New Size(60, 20) : Me.tabFPTA.Controls.Add(Me.txtValidez)
        Me.Label18.Location = New Point(371, 6) : Me.Label18.AutoSize = True : Me.tabFPTA.Controls.Add(Me.Label18)
        Me.txtCCV.Location = New Point(406, 6) : Me.txtCCV.Size = New Size(40, 20) : Me.tabFPTA.Controls.Add(Me.txtCCV)
        L(Me.tabFPTA, "Validez", 215, 9)
        Me.Label17.Location = New Point(6, 6) : Me.Label17.AutoSize = True : Me.tabFPMAY.Controls.Add(Me.Label17)
        Me.cboMayor.Location = New Point(83, 6) : Me.cboMayor.Size = New Size(140, 21) : Me.tabFPMAY.Controls.Add(Me.cboMayor)
        Me.txtMayor.Location = New Point(229, 6) : Me.txtMayor.Size = New Size(140, 20) : Me.tabFPMAY.Controls.Add(Me.txtMayor)
        Me.txtfiltroMayor.Location = New Point(375, 6) : Me.txtfiltroMayor.Size = New Size(140, 20) : Me.tabFPMAY.Controls.Add(Me.txtfiltroMayor)
        Me.cboCuestionario.Location = New Point(96, 6) : Me.cboCuestionario.Size = New Size(140, 21) : Me.tabEncuesta.Controls.Add(Me.cboCuestionario)
        Me.cboLocalizadores.Location = New Point(332, 6) : Me.cboLocalizadores.Size = New Size(140, 21) : Me.tabEncuesta.Controls.Add(Me.cboLocalizadores)
        Me.btnEditarCue.Location = New Point(478, 6) : Me.btnEditarCue.Size = New Size(64, 26) : Me.tabEncuesta.Controls.Add(Me.btnEditarCue)
        L(Me.tabEncuesta, "Cuestionario", 6, 9)
        L(Me.tabEncuesta, "Localizador", 242, 9)
        Me.tabEncuesta.Padding = New Padding(0, 42, 0, 0)
        Me.lblMoroso.Location = New Point(6, 6) : Me.lblMoroso.Size = New Size(300, 20) : Me.tabDeuda.Controls.Add(Me.lblMoroso)
        Me.btnConsultarDeuda.Location = New Point(312, 6) : Me.btnConsultarDeuda.Size = New Size(136, 26) : Me.tabDeuda.Controls.Add(Me.btnConsultarDeuda)
        Me.tabDeuda.Padding = New Padding(0, 42, 0, 0)
        Me.btnRefrescar.Location = New Point(6, 18) : Me.btnRefrescar.Size = New Size(88, 26) : Me.GroupBox6.Controls.Add(Me.btnRefrescar)
        Me.btnRepoducir.Location = New Point(100, 18) : Me.btnRepoducir.Size = New Size(96, 26) : Me.GroupBox6.Controls.Add(Me.btnRepoducir)
        Me.btnCopiarGrabacion.Location = New Point(202, 18) : Me.btnCopiarGrabacion.Size = New Size(64, 26) : Me.GroupBox6.Controls.Add(Me.btnCopiarGrabacion)
        Me.GroupBox6.Padding = New Padding(0, 54, 0, 0)
        Me.btnAbrir.Location = New Point(6, 18) : Me.btnAbrir.Size = New Size(56, 26) : Me.GroupBox1.Controls.Add(Me.btnAbrir)
        Me.btnEmailAcreditacion.Location = New Point(68, 18) : Me.btnEmailAcreditacion.Size = New Size(160, 26) : Me.GroupBox1.Controls.Add(Me.btnEmailAcreditacion)
        Me.btnSubirFTP.Location = New Point(234, 18) : Me.btnSubirFTP.Size = New Size(88, 26) : Me.GroupBox1.Controls.Add(Me.btnSubirFTP)
        Me.lblFTPConfig.Location = New Point(328, 18) : Me.lblFTPConfig.AutoSize = True : Me.GroupBox1.Controls.Add(Me.lblFTPConfig)
        Me.GroupBox1.Padding = New Padding(0, 54, 0, 0)
        Me.tblHV.ColumnCount = 9
        Me.cboFecHV.Size = New Size(140, 21) : Me.tblHV.Controls.Add(Me.cboFecHV)
        Me.cboSrHV.Size = New Size(140, 21) : Me.tblHV.Controls.Add(Me.cboSrHV)
        Me.cboNRHV.Size = New Size(140, 21) : Me.tblHV.Controls.Add(Me.cboNRHV)
        Me.txtfiltroCodHV.Size = New Size(140, 20) : Me.tblHV.Controls.Add(Me.txtfiltroCodHV)
        Me.txtFiltroHV.Size = New Size(140, 20) : Me.tblHV.Controls.Add(Me.txtFiltroHV)
        Me.cboAno.Size = New Size(140, 21) : Me.tblHV.Controls.Add(Me.cboAno)
        Me.btnBuscarHVentas.Size = New Size(64, 26) : Me.tblHV.Controls.Add(Me.btnBuscarHVentas)
        Me.btnLimpiarHV.Size = New Size(72, 26) : Me.tblHV.Controls.Add(Me.btnLimpiarHV)
        Me.btnHVMeses.Size = New Size(56, 26) : Me.tblHV.Controls.Add(Me.btnHVMeses)
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.Label8.Size = New Size(150, 20) : Me.TableLayoutPanel1.Controls.Add(Me.Label8)
        Me.lblRutaGrabaciones.AutoSize = True : Me.lblRutaGrabaciones.MaximumSize = New Size(220, 0) : Me.TableLayoutPanel1.Controls.Add(Me.lblRutaGrabaciones)
        Me.btnGrabarRutas.Size = New Size(112, 26) : Me.TableLayoutPanel1.Controls.Add(Me.btnGrabarRutas)
        Me.lblTextoDestino.Size = New Size(150, 20) : Me.TableLayoutPanel1.Controls.Add(Me.lblTextoDestino)
        Me.lblDestino.AutoSize = True : Me.lblDestino.MaximumSize = New Size(220, 0) : Me.TableLayoutPanel1.Controls.Add(Me.lblDestino)
        Me.btnAplicar.Size = New Size(72, 26) : Me.TableLayoutPanel1.Controls.Add(Me.btnAplicar)
        Me.Label11.Size = New Size(150, 20) : Me.TableLayoutPanel1.Controls.Add(Me.Label11)
        Me.txtIDSMS.Size = New Size(100, 20) : Me.TableLayoutPanel1.Controls.Add(Me.txtIDSMS)
        Me.PanelDetalleNotas.ColumnCount = 1
        Me.txtNota.Dock = DockStyle.Fill : Me.PanelDetalleNotas.Controls.Add(Me.txtNota)
        Me.PanelDetalleNotas.RowCount = 1
        Me.Grid.AllowUserToAddRows = False : Me.Grid.ReadOnly = True : Me.Grid.RowHeadersVisible = False
        Me.GridI.AllowUserToAddRows = False : Me.GridI.ReadOnly = True : Me.GridI.RowHeadersVisible = False
        Me.GridC.AllowUserToAddRows = False : Me.GridC.ReadOnly = True : Me.GridC.RowHeadersVisible = False
        Me.GridA.AllowUserToAddRows = False : Me.GridA.ReadOnly = True : Me.GridA.RowHeadersVisible = False
        Me.GridH.AllowUserToAddRows = False : Me.GridH.ReadOnly = True : Me.GridH.RowHeadersVisible = False
        Me.GridP.AllowUserToAddRows = False : Me.GridP.ReadOnly = True : Me.GridP.RowHeadersVisible = False
        Me.gridIVA.AllowUserToAddRows = False : Me.gridIVA.ReadOnly = True : Me.gridIVA.RowHeadersVisible = False
        Me.GridHV.AllowUserToAddRows = False : Me.GridHV.ReadOnly = True : Me.GridHV.RowHeadersVisible = False
        Me.GVDeuda.AllowUserToAddRows = False : Me.GVDeuda.ReadOnly = True : Me.GVDeuda.RowHeadersVisible = False
        Me.gridG.AllowUserToAddRows = False : Me.gridG.ReadOnly = True : Me.gridG.RowHeadersVisible = False
        Me.Label16.Text = "IBAN" : Me.Label3.Text = "Tarjeta" : Me.btnGrabaOperacion.Text = "Grabar" : Me.Label7.Text = "C.P./Población"
        Me.lblLlamadasDiaC.Text = "0" : Me.LLD.Text = "0" : Me.lblLlamadas.Text = "0" : Me.lblMinutosCampana.Text = "0"
        Me.Label10.Text = "Llamadas día:" : Me.Label12.Text = "Minutos:" : Me.Intento.Text = "Intento" : Me.Label13.Text = "de"
        Me.Label14.Text = "Tiempo:" : Me.lblIntentos.Text = "0" : Me.btnEnviarEmail.Text = "Email" : Me.btnSinRpta.Text = "Sin respuesta"
        Me.btnNoInteresa.Text = "No interesa" : Me.btnRobinson.Text = "Robinson" : Me.lblFP.Text = "Forma de pago" : Me.btnLista.Text = "Lista"
        Me.btnManual.Text = "Manual" : Me.btnArgumentario.Text = "Argumentario" : Me.btnCuestionario.Text = "Cuestionario" : Me.btnLlamar.Text = "Llamar"
        Me.btnFax.Text = "Llamar" : Me.btnMovil.Text = "Llamar" : Me.btnEnviarSMS.Text = "SMS" : Me.btnTel2.Text = "Llamar"
        Me.btnAccion.Text = "..." : Me.btnResultado.Text = "..." : Me.chkLOPD.Text = "LOPD" : Me.chkSMS.Text = "SMS"
        Me.chkEmails.Text = "Emails" : Me.chkCorreo.Text = "Correo" : Me.btnImprimeLOPD.Text = "Imprimir LOPD" : Me.btnArticulo.Text = "..."
        Me.opcFicha.Text = "Ficha" : Me.opcLista.Text = "Lista" : Me.opcAccion.Text = "Acción" : Me.btnMasCampo.Text = "+"
        Me.chkPDF.Text = "PDF" : Me.chkImprimir.Text = "Imprimir" : Me.chkEnviar.Text = "Enviar" : Me.btnNueva.Text = "Nueva"
        Me.chkEnviarSMS.Text = "SMS cliente" : Me.btnNuevo.Text = "Nuevo" : Me.btnOperador.Text = "..." : Me.btnFichaCllte.Text = "Ficha"
        Me.chkCalendar.Text = "Calendar" : Me.lblNota.Text = "Nota" : Me.Label9.Text = "Contacto" : Me.btnErrorNumero.Text = "Error número"
        Me.btnErrorFax.Text = "Fax" : Me.chkEmailContacto.Text = "Email contacto" : Me.chkOutLook.Text = "Outlook" : Me.chkSMSContacto.Text = "SMS contacto"
        Me.chkFax.Text = "Fax" : Me.Label18.Text = "CCV" : Me.tabNotas.Text = "Notas" : Me.tabVentas.Text = "Ventas"
        Me.tabConcertacion.Text = "Concertación" : Me.tabEncuesta.Text = "Encuesta" : Me.btnNA.Text = "Tiempo NA" : Me.tabHistorico.Text = "Histórico"
        Me.tabProximas.Text = "Próximas" : Me.btnMemo.Text = "Memo" : Me.lblCantP.Text = "0" : Me.lblImporteP.Text = "0"
        Me.lblCTotalP.Text = "0" : Me.lblBonfT.Text = "0" : Me.tabHV.Text = "Histórico ventas" : Me.btnBuscarHVentas.Text = "Buscar"
        Me.btnLimpiarHV.Text = "Limpiar" : Me.Label17.Text = "Mayorista" : Me.lblTBloqueo.Text = "Bloqueado" : Me.btnHVMeses.Text = "Meses"
        Me.btnVencidas.Text = "Vencidas" : Me.btnBuscarNIF.Text = "Buscar" : Me.BtnBorrarNota.Text = "Borrar nota" : Me.btnCIFProvisional.Text = "Provisional"
        Me.Button3.Text = "Fecha/hora" : Me.lblOrigen.Text = "Origen" : Me.lblActividad.Text = "Actividad" : Me.lblZona.Text = "Zona"
        Me.lblTipoClte.Text = "Tipo cliente" : Me.lblPrioridad.Text = "Prioridad" : Me.lblCategoria.Text = "Categoría" : Me.lblSituacion.Text = "Situación"
        Me.btnClteWS.Text = "WS" : Me.Label21.Text = "Autorización" : Me.grpFechaPA.Text = "Próxima acción" : Me.tabFPCTA.Text = "Cuenta"
        Me.tabFPMAY.Text = "Mayorista" : Me.tabFPTA.Text = "Tarjeta" : Me.GroupBox2.Text = "Datos" : Me.GroupBox3.Text = "Teléfonos"
        Me.TabPage1.Text = "Contacto" : Me.GroupBox5.Text = "Horario" : Me.GroupBox4.Text = "Vacaciones" : Me.TabPage2.Text = "Horarios"
        Me.Label2.Text = "Horario 2" : Me.Label1.Text = "Horario" : Me.Label19.Text = "Fecha envío" : Me.lblTotalPedido.Text = "TOTAL C/IVA"
        Me.lblPortes.Text = "Portes" : Me.lblPlanif.Text = "Planificado" : Me.Label23.Text = "hasta" : Me.Label22.Text = "Vacaciones desde"
        Me.btnCerrarAviso.Text = "X" : Me.btnColgar.Text = "Colgar" : Me.btnVideo.Text = "Vídeo" : Me.btnInbound.Text = "Asignar"
        Me.Button1.Text = "Cerrar" : Me.btnPersonas.Text = "Personas" : Me.lblShowDetail.Text = "Más detalle" : Me.lblMenosDetalle.Text = "Menos detalle"
        Me.btnCaracteristicas.Text = "Características" : Me.lblSaldo.Text = "Saldo" : Me.btnEmailaTienda.Text = "Email a tienda" : Me.tabDeuda.Text = "Deuda"
        Me.btnConsultarDeuda.Text = "Consultar deuda" : Me.btnEditarCue.Text = "Editar" : Me.tabGrabaciones.Text = "Grabaciones" : Me.btnCopiarGrabacion.Text = "Copiar"
        Me.btnRefrescar.Text = "Refrescar" : Me.btnRepoducir.Text = "Reproducir" : Me.Label8.Text = "Ruta grabaciones" : Me.lblTextoDestino.Text = "Destino acreditaciones"
        Me.btnGrabarRutas.Text = "Grabar rutas" : Me.btnAplicar.Text = "Aplicar" : Me.Label11.Text = "ID SMS" : Me.GroupBox6.Text = "Grabaciones"
        Me.GroupBox1.Text = "Acreditaciones" : Me.btnEmailAcreditacion.Text = "Email acreditación" : Me.btnAbrir.Text = "Abrir" : Me.btnSubirFTP.Text = "Subir FTP"
        Me.lblFTPConfig.Text = "FTP"
        Me.MenuC.Items.AddRange(New ToolStripItem() {Me.MenuCEditar, Me.MenuCBorrar})
        Me.MenuCEditar.Text = "Editar" : Me.MenuCBorrar.Text = "Borrar"
        Me.GridH.ContextMenuStrip = Me.MenuC
        Me.Timer1.Interval = 1000 : Me.TimerVencidas.Interval = 60000 : Me.TimerParpadeo.Interval = 500
        Me.PanelInbound.Visible = False : Me.PanelAviso.Visible = False : Me.panelBloqueo.Visible = False : Me.btnImprimeLOPD.Visible = False : Me.btnEnviarSMS.Visible = False : Me.btnColgar.Visible = False
        Me.PanelA.AutoScroll = True : Me.PanelAccion.AutoScroll = True : Me.PanelVenta.AutoScroll = True : Me.PanelVenta.AutoScrollMinSize = New Size(0, 560) : Me.PanelOpciones.AutoScroll = True
        Me.lblMenosDetalle.Visible = False : Me.opcLista.Checked = True : Me.btnVencidas.Visible = False
        Me.FechaAccion.Format = DateTimePickerFormat.Custom : Me.FechaAccion.CustomFormat = "dd/MM/yyyy HH:mm"
        Me.FechaPA.Format = DateTimePickerFormat.Custom : Me.FechaPA.CustomFormat = "dd/MM/yyyy HH:mm" : Me.FechaEnvio.Format = DateTimePickerFormat.Short
        Me.cboTA.DropDownStyle = ComboBoxStyle.DropDownList : Me.cboResultado.DropDownStyle = ComboBoxStyle.DropDownList : Me.cboArticulo.DropDownStyle = ComboBoxStyle.DropDownList
        Me.ClientSize = New Size(1024, 740)
        Me.Name = "frmAccionesDetalle"
        Me.Text = "Acción"
        Me.StartPosition = FormStartPosition.Manual
        Me.KeyPreview = True
        Me.ResumeLayout(False)
    End Sub

    Private Sub L(p As Control, t As String, x As Integer, y As Integer)
        p.Controls.Add(New Label With {.Text = t, .Location = New Point(x, y), .AutoSize = True})
    End Sub
End Class

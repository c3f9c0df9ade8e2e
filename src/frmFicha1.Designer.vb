Partial Class frmFicha1
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuSuperior As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents FrameCuerpo As System.Windows.Forms.GroupBox
    Friend WithEvents txt_Direccion1 As System.Windows.Forms.TextBox
    Friend WithEvents txt_CIF As System.Windows.Forms.TextBox
    Friend WithEvents cboFP As System.Windows.Forms.ComboBox
    Friend WithEvents cboZona As System.Windows.Forms.ComboBox
    Friend WithEvents cboTclte As System.Windows.Forms.ComboBox
    Friend WithEvents cboTipo1 As System.Windows.Forms.ComboBox
    Friend WithEvents txt_Telefono1 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Telefono As System.Windows.Forms.TextBox
    Friend WithEvents txt_Nombre As System.Windows.Forms.TextBox
    Friend WithEvents txt_Email As System.Windows.Forms.TextBox
    Friend WithEvents txt_Poblacion As System.Windows.Forms.TextBox
    Friend WithEvents txt_Provincia As System.Windows.Forms.TextBox
    Friend WithEvents txt_CPostal As System.Windows.Forms.TextBox
    Friend WithEvents txt_Direccion As System.Windows.Forms.TextBox
    Friend WithEvents btnFP As System.Windows.Forms.Button
    Friend WithEvents btnZona As System.Windows.Forms.Button
    Friend WithEvents btnTipoClte As System.Windows.Forms.Button
    Friend WithEvents lblIDClte As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnPrimero As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnAnterior As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblNumCltes As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnSiguiente As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnUltimo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnBuscar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnBorrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnGrabar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblRegistro As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnTratamiento As System.Windows.Forms.Button
    Friend WithEvents btnCPostal As System.Windows.Forms.Button
    Friend WithEvents btnActividad As System.Windows.Forms.Button
    Friend WithEvents btnRelacion As System.Windows.Forms.Button
    Friend WithEvents cboActividad As System.Windows.Forms.ComboBox
    Friend WithEvents cboRelacion As System.Windows.Forms.ComboBox
    Friend WithEvents Tip As System.Windows.Forms.ToolTip
    Friend WithEvents lblIDIntercambio As System.Windows.Forms.ToolStripLabel

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblAyuda = New StatusStrip()
        Me.Ayuda = New ToolStripStatusLabel()
        Me.btnEntidad = New Button()
        Me.lblCtaSI = New Label()
        Me.lblCtaNO = New Label()
        Me.btnAyuda = New ToolStripButton()
        Me.txtFax = New TextBox()
        Me.chkLOPD = New CheckBox()
        Me.lblTipoID = New Label()
        Me.CboCia = New DataGridViewComboBoxColumn()
        Me.FPago = New TabPage()
        Me.Notas = New TabPage()
        Me.Pestanas = New TabControl()
        Me.txtIBAN3 = New TextBox()
        Me.txtIBAN5 = New TextBox()
        Me.txtIBAN4 = New TextBox()
        Me.txtIBAN1 = New TextBox()
        Me.chkPC = New CheckBox()
        Me.GridC = New DataGridView()
        Me.lblEntidadC = New Label()
        Me.txtIBAN2 = New TextBox()
        Me.CboTipoVia = New ComboBox()
        Me.btnEnviarEmail = New Button()
        Me.btnWeb = New Button()
        Me.txtWeb = New TextBox()
        Me.Button6 = New Button()
        Me.btnTel1 = New Button()
        Me.btnTalk = New Button()
        Me.btnSkype = New Button()
        Me.btnTwitter = New Button()
        Me.btnFacebook = New Button()
        Me.TableLayoutPanel1 = New TableLayoutPanel()
        Me.txtTalk = New TextBox()
        Me.txtSkype = New TextBox()
        Me.txttwitter = New TextBox()
        Me.txtFacebook = New TextBox()
        Me.btnTel2 = New Button()
        Me.btnBuevaC = New Button()
        Me.btnGrabarC = New Button()
        Me.btnBorrarC = New Button()
        Me.btnActualizarC = New Button()
        Me.lblIDCta = New Label()
        Me.btnYouTube = New ToolStripButton()
        Me.chkEmails = New CheckBox()
        Me.chkSMS = New CheckBox()
        Me.chkCorreo = New CheckBox()
        Me.txtMovil = New TextBox()
        Me.btnMovil = New Button()
        Me.Historico = New TabPage()
        Me.GridH = New DataGridView()
        Me.frameTarjeta = New GroupBox()
        Me.Label1 = New Label()
        Me.txtValidez = New MaskedTextBox()
        Me.Label3 = New Label()
        Me.txtTarjeta = New TextBox()
        Me.cboColaboradores = New ComboBox()
        Me.btnColaborador = New Button()
        Me.frameCta = New GroupBox()
        Me.btnConvertirClte = New ToolStripButton()
        Me.ToolStripSeparator2 = New ToolStripSeparator()
        Me.ToolStripSeparator3 = New ToolStripSeparator()
        Me.ToolStripSeparator4 = New ToolStripSeparator()
        Me.ToolStripSeparator1 = New ToolStripSeparator()
        Me.ToolStripSeparator5 = New ToolStripSeparator()
        Me.ToolStripSeparator6 = New ToolStripSeparator()
        Me.ToolStripSeparator7 = New ToolStripSeparator()
        Me.ToolStripSeparator8 = New ToolStripSeparator()
        Me.ToolStripSeparator10 = New ToolStripSeparator()
        Me.btnAlternar = New ToolStripDropDownButton()
        Me.btnClientes = New ToolStripMenuItem()
        Me.btnPotenciales = New ToolStripMenuItem()
        Me.btnContactos = New ToolStripMenuItem()
        Me.ToolStripSeparator11 = New ToolStripSeparator()
        Me.Nacimiento = New MaskedTextBox()
        Me.btnSMS = New Button()
        Me.Edad = New MaskedTextBox()
        Me.btnAccion = New ToolStripButton()
        Me.Ventas = New TabPage()
        Me.GridV = New DataGridView()
        Me.btnVerVenta = New Button()
        Me.chkRobinson = New CheckBox()
        Me.Hasta = New MaskedTextBox()
        Me.Desde = New MaskedTextBox()
        Me.Cuestionarios = New TabPage()
        Me.GridCueR = New DataGridView()
        Me.GridCue = New DataGridView()
        Me.cboPais = New ComboBox()
        Me.btnPais = New Button()
        Me.txtAlias = New TextBox()
        Me.PestanaFechas = New TabPage()
        Me.GroupBox2 = New GroupBox()
        Me.cboTipoCM = New ComboBox()
        Me.FechaC = New MaskedTextBox()
        Me.cboTipoCC = New ComboBox()
        Me.FechaM = New MaskedTextBox()
        Me.GroupBox1 = New GroupBox()
        Me.EdadA = New MaskedTextBox()
        Me.GroupBox3 = New GroupBox()
        Me.cboEC = New ComboBox()
        Me.lblSexo = New Label()
        Me.btnDNIR = New Button()
        Me.btnFotoTomador = New RadioButton()
        Me.chkENIF1 = New RadioButton()
        Me.FotoTomador = New PictureBox()
        Me.PestanaGD = New TabPage()
        Me.btnEnlaceGD = New Button()
        Me.GridGD = New DataGridView()
        Me.txtRuta = New TextBox()
        Me.txtDirectorio = New TextBox()
        Me.txtVersion = New TextBox()
        Me.txtContenido = New TextBox()
        Me.cboTipoGD = New ComboBox()
        Me.btnPdfGD = New Button()
        Me.btnGDActualizar = New Button()
        Me.btnGDBorrar = New Button()
        Me.btnGDNuevo = New Button()
        Me.btnGDGrabar = New Button()
        Me.DataGridViewTextBoxColumn8 = New DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New DataGridViewTextBoxColumn()
        Me.ImageList1 = New ImageList(Me.components)
        Me.PestanaO1 = New TabPage()
        Me.NumFotoOp1 = New NumericUpDown()
        Me.btnFotoOp1 = New Button()
        Me.FotoOp1 = New PictureBox()
        Me.GridR1 = New DataGridView()
        Me.GridOP1 = New DataGridView()
        Me.PestanaO2 = New TabPage()
        Me.GridR2 = New DataGridView()
        Me.GridOp2 = New DataGridView()
        Me.PestanaO3 = New TabPage()
        Me.GridR3 = New DataGridView()
        Me.GridOp3 = New DataGridView()
        Me.txtLocalizador1 = New TextBox()
        Me.txtLocalizador2 = New TextBox()
        Me.txtLocalizador3 = New TextBox()
        Me.NumFotoOp3 = New NumericUpDown()
        Me.FotoOp3 = New PictureBox()
        Me.NumFotoOp2 = New NumericUpDown()
        Me.FotoOp2 = New PictureBox()
        Me.btnImprimeLOPD = New Button()
        Me.lblID = New ToolStripLabel()
        Me.btnBorrar3 = New Button()
        Me.btnRefresca3 = New Button()
        Me.btnPDF3 = New Button()
        Me.btnNuevo3 = New Button()
        Me.PestanaO4 = New TabPage()
        Me.btnBorrar1 = New Button()
        Me.btnRefresca1 = New Button()
        Me.btnPDF1 = New Button()
        Me.btnNuevo1 = New Button()
        Me.btnBorrar2 = New Button()
        Me.btnRefresca2 = New Button()
        Me.btnPDF2 = New Button()
        Me.btnNuevo2 = New Button()
        Me.btnBorrar4 = New Button()
        Me.btnRefresca4 = New Button()
        Me.btnPDF4 = New Button()
        Me.btnNuevo4 = New Button()
        Me.txtLocalizador4 = New TextBox()
        Me.NumFotoOp4 = New NumericUpDown()
        Me.FotoOp4 = New PictureBox()
        Me.GridR4 = New DataGridView()
        Me.GridOp4 = New DataGridView()
        Me.fecOp1Sit = New MaskedTextBox()
        Me.cboOp1Stit = New ComboBox()
        Me.btnOpc1FS = New Button()
        Me.btnBorrarCuest = New Button()
        Me.btnVerC = New Button()
        Me.btnPDFC = New Button()
        Me.btnNuevoC = New Button()
        Me.txtLocalizadorC = New TextBox()
        Me.btnEditar = New Button()
        Me.btnVerC1 = New Button()
        Me.btnVerC2 = New Button()
        Me.btnFotoOp2 = New Button()
        Me.btnOpc2FS = New Button()
        Me.fecOp2Sit = New MaskedTextBox()
        Me.cboOp2Stit = New ComboBox()
        Me.btnOpc3FS = New Button()
        Me.fecOp3Sit = New MaskedTextBox()
        Me.cboOp3Stit = New ComboBox()
        Me.btnVerC3 = New Button()
        Me.btnFotoOp3 = New Button()
        Me.btnVerC4 = New Button()
        Me.btnFotoOp4 = New Button()
        Me.btnOpc4FS = New Button()
        Me.fecOp4Sit = New MaskedTextBox()
        Me.cboOp4Stit = New ComboBox()
        Me.chkPDF1 = New CheckBox()
        Me.chkPDF4 = New CheckBox()
        Me.lblBandera = New Label()
        Me.GroupBox4 = New GroupBox()
        Me.Button1 = New Button()
        Me.Alta = New MaskedTextBox()
        Me.Button2 = New Button()
        Me.GroupBox7 = New GroupBox()
        Me.txtAbreviado = New TextBox()
        Me.GroupBox6 = New GroupBox()
        Me.txtNemonico = New TextBox()
        Me.Saldo = New TextBox()
        Me.MenuC = New ContextMenuStrip(Me.components)
        Me.MenuCEditar = New ToolStripMenuItem()
        Me.MenuCBorrar = New ToolStripMenuItem()
        Me.Button3 = New Button()
        Me.MenuCExpediente = New ToolStripMenuItem()
        Me.MenuCAdjunto = New ToolStripMenuItem()
        Me.OpcionesToolStripMenuItem = New ToolStripMenuItem()
        Me.ToolStripSeparator12 = New ToolStripSeparator()
        Me.ToolStripSeparator9 = New ToolStripSeparator()
        Me.Grabaciones = New TabPage()
        Me.btnM = New Button()
        Me.btnT2 = New Button()
        Me.btnT1 = New Button()
        Me.lblT = New Label()
        Me.ListaT = New ListBox()
        Me.Button8 = New Button()
        Me.GroupBox9 = New GroupBox()
        Me.ValorA = New MaskedTextBox()
        Me.Patrimonio = New MaskedTextBox()
        Me.Resultado = New MaskedTextBox()
        Me.Ebitda = New MaskedTextBox()
        Me.Capital = New MaskedTextBox()
        Me.Empleados = New MaskedTextBox()
        Me.Facturacion = New MaskedTextBox()
        Me.DatosAno = New MaskedTextBox()
        Me.cboSIC = New ComboBox()
        Me.Button5 = New Button()
        Me.Button4 = New Button()
        Me.cboCNAE = New ComboBox()
        Me.Nota = New RichTextBox()
        Me.NotaHistorico = New RichTextBox()
        Me.ToolStripSeparator13 = New ToolStripSeparator()
        Me.btnMover = New ToolStripButton()
        Me.txtIBAN6 = New TextBox()
        Me.IBAN1 = New DataGridViewTextBoxColumn()
        Me.IBAN2 = New DataGridViewTextBoxColumn()
        Me.IDCta = New DataGridViewTextBoxColumn()
        Me.IDCLTE = New DataGridViewTextBoxColumn()
        Me.NEntidad = New DataGridViewTextBoxColumn()
        Me.IBAN3 = New DataGridViewTextBoxColumn()
        Me.IBAN4 = New DataGridViewTextBoxColumn()
        Me.IBAN5 = New DataGridViewTextBoxColumn()
        Me.IBAN6 = New DataGridViewTextBoxColumn()
        Me.Activa = New DataGridViewCheckBoxColumn()
        Me.chkFax = New CheckBox()
        Me.Contactos = New TabPage()
        Me.cboCargo = New ComboBox()
        Me.MenuSuperior = New ToolStrip()
        Me.btnSalir = New ToolStripButton()
        Me.FrameCuerpo = New GroupBox()
        Me.txt_Direccion1 = New TextBox()
        Me.txt_CIF = New TextBox()
        Me.cboFP = New ComboBox()
        Me.cboZona = New ComboBox()
        Me.cboTclte = New ComboBox()
        Me.cboTipo1 = New ComboBox()
        Me.txt_Telefono1 = New TextBox()
        Me.txt_Telefono = New TextBox()
        Me.txt_Nombre = New TextBox()
        Me.txt_Email = New TextBox()
        Me.txt_Poblacion = New TextBox()
        Me.txt_Provincia = New TextBox()
        Me.txt_CPostal = New TextBox()
        Me.txt_Direccion = New TextBox()
        Me.btnFP = New Button()
        Me.btnZona = New Button()
        Me.btnTipoClte = New Button()
        Me.lblIDClte = New ToolStripLabel()
        Me.btnPrimero = New ToolStripButton()
        Me.btnAnterior = New ToolStripButton()
        Me.lblNumCltes = New ToolStripLabel()
        Me.btnSiguiente = New ToolStripButton()
        Me.btnUltimo = New ToolStripButton()
        Me.btnBuscar = New ToolStripButton()
        Me.btnBorrar = New ToolStripButton()
        Me.btnGrabar = New ToolStripButton()
        Me.btnImprimir = New ToolStripButton()
        Me.btnNuevo = New ToolStripButton()
        Me.lblRegistro = New ToolStripLabel()
        Me.btnTratamiento = New Button()
        Me.btnCPostal = New Button()
        Me.btnActividad = New Button()
        Me.btnRelacion = New Button()
        Me.cboActividad = New ComboBox()
        Me.cboRelacion = New ComboBox()
        Me.Tip = New ToolTip(Me.components)
        Me.lblIDIntercambio = New ToolStripLabel()
        Me.txtMailC = New TextBox()
        Me.btnMailC = New Button()
        Me.txtExtC = New TextBox()
        Me.txtMovilC = New TextBox()
        Me.txtTel2C = New TextBox()
        Me.btnTelC2 = New Button()
        Me.btnTelC1 = New Button()
        Me.txtTel1C = New TextBox()
        Me.btnMovilC = New Button()
        Me.btnEditarVinculado = New Button()
        Me.cboRelacionR = New ComboBox()
        Me.lblIDClteR = New Label()
        Me.txtNombreR = New TextBox()
        Me.Grid = New DataGridView()
        Me.btnBuscarR = New Button()
        Me.btnActualizaR = New Button()
        Me.btnDesvincular = New Button()
        Me.btnVincular = New Button()
        Me.txtContacto = New TextBox()
        Me.GroupBox5 = New GroupBox()
        Me.txtTratamiento = New TextBox()
        Me.txtNombrePropio = New TextBox()
        Me.Recurrente = New TabPage()
        Me.GroupBox11 = New GroupBox()
        Me.GroupBox10 = New GroupBox()
        Me.GroupBox8 = New GroupBox()
        Me.GroupBox14 = New GroupBox()
        Me.GridR = New DataGridView()
        Me.GroupBox12 = New GroupBox()
        Me.GroupBox13 = New GroupBox()
        Me.btnFirmaMandato = New Button()
        Me.txtFirmaMandato = New TextBox()
        Me.cboMandato = New ComboBox()
        Me.txtDeudor = New TextBox()
        Me.FechaMandato = New MaskedTextBox()
        Me.btnAbrirMandato = New Button()
        Me.CMDLG = New OpenFileDialog()
        Me.lblExtras = New Label()
        Me.lblRecuRente = New Label()
        Me.lblTotalR = New Label()
        Me.Label14 = New Label()
        Me.btnNuevoCargo = New Button()
        Me.Button7 = New Button()
        Me.btnVerMail = New ToolStripMenuItem()
        Me.SuspendLayout()
        modFichaDiseno.Nombrar(Me)
        Me.lblCtaSI.Text = "SI"
        Me.lblCtaNO.Text = "NO"
        Me.btnAyuda.Text = "Ayuda"
        Me.chkLOPD.Text = "LOPD"
        Me.lblTipoID.Text = "CIF/NIF"
        Me.FPago.Text = "Forma de pago"
        Me.Notas.Text = "Notas"
        Me.txtIBAN3.Width = 45
        Me.txtIBAN5.Width = 45
        Me.txtIBAN4.Width = 45
        Me.txtIBAN1.Width = 45
        Me.chkPC.Text = "Principal"
        Me.txtIBAN2.Width = 45
        Me.btnEnviarEmail.Text = "@"
        Me.btnBuevaC.Text = "Nueva"
        Me.btnGrabarC.Text = "Grabar"
        Me.btnBorrarC.Text = "Borrar"
        Me.btnActualizarC.Text = "Actualizar"
        Me.btnYouTube.Text = "Vídeo"
        Me.chkEmails.Text = "Emails"
        Me.chkSMS.Text = "SMS"
        Me.chkCorreo.Text = "Correo"
        Me.Historico.Text = "Histórico"
        Me.frameTarjeta.Text = "Tarjeta"
        Me.Label1.Text = "Tarjeta"
        Me.Label3.Text = "Validez"
        Me.frameCta.Text = "Cuenta"
        Me.btnConvertirClte.Text = "Convertir a Cliente"
        Me.btnAlternar.Text = "Tipo"
        Me.btnClientes.Text = "Clientes"
        Me.btnPotenciales.Text = "Potenciales"
        Me.btnContactos.Text = "Contactos"
        Me.btnSMS.Text = "SMS"
        Me.btnAccion.Text = "Acción"
        Me.Ventas.Text = "Ventas"
        Me.btnVerVenta.Text = "Ver venta"
        Me.chkRobinson.Text = "Robinson"
        Me.Cuestionarios.Text = "Cuestionarios"
        Me.PestanaFechas.Text = "Fechas"
        Me.GroupBox2.Text = "Carnés"
        Me.GroupBox1.Text = "Personales"
        Me.GroupBox3.Text = "Descuentos"
        Me.btnFotoTomador.Text = "Foto"
        Me.chkENIF1.Text = "NIF"
        Me.PestanaGD.Text = "Documentos"
        Me.btnEnlaceGD.Text = "Enlace"
        Me.txtRuta.Width = 200
        Me.txtDirectorio.Width = 300
        Me.txtContenido.Width = 250
        Me.btnPdfGD.Text = "PDF"
        Me.btnGDActualizar.Text = "Actualizar"
        Me.btnGDBorrar.Text = "Borrar"
        Me.btnGDNuevo.Text = "Nuevo"
        Me.btnGDGrabar.Text = "Grabar"
        Me.PestanaO1.Text = "Opción 1"
        Me.PestanaO2.Text = "Opción 2"
        Me.PestanaO3.Text = "Opción 3"
        Me.btnImprimeLOPD.Text = "Imprimir LOPD"
        Me.btnBorrar3.Text = "Borrar"
        Me.btnRefresca3.Text = "Refrescar"
        Me.btnPDF3.Text = "PDF"
        Me.btnNuevo3.Text = "Nuevo"
        Me.PestanaO4.Text = "Opción 4"
        Me.btnBorrar1.Text = "Borrar"
        Me.btnRefresca1.Text = "Refrescar"
        Me.btnPDF1.Text = "PDF"
        Me.btnNuevo1.Text = "Nuevo"
        Me.btnBorrar2.Text = "Borrar"
        Me.btnRefresca2.Text = "Refrescar"
        Me.btnPDF2.Text = "PDF"
        Me.btnNuevo2.Text = "Nuevo"
        Me.btnBorrar4.Text = "Borrar"
        Me.btnRefresca4.Text = "Refrescar"
        Me.btnPDF4.Text = "PDF"
        Me.btnNuevo4.Text = "Nuevo"
        Me.btnOpc1FS.Text = "Grabar"
        Me.btnBorrarCuest.Text = "Borrar"
        Me.btnVerC.Text = "Ver"
        Me.btnPDFC.Text = "PDF"
        Me.btnNuevoC.Text = "Nuevo"
        Me.btnEditar.Text = "Editar"
        Me.btnVerC1.Text = "Ver"
        Me.btnVerC2.Text = "Ver"
        Me.btnOpc2FS.Text = "Grabar"
        Me.btnOpc3FS.Text = "Grabar"
        Me.btnVerC3.Text = "Ver"
        Me.btnVerC4.Text = "Ver"
        Me.btnOpc4FS.Text = "Grabar"
        Me.GroupBox4.Text = "Portes"
        Me.Button1.Text = "Ahora"
        Me.Alta.Width = 120
        Me.GroupBox6.Text = "Vacaciones"
        Me.MenuCEditar.Text = "Editar"
        Me.MenuCBorrar.Text = "Borrar"
        Me.Button3.Text = "Ver"
        Me.MenuCExpediente.Text = "Expediente"
        Me.MenuCAdjunto.Text = "Adjunto"
        Me.OpcionesToolStripMenuItem.Text = "Opciones"
        Me.Grabaciones.Text = "Grabaciones"
        Me.btnM.Text = "Móvil"
        Me.btnT2.Text = "Tel.2"
        Me.btnT1.Text = "Tel.1"
        Me.GroupBox9.Text = "Datos económicos"
        Me.btnMover.Text = "Mover"
        Me.txtIBAN6.Width = 45
        Me.chkFax.Text = "Fax"
        Me.Contactos.Text = "Contactos"
        Me.btnSalir.Text = "Salir"
        Me.txt_Direccion1.Width = 200
        Me.txt_Nombre.Width = 260
        Me.txt_Email.Width = 200
        Me.txt_CPostal.Width = 60
        Me.txt_Direccion.Width = 260
        Me.btnPrimero.Text = "|<"
        Me.btnAnterior.Text = "<"
        Me.btnSiguiente.Text = ">"
        Me.btnUltimo.Text = ">|"
        Me.btnBuscar.Text = "Buscar"
        Me.btnBorrar.Text = "Borrar"
        Me.btnGrabar.Text = "Grabar"
        Me.btnImprimir.Text = "Imprimir"
        Me.btnNuevo.Text = "Nuevo"
        Me.txtExtC.Width = 50
        Me.btnEditarVinculado.Text = "Abrir"
        Me.txtNombreR.Width = 250
        Me.btnBuscarR.Text = "Buscar"
        Me.btnActualizaR.Text = "Actualizar"
        Me.btnDesvincular.Text = "Desvincular"
        Me.btnVincular.Text = "Vincular"
        Me.GroupBox5.Text = "Recargo"
        Me.txtTratamiento.Width = 50
        Me.txtNombrePropio.Width = 160
        Me.Recurrente.Text = "Recurrente"
        Me.GroupBox11.Text = "Última gestión"
        Me.GroupBox10.Text = "Teléfonos"
        Me.GroupBox8.Text = "Descarga"
        Me.GroupBox14.Text = "Mandato SEPA"
        Me.GroupBox12.Text = "Móvil"
        Me.GroupBox13.Text = "Email"
        Me.btnFirmaMandato.Text = "Firma"
        Me.btnAbrirMandato.Text = "Abrir"
        Me.Label14.Text = "Cargos"
        Me.btnNuevoCargo.Text = "Nuevo cargo"
        Me.Button7.Text = "Actualizar"
        Me.btnVerMail.Text = "Ver mail"
        Me.MenuSuperior.Items.AddRange(New ToolStripItem() {Me.btnSalir, Me.ToolStripSeparator1, Me.btnNuevo, Me.btnGrabar, Me.btnBorrar, Me.btnImprimir, Me.ToolStripSeparator2, Me.btnPrimero, Me.btnAnterior, Me.lblRegistro, Me.lblNumCltes, Me.btnSiguiente, Me.btnUltimo, Me.ToolStripSeparator3, Me.btnBuscar, Me.btnAlternar, Me.ToolStripSeparator4, Me.btnAccion, Me.btnConvertirClte, Me.btnMover, Me.ToolStripSeparator8, Me.lblIDClte, Me.lblID, Me.lblIDIntercambio, Me.btnAyuda, Me.btnYouTube, Me.ToolStripSeparator5, Me.ToolStripSeparator6, Me.ToolStripSeparator7, Me.ToolStripSeparator10, Me.ToolStripSeparator11, Me.ToolStripSeparator13})
        Me.btnAlternar.DropDownItems.AddRange(New ToolStripItem() {Me.btnClientes, Me.btnPotenciales, Me.btnContactos})
        Me.MenuC.Items.AddRange(New ToolStripItem() {Me.MenuCEditar, Me.MenuCBorrar, Me.ToolStripSeparator9, Me.MenuCExpediente, Me.MenuCAdjunto, Me.btnVerMail, Me.ToolStripSeparator12, Me.OpcionesToolStripMenuItem})
        Me.GridH.ContextMenuStrip = Me.MenuC
        Me.lblAyuda.Items.Add(Me.Ayuda)
        Me.FrameCuerpo.Dock = DockStyle.Fill
        Me.Pestanas.Dock = DockStyle.Fill
        Me.FrameCuerpo.Controls.Add(Me.Pestanas)
        Me.Pestanas.TabPages.AddRange(New TabPage() {Me.Notas, Me.FPago, Me.Historico, Me.Ventas, Me.Cuestionarios, Me.Contactos, Me.PestanaFechas, Me.PestanaGD, Me.PestanaO1, Me.PestanaO2, Me.PestanaO3, Me.PestanaO4, Me.Recurrente, Me.Grabaciones})
        modFichaDiseno.Poner(Me.GroupBox7, -1)
        modFichaDiseno.Poner(Me.GroupBox11, -1, "Campaña", "Lista")
        modFichaDiseno.Poner(Me.Notas, 0, Me.Nota, "|", Me.FotoTomador, Me.btnFotoTomador, Me.chkENIF1, Me.Button3, "|", Me.TableLayoutPanel1)
        modFichaDiseno.Poner(Me.TableLayoutPanel1, -1, "Web", Me.txtWeb, Me.btnWeb, "Facebook", Me.txtFacebook, Me.btnFacebook, "Twitter", Me.txttwitter, Me.btnTwitter, "|", "Skype", Me.txtSkype, Me.btnSkype, "Talk", Me.txtTalk, Me.btnTalk)
        modFichaDiseno.Poner(Me.FPago, 0, "Forma de pago", Me.cboFP, Me.btnFP, "|", Me.frameCta, Me.frameTarjeta, "|", Me.GridC, "|", Me.GroupBox3, Me.GroupBox4, Me.GroupBox5)
        modFichaDiseno.Poner(Me.frameCta, -1, "IBAN", Me.txtIBAN1, Me.txtIBAN2, Me.txtIBAN3, Me.txtIBAN4, Me.txtIBAN5, Me.txtIBAN6, Me.btnEntidad, Me.lblCtaSI, Me.lblCtaNO, "|", Me.lblEntidadC, Me.lblIDCta, Me.chkPC, "|", Me.btnBuevaC, Me.btnGrabarC, Me.btnActualizarC, Me.btnBorrarC)
        modFichaDiseno.Poner(Me.frameTarjeta, -1, Me.Label1, Me.txtTarjeta, Me.Label3, Me.txtValidez)
        modFichaDiseno.Poner(Me.GroupBox3, -1, "Dto.PP", "Dto.Esp")
        modFichaDiseno.Poner(Me.GroupBox4, -1, "Portes")
        modFichaDiseno.Poner(Me.GroupBox5, -1, "R.E.")
        Me.GridH.Dock = DockStyle.Fill : Me.Historico.Controls.Add(Me.GridH)
        Me.GridH.ReadOnly = True : Me.GridH.AllowUserToAddRows = False : Me.GridH.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        modFichaDiseno.Poner(Me.Historico, 40, Me.NotaHistorico)
        Me.GridV.Dock = DockStyle.Fill : Me.Ventas.Controls.Add(Me.GridV)
        Me.GridV.ReadOnly = True : Me.GridV.AllowUserToAddRows = False : Me.GridV.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        modFichaDiseno.Poner(Me.Ventas, 40, Me.btnVerVenta)
        modFichaDiseno.Poner(Me.Cuestionarios, 0, "Localizador", Me.txtLocalizadorC, Me.btnNuevoC, Me.btnVerC, Me.btnPDFC, Me.btnEditar, Me.btnBorrarCuest, "|", Me.GridCue, "|", Me.GridCueR)
        modFichaDiseno.Poner(Me.PestanaFechas, 0, Me.GroupBox1, Me.GroupBox2, "|", "Horario", Me.Desde, Me.Hasta, "|", Me.GroupBox6, "Día pago", "|")
        modFichaDiseno.Poner(Me.GroupBox1, -1, "Nacimiento", Me.Nacimiento, "Edad", Me.Edad, Me.EdadA, Me.lblSexo, "|", "Estado civil", Me.cboEC)
        modFichaDiseno.Poner(Me.GroupBox2, -1, "Carné C", Me.cboTipoCC, Me.FechaC, "|", "Carné M", Me.cboTipoCM, Me.FechaM)
        modFichaDiseno.Poner(Me.GroupBox6, -1, "Vacaciones")
        modFichaDiseno.Poner(Me.PestanaGD, 0, "Tipo", Me.cboTipoGD, "Contenido", Me.txtContenido, "Versión", Me.txtVersion, "|", "Archivo", Me.txtDirectorio, Me.txtRuta, Me.btnEnlaceGD, Me.btnPdfGD, "|", Me.btnGDNuevo, Me.btnGDGrabar, Me.btnGDActualizar, Me.btnGDBorrar, "|", Me.GridGD)
        modFichaDiseno.Poner(Me.PestanaO1, 0, "Localizador", Me.txtLocalizador1, Me.btnNuevo1, Me.btnVerC1, Me.btnPDF1, Me.chkPDF1, Me.btnRefresca1, Me.btnBorrar1, "|", "Situación", Me.cboOp1Stit, Me.fecOp1Sit, Me.btnOpc1FS, "|", Me.GridOP1, Me.FotoOp1, "|", Me.GridR1, Me.NumFotoOp1, Me.btnFotoOp1)
        modFichaDiseno.Poner(Me.PestanaO2, 0, "Localizador", Me.txtLocalizador2, Me.btnNuevo2, Me.btnVerC2, Me.btnPDF2, Me.btnRefresca2, Me.btnBorrar2, "|", "Situación", Me.cboOp2Stit, Me.fecOp2Sit, Me.btnOpc2FS, "|", Me.GridOp2, Me.FotoOp2, "|", Me.GridR2, Me.NumFotoOp2, Me.btnFotoOp2)
        modFichaDiseno.Poner(Me.PestanaO3, 0, "Localizador", Me.txtLocalizador3, Me.btnNuevo3, Me.btnVerC3, Me.btnPDF3, Me.btnRefresca3, Me.btnBorrar3, "|", "Situación", Me.cboOp3Stit, Me.fecOp3Sit, Me.btnOpc3FS, "|", Me.GridOp3, Me.FotoOp3, "|", Me.GridR3, Me.NumFotoOp3, Me.btnFotoOp3)
        modFichaDiseno.Poner(Me.PestanaO4, 0, "Localizador", Me.txtLocalizador4, Me.btnNuevo4, Me.btnVerC4, Me.btnPDF4, Me.chkPDF4, Me.btnRefresca4, Me.btnBorrar4, "|", "Situación", Me.cboOp4Stit, Me.fecOp4Sit, Me.btnOpc4FS, "|", Me.GridOp4, Me.FotoOp4, "|", Me.GridR4, Me.NumFotoOp4, Me.btnFotoOp4)
        modFichaDiseno.Poner(Me.Grabaciones, 0, Me.lblT, Me.btnT1, Me.btnT2, Me.btnM, "|", Me.ListaT, "|", Me.GroupBox8)
        modFichaDiseno.Poner(Me.GroupBox8, -1)
        modFichaDiseno.Poner(Me.Recurrente, 0, Me.btnNuevoCargo, Me.Button7, Me.Label14, Me.lblRecuRente, Me.lblExtras, Me.lblTotalR, "|", Me.GridR, "|", Me.GroupBox14)
        modFichaDiseno.Poner(Me.GroupBox14, -1, "Mandato", Me.cboMandato, "Deudor", Me.txtDeudor, "Fecha", Me.FechaMandato, "|", "Firma", Me.txtFirmaMandato, Me.btnFirmaMandato, Me.btnAbrirMandato)
        modFichaDiseno.Poner(Me.GroupBox9, -1, "Año", Me.DatosAno, "Empleados", Me.Empleados, "Facturación", Me.Facturacion, "Capital", Me.Capital, "|", "Ebitda", Me.Ebitda, "Resultado", Me.Resultado, "Patrimonio", Me.Patrimonio, "Valor añadido", Me.ValorA)
        modFichaDiseno.Poner(Me.Contactos, 0, "Relación", Me.cboRelacionR, "Contacto", Me.lblIDClteR, Me.txtNombreR, Me.btnBuscarR, Me.btnVincular, Me.btnDesvincular, Me.btnActualizaR, Me.btnEditarVinculado, "|", Me.Grid, "|", Me.GroupBox10, Me.GroupBox12, Me.GroupBox13)
        modFichaDiseno.Poner(Me.GroupBox10, -1, "Teléfono 1", Me.txtTel1C, Me.btnTelC1, "Teléfono 2", Me.txtTel2C, Me.btnTelC2, "Ext.", Me.txtExtC)
        modFichaDiseno.Poner(Me.GroupBox12, -1, "Móvil", Me.txtMovilC, Me.btnMovilC)
        modFichaDiseno.Poner(Me.GroupBox13, -1, "Email", Me.txtMailC, Me.btnMailC, Me.Button2, Me.Button8)
        modFichaDiseno.Poner(Me.FrameCuerpo, 300, Me.lblTipoID, Me.txt_CIF, Me.btnDNIR, "Alias", Me.txtAlias, "Abreviado", Me.txtAbreviado, Me.Alta, Me.Button1, "|", "Tratam.", Me.txtTratamiento, Me.btnTratamiento, Me.cboTipo1, "Nombre", Me.txtNombrePropio, "Razón social", Me.txt_Nombre, "|", Me.CboTipoVia, "Dirección", Me.txt_Direccion, Me.txt_Direccion1, "C.P.", Me.txt_CPostal, Me.btnCPostal, "|", "Población", Me.txt_Poblacion, "Provincia", Me.txt_Provincia, "País", Me.cboPais, Me.btnPais, Me.lblBandera, "|", "Teléfonos", Me.txt_Telefono, Me.btnTel1, Me.txt_Telefono1, Me.btnTel2, Me.Button6, "Móvil", Me.txtMovil, Me.btnMovil, "Fax", Me.txtFax, Me.chkFax, "|", "Email", Me.txt_Email, Me.btnEnviarEmail, Me.chkEmails, Me.chkSMS, Me.btnSMS, Me.chkCorreo, Me.chkLOPD, Me.btnImprimeLOPD, Me.chkRobinson, "|", "Tipo", Me.cboTclte, Me.btnTipoClte, "Zona", Me.cboZona, Me.btnZona, "Actividad", Me.cboActividad, Me.btnActividad, "Origen", Me.cboRelacion, Me.btnRelacion, "|", "Colaborador", Me.cboColaboradores, Me.btnColaborador, "Prioridad", "Categoría", "|", "Ruta", "Contacto", Me.txtContacto, Me.cboCargo, Me.GroupBox7, "|", Me.GroupBox11, Me.txtNemonico, Me.Saldo)
        modFichaDiseno.Poner(Me.Notas, 0, Me.GroupBox9, Me.cboSIC, Me.Button5, Me.Button4, Me.cboCNAE)
        Me.Controls.Add(Me.FrameCuerpo)
        Me.MenuSuperior.Dock = DockStyle.Top : Me.Controls.Add(Me.MenuSuperior)
        Me.lblAyuda.Dock = DockStyle.Bottom : Me.Controls.Add(Me.lblAyuda)
        Me.ClientSize = New Size(1150, 820)
        Me.KeyPreview = True
        Me.Name = "frmFicha1"
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Text = "Ficha"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class

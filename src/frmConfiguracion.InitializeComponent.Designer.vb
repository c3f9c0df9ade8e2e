Partial Class frmConfiguracion
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.usFecContrato = New TextBox()
        Me.Label26 = New Label()
        Me.usFecCompra = New TextBox()
        Me.Label25 = New Label()
        Me.Label24 = New Label()
        Me.usClave = New TextBox()
        Me.Label23 = New Label()
        Me.Label22 = New Label()
        Me.bdExtFotos = New ComboBox()
        Me.bdExtCuestionarios = New ComboBox()
        Me.Label21 = New Label()
        Me.bdDNIAmbasCaras = New CheckBox()
        Me.bdExtDNI = New ComboBox()
        Me.Label18 = New Label()
        Me.bdRutaGD = New TextBox()
        Me.Button7 = New Button()
        Me.Label32 = New Label()
        Me.usDireccion2 = New TextBox()
        Me.ofd = New OpenFileDialog()
        Me.btnProbarR = New Button()
        Me.chkOtros = New CheckBox()
        Me.chkLopd = New CheckBox()
        Me.chkDni = New CheckBox()
        Me.chkAplicacion = New CheckBox()
        Me.chkDatos = New CheckBox()
        Me.btnCrearR = New Button()
        Me.AyudaY = New StatusStrip()
        Me.Ayuda = New ToolStripStatusLabel()
        Me.Button5 = New Button()
        Me.Button1 = New Button()
        Me.chkFacturas = New CheckBox()
        Me.chkRRHH = New CheckBox()
        Me.bdRutaCuestionarios = New TextBox()
        Me.bdRutaContratosRH = New TextBox()
        Me.VisorPDF = New TextBox()
        Me.Label17 = New Label()
        Me.ValidarLicencia = New Button()
        Me.btnSolicitarIDL = New Button()
        Me.TabPage3 = New TabPage()
        Me.TabPage4 = New TabPage()
        Me.GroupBox3 = New GroupBox()
        Me.Label19 = New Label()
        Me.CheckBox1 = New CheckBox()
        Me.txtFondoCampo = New TextBox()
        Me.ColorDialog1 = New ColorDialog()
        Me.btnCambiarFoco = New Button()
        Me.btnCambiarfondo = New Button()
        Me.txtFocoCampo = New TextBox()
        Me.Label20 = New Label()
        Me.btnRutasDefecto = New Button()
        Me.txtRutaBD = New TextBox()
        Me.Button9 = New Button()
        Me.chkColaboradores = New CheckBox()
        Me.bdRutaFotos = New TextBox()
        Me.Button11 = New Button()
        Me.bdRutaFacturas = New TextBox()
        Me.Button12 = New Button()
        Me.chkCuestionarios = New CheckBox()
        Me.txtComodin = New TextBox()
        Me.Label34 = New Label()
        Me.Contadores = New TabPage()
        Me.GroupBox10 = New GroupBox()
        Me.cboCue3 = New ComboBox()
        Me.cboCue2 = New ComboBox()
        Me.cboCue1 = New ComboBox()
        Me.Button16 = New Button()
        Me.Button17 = New Button()
        Me.Button18 = New Button()
        Me.cboPerfilSup = New ComboBox()
        Me.TabPage5 = New TabPage()
        Me.GroupBox11 = New GroupBox()
        Me.EmailCta = New TextBox()
        Me.EmailDireccion = New TextBox()
        Me.Label40 = New Label()
        Me.Label39 = New Label()
        Me.Label38 = New Label()
        Me.Label37 = New Label()
        Me.EmailUsu = New TextBox()
        Me.Label36 = New Label()
        Me.btnGmail = New Button()
        Me.EmailSSL = New CheckBox()
        Me.Label42 = New Label()
        Me.EmailPuerto = New TextBox()
        Me.EmailServidor = New TextBox()
        Me.EmailPwd = New TextBox()
        Me.Label41 = New Label()
        Me.Logo = New PictureBox()
        Me.ToolStripContainer1 = New ToolStripContainer()
        Me.Button21 = New Button()
        Me.txtRutaLogo = New TextBox()
        Me.ToolStripButton1 = New ToolStripButton()
        Me.bdRutaAplicacion = New TextBox()
        Me.chkExplorador = New CheckBox()
        Me.GroupBox1 = New GroupBox()
        Me.GroupBox12 = New GroupBox()
        Me.Label14 = New Label()
        Me.usSupervisores = New NumericUpDown()
        Me.usEmpresas = New NumericUpDown()
        Me.Label13 = New Label()
        Me.Label3 = New Label()
        Me.usUsuarios = New NumericUpDown()
        Me.usContratoTipo = New ComboBox()
        Me.btnSolicitarIDC = New Button()
        Me.usIDContrato = New TextBox()
        Me.Label16 = New Label()
        Me.Button22 = New Button()
        Me.chkInformes = New CheckBox()
        Me.btnAplicacion = New Button()
        Me.TabPage6 = New TabPage()
        Me.GroupBox13 = New GroupBox()
        Me.chkActivar = New CheckBox()
        Me.txtGrabarOFF = New TextBox()
        Me.txtExterioresOFF = New TextBox()
        Me.Label47 = New Label()
        Me.Label46 = New Label()
        Me.txtExtensionesOFF = New TextBox()
        Me.txtGrabarON = New TextBox()
        Me.txtExterioresON = New TextBox()
        Me.txtExtensionesON = New TextBox()
        Me.Label45 = New Label()
        Me.Label44 = New Label()
        Me.Label43 = New Label()
        Me.txtLlamada = New TextBox()
        Me.Label35 = New Label()
        Me.txtPrefijo = New TextBox()
        Me.Label28 = New Label()
        Me.cboVersionCentralita = New ComboBox()
        Me.Label15 = New Label()
        Me.Label1 = New Label()
        Me.cboSistemaCentralita = New ComboBox()
        Me.Label48 = New Label()
        Me.Label49 = New Label()
        Me.Label50 = New Label()
        Me.Label53 = New Label()
        Me.txtUsuario = New TextBox()
        Me.txtPWD = New TextBox()
        Me.Label52 = New Label()
        Me.txtIP = New TextBox()
        Me.Label51 = New Label()
        Me.numMinutosSR = New MaskedTextBox()
        Me.Label54 = New Label()
        Me.Button3 = New Button()
        Me.txtOpc3 = New TextBox()
        Me.txtOpc2 = New TextBox()
        Me.txtOpc1 = New TextBox()
        Me.btnBD = New Button()
        Me.GroupBox14 = New GroupBox()
        Me.chkCalendar = New CheckBox()
        Me.chkEnviarSMS = New CheckBox()
        Me.chkEnviar = New CheckBox()
        Me.chkPDF = New CheckBox()
        Me.chkImprimir = New CheckBox()
        Me.btnBorrar = New Button()
        Me.txtOpc4 = New TextBox()
        Me.cboCue4 = New ComboBox()
        Me.Button8 = New Button()
        Me.frameClave = New GroupBox()
        Me.btnClave = New Button()
        Me.txtClave = New TextBox()
        Me.chkMarcar = New CheckBox()
        Me.chkGrabaciones = New CheckBox()
        Me.bdRutaGrabaciones = New TextBox()
        Me.Button4 = New Button()
        Me.GroupBox4 = New GroupBox()
        Me.txtRutaLog = New TextBox()
        Me.Button6 = New Button()
        Me.Button10 = New Button()
        Me.txtRutaLocalGrabaciones = New TextBox()
        Me.Label33 = New Label()
        Me.txtExtension = New TextBox()
        Me.txtFicheroLog = New TextBox()
        Me.GroupBox9 = New GroupBox()
        Me.txtC1 = New TextBox()
        Me.txtC2 = New TextBox()
        Me.txtC4 = New TextBox()
        Me.txtC3 = New TextBox()
        Me.chkOutLook = New CheckBox()
        Me.chkEnviarSMSCL = New CheckBox()
        Me.chkAgendarLead = New CheckBox()
        Me.chkEnviarLCl = New CheckBox()
        Me.chkEnviarSMSLC = New CheckBox()
        Me.chkEnviarLC = New CheckBox()
        Me.chkPDFL = New CheckBox()
        Me.chkImprimirL = New CheckBox()
        Me.chkAgenarSR = New CheckBox()
        Me.Label63 = New Label()
        Me.Label62 = New Label()
        Me.Label61 = New Label()
        Me.Label60 = New Label()
        Me.Label58 = New Label()
        Me.Label57 = New Label()
        Me.Label59 = New Label()
        Me.Label56 = New Label()
        Me.Label55 = New Label()
        Me.GroupBox15 = New GroupBox()
        Me.chkAdminLlamadas = New CheckBox()
        Me.ImageList1 = New ImageList(Me.components)
        Me.GroupBox16 = New GroupBox()
        Me.txtCC = New TextBox()
        Me.TabPage7 = New TabPage()
        Me.GroupBox20 = New GroupBox()
        Me.Ordenante = New TextBox()
        Me.GroupBox19 = New GroupBox()
        Me.IBAN6 = New TextBox()
        Me.IBAN5 = New TextBox()
        Me.IBAN4 = New TextBox()
        Me.IBAN3 = New TextBox()
        Me.IBAN2 = New TextBox()
        Me.IBAN1 = New TextBox()
        Me.GroupBox18 = New GroupBox()
        Me.btnGrabaBIC = New Button()
        Me.BIC = New TextBox()
        Me.GroupBox17 = New GroupBox()
        Me.btnEntidad = New Button()
        Me.cboEntidades = New ComboBox()
        Me.ToolTip1 = New ToolTip(Me.components)
        Me.txtFicha = New TextBox()
        Me.Label64 = New Label()
        Me.GroupBox22 = New GroupBox()
        Me.Label67 = New Label()
        Me.Label68 = New Label()
        Me.MSGID2 = New TextBox()
        Me.MSGID1 = New TextBox()
        Me.GroupBox21 = New GroupBox()
        Me.Label66 = New Label()
        Me.Label65 = New Label()
        Me.UMR2 = New TextBox()
        Me.UMR1 = New TextBox()
        Me.chkVencidas = New CheckBox()
        Me.GroupBox23 = New GroupBox()
        Me.txtURLAvisos = New TextBox()
        Me.chkAvisos = New CheckBox()
        Me.Integracion = New TabPage()
        Me.GroupBox30 = New GroupBox()
        Me.txtIPedido = New TextBox()
        Me.GroupBox29 = New GroupBox()
        Me.txtIHistorico = New TextBox()
        Me.GroupBox28 = New GroupBox()
        Me.txtIClte = New TextBox()
        Me.GroupBox27 = New GroupBox()
        Me.txtIEPStock = New TextBox()
        Me.GroupBox26 = New GroupBox()
        Me.txtIToken = New TextBox()
        Me.SplitContainer1 = New SplitContainer()
        Me.MenuSuperior = New ToolStrip()
        Me.btnSalir = New ToolStripButton()
        Me.btnNuevo = New ToolStripButton()
        Me.btnGrabar = New ToolStripButton()
        Me.btnAyuda = New ToolStripButton()
        Me.Tab = New TabControl()
        Me.TabPage1 = New TabPage()
        Me.TabPage2 = New TabPage()
        Me.Label8 = New Label()
        Me.Label9 = New Label()
        Me.Label7 = New Label()
        Me.Label6 = New Label()
        Me.Label5 = New Label()
        Me.Label4 = New Label()
        Me.Label2 = New Label()
        Me.usNombreCial = New TextBox()
        Me.usCPostal = New TextBox()
        Me.usPoblacion = New TextBox()
        Me.usProvincia = New TextBox()
        Me.Label10 = New Label()
        Me.usRazonSocial = New TextBox()
        Me.usDireccion1 = New TextBox()
        Me.Label11 = New Label()
        Me.usMail = New TextBox()
        Me.usWeb = New TextBox()
        Me.Label12 = New Label()
        Me.usFax = New TextBox()
        Me.usTelefono1 = New TextBox()
        Me.usTelefono2 = New TextBox()
        Me.usCIF = New TextBox()
        Me.GroupBox2 = New GroupBox()
        Me.OpenD = New OpenFileDialog()
        Me.GroupBox6 = New GroupBox()
        Me.Button2 = New Button()
        Me.btnDNI = New Button()
        Me.bdRutaDNI = New TextBox()
        Me.GroupBox5 = New GroupBox()
        Me.bdRutaInformes = New TextBox()
        Me.bdRutaLOPD = New TextBox()
        Me.GroupBox7 = New GroupBox()
        Me.btnInformes = New Button()
        Me.usLicencia = New TextBox()
        Me.Label30 = New Label()
        Me.Label29 = New Label()
        Me.usFecValidacionL = New TextBox()
        Me.usFecValido = New TextBox()
        Me.Label27 = New Label()
        Me.GroupBox25 = New GroupBox()
        Me.txtIUsuario = New TextBox()
        Me.GroupBox24 = New GroupBox()
        Me.txtIClave = New TextBox()
        Me.GroupBox31 = New GroupBox()
        Me.txtDecimales = New TextBox()
        Me.Label69 = New Label()
        Me.txtVistaArticulos = New TextBox()
        Me.Label70 = New Label()
        Me.txtCarroCompra = New TextBox()
        Me.Label71 = New Label()
        Me.txtDecCant = New TextBox()
        Me.Label72 = New Label()
        Me.GroupBox32 = New GroupBox()
        Me.txtIHistorico2 = New TextBox()
        Me.GroupBox34 = New GroupBox()
        Me.GroupBox33 = New GroupBox()
        Me.chkAgenteEditor = New CheckBox()
        Me.txtArgServiceImport = New TextBox()
        Me.Label73 = New Label()
        Me.lblCarroOK = New Label()
        Me.chkSMSCT = New CheckBox()
        Me.chkEmailCT = New CheckBox()
        Me.Label74 = New Label()
        Me.chkOutLookCT = New CheckBox()
        Me.chkCalendarCT = New CheckBox()
        Me.Button13 = New Button()
        Me.Label75 = New Label()
        Me.lblPA = New Label()
        Me.Label76 = New Label()
        Me.lblPS = New Label()
        Me.Label77 = New Label()
        Me.lblCS = New Label()
        Me.Label78 = New Label()
        Me.lblCF = New Label()
        Me.Label79 = New Label()
        Me.lblTC = New Label()
        Me.Label80 = New Label()
        Me.lblDT = New Label()
        Me.Label81 = New Label()
        Me.lblCV = New Label()
        Me.Label82 = New Label()
        Me.lblDC = New Label()
        Me.Label83 = New Label()
        Me.lblR = New Label()
        Me.Label84 = New Label()
        Me.lblP = New Label()
        Me.lblS = New Label()
        Me.lblE = New Label()
        Me.Posiciones = New Label()
        Me.Label85 = New Label()
        Me.Label86 = New Label()
        Me.Label87 = New Label()
        Me.ToolStripSeparator3 = New ToolStripSeparator()
        Me.ToolStripSeparator1 = New ToolStripSeparator()
        Me.ToolStripSeparator6 = New ToolStripSeparator()
        Me.ToolStripSeparator5 = New ToolStripSeparator()
        Me.ToolStripSeparator4 = New ToolStripSeparator()
        Me.SuspendLayout()
        Me.usFecContrato.Name = "usFecContrato"
        Me.Label26.Name = "Label26" : Me.Label26.Text = "Contrato"
        Me.usFecCompra.Name = "usFecCompra"
        Me.Label25.Name = "Label25" : Me.Label25.Text = "Activación"
        Me.Label24.Name = "Label24" : Me.Label24.Text = "Licencia"
        Me.usClave.Name = "usClave"
        Me.Label23.Name = "Label23" : Me.Label23.Text = "Clave"
        Me.Label22.Name = "Label22" : Me.Label22.Text = "Ext. fotos"
        Me.bdExtFotos.Name = "bdExtFotos"
        Me.bdExtCuestionarios.Name = "bdExtCuestionarios"
        Me.Label21.Name = "Label21" : Me.Label21.Text = "Ext. cuestionarios"
        Me.bdDNIAmbasCaras.Name = "bdDNIAmbasCaras" : Me.bdDNIAmbasCaras.Text = "DNI por ambas caras"
        Me.bdExtDNI.Name = "bdExtDNI"
        Me.Label18.Name = "Label18" : Me.Label18.Text = "Ext. DNI"
        Me.bdRutaGD.Name = "bdRutaGD"
        Me.Button7.Name = "Button7" : Me.Button7.Text = "..."
        Me.Label32.Name = "Label32" : Me.Label32.Text = "Dirección 2"
        Me.usDireccion2.Name = "usDireccion2"
        Me.btnProbarR.Name = "btnProbarR" : Me.btnProbarR.Text = "Probar rutas"
        Me.chkOtros.Name = "chkOtros" : Me.chkOtros.Text = "Documentos"
        Me.chkLopd.Name = "chkLopd" : Me.chkLopd.Text = "LOPD"
        Me.chkDni.Name = "chkDni" : Me.chkDni.Text = "DNI"
        Me.chkAplicacion.Name = "chkAplicacion" : Me.chkAplicacion.Text = "Aplicación"
        Me.chkDatos.Name = "chkDatos" : Me.chkDatos.Text = "Datos"
        Me.btnCrearR.Name = "btnCrearR" : Me.btnCrearR.Text = "Crear rutas"
        Me.AyudaY.Name = "AyudaY"
        Me.Ayuda.Name = "Ayuda"
        Me.Button5.Name = "Button5" : Me.Button5.Text = "..."
        Me.Button1.Name = "Button1" : Me.Button1.Text = "..."
        Me.chkFacturas.Name = "chkFacturas" : Me.chkFacturas.Text = "Facturas"
        Me.chkRRHH.Name = "chkRRHH" : Me.chkRRHH.Text = "RRHH"
        Me.bdRutaCuestionarios.Name = "bdRutaCuestionarios"
        Me.bdRutaContratosRH.Name = "bdRutaContratosRH"
        Me.VisorPDF.Name = "VisorPDF"
        Me.Label17.Name = "Label17" : Me.Label17.Text = "Visor PDF"
        Me.ValidarLicencia.Name = "ValidarLicencia" : Me.ValidarLicencia.Text = "Validar licencia"
        Me.btnSolicitarIDL.Name = "btnSolicitarIDL" : Me.btnSolicitarIDL.Text = "Solicitar ID licencia"
        Me.TabPage3.Name = "TabPage3" : Me.TabPage3.Text = "Opciones"
        Me.TabPage4.Name = "TabPage4" : Me.TabPage4.Text = "Licencia"
        Me.GroupBox3.Name = "GroupBox3" : Me.GroupBox3.Text = "Colores y búsqueda"
        Me.Label19.Name = "Label19" : Me.Label19.Text = "Fondo"
        Me.CheckBox1.Name = "CheckBox1"
        Me.txtFondoCampo.Name = "txtFondoCampo"
        Me.btnCambiarFoco.Name = "btnCambiarFoco" : Me.btnCambiarFoco.Text = "..."
        Me.btnCambiarfondo.Name = "btnCambiarfondo" : Me.btnCambiarfondo.Text = "..."
        Me.txtFocoCampo.Name = "txtFocoCampo"
        Me.Label20.Name = "Label20" : Me.Label20.Text = "Foco"
        Me.btnRutasDefecto.Name = "btnRutasDefecto" : Me.btnRutasDefecto.Text = "Rutas por defecto"
        Me.txtRutaBD.Name = "txtRutaBD"
        Me.Button9.Name = "Button9" : Me.Button9.Text = "..."
        Me.chkColaboradores.Name = "chkColaboradores" : Me.chkColaboradores.Text = "Fotos"
        Me.bdRutaFotos.Name = "bdRutaFotos"
        Me.Button11.Name = "Button11" : Me.Button11.Text = "..."
        Me.bdRutaFacturas.Name = "bdRutaFacturas"
        Me.Button12.Name = "Button12" : Me.Button12.Text = "..."
        Me.chkCuestionarios.Name = "chkCuestionarios" : Me.chkCuestionarios.Text = "Cuestionarios"
        Me.txtComodin.Name = "txtComodin"
        Me.Label34.Name = "Label34" : Me.Label34.Text = "Comodín"
        Me.Contadores.Name = "Contadores" : Me.Contadores.Text = "Contadores"
        Me.GroupBox10.Name = "GroupBox10" : Me.GroupBox10.Text = "Cuestionarios (texto / cuestionario)"
        Me.cboCue3.Name = "cboCue3"
        Me.cboCue2.Name = "cboCue2"
        Me.cboCue1.Name = "cboCue1"
        Me.Button16.Name = "Button16" : Me.Button16.Text = "..."
        Me.Button17.Name = "Button17" : Me.Button17.Text = "..."
        Me.Button18.Name = "Button18" : Me.Button18.Text = "..."
        Me.cboPerfilSup.Name = "cboPerfilSup"
        Me.TabPage5.Name = "TabPage5" : Me.TabPage5.Text = "Correo"
        Me.GroupBox11.Name = "GroupBox11" : Me.GroupBox11.Text = "Correo saliente"
        Me.EmailCta.Name = "EmailCta"
        Me.EmailDireccion.Name = "EmailDireccion"
        Me.Label40.Name = "Label40" : Me.Label40.Text = "Servidor"
        Me.Label39.Name = "Label39" : Me.Label39.Text = "Contraseña"
        Me.Label38.Name = "Label38" : Me.Label38.Text = "Cuenta"
        Me.Label37.Name = "Label37" : Me.Label37.Text = "Dirección"
        Me.EmailUsu.Name = "EmailUsu"
        Me.Label36.Name = "Label36" : Me.Label36.Text = "Usuario"
        Me.btnGmail.Name = "btnGmail" : Me.btnGmail.Text = "Gmail"
        Me.EmailSSL.Name = "EmailSSL" : Me.EmailSSL.Text = "SSL"
        Me.Label42.Name = "Label42"
        Me.EmailPuerto.Name = "EmailPuerto"
        Me.EmailServidor.Name = "EmailServidor"
        Me.EmailPwd.Name = "EmailPwd"
        Me.Label41.Name = "Label41" : Me.Label41.Text = "Puerto"
        Me.Logo.Name = "Logo"
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.Button21.Name = "Button21" : Me.Button21.Text = "Elegir..."
        Me.txtRutaLogo.Name = "txtRutaLogo"
        Me.ToolStripButton1.Name = "ToolStripButton1" : Me.ToolStripButton1.Text = "Quitar logo"
        Me.bdRutaAplicacion.Name = "bdRutaAplicacion"
        Me.chkExplorador.Name = "chkExplorador" : Me.chkExplorador.Text = "Explorador por defecto"
        Me.GroupBox1.Name = "GroupBox1" : Me.GroupBox1.Text = "Logo"
        Me.GroupBox12.Name = "GroupBox12" : Me.GroupBox12.Text = "Perfil supervisor"
        Me.Label14.Name = "Label14" : Me.Label14.Text = "Usuarios"
        Me.usSupervisores.Name = "usSupervisores"
        Me.usEmpresas.Name = "usEmpresas"
        Me.Label13.Name = "Label13" : Me.Label13.Text = "Supervisores"
        Me.Label3.Name = "Label3" : Me.Label3.Text = "Empresas"
        Me.usUsuarios.Name = "usUsuarios"
        Me.usContratoTipo.Name = "usContratoTipo"
        Me.btnSolicitarIDC.Name = "btnSolicitarIDC" : Me.btnSolicitarIDC.Text = "Solicitar ID contrato"
        Me.usIDContrato.Name = "usIDContrato"
        Me.Label16.Name = "Label16" : Me.Label16.Text = "ID contrato"
        Me.Button22.Name = "Button22" : Me.Button22.Text = "..."
        Me.chkInformes.Name = "chkInformes" : Me.chkInformes.Text = "Informes"
        Me.btnAplicacion.Name = "btnAplicacion" : Me.btnAplicacion.Text = "..."
        Me.TabPage6.Name = "TabPage6" : Me.TabPage6.Text = "Centralita"
        Me.GroupBox13.Name = "GroupBox13" : Me.GroupBox13.Text = "Centralita"
        Me.chkActivar.Name = "chkActivar" : Me.chkActivar.Text = "Activa"
        Me.txtGrabarOFF.Name = "txtGrabarOFF"
        Me.txtExterioresOFF.Name = "txtExterioresOFF"
        Me.Label47.Name = "Label47"
        Me.Label46.Name = "Label46"
        Me.txtExtensionesOFF.Name = "txtExtensionesOFF"
        Me.txtGrabarON.Name = "txtGrabarON"
        Me.txtExterioresON.Name = "txtExterioresON"
        Me.txtExtensionesON.Name = "txtExtensionesON"
        Me.Label45.Name = "Label45" : Me.Label45.Text = "Grabar ON/OFF"
        Me.Label44.Name = "Label44" : Me.Label44.Text = "Exteriores ON/OFF"
        Me.Label43.Name = "Label43" : Me.Label43.Text = "Extensiones ON/OFF"
        Me.txtLlamada.Name = "txtLlamada"
        Me.Label35.Name = "Label35" : Me.Label35.Text = "Llamada"
        Me.txtPrefijo.Name = "txtPrefijo"
        Me.Label28.Name = "Label28" : Me.Label28.Text = "Prefijo"
        Me.cboVersionCentralita.Name = "cboVersionCentralita"
        Me.Label15.Name = "Label15" : Me.Label15.Text = "Versión"
        Me.Label1.Name = "Label1" : Me.Label1.Text = "Sistema"
        Me.cboSistemaCentralita.Name = "cboSistemaCentralita"
        Me.Label48.Name = "Label48"
        Me.Label49.Name = "Label49"
        Me.Label50.Name = "Label50"
        Me.Label53.Name = "Label53" : Me.Label53.Text = "Contraseña"
        Me.txtUsuario.Name = "txtUsuario"
        Me.txtPWD.Name = "txtPWD"
        Me.Label52.Name = "Label52" : Me.Label52.Text = "Usuario"
        Me.txtIP.Name = "txtIP"
        Me.Label51.Name = "Label51" : Me.Label51.Text = "IP"
        Me.numMinutosSR.Name = "numMinutosSR"
        Me.Label54.Name = "Label54" : Me.Label54.Text = "Minutos sin respuesta"
        Me.Button3.Name = "Button3" : Me.Button3.Text = "Cuestionarios"
        Me.txtOpc3.Name = "txtOpc3"
        Me.txtOpc2.Name = "txtOpc2"
        Me.txtOpc1.Name = "txtOpc1"
        Me.btnBD.Name = "btnBD" : Me.btnBD.Text = "Base de datos..."
        Me.GroupBox14.Name = "GroupBox14" : Me.GroupBox14.Text = "Al grabar una venta"
        Me.chkCalendar.Name = "chkCalendar" : Me.chkCalendar.Text = "Calendario"
        Me.chkEnviarSMS.Name = "chkEnviarSMS" : Me.chkEnviarSMS.Text = "SMS"
        Me.chkEnviar.Name = "chkEnviar" : Me.chkEnviar.Text = "E-mail"
        Me.chkPDF.Name = "chkPDF" : Me.chkPDF.Text = "Archivar PDF"
        Me.chkImprimir.Name = "chkImprimir" : Me.chkImprimir.Text = "Imprimir"
        Me.btnBorrar.Name = "btnBorrar" : Me.btnBorrar.Text = "Borrar"
        Me.txtOpc4.Name = "txtOpc4"
        Me.cboCue4.Name = "cboCue4"
        Me.Button8.Name = "Button8" : Me.Button8.Text = "..."
        Me.frameClave.Name = "frameClave" : Me.frameClave.Text = "Clave de modificación"
        Me.btnClave.Name = "btnClave" : Me.btnClave.Text = "Aceptar"
        Me.txtClave.Name = "txtClave"
        Me.chkMarcar.Name = "chkMarcar" : Me.chkMarcar.Text = "Marcar"
        Me.chkGrabaciones.Name = "chkGrabaciones" : Me.chkGrabaciones.Text = "Grabaciones"
        Me.bdRutaGrabaciones.Name = "bdRutaGrabaciones"
        Me.Button4.Name = "Button4" : Me.Button4.Text = "..."
        Me.GroupBox4.Name = "GroupBox4" : Me.GroupBox4.Text = "Llamadas y grabaciones locales"
        Me.txtRutaLog.Name = "txtRutaLog"
        Me.Button6.Name = "Button6" : Me.Button6.Text = "Phoner"
        Me.Button10.Name = "Button10" : Me.Button10.Text = "Phoner"
        Me.txtRutaLocalGrabaciones.Name = "txtRutaLocalGrabaciones"
        Me.Label33.Name = "Label33" : Me.Label33.Text = "Extensión"
        Me.txtExtension.Name = "txtExtension"
        Me.txtFicheroLog.Name = "txtFicheroLog"
        Me.GroupBox9.Name = "GroupBox9" : Me.GroupBox9.Text = "Categorías"
        Me.txtC1.Name = "txtC1"
        Me.txtC2.Name = "txtC2"
        Me.txtC4.Name = "txtC4"
        Me.txtC3.Name = "txtC3"
        Me.chkOutLook.Name = "chkOutLook" : Me.chkOutLook.Text = "Outlook"
        Me.chkEnviarSMSCL.Name = "chkEnviarSMSCL" : Me.chkEnviarSMSCL.Text = "SMS cliente"
        Me.chkAgendarLead.Name = "chkAgendarLead" : Me.chkAgendarLead.Text = "Agendar lead"
        Me.chkEnviarLCl.Name = "chkEnviarLCl" : Me.chkEnviarLCl.Text = "E-mail cliente"
        Me.chkEnviarSMSLC.Name = "chkEnviarSMSLC" : Me.chkEnviarSMSLC.Text = "SMS comercial"
        Me.chkEnviarLC.Name = "chkEnviarLC" : Me.chkEnviarLC.Text = "E-mail comercial"
        Me.chkPDFL.Name = "chkPDFL" : Me.chkPDFL.Text = "Archivar PDF"
        Me.chkImprimirL.Name = "chkImprimirL" : Me.chkImprimirL.Text = "Imprimir"
        Me.chkAgenarSR.Name = "chkAgenarSR" : Me.chkAgenarSR.Text = "Agendar sin respuesta"
        Me.Label63.Name = "Label63"
        Me.Label62.Name = "Label62"
        Me.Label61.Name = "Label61"
        Me.Label60.Name = "Label60"
        Me.Label58.Name = "Label58"
        Me.Label57.Name = "Label57"
        Me.Label59.Name = "Label59"
        Me.Label56.Name = "Label56"
        Me.Label55.Name = "Label55" : Me.Label55.Text = "E-mails en copia"
        Me.GroupBox15.Name = "GroupBox15" : Me.GroupBox15.Text = "Al grabar un lead"
        Me.chkAdminLlamadas.Name = "chkAdminLlamadas" : Me.chkAdminLlamadas.Text = "Administrar llamadas"
        Me.GroupBox16.Name = "GroupBox16" : Me.GroupBox16.Text = "Agenda"
        Me.txtCC.Name = "txtCC"
        Me.TabPage7.Name = "TabPage7" : Me.TabPage7.Text = "Banco"
        Me.GroupBox20.Name = "GroupBox20" : Me.GroupBox20.Text = "Ordenante"
        Me.Ordenante.Name = "Ordenante"
        Me.GroupBox19.Name = "GroupBox19" : Me.GroupBox19.Text = "IBAN"
        Me.IBAN6.Name = "IBAN6"
        Me.IBAN5.Name = "IBAN5"
        Me.IBAN4.Name = "IBAN4"
        Me.IBAN3.Name = "IBAN3"
        Me.IBAN2.Name = "IBAN2"
        Me.IBAN1.Name = "IBAN1"
        Me.GroupBox18.Name = "GroupBox18" : Me.GroupBox18.Text = "BIC"
        Me.btnGrabaBIC.Name = "btnGrabaBIC" : Me.btnGrabaBIC.Text = "Grabar BIC"
        Me.BIC.Name = "BIC"
        Me.GroupBox17.Name = "GroupBox17" : Me.GroupBox17.Text = "Entidad"
        Me.btnEntidad.Name = "btnEntidad" : Me.btnEntidad.Text = "..."
        Me.cboEntidades.Name = "cboEntidades"
        Me.txtFicha.Name = "txtFicha"
        Me.Label64.Name = "Label64" : Me.Label64.Text = "Ficha de contactos"
        Me.GroupBox22.Name = "GroupBox22" : Me.GroupBox22.Text = "MSGID"
        Me.Label67.Name = "Label67" : Me.Label67.Text = "MSGID 1"
        Me.Label68.Name = "Label68" : Me.Label68.Text = "MSGID 2"
        Me.MSGID2.Name = "MSGID2"
        Me.MSGID1.Name = "MSGID1"
        Me.GroupBox21.Name = "GroupBox21" : Me.GroupBox21.Text = "UMR"
        Me.Label66.Name = "Label66" : Me.Label66.Text = "UMR 2"
        Me.Label65.Name = "Label65" : Me.Label65.Text = "UMR 1"
        Me.UMR2.Name = "UMR2"
        Me.UMR1.Name = "UMR1"
        Me.chkVencidas.Name = "chkVencidas" : Me.chkVencidas.Text = "Mostrar vencidas"
        Me.GroupBox23.Name = "GroupBox23" : Me.GroupBox23.Text = "Avisos"
        Me.txtURLAvisos.Name = "txtURLAvisos"
        Me.chkAvisos.Name = "chkAvisos" : Me.chkAvisos.Text = "Avisos"
        Me.Integracion.Name = "Integracion" : Me.Integracion.Text = "Integración"
        Me.GroupBox30.Name = "GroupBox30" : Me.GroupBox30.Text = "Pedidos"
        Me.txtIPedido.Name = "txtIPedido"
        Me.GroupBox29.Name = "GroupBox29" : Me.GroupBox29.Text = "Histórico"
        Me.txtIHistorico.Name = "txtIHistorico"
        Me.GroupBox28.Name = "GroupBox28" : Me.GroupBox28.Text = "Clientes"
        Me.txtIClte.Name = "txtIClte"
        Me.GroupBox27.Name = "GroupBox27" : Me.GroupBox27.Text = "Stock"
        Me.txtIEPStock.Name = "txtIEPStock"
        Me.GroupBox26.Name = "GroupBox26" : Me.GroupBox26.Text = "Token"
        Me.txtIToken.Name = "txtIToken"
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.MenuSuperior.Name = "MenuSuperior"
        Me.btnSalir.Name = "btnSalir" : Me.btnSalir.Text = "Salir"
        Me.btnNuevo.Name = "btnNuevo" : Me.btnNuevo.Text = "Nuevo"
        Me.btnGrabar.Name = "btnGrabar" : Me.btnGrabar.Text = "Grabar"
        Me.btnAyuda.Name = "btnAyuda" : Me.btnAyuda.Text = "Ayuda"
        Me.Tab.Name = "Tab"
        Me.TabPage1.Name = "TabPage1" : Me.TabPage1.Text = "Empresa"
        Me.TabPage2.Name = "TabPage2" : Me.TabPage2.Text = "Rutas"
        Me.Label8.Name = "Label8" : Me.Label8.Text = "Teléfonos"
        Me.Label9.Name = "Label9" : Me.Label9.Text = "Fax"
        Me.Label7.Name = "Label7" : Me.Label7.Text = "C.P. / Población / Provincia"
        Me.Label6.Name = "Label6" : Me.Label6.Text = "Dirección"
        Me.Label5.Name = "Label5" : Me.Label5.Text = "Razón social"
        Me.Label4.Name = "Label4" : Me.Label4.Text = "Nombre comercial"
        Me.Label2.Name = "Label2" : Me.Label2.Text = "CIF"
        Me.usNombreCial.Name = "usNombreCial"
        Me.usCPostal.Name = "usCPostal"
        Me.usPoblacion.Name = "usPoblacion"
        Me.usProvincia.Name = "usProvincia"
        Me.Label10.Name = "Label10" : Me.Label10.Text = "E-mail"
        Me.usRazonSocial.Name = "usRazonSocial"
        Me.usDireccion1.Name = "usDireccion1"
        Me.Label11.Name = "Label11" : Me.Label11.Text = "Web"
        Me.usMail.Name = "usMail"
        Me.usWeb.Name = "usWeb"
        Me.Label12.Name = "Label12"
        Me.usFax.Name = "usFax"
        Me.usTelefono1.Name = "usTelefono1"
        Me.usTelefono2.Name = "usTelefono2"
        Me.usCIF.Name = "usCIF"
        Me.GroupBox2.Name = "GroupBox2" : Me.GroupBox2.Text = "Datos de la empresa"
        Me.GroupBox6.Name = "GroupBox6" : Me.GroupBox6.Text = "Carpetas"
        Me.Button2.Name = "Button2" : Me.Button2.Text = "..."
        Me.btnDNI.Name = "btnDNI" : Me.btnDNI.Text = "..."
        Me.bdRutaDNI.Name = "bdRutaDNI"
        Me.GroupBox5.Name = "GroupBox5" : Me.GroupBox5.Text = "Ficheros"
        Me.bdRutaInformes.Name = "bdRutaInformes"
        Me.bdRutaLOPD.Name = "bdRutaLOPD"
        Me.GroupBox7.Name = "GroupBox7" : Me.GroupBox7.Text = "Licencia"
        Me.btnInformes.Name = "btnInformes" : Me.btnInformes.Text = "..."
        Me.usLicencia.Name = "usLicencia"
        Me.Label30.Name = "Label30" : Me.Label30.Text = "Tipo de contrato"
        Me.Label29.Name = "Label29" : Me.Label29.Text = "Validación"
        Me.usFecValidacionL.Name = "usFecValidacionL"
        Me.usFecValido.Name = "usFecValido"
        Me.Label27.Name = "Label27" : Me.Label27.Text = "Válida hasta"
        Me.GroupBox25.Name = "GroupBox25" : Me.GroupBox25.Text = "Usuario"
        Me.txtIUsuario.Name = "txtIUsuario"
        Me.GroupBox24.Name = "GroupBox24" : Me.GroupBox24.Text = "Clave"
        Me.txtIClave.Name = "txtIClave"
        Me.GroupBox31.Name = "GroupBox31" : Me.GroupBox31.Text = "Decimales y vistas"
        Me.txtDecimales.Name = "txtDecimales"
        Me.Label69.Name = "Label69" : Me.Label69.Text = "Decimales precio"
        Me.txtVistaArticulos.Name = "txtVistaArticulos"
        Me.Label70.Name = "Label70" : Me.Label70.Text = "Vista artículos"
        Me.txtCarroCompra.Name = "txtCarroCompra"
        Me.Label71.Name = "Label71" : Me.Label71.Text = "Carro de compra"
        Me.txtDecCant.Name = "txtDecCant"
        Me.Label72.Name = "Label72" : Me.Label72.Text = "Decimales cantidad"
        Me.GroupBox32.Name = "GroupBox32" : Me.GroupBox32.Text = "Histórico 2"
        Me.txtIHistorico2.Name = "txtIHistorico2"
        Me.GroupBox34.Name = "GroupBox34" : Me.GroupBox34.Text = "Importación"
        Me.GroupBox33.Name = "GroupBox33" : Me.GroupBox33.Text = "Contactos"
        Me.chkAgenteEditor.Name = "chkAgenteEditor" : Me.chkAgenteEditor.Text = "Agente editor"
        Me.txtArgServiceImport.Name = "txtArgServiceImport"
        Me.Label73.Name = "Label73" : Me.Label73.Text = "Argumentos"
        Me.lblCarroOK.Name = "lblCarroOK"
        Me.chkSMSCT.Name = "chkSMSCT" : Me.chkSMSCT.Text = "SMS"
        Me.chkEmailCT.Name = "chkEmailCT" : Me.chkEmailCT.Text = "E-mail"
        Me.Label74.Name = "Label74"
        Me.chkOutLookCT.Name = "chkOutLookCT" : Me.chkOutLookCT.Text = "Outlook"
        Me.chkCalendarCT.Name = "chkCalendarCT" : Me.chkCalendarCT.Text = "Calendario"
        Me.Button13.Name = "Button13" : Me.Button13.Text = "Probar envío"
        Me.Label75.Name = "Label75" : Me.Label75.Text = "Predictiva agente"
        Me.lblPA.Name = "lblPA"
        Me.Label76.Name = "Label76" : Me.Label76.Text = "Predictiva admin."
        Me.lblPS.Name = "lblPS"
        Me.Label77.Name = "Label77" : Me.Label77.Text = "Adm. técnicos"
        Me.lblCS.Name = "lblCS"
        Me.Label78.Name = "Label78" : Me.Label78.Text = "Adm. facturación"
        Me.lblCF.Name = "lblCF"
        Me.Label79.Name = "Label79" : Me.Label79.Text = "Técnicos"
        Me.lblTC.Name = "lblTC"
        Me.Label80.Name = "Label80" : Me.Label80.Text = "Dir. técnicos"
        Me.lblDT.Name = "lblDT"
        Me.Label81.Name = "Label81" : Me.Label81.Text = "Comerciales"
        Me.lblCV.Name = "lblCV"
        Me.Label82.Name = "Label82" : Me.Label82.Text = "Dir. comerciales"
        Me.lblDC.Name = "lblDC"
        Me.Label83.Name = "Label83" : Me.Label83.Text = "Recepción"
        Me.lblR.Name = "lblR"
        Me.Label84.Name = "Label84" : Me.Label84.Text = "Empresas"
        Me.lblP.Name = "lblP"
        Me.lblS.Name = "lblS"
        Me.lblE.Name = "lblE"
        Me.Posiciones.Name = "Posiciones" : Me.Posiciones.Text = "Posiciones"
        Me.Label85.Name = "Label85" : Me.Label85.Text = "Supervisores"
        Me.Label86.Name = "Label86" : Me.Label86.Text = "Licencias / en uso"
        Me.Label87.Name = "Label87"
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolTip1.SetToolTip(Me.usCPostal, "C. postal")
        Me.ToolTip1.SetToolTip(Me.usPoblacion, "Población")
        Me.ToolTip1.SetToolTip(Me.usProvincia, "Provincia")
        Me.ToolTip1.SetToolTip(Me.usTelefono2, "Teléfono 2")
        Me.ToolTip1.SetToolTip(Me.txtRutaLog, "Carpeta del registro de llamadas")
        Me.ToolTip1.SetToolTip(Me.txtFicheroLog, "Fichero del registro de llamadas")
        Me.ToolTip1.SetToolTip(Me.txtRutaLocalGrabaciones, "Carpeta local de grabaciones")
        Me.ToolTip1.SetToolTip(Me.numMinutosSR, "Minutos")
        Me.ToolTip1.SetToolTip(Me.txtRutaLogo, "Fichero del logo")
        Me.usEmpresas.Enabled = False : Me.usEmpresas.Maximum = 100000
        Me.usSupervisores.Enabled = False : Me.usSupervisores.Maximum = 100000
        Me.usUsuarios.Enabled = False : Me.usUsuarios.Maximum = 100000
        Me.usClave.ReadOnly = True
        Me.usLicencia.ReadOnly = True
        Me.usFecCompra.ReadOnly = True
        Me.usFecContrato.ReadOnly = True
        Me.usFecValido.ReadOnly = True
        Me.usFecValidacionL.ReadOnly = True
        Me.usIDContrato.ReadOnly = True
        Me.EmailPwd.UseSystemPasswordChar = True : Me.txtPWD.UseSystemPasswordChar = True : Me.txtClave.UseSystemPasswordChar = True
        Me.Logo.SizeMode = PictureBoxSizeMode.Zoom
        Me.MenuSuperior.Items.AddRange(New ToolStripItem() {Me.btnNuevo, Me.ToolStripSeparator1, Me.btnGrabar, Me.ToolStripSeparator3, Me.ToolStripButton1, Me.ToolStripSeparator4, Me.btnAyuda, Me.ToolStripSeparator5, Me.btnSalir, Me.ToolStripSeparator6})
        Me.AyudaY.Items.Add(Me.Ayuda)
        Me.SplitContainer1.Dock = DockStyle.Fill : Me.SplitContainer1.Panel2Collapsed = True
        Me.Tab.Dock = DockStyle.Fill : Me.SplitContainer1.Panel1.Controls.Add(Me.Tab)
        Me.TabPage1.AutoScroll = True
        Me.Label2.AutoSize = True : Me.Label2.Location = New Point(6, 21)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.usCIF.SetBounds(37, 18, 120, 20)
        Me.GroupBox2.Controls.Add(Me.usCIF)
        Me.Label4.AutoSize = True : Me.Label4.Location = New Point(6, 49)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.usNombreCial.SetBounds(128, 46, 300, 20)
        Me.GroupBox2.Controls.Add(Me.usNombreCial)
        Me.Label5.AutoSize = True : Me.Label5.Location = New Point(6, 77)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.usRazonSocial.SetBounds(100, 74, 300, 20)
        Me.GroupBox2.Controls.Add(Me.usRazonSocial)
        Me.Label6.AutoSize = True : Me.Label6.Location = New Point(6, 105)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.usDireccion1.SetBounds(79, 102, 300, 20)
        Me.GroupBox2.Controls.Add(Me.usDireccion1)
        Me.Label32.AutoSize = True : Me.Label32.Location = New Point(6, 133)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.usDireccion2.SetBounds(93, 130, 300, 20)
        Me.GroupBox2.Controls.Add(Me.usDireccion2)
        Me.Label7.AutoSize = True : Me.Label7.Location = New Point(6, 161)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.usCPostal.SetBounds(212, 158, 60, 20)
        Me.GroupBox2.Controls.Add(Me.usCPostal)
        Me.usPoblacion.SetBounds(276, 158, 180, 20)
        Me.GroupBox2.Controls.Add(Me.usPoblacion)
        Me.usProvincia.SetBounds(460, 158, 140, 20)
        Me.GroupBox2.Controls.Add(Me.usProvincia)
        Me.Label8.AutoSize = True : Me.Label8.Location = New Point(6, 189)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.usTelefono1.SetBounds(79, 186, 110, 20)
        Me.GroupBox2.Controls.Add(Me.usTelefono1)
        Me.usTelefono2.SetBounds(193, 186, 110, 20)
        Me.GroupBox2.Controls.Add(Me.usTelefono2)
        Me.Label9.AutoSize = True : Me.Label9.Location = New Point(307, 189)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.usFax.SetBounds(338, 186, 110, 20)
        Me.GroupBox2.Controls.Add(Me.usFax)
        Me.Label10.AutoSize = True : Me.Label10.Location = New Point(6, 217)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.usMail.SetBounds(58, 214, 200, 20)
        Me.GroupBox2.Controls.Add(Me.usMail)
        Me.Label11.AutoSize = True : Me.Label11.Location = New Point(262, 217)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.usWeb.SetBounds(293, 214, 200, 20)
        Me.GroupBox2.Controls.Add(Me.usWeb)
        Me.Label64.AutoSize = True : Me.Label64.Location = New Point(6, 245)
        Me.GroupBox2.Controls.Add(Me.Label64)
        Me.txtFicha.SetBounds(142, 242, 200, 20)
        Me.GroupBox2.Controls.Add(Me.txtFicha)
        Me.Label12.AutoSize = True : Me.Label12.Location = New Point(346, 245)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.SetBounds(6, 6, 610, 266)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.txtRutaLogo.SetBounds(6, 18, 300, 20)
        Me.GroupBox1.Controls.Add(Me.txtRutaLogo)
        Me.Button21.SetBounds(310, 18, 80, 24)
        Me.GroupBox1.Controls.Add(Me.Button21)
        Me.ToolStripContainer1.SetBounds(6, 46, 200, 120)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.Logo)
        Me.Logo.Dock = DockStyle.Fill
        Me.GroupBox1.Controls.Add(Me.ToolStripContainer1)
        Me.GroupBox1.SetBounds(6, 276, 400, 170)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage2.AutoScroll = True
        Me.chkAplicacion.AutoSize = False
        Me.chkAplicacion.SetBounds(6, 18, 110, 20)
        Me.GroupBox6.Controls.Add(Me.chkAplicacion)
        Me.bdRutaAplicacion.SetBounds(120, 18, 300, 20)
        Me.GroupBox6.Controls.Add(Me.bdRutaAplicacion)
        Me.btnAplicacion.SetBounds(424, 18, 30, 24)
        Me.GroupBox6.Controls.Add(Me.btnAplicacion)
        Me.chkDatos.AutoSize = False
        Me.chkDatos.SetBounds(6, 46, 110, 20)
        Me.GroupBox6.Controls.Add(Me.chkDatos)
        Me.txtRutaBD.SetBounds(120, 46, 300, 20)
        Me.GroupBox6.Controls.Add(Me.txtRutaBD)
        Me.Button22.SetBounds(424, 46, 30, 24)
        Me.GroupBox6.Controls.Add(Me.Button22)
        Me.chkInformes.AutoSize = False
        Me.chkInformes.SetBounds(6, 74, 110, 20)
        Me.GroupBox6.Controls.Add(Me.chkInformes)
        Me.bdRutaInformes.SetBounds(120, 74, 300, 20)
        Me.GroupBox6.Controls.Add(Me.bdRutaInformes)
        Me.btnInformes.SetBounds(424, 74, 30, 24)
        Me.GroupBox6.Controls.Add(Me.btnInformes)
        Me.chkColaboradores.AutoSize = False
        Me.chkColaboradores.SetBounds(6, 102, 110, 20)
        Me.GroupBox6.Controls.Add(Me.chkColaboradores)
        Me.bdRutaFotos.SetBounds(120, 102, 300, 20)
        Me.GroupBox6.Controls.Add(Me.bdRutaFotos)
        Me.Button9.SetBounds(424, 102, 30, 24)
        Me.GroupBox6.Controls.Add(Me.Button9)
        Me.chkDni.AutoSize = False
        Me.chkDni.SetBounds(6, 130, 110, 20)
        Me.GroupBox6.Controls.Add(Me.chkDni)
        Me.bdRutaDNI.SetBounds(120, 130, 300, 20)
        Me.GroupBox6.Controls.Add(Me.bdRutaDNI)
        Me.btnDNI.SetBounds(424, 130, 30, 24)
        Me.GroupBox6.Controls.Add(Me.btnDNI)
        Me.chkLopd.AutoSize = False
        Me.chkLopd.SetBounds(6, 158, 110, 20)
        Me.GroupBox6.Controls.Add(Me.chkLopd)
        Me.bdRutaLOPD.SetBounds(120, 158, 300, 20)
        Me.GroupBox6.Controls.Add(Me.bdRutaLOPD)
        Me.Button2.SetBounds(424, 158, 30, 24)
        Me.GroupBox6.Controls.Add(Me.Button2)
        Me.chkRRHH.AutoSize = False
        Me.chkRRHH.SetBounds(6, 186, 110, 20)
        Me.GroupBox6.Controls.Add(Me.chkRRHH)
        Me.bdRutaContratosRH.SetBounds(120, 186, 300, 20)
        Me.GroupBox6.Controls.Add(Me.bdRutaContratosRH)
        Me.Button11.SetBounds(424, 186, 30, 24)
        Me.GroupBox6.Controls.Add(Me.Button11)
        Me.chkCuestionarios.AutoSize = False
        Me.chkCuestionarios.SetBounds(6, 214, 110, 20)
        Me.GroupBox6.Controls.Add(Me.chkCuestionarios)
        Me.bdRutaCuestionarios.SetBounds(120, 214, 300, 20)
        Me.GroupBox6.Controls.Add(Me.bdRutaCuestionarios)
        Me.Button12.SetBounds(424, 214, 30, 24)
        Me.GroupBox6.Controls.Add(Me.Button12)
        Me.chkFacturas.AutoSize = False
        Me.chkFacturas.SetBounds(6, 242, 110, 20)
        Me.GroupBox6.Controls.Add(Me.chkFacturas)
        Me.bdRutaFacturas.SetBounds(120, 242, 300, 20)
        Me.GroupBox6.Controls.Add(Me.bdRutaFacturas)
        Me.Button5.SetBounds(424, 242, 30, 24)
        Me.GroupBox6.Controls.Add(Me.Button5)
        Me.chkOtros.AutoSize = False
        Me.chkOtros.SetBounds(6, 270, 110, 20)
        Me.GroupBox6.Controls.Add(Me.chkOtros)
        Me.bdRutaGD.SetBounds(120, 270, 300, 20)
        Me.GroupBox6.Controls.Add(Me.bdRutaGD)
        Me.Button7.SetBounds(424, 270, 30, 24)
        Me.GroupBox6.Controls.Add(Me.Button7)
        Me.chkGrabaciones.AutoSize = False
        Me.chkGrabaciones.SetBounds(6, 298, 110, 20)
        Me.GroupBox6.Controls.Add(Me.chkGrabaciones)
        Me.bdRutaGrabaciones.SetBounds(120, 298, 300, 20)
        Me.GroupBox6.Controls.Add(Me.bdRutaGrabaciones)
        Me.Button4.SetBounds(424, 298, 30, 24)
        Me.GroupBox6.Controls.Add(Me.Button4)
        Me.btnProbarR.SetBounds(6, 326, 100, 24)
        Me.GroupBox6.Controls.Add(Me.btnProbarR)
        Me.btnCrearR.SetBounds(110, 326, 100, 24)
        Me.GroupBox6.Controls.Add(Me.btnCrearR)
        Me.btnRutasDefecto.SetBounds(214, 326, 130, 24)
        Me.GroupBox6.Controls.Add(Me.btnRutasDefecto)
        Me.btnBD.SetBounds(348, 326, 120, 24)
        Me.GroupBox6.Controls.Add(Me.btnBD)
        Me.GroupBox6.SetBounds(6, 6, 478, 350)
        Me.TabPage2.Controls.Add(Me.GroupBox6)
        Me.Label17.AutoSize = True : Me.Label17.Location = New Point(6, 21)
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.VisorPDF.SetBounds(79, 18, 150, 20)
        Me.GroupBox5.Controls.Add(Me.VisorPDF)
        Me.Button1.SetBounds(233, 18, 30, 24)
        Me.GroupBox5.Controls.Add(Me.Button1)
        Me.Label18.AutoSize = True : Me.Label18.Location = New Point(6, 49)
        Me.GroupBox5.Controls.Add(Me.Label18)
        Me.bdExtDNI.SetBounds(72, 46, 70, 20)
        Me.GroupBox5.Controls.Add(Me.bdExtDNI)
        Me.bdDNIAmbasCaras.AutoSize = True : Me.bdDNIAmbasCaras.Location = New Point(146, 49)
        Me.GroupBox5.Controls.Add(Me.bdDNIAmbasCaras)
        Me.Label21.AutoSize = True : Me.Label21.Location = New Point(6, 77)
        Me.GroupBox5.Controls.Add(Me.Label21)
        Me.bdExtCuestionarios.SetBounds(142, 74, 70, 20)
        Me.GroupBox5.Controls.Add(Me.bdExtCuestionarios)
        Me.Label22.AutoSize = True : Me.Label22.Location = New Point(6, 105)
        Me.GroupBox5.Controls.Add(Me.Label22)
        Me.bdExtFotos.SetBounds(86, 102, 70, 20)
        Me.GroupBox5.Controls.Add(Me.bdExtFotos)
        Me.GroupBox5.SetBounds(490, 6, 311, 126)
        Me.TabPage2.Controls.Add(Me.GroupBox5)
        Me.txtRutaLog.SetBounds(6, 18, 300, 20)
        Me.GroupBox4.Controls.Add(Me.txtRutaLog)
        Me.Button6.SetBounds(310, 18, 80, 24)
        Me.GroupBox4.Controls.Add(Me.Button6)
        Me.txtFicheroLog.SetBounds(394, 18, 120, 20)
        Me.GroupBox4.Controls.Add(Me.txtFicheroLog)
        Me.txtRutaLocalGrabaciones.SetBounds(6, 46, 300, 20)
        Me.GroupBox4.Controls.Add(Me.txtRutaLocalGrabaciones)
        Me.Button10.SetBounds(310, 46, 80, 24)
        Me.GroupBox4.Controls.Add(Me.Button10)
        Me.Label33.AutoSize = True : Me.Label33.Location = New Point(394, 49)
        Me.GroupBox4.Controls.Add(Me.Label33)
        Me.txtExtension.SetBounds(467, 46, 60, 20)
        Me.GroupBox4.Controls.Add(Me.txtExtension)
        Me.GroupBox4.SetBounds(6, 360, 537, 70)
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage3.AutoScroll = True
        Me.Label19.AutoSize = True : Me.Label19.Location = New Point(6, 21)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.txtFondoCampo.SetBounds(51, 18, 90, 20)
        Me.GroupBox3.Controls.Add(Me.txtFondoCampo)
        Me.btnCambiarfondo.SetBounds(145, 18, 30, 24)
        Me.GroupBox3.Controls.Add(Me.btnCambiarfondo)
        Me.Label20.AutoSize = True : Me.Label20.Location = New Point(6, 49)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.txtFocoCampo.SetBounds(44, 46, 90, 20)
        Me.GroupBox3.Controls.Add(Me.txtFocoCampo)
        Me.btnCambiarFoco.SetBounds(138, 46, 30, 24)
        Me.GroupBox3.Controls.Add(Me.btnCambiarFoco)
        Me.Label34.AutoSize = True : Me.Label34.Location = New Point(6, 77)
        Me.GroupBox3.Controls.Add(Me.Label34)
        Me.txtComodin.SetBounds(65, 74, 40, 20)
        Me.GroupBox3.Controls.Add(Me.txtComodin)
        Me.CheckBox1.AutoSize = True : Me.CheckBox1.Location = New Point(6, 105)
        Me.GroupBox3.Controls.Add(Me.CheckBox1)
        Me.chkExplorador.AutoSize = True : Me.chkExplorador.Location = New Point(32, 105)
        Me.GroupBox3.Controls.Add(Me.chkExplorador)
        Me.GroupBox3.SetBounds(6, 6, 218, 126)
        Me.TabPage3.Controls.Add(Me.GroupBox3)
        Me.chkMarcar.AutoSize = True : Me.chkMarcar.Location = New Point(6, 21)
        Me.GroupBox14.Controls.Add(Me.chkMarcar)
        Me.chkImprimir.AutoSize = True : Me.chkImprimir.Location = New Point(6, 49)
        Me.GroupBox14.Controls.Add(Me.chkImprimir)
        Me.chkPDF.AutoSize = True : Me.chkPDF.Location = New Point(6, 77)
        Me.GroupBox14.Controls.Add(Me.chkPDF)
        Me.chkEnviar.AutoSize = True : Me.chkEnviar.Location = New Point(6, 105)
        Me.GroupBox14.Controls.Add(Me.chkEnviar)
        Me.chkEnviarSMS.AutoSize = True : Me.chkEnviarSMS.Location = New Point(6, 133)
        Me.GroupBox14.Controls.Add(Me.chkEnviarSMS)
        Me.chkCalendar.AutoSize = True : Me.chkCalendar.Location = New Point(6, 161)
        Me.GroupBox14.Controls.Add(Me.chkCalendar)
        Me.chkOutLook.AutoSize = True : Me.chkOutLook.Location = New Point(6, 189)
        Me.GroupBox14.Controls.Add(Me.chkOutLook)
        Me.GroupBox14.SetBounds(230, 6, 122, 210)
        Me.TabPage3.Controls.Add(Me.GroupBox14)
        Me.chkImprimirL.AutoSize = True : Me.chkImprimirL.Location = New Point(6, 21)
        Me.GroupBox15.Controls.Add(Me.chkImprimirL)
        Me.chkPDFL.AutoSize = True : Me.chkPDFL.Location = New Point(6, 49)
        Me.GroupBox15.Controls.Add(Me.chkPDFL)
        Me.chkEnviarLC.AutoSize = True : Me.chkEnviarLC.Location = New Point(6, 77)
        Me.GroupBox15.Controls.Add(Me.chkEnviarLC)
        Me.chkEnviarLCl.AutoSize = True : Me.chkEnviarLCl.Location = New Point(6, 105)
        Me.GroupBox15.Controls.Add(Me.chkEnviarLCl)
        Me.chkEnviarSMSLC.AutoSize = True : Me.chkEnviarSMSLC.Location = New Point(6, 133)
        Me.GroupBox15.Controls.Add(Me.chkEnviarSMSLC)
        Me.chkEnviarSMSCL.AutoSize = True : Me.chkEnviarSMSCL.Location = New Point(6, 161)
        Me.GroupBox15.Controls.Add(Me.chkEnviarSMSCL)
        Me.Label56.AutoSize = True : Me.Label56.Location = New Point(6, 189)
        Me.GroupBox15.Controls.Add(Me.Label56)
        Me.Label57.AutoSize = True : Me.Label57.Location = New Point(16, 189)
        Me.GroupBox15.Controls.Add(Me.Label57)
        Me.Label58.AutoSize = True : Me.Label58.Location = New Point(26, 189)
        Me.GroupBox15.Controls.Add(Me.Label58)
        Me.Label59.AutoSize = True : Me.Label59.Location = New Point(36, 189)
        Me.GroupBox15.Controls.Add(Me.Label59)
        Me.Label60.AutoSize = True : Me.Label60.Location = New Point(46, 189)
        Me.GroupBox15.Controls.Add(Me.Label60)
        Me.Label61.AutoSize = True : Me.Label61.Location = New Point(56, 189)
        Me.GroupBox15.Controls.Add(Me.Label61)
        Me.Label62.AutoSize = True : Me.Label62.Location = New Point(66, 189)
        Me.GroupBox15.Controls.Add(Me.Label62)
        Me.Label63.AutoSize = True : Me.Label63.Location = New Point(76, 189)
        Me.GroupBox15.Controls.Add(Me.Label63)
        Me.GroupBox15.SetBounds(358, 6, 150, 210)
        Me.TabPage3.Controls.Add(Me.GroupBox15)
        Me.chkEmailCT.AutoSize = True : Me.chkEmailCT.Location = New Point(6, 21)
        Me.GroupBox33.Controls.Add(Me.chkEmailCT)
        Me.chkSMSCT.AutoSize = True : Me.chkSMSCT.Location = New Point(6, 49)
        Me.GroupBox33.Controls.Add(Me.chkSMSCT)
        Me.chkCalendarCT.AutoSize = True : Me.chkCalendarCT.Location = New Point(6, 77)
        Me.GroupBox33.Controls.Add(Me.chkCalendarCT)
        Me.chkOutLookCT.AutoSize = True : Me.chkOutLookCT.Location = New Point(6, 105)
        Me.GroupBox33.Controls.Add(Me.chkOutLookCT)
        Me.Label74.AutoSize = True : Me.Label74.Location = New Point(6, 133)
        Me.GroupBox33.Controls.Add(Me.Label74)
        Me.GroupBox33.SetBounds(514, 6, 108, 154)
        Me.TabPage3.Controls.Add(Me.GroupBox33)
        Me.txtOpc1.SetBounds(6, 18, 150, 20)
        Me.GroupBox10.Controls.Add(Me.txtOpc1)
        Me.cboCue1.SetBounds(160, 18, 170, 20)
        Me.GroupBox10.Controls.Add(Me.cboCue1)
        Me.Button16.SetBounds(334, 18, 30, 24)
        Me.GroupBox10.Controls.Add(Me.Button16)
        Me.txtOpc2.SetBounds(6, 46, 150, 20)
        Me.GroupBox10.Controls.Add(Me.txtOpc2)
        Me.cboCue2.SetBounds(160, 46, 170, 20)
        Me.GroupBox10.Controls.Add(Me.cboCue2)
        Me.Button17.SetBounds(334, 46, 30, 24)
        Me.GroupBox10.Controls.Add(Me.Button17)
        Me.txtOpc3.SetBounds(6, 74, 150, 20)
        Me.GroupBox10.Controls.Add(Me.txtOpc3)
        Me.cboCue3.SetBounds(160, 74, 170, 20)
        Me.GroupBox10.Controls.Add(Me.cboCue3)
        Me.Button18.SetBounds(334, 74, 30, 24)
        Me.GroupBox10.Controls.Add(Me.Button18)
        Me.txtOpc4.SetBounds(6, 102, 150, 20)
        Me.GroupBox10.Controls.Add(Me.txtOpc4)
        Me.cboCue4.SetBounds(160, 102, 170, 20)
        Me.GroupBox10.Controls.Add(Me.cboCue4)
        Me.Button8.SetBounds(334, 102, 30, 24)
        Me.GroupBox10.Controls.Add(Me.Button8)
        Me.Button3.SetBounds(6, 130, 110, 24)
        Me.GroupBox10.Controls.Add(Me.Button3)
        Me.btnBorrar.SetBounds(120, 130, 80, 24)
        Me.GroupBox10.Controls.Add(Me.btnBorrar)
        Me.GroupBox10.SetBounds(6, 220, 374, 154)
        Me.TabPage3.Controls.Add(Me.GroupBox10)
        Me.txtC1.SetBounds(6, 18, 120, 20)
        Me.GroupBox9.Controls.Add(Me.txtC1)
        Me.txtC2.SetBounds(6, 46, 120, 20)
        Me.GroupBox9.Controls.Add(Me.txtC2)
        Me.txtC3.SetBounds(6, 74, 120, 20)
        Me.GroupBox9.Controls.Add(Me.txtC3)
        Me.txtC4.SetBounds(6, 102, 120, 20)
        Me.GroupBox9.Controls.Add(Me.txtC4)
        Me.GroupBox9.SetBounds(386, 220, 136, 126)
        Me.TabPage3.Controls.Add(Me.GroupBox9)
        Me.cboPerfilSup.SetBounds(6, 18, 170, 20)
        Me.GroupBox12.Controls.Add(Me.cboPerfilSup)
        Me.GroupBox12.SetBounds(528, 220, 186, 42)
        Me.TabPage3.Controls.Add(Me.GroupBox12)
        Me.chkAgenarSR.AutoSize = True : Me.chkAgenarSR.Location = New Point(6, 21)
        Me.GroupBox16.Controls.Add(Me.chkAgenarSR)
        Me.chkAgendarLead.AutoSize = True : Me.chkAgendarLead.Location = New Point(179, 21)
        Me.GroupBox16.Controls.Add(Me.chkAgendarLead)
        Me.chkAdminLlamadas.AutoSize = True : Me.chkAdminLlamadas.Location = New Point(6, 49)
        Me.GroupBox16.Controls.Add(Me.chkAdminLlamadas)
        Me.chkVencidas.AutoSize = True : Me.chkVencidas.Location = New Point(172, 49)
        Me.GroupBox16.Controls.Add(Me.chkVencidas)
        Me.Label54.AutoSize = True : Me.Label54.Location = New Point(6, 77)
        Me.GroupBox16.Controls.Add(Me.Label54)
        Me.numMinutosSR.SetBounds(163, 74, 60, 20)
        Me.GroupBox16.Controls.Add(Me.numMinutosSR)
        Me.Label55.AutoSize = True : Me.Label55.Location = New Point(6, 105)
        Me.GroupBox16.Controls.Add(Me.Label55)
        Me.txtCC.SetBounds(128, 102, 250, 20)
        Me.GroupBox16.Controls.Add(Me.txtCC)
        Me.GroupBox16.SetBounds(6, 378, 388, 126)
        Me.TabPage3.Controls.Add(Me.GroupBox16)
        Me.Label69.AutoSize = True : Me.Label69.Location = New Point(6, 21)
        Me.GroupBox31.Controls.Add(Me.Label69)
        Me.txtDecimales.SetBounds(128, 18, 40, 20)
        Me.GroupBox31.Controls.Add(Me.txtDecimales)
        Me.Label70.AutoSize = True : Me.Label70.Location = New Point(6, 49)
        Me.GroupBox31.Controls.Add(Me.Label70)
        Me.txtVistaArticulos.SetBounds(121, 46, 100, 20)
        Me.GroupBox31.Controls.Add(Me.txtVistaArticulos)
        Me.Label71.AutoSize = True : Me.Label71.Location = New Point(6, 77)
        Me.GroupBox31.Controls.Add(Me.Label71)
        Me.txtCarroCompra.SetBounds(121, 74, 100, 20)
        Me.GroupBox31.Controls.Add(Me.txtCarroCompra)
        Me.lblCarroOK.AutoSize = True : Me.lblCarroOK.Location = New Point(225, 77)
        Me.GroupBox31.Controls.Add(Me.lblCarroOK)
        Me.Label72.AutoSize = True : Me.Label72.Location = New Point(6, 105)
        Me.GroupBox31.Controls.Add(Me.Label72)
        Me.txtDecCant.SetBounds(142, 102, 40, 20)
        Me.GroupBox31.Controls.Add(Me.txtDecCant)
        Me.GroupBox31.SetBounds(400, 378, 241, 126)
        Me.TabPage3.Controls.Add(Me.GroupBox31)
        Me.chkAvisos.AutoSize = True : Me.chkAvisos.Location = New Point(6, 21)
        Me.GroupBox23.Controls.Add(Me.chkAvisos)
        Me.txtURLAvisos.SetBounds(6, 46, 250, 20)
        Me.GroupBox23.Controls.Add(Me.txtURLAvisos)
        Me.GroupBox23.SetBounds(647, 378, 266, 70)
        Me.TabPage3.Controls.Add(Me.GroupBox23)
        Me.TabPage4.AutoScroll = True
        Me.Label23.AutoSize = True : Me.Label23.Location = New Point(6, 21)
        Me.GroupBox7.Controls.Add(Me.Label23)
        Me.usClave.SetBounds(51, 18, 250, 20)
        Me.GroupBox7.Controls.Add(Me.usClave)
        Me.Label24.AutoSize = True : Me.Label24.Location = New Point(6, 49)
        Me.GroupBox7.Controls.Add(Me.Label24)
        Me.usLicencia.SetBounds(72, 46, 250, 20)
        Me.GroupBox7.Controls.Add(Me.usLicencia)
        Me.Label25.AutoSize = True : Me.Label25.Location = New Point(6, 77)
        Me.GroupBox7.Controls.Add(Me.Label25)
        Me.usFecCompra.SetBounds(86, 74, 120, 20)
        Me.GroupBox7.Controls.Add(Me.usFecCompra)
        Me.Label26.AutoSize = True : Me.Label26.Location = New Point(6, 105)
        Me.GroupBox7.Controls.Add(Me.Label26)
        Me.usFecContrato.SetBounds(72, 102, 120, 20)
        Me.GroupBox7.Controls.Add(Me.usFecContrato)
        Me.Label27.AutoSize = True : Me.Label27.Location = New Point(6, 133)
        Me.GroupBox7.Controls.Add(Me.Label27)
        Me.usFecValido.SetBounds(100, 130, 120, 20)
        Me.GroupBox7.Controls.Add(Me.usFecValido)
        Me.Label29.AutoSize = True : Me.Label29.Location = New Point(6, 161)
        Me.GroupBox7.Controls.Add(Me.Label29)
        Me.usFecValidacionL.SetBounds(86, 158, 120, 20)
        Me.GroupBox7.Controls.Add(Me.usFecValidacionL)
        Me.Label30.AutoSize = True : Me.Label30.Location = New Point(6, 189)
        Me.GroupBox7.Controls.Add(Me.Label30)
        Me.usContratoTipo.SetBounds(128, 186, 170, 20)
        Me.GroupBox7.Controls.Add(Me.usContratoTipo)
        Me.Label16.AutoSize = True : Me.Label16.Location = New Point(6, 217)
        Me.GroupBox7.Controls.Add(Me.Label16)
        Me.usIDContrato.SetBounds(93, 214, 120, 20)
        Me.GroupBox7.Controls.Add(Me.usIDContrato)
        Me.Label3.AutoSize = True : Me.Label3.Location = New Point(6, 245)
        Me.GroupBox7.Controls.Add(Me.Label3)
        Me.usEmpresas.SetBounds(72, 242, 60, 20)
        Me.GroupBox7.Controls.Add(Me.usEmpresas)
        Me.Label13.AutoSize = True : Me.Label13.Location = New Point(136, 245)
        Me.GroupBox7.Controls.Add(Me.Label13)
        Me.usSupervisores.SetBounds(230, 242, 60, 20)
        Me.GroupBox7.Controls.Add(Me.usSupervisores)
        Me.Label14.AutoSize = True : Me.Label14.Location = New Point(294, 245)
        Me.GroupBox7.Controls.Add(Me.Label14)
        Me.usUsuarios.SetBounds(360, 242, 60, 20)
        Me.GroupBox7.Controls.Add(Me.usUsuarios)
        Me.ValidarLicencia.SetBounds(6, 270, 120, 24)
        Me.GroupBox7.Controls.Add(Me.ValidarLicencia)
        Me.btnSolicitarIDC.SetBounds(130, 270, 140, 24)
        Me.GroupBox7.Controls.Add(Me.btnSolicitarIDC)
        Me.btnSolicitarIDL.SetBounds(274, 270, 140, 24)
        Me.GroupBox7.Controls.Add(Me.btnSolicitarIDL)
        Me.GroupBox7.SetBounds(6, 6, 430, 294)
        Me.TabPage4.Controls.Add(Me.GroupBox7)
        Me.txtClave.SetBounds(6, 18, 150, 20)
        Me.frameClave.Controls.Add(Me.txtClave)
        Me.btnClave.SetBounds(160, 18, 80, 24)
        Me.frameClave.Controls.Add(Me.btnClave)
        Me.frameClave.SetBounds(442, 6, 250, 42)
        Me.TabPage4.Controls.Add(Me.frameClave)
        Me.Contadores.AutoScroll = True
        Me.Label86.AutoSize = True : Me.Label86.Location = New Point(6, 9)
        Me.Contadores.Controls.Add(Me.Label86)
        Me.Label87.AutoSize = True : Me.Label87.Location = New Point(142, 9)
        Me.Contadores.Controls.Add(Me.Label87)
        Me.Label84.AutoSize = True : Me.Label84.Location = New Point(6, 37)
        Me.Contadores.Controls.Add(Me.Label84)
        Me.lblE.AutoSize = True : Me.lblE.Location = New Point(72, 37)
        Me.Contadores.Controls.Add(Me.lblE)
        Me.Label85.AutoSize = True : Me.Label85.Location = New Point(6, 65)
        Me.Contadores.Controls.Add(Me.Label85)
        Me.lblS.AutoSize = True : Me.lblS.Location = New Point(100, 65)
        Me.Contadores.Controls.Add(Me.lblS)
        Me.Posiciones.AutoSize = True : Me.Posiciones.Location = New Point(6, 93)
        Me.Contadores.Controls.Add(Me.Posiciones)
        Me.lblP.AutoSize = True : Me.lblP.Location = New Point(86, 93)
        Me.Contadores.Controls.Add(Me.lblP)
        Me.Label83.AutoSize = True : Me.Label83.Location = New Point(6, 121)
        Me.Contadores.Controls.Add(Me.Label83)
        Me.lblR.AutoSize = True : Me.lblR.Location = New Point(79, 121)
        Me.Contadores.Controls.Add(Me.lblR)
        Me.Label82.AutoSize = True : Me.Label82.Location = New Point(6, 149)
        Me.Contadores.Controls.Add(Me.Label82)
        Me.lblDC.AutoSize = True : Me.lblDC.Location = New Point(128, 149)
        Me.Contadores.Controls.Add(Me.lblDC)
        Me.Label81.AutoSize = True : Me.Label81.Location = New Point(6, 177)
        Me.Contadores.Controls.Add(Me.Label81)
        Me.lblCV.AutoSize = True : Me.lblCV.Location = New Point(93, 177)
        Me.Contadores.Controls.Add(Me.lblCV)
        Me.Label80.AutoSize = True : Me.Label80.Location = New Point(6, 205)
        Me.Contadores.Controls.Add(Me.Label80)
        Me.lblDT.AutoSize = True : Me.lblDT.Location = New Point(107, 205)
        Me.Contadores.Controls.Add(Me.lblDT)
        Me.Label79.AutoSize = True : Me.Label79.Location = New Point(6, 233)
        Me.Contadores.Controls.Add(Me.Label79)
        Me.lblTC.AutoSize = True : Me.lblTC.Location = New Point(72, 233)
        Me.Contadores.Controls.Add(Me.lblTC)
        Me.Label78.AutoSize = True : Me.Label78.Location = New Point(6, 261)
        Me.Contadores.Controls.Add(Me.Label78)
        Me.lblCF.AutoSize = True : Me.lblCF.Location = New Point(128, 261)
        Me.Contadores.Controls.Add(Me.lblCF)
        Me.Label77.AutoSize = True : Me.Label77.Location = New Point(6, 289)
        Me.Contadores.Controls.Add(Me.Label77)
        Me.lblCS.AutoSize = True : Me.lblCS.Location = New Point(107, 289)
        Me.Contadores.Controls.Add(Me.lblCS)
        Me.Label76.AutoSize = True : Me.Label76.Location = New Point(6, 317)
        Me.Contadores.Controls.Add(Me.Label76)
        Me.lblPS.AutoSize = True : Me.lblPS.Location = New Point(135, 317)
        Me.Contadores.Controls.Add(Me.lblPS)
        Me.Label75.AutoSize = True : Me.Label75.Location = New Point(6, 345)
        Me.Contadores.Controls.Add(Me.Label75)
        Me.lblPA.AutoSize = True : Me.lblPA.Location = New Point(135, 345)
        Me.Contadores.Controls.Add(Me.lblPA)
        Me.TabPage5.AutoScroll = True
        Me.Label36.AutoSize = True : Me.Label36.Location = New Point(6, 21)
        Me.GroupBox11.Controls.Add(Me.Label36)
        Me.EmailUsu.SetBounds(65, 18, 250, 20)
        Me.GroupBox11.Controls.Add(Me.EmailUsu)
        Me.Label37.AutoSize = True : Me.Label37.Location = New Point(6, 49)
        Me.GroupBox11.Controls.Add(Me.Label37)
        Me.EmailDireccion.SetBounds(79, 46, 250, 20)
        Me.GroupBox11.Controls.Add(Me.EmailDireccion)
        Me.Label38.AutoSize = True : Me.Label38.Location = New Point(6, 77)
        Me.GroupBox11.Controls.Add(Me.Label38)
        Me.EmailCta.SetBounds(58, 74, 250, 20)
        Me.GroupBox11.Controls.Add(Me.EmailCta)
        Me.Label39.AutoSize = True : Me.Label39.Location = New Point(6, 105)
        Me.GroupBox11.Controls.Add(Me.Label39)
        Me.EmailPwd.SetBounds(86, 102, 250, 20)
        Me.GroupBox11.Controls.Add(Me.EmailPwd)
        Me.Label40.AutoSize = True : Me.Label40.Location = New Point(6, 133)
        Me.GroupBox11.Controls.Add(Me.Label40)
        Me.EmailServidor.SetBounds(72, 130, 250, 20)
        Me.GroupBox11.Controls.Add(Me.EmailServidor)
        Me.Label41.AutoSize = True : Me.Label41.Location = New Point(6, 161)
        Me.GroupBox11.Controls.Add(Me.Label41)
        Me.EmailPuerto.SetBounds(58, 158, 60, 20)
        Me.GroupBox11.Controls.Add(Me.EmailPuerto)
        Me.EmailSSL.AutoSize = True : Me.EmailSSL.Location = New Point(122, 161)
        Me.GroupBox11.Controls.Add(Me.EmailSSL)
        Me.btnGmail.SetBounds(6, 186, 80, 24)
        Me.GroupBox11.Controls.Add(Me.btnGmail)
        Me.Button13.SetBounds(90, 186, 110, 24)
        Me.GroupBox11.Controls.Add(Me.Button13)
        Me.Label42.AutoSize = True : Me.Label42.Location = New Point(204, 189)
        Me.GroupBox11.Controls.Add(Me.Label42)
        Me.GroupBox11.SetBounds(6, 6, 346, 210)
        Me.TabPage5.Controls.Add(Me.GroupBox11)
        Me.TabPage6.AutoScroll = True
        Me.Label1.AutoSize = True : Me.Label1.Location = New Point(6, 21)
        Me.GroupBox13.Controls.Add(Me.Label1)
        Me.cboSistemaCentralita.SetBounds(65, 18, 170, 20)
        Me.GroupBox13.Controls.Add(Me.cboSistemaCentralita)
        Me.Label15.AutoSize = True : Me.Label15.Location = New Point(239, 21)
        Me.GroupBox13.Controls.Add(Me.Label15)
        Me.cboVersionCentralita.SetBounds(298, 18, 100, 20)
        Me.GroupBox13.Controls.Add(Me.cboVersionCentralita)
        Me.chkActivar.AutoSize = True : Me.chkActivar.Location = New Point(402, 21)
        Me.GroupBox13.Controls.Add(Me.chkActivar)
        Me.Label51.AutoSize = True : Me.Label51.Location = New Point(6, 49)
        Me.GroupBox13.Controls.Add(Me.Label51)
        Me.txtIP.SetBounds(30, 46, 120, 20)
        Me.GroupBox13.Controls.Add(Me.txtIP)
        Me.Label52.AutoSize = True : Me.Label52.Location = New Point(154, 49)
        Me.GroupBox13.Controls.Add(Me.Label52)
        Me.txtUsuario.SetBounds(213, 46, 120, 20)
        Me.GroupBox13.Controls.Add(Me.txtUsuario)
        Me.Label53.AutoSize = True : Me.Label53.Location = New Point(337, 49)
        Me.GroupBox13.Controls.Add(Me.Label53)
        Me.txtPWD.SetBounds(417, 46, 120, 20)
        Me.GroupBox13.Controls.Add(Me.txtPWD)
        Me.Label28.AutoSize = True : Me.Label28.Location = New Point(6, 77)
        Me.GroupBox13.Controls.Add(Me.Label28)
        Me.txtPrefijo.SetBounds(65, 74, 80, 20)
        Me.GroupBox13.Controls.Add(Me.txtPrefijo)
        Me.Label35.AutoSize = True : Me.Label35.Location = New Point(149, 77)
        Me.GroupBox13.Controls.Add(Me.Label35)
        Me.txtLlamada.SetBounds(208, 74, 120, 20)
        Me.GroupBox13.Controls.Add(Me.txtLlamada)
        Me.Label43.AutoSize = True : Me.Label43.Location = New Point(6, 105)
        Me.GroupBox13.Controls.Add(Me.Label43)
        Me.txtExtensionesON.SetBounds(142, 102, 120, 20)
        Me.GroupBox13.Controls.Add(Me.txtExtensionesON)
        Me.txtExtensionesOFF.SetBounds(266, 102, 120, 20)
        Me.GroupBox13.Controls.Add(Me.txtExtensionesOFF)
        Me.Label44.AutoSize = True : Me.Label44.Location = New Point(6, 133)
        Me.GroupBox13.Controls.Add(Me.Label44)
        Me.txtExterioresON.SetBounds(135, 130, 120, 20)
        Me.GroupBox13.Controls.Add(Me.txtExterioresON)
        Me.txtExterioresOFF.SetBounds(259, 130, 120, 20)
        Me.GroupBox13.Controls.Add(Me.txtExterioresOFF)
        Me.Label45.AutoSize = True : Me.Label45.Location = New Point(6, 161)
        Me.GroupBox13.Controls.Add(Me.Label45)
        Me.txtGrabarON.SetBounds(107, 158, 120, 20)
        Me.GroupBox13.Controls.Add(Me.txtGrabarON)
        Me.txtGrabarOFF.SetBounds(231, 158, 120, 20)
        Me.GroupBox13.Controls.Add(Me.txtGrabarOFF)
        Me.Label46.AutoSize = True : Me.Label46.Location = New Point(6, 189)
        Me.GroupBox13.Controls.Add(Me.Label46)
        Me.Label47.AutoSize = True : Me.Label47.Location = New Point(16, 189)
        Me.GroupBox13.Controls.Add(Me.Label47)
        Me.Label48.AutoSize = True : Me.Label48.Location = New Point(26, 189)
        Me.GroupBox13.Controls.Add(Me.Label48)
        Me.Label49.AutoSize = True : Me.Label49.Location = New Point(36, 189)
        Me.GroupBox13.Controls.Add(Me.Label49)
        Me.Label50.AutoSize = True : Me.Label50.Location = New Point(46, 189)
        Me.GroupBox13.Controls.Add(Me.Label50)
        Me.GroupBox13.SetBounds(6, 6, 547, 210)
        Me.TabPage6.Controls.Add(Me.GroupBox13)
        Me.TabPage7.AutoScroll = True
        Me.cboEntidades.SetBounds(6, 18, 300, 20)
        Me.GroupBox17.Controls.Add(Me.cboEntidades)
        Me.btnEntidad.SetBounds(310, 18, 30, 24)
        Me.GroupBox17.Controls.Add(Me.btnEntidad)
        Me.GroupBox17.SetBounds(6, 6, 350, 42)
        Me.TabPage7.Controls.Add(Me.GroupBox17)
        Me.BIC.SetBounds(6, 18, 150, 20)
        Me.GroupBox18.Controls.Add(Me.BIC)
        Me.btnGrabaBIC.SetBounds(160, 18, 90, 24)
        Me.GroupBox18.Controls.Add(Me.btnGrabaBIC)
        Me.GroupBox18.SetBounds(362, 6, 260, 42)
        Me.TabPage7.Controls.Add(Me.GroupBox18)
        Me.IBAN1.SetBounds(6, 18, 60, 20)
        Me.GroupBox19.Controls.Add(Me.IBAN1)
        Me.IBAN2.SetBounds(70, 18, 60, 20)
        Me.GroupBox19.Controls.Add(Me.IBAN2)
        Me.IBAN3.SetBounds(134, 18, 60, 20)
        Me.GroupBox19.Controls.Add(Me.IBAN3)
        Me.IBAN4.SetBounds(198, 18, 60, 20)
        Me.GroupBox19.Controls.Add(Me.IBAN4)
        Me.IBAN5.SetBounds(262, 18, 60, 20)
        Me.GroupBox19.Controls.Add(Me.IBAN5)
        Me.IBAN6.SetBounds(326, 18, 60, 20)
        Me.GroupBox19.Controls.Add(Me.IBAN6)
        Me.GroupBox19.SetBounds(6, 52, 396, 42)
        Me.TabPage7.Controls.Add(Me.GroupBox19)
        Me.Ordenante.SetBounds(6, 18, 250, 20)
        Me.GroupBox20.Controls.Add(Me.Ordenante)
        Me.GroupBox20.SetBounds(6, 98, 266, 42)
        Me.TabPage7.Controls.Add(Me.GroupBox20)
        Me.Label65.AutoSize = True : Me.Label65.Location = New Point(6, 21)
        Me.GroupBox21.Controls.Add(Me.Label65)
        Me.UMR1.SetBounds(51, 18, 120, 20)
        Me.GroupBox21.Controls.Add(Me.UMR1)
        Me.Label66.AutoSize = True : Me.Label66.Location = New Point(6, 49)
        Me.GroupBox21.Controls.Add(Me.Label66)
        Me.UMR2.SetBounds(51, 46, 120, 20)
        Me.GroupBox21.Controls.Add(Me.UMR2)
        Me.GroupBox21.SetBounds(278, 98, 181, 70)
        Me.TabPage7.Controls.Add(Me.GroupBox21)
        Me.Label67.AutoSize = True : Me.Label67.Location = New Point(6, 21)
        Me.GroupBox22.Controls.Add(Me.Label67)
        Me.MSGID1.SetBounds(65, 18, 120, 20)
        Me.GroupBox22.Controls.Add(Me.MSGID1)
        Me.Label68.AutoSize = True : Me.Label68.Location = New Point(6, 49)
        Me.GroupBox22.Controls.Add(Me.Label68)
        Me.MSGID2.SetBounds(65, 46, 120, 20)
        Me.GroupBox22.Controls.Add(Me.MSGID2)
        Me.GroupBox22.SetBounds(465, 98, 195, 70)
        Me.TabPage7.Controls.Add(Me.GroupBox22)
        Me.Integracion.AutoScroll = True
        Me.txtIUsuario.SetBounds(6, 18, 250, 20)
        Me.GroupBox25.Controls.Add(Me.txtIUsuario)
        Me.GroupBox25.SetBounds(6, 6, 266, 42)
        Me.Integracion.Controls.Add(Me.GroupBox25)
        Me.txtIClave.SetBounds(6, 18, 250, 20)
        Me.GroupBox24.Controls.Add(Me.txtIClave)
        Me.GroupBox24.SetBounds(278, 6, 266, 42)
        Me.Integracion.Controls.Add(Me.GroupBox24)
        Me.txtIToken.SetBounds(6, 18, 250, 20)
        Me.GroupBox26.Controls.Add(Me.txtIToken)
        Me.GroupBox26.SetBounds(550, 6, 266, 42)
        Me.Integracion.Controls.Add(Me.GroupBox26)
        Me.txtIEPStock.SetBounds(6, 18, 250, 20)
        Me.GroupBox27.Controls.Add(Me.txtIEPStock)
        Me.GroupBox27.SetBounds(6, 52, 266, 42)
        Me.Integracion.Controls.Add(Me.GroupBox27)
        Me.txtIClte.SetBounds(6, 18, 250, 20)
        Me.GroupBox28.Controls.Add(Me.txtIClte)
        Me.GroupBox28.SetBounds(278, 52, 266, 42)
        Me.Integracion.Controls.Add(Me.GroupBox28)
        Me.txtIHistorico.SetBounds(6, 18, 250, 20)
        Me.GroupBox29.Controls.Add(Me.txtIHistorico)
        Me.GroupBox29.SetBounds(550, 52, 266, 42)
        Me.Integracion.Controls.Add(Me.GroupBox29)
        Me.txtIHistorico2.SetBounds(6, 18, 250, 20)
        Me.GroupBox32.Controls.Add(Me.txtIHistorico2)
        Me.GroupBox32.SetBounds(6, 98, 266, 42)
        Me.Integracion.Controls.Add(Me.GroupBox32)
        Me.txtIPedido.SetBounds(6, 18, 250, 20)
        Me.GroupBox30.Controls.Add(Me.txtIPedido)
        Me.GroupBox30.SetBounds(278, 98, 266, 42)
        Me.Integracion.Controls.Add(Me.GroupBox30)
        Me.Label73.AutoSize = True : Me.Label73.Location = New Point(6, 21)
        Me.GroupBox34.Controls.Add(Me.Label73)
        Me.txtArgServiceImport.SetBounds(86, 18, 400, 20)
        Me.GroupBox34.Controls.Add(Me.txtArgServiceImport)
        Me.chkAgenteEditor.AutoSize = True : Me.chkAgenteEditor.Location = New Point(490, 21)
        Me.GroupBox34.Controls.Add(Me.chkAgenteEditor)
        Me.GroupBox34.SetBounds(6, 144, 613, 42)
        Me.Integracion.Controls.Add(Me.GroupBox34)
        Me.Tab.TabPages.AddRange(New TabPage() {Me.TabPage1, Me.TabPage2, Me.TabPage3, Me.TabPage4, Me.Contadores, Me.TabPage5, Me.TabPage6, Me.TabPage7, Me.Integracion})
        Me.Controls.Add(Me.SplitContainer1) : Me.Controls.Add(Me.AyudaY) : Me.Controls.Add(Me.MenuSuperior)
        Me.ClientSize = New Size(1100, 700) : Me.Text = "Configuración" : Me.Name = "frmConfiguracion"
        Me.ResumeLayout(False) : Me.PerformLayout()
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub
End Class

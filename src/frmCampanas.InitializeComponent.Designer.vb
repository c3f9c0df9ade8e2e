Partial Class frmCampanas
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.frame2 = New GroupBox()
        Me.btnEnviarEmail = New Button()
        Me.lblTipoID = New Label()
        Me.numPosiciones = New MaskedTextBox()
        Me.numHorasDia = New MaskedTextBox()
        Me.InicioC = New MaskedTextBox()
        Me.FinalC = New MaskedTextBox()
        Me.numDias = New MaskedTextBox()
        Me.chkLOPD = New CheckBox()
        Me.txtFax = New TextBox()
        Me.btnEmpresa = New Button()
        Me.txt_Direccion1 = New TextBox()
        Me.txt_CIF = New TextBox()
        Me.txt_Telefono1 = New TextBox()
        Me.txt_Telefono = New TextBox()
        Me.txt_Nombre = New TextBox()
        Me.txt_Email = New TextBox()
        Me.txt_Poblacion = New TextBox()
        Me.txt_Provincia = New TextBox()
        Me.txt_CPostal = New TextBox()
        Me.txt_Direccion = New TextBox()
        Me.Pestanas = New TabControl()
        Me.Planificacion = New TabPage()
        Me.Listas = New TabPage()
        Me.Acciones = New TabPage()
        Me.Resultados = New TabPage()
        Me.Oportunidades = New TabPage()
        Me.Operadores = New TabPage()
        Me.Duplicar = New TabPage()
        Me.Empresa = New TabPage()
        Me.TableLayoutPanel1 = New TableLayoutPanel()
        Me.Label5 = New Label()
        Me.Label7 = New Label()
        Me.Label12 = New Label()
        Me.Label20 = New Label()
        Me.Label21 = New Label()
        Me.lblSabado = New Label()
        Me.Label14 = New Label()
        Me.Label13 = New Label()
        Me.LI1 = New MaskedTextBox()
        Me.MI1 = New MaskedTextBox()
        Me.LF1 = New MaskedTextBox()
        Me.MF1 = New MaskedTextBox()
        Me.XI1 = New MaskedTextBox()
        Me.JI1 = New MaskedTextBox()
        Me.VI1 = New MaskedTextBox()
        Me.SI1 = New MaskedTextBox()
        Me.XF1 = New MaskedTextBox()
        Me.JF1 = New MaskedTextBox()
        Me.btnVerA = New Button()
        Me.btnGrabaA = New Button()
        Me.btnAcciones = New Button()
        Me.cboAcciones = New ComboBox()
        Me.GridA = New DataGridView()
        Me.btnBorrarR = New Button()
        Me.btnVerR = New Button()
        Me.btnResultados = New Button()
        Me.cboResultados = New ComboBox()
        Me.GridR = New DataGridView()
        Me.btnBorrarArt = New Button()
        Me.btnVerArt = New Button()
        Me.btnGrabarArt = New Button()
        Me.btnOportunidades = New Button()
        Me.cboArticulo = New ComboBox()
        Me.GridO = New DataGridView()
        Me.btnBorrarOpe = New Button()
        Me.btnVerOpe = New Button()
        Me.btnGrabarOpe = New Button()
        Me.btnOpe = New Button()
        Me.cboOpe = New ComboBox()
        Me.GridOpe = New DataGridView()
        Me.btnWeb = New Button()
        Me.txtWeb = New TextBox()
        Me.lblTipoVia = New Label()
        Me.lblTipoClte = New Label()
        Me.Button5 = New Button()
        Me.Button6 = New Button()
        Me.btnPresupuesto = New Button()
        Me.btnSalir = New Button()
        Me.btnAyuda = New Button()
        Me.btnImprimirP = New Button()
        Me.NrPresupuesto = New Label()
        Me.SrPresupuesto = New Label()
        Me.btnYouTubeP = New Button()
        Me.btnBorrarCue = New Button()
        Me.btnVerC = New Button()
        Me.btnOtroCue = New Button()
        Me.Label38 = New Label()
        Me.FePresupuesto = New MaskedTextBox()
        Me.txtEmpresa = New TextBox()
        Me.Label1 = New Label()
        Me.GroupBox2 = New GroupBox()
        Me.btnFP = New Button()
        Me.lblIBANno = New Label()
        Me.lblIBANsi = New Label()
        Me.lblCtaNO = New Label()
        Me.txtCCCO = New TextBox()
        Me.lblEntidad = New Label()
        Me.txtCCCE = New TextBox()
        Me.lblCtaSI = New Label()
        Me.VF1 = New MaskedTextBox()
        Me.SF1 = New MaskedTextBox()
        Me.LI2 = New MaskedTextBox()
        Me.MI2 = New MaskedTextBox()
        Me.XI2 = New MaskedTextBox()
        Me.JI2 = New MaskedTextBox()
        Me.VI2 = New MaskedTextBox()
        Me.SI2 = New MaskedTextBox()
        Me.LF2 = New MaskedTextBox()
        Me.MF2 = New MaskedTextBox()
        Me.XF2 = New MaskedTextBox()
        Me.JF2 = New MaskedTextBox()
        Me.VF2 = New MaskedTextBox()
        Me.SF2 = New MaskedTextBox()
        Me.Label23 = New Label()
        Me.Label22 = New Label()
        Me.Label24 = New Label()
        Me.Label25 = New Label()
        Me.Label26 = New Label()
        Me.btnTD = New Button()
        Me.Label27 = New Label()
        Me.lblDomingo = New Label()
        Me.DI1 = New MaskedTextBox()
        Me.DF1 = New MaskedTextBox()
        Me.DI2 = New MaskedTextBox()
        Me.DF2 = New MaskedTextBox()
        Me.LH = New MaskedTextBox()
        Me.MH = New MaskedTextBox()
        Me.XH = New MaskedTextBox()
        Me.JH = New MaskedTextBox()
        Me.VH = New MaskedTextBox()
        Me.SH = New MaskedTextBox()
        Me.DH = New MaskedTextBox()
        Me.GOpeNombre = New DataGridViewTextBoxColumn()
        Me.NumOp = New DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New DataGridViewTextBoxColumn()
        Me.NumFP = New DataGridViewTextBoxColumn()
        Me.chkPagada = New CheckBox()
        Me.chkFacturada = New CheckBox()
        Me.chkAceptada = New CheckBox()
        Me.chkCerrada = New CheckBox()
        Me.ImageList1 = New ImageList(Me.components)
        Me.GroupBox3 = New GroupBox()
        Me.btnCrear = New Button()
        Me.GroupBox5 = New GroupBox()
        Me.txtNuevoNombre = New TextBox()
        Me.GroupBox4 = New GroupBox()
        Me.txtNuevaCampana = New TextBox()
        Me.Label34 = New Label()
        Me.GroupBox6 = New GroupBox()
        Me.txtFiltro = New TextBox()
        Me.pesCerrarCampana = New TabPage()
        Me.GroupBox8 = New GroupBox()
        Me.GroupBox13 = New GroupBox()
        Me.opcPendientes = New RadioButton()
        Me.opcVencidas = New RadioButton()
        Me.OpcTodas = New RadioButton()
        Me.GroupBox12 = New GroupBox()
        Me.fHasta = New DateTimePicker()
        Me.GroupBox11 = New GroupBox()
        Me.FDesde = New DateTimePicker()
        Me.cboOperadorO = New ComboBox()
        Me.GroupBox9 = New GroupBox()
        Me.cboListaO = New ComboBox()
        Me.btnBorrarAcciones = New Button()
        Me.chkAccionesLista = New CheckBox()
        Me.txtOrdenCampana = New TextBox()
        Me.Label35 = New Label()
        Me.GroupBox7 = New GroupBox()
        Me.btnActivar = New Button()
        Me.btnCerrarCampana = New Button()
        Me.chkBorrarAcFueraC = New CheckBox()
        Me.chkMotivoUnico = New CheckBox()
        Me.cboMotivosUnico = New ComboBox()
        Me.chkPedirEnvio = New CheckBox()
        Me.chkMostrarTodosArt = New CheckBox()
        Me.pesLimpiar = New TabPage()
        Me.cboCampanaO = New ComboBox()
        Me.GroupBox15 = New GroupBox()
        Me.GroupBox16 = New GroupBox()
        Me.cboOperadorE = New ComboBox()
        Me.cboCampanaE = New ComboBox()
        Me.CboListaE = New ComboBox()
        Me.btnQuitarSelecciones = New Button()
        Me.Cuestionarios = New TabPage()
        Me.btnCuestionarios = New Button()
        Me.cboCuestionario = New ComboBox()
        Me.GridCue = New DataGridView()
        Me.DataGridViewTextBoxColumn5 = New DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New DataGridViewTextBoxColumn()
        Me.chkAutoClicEscalados = New CheckBox()
        Me.cboSectores = New ComboBox()
        Me.txtListaOrden = New TextBox()
        Me.btnGrabarOrdenLTZA = New Button()
        Me.btnGrabarOrden = New Button()
        Me.ListaT = New DataGridViewTextBoxColumn()
        Me.Descripcion = New DataGridViewTextBoxColumn()
        Me.Orden = New DataGridViewTextBoxColumn()
        Me.Nota = New DataGridViewTextBoxColumn()
        Me.NumLT = New DataGridViewTextBoxColumn()
        Me.Lista = New DataGridViewTextBoxColumn()
        Me.Campana = New DataGridViewTextBoxColumn()
        Me.txtCCCD = New TextBox()
        Me.txtIBAN = New TextBox()
        Me.cboFP = New ComboBox()
        Me.txtCCCC = New TextBox()
        Me.txtGoogle = New TextBox()
        Me.txtSkype = New TextBox()
        Me.txttwitter = New TextBox()
        Me.txtFacebook = New TextBox()
        Me.btnTalk = New Button()
        Me.btnSkype = New Button()
        Me.btnTwitter = New Button()
        Me.btnFacebook = New Button()
        Me.txtNota = New TextBox()
        Me.btnOtraLT = New Button()
        Me.btnOtroResultado = New Button()
        Me.btnOtroArticulo = New Button()
        Me.PrecioArticulo = New MaskedTextBox()
        Me.numIntentos = New MaskedTextBox()
        Me.ID = New DataGridViewTextBoxColumn()
        Me.Codigo = New DataGridViewTextBoxColumn()
        Me.Nombre = New DataGridViewTextBoxColumn()
        Me.Desde = New DataGridViewTextBoxColumn()
        Me.Hasta = New DataGridViewTextBoxColumn()
        Me.DiasS = New DataGridViewTextBoxColumn()
        Me.Dias = New DataGridViewTextBoxColumn()
        Me.HorasDia = New DataGridViewTextBoxColumn()
        Me.Posiciones = New DataGridViewTextBoxColumn()
        Me.Intentos = New DataGridViewTextBoxColumn()
        Me.chkCerradas = New CheckBox()
        Me.FpCampana = New TabPage()
        Me.btnBorrarFP = New Button()
        Me.btnVerFP = New Button()
        Me.btnOtraFP = New Button()
        Me.btnFPC = New Button()
        Me.cboFpC = New ComboBox()
        Me.GridFP = New DataGridView()
        Me.numComOL = New MaskedTextBox()
        Me.numComOV = New MaskedTextBox()
        Me.btnGrabarRe = New Button()
        Me.chkPorcien = New CheckBox()
        Me.Label33 = New Label()
        Me.Label9 = New Label()
        Me.Label6 = New Label()
        Me.Label3 = New Label()
        Me.numComSL = New MaskedTextBox()
        Me.numComSV = New MaskedTextBox()
        Me.ToolTip1 = New ToolTip(Me.components)
        Me.DataGridViewTextBoxColumn3 = New DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New DataGridViewTextBoxColumn()
        Me.NumResultado = New DataGridViewTextBoxColumn()
        Me.NuevaAccion = New DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New DataGridViewTextBoxColumn()
        Me.NumAcc = New DataGridViewTextBoxColumn()
        Me.Logo = New PictureBox()
        Me.cboPerfiles = New ComboBox()
        Me.DataGridViewTextBoxColumn7 = New DataGridViewTextBoxColumn()
        Me.Perfil = New DataGridViewTextBoxColumn()
        Me.txtCodigoC = New TextBox()
        Me.txtNombreC = New TextBox()
        Me.GridC = New DataGridView()
        Me.TableLayoutPanel2 = New TableLayoutPanel()
        Me.Label10 = New Label()
        Me.MLL = New MaskedTextBox()
        Me.HS = New MaskedTextBox()
        Me.cboLT = New ComboBox()
        Me.GridL = New DataGridView()
        Me.btnListas = New Button()
        Me.GroupBox1 = New GroupBox()
        Me.btnBuscarC = New Button()
        Me.btnActualizarC = New Button()
        Me.btnBorrarC = New Button()
        Me.btnNuevoC = New Button()
        Me.btnGrabarC = New Button()
        Me.numIDCampana = New MaskedTextBox()
        Me.cboXSemana = New ComboBox()
        Me.Label4 = New Label()
        Me.Label11 = New Label()
        Me.Label18 = New Label()
        Me.Label15 = New Label()
        Me.Label19 = New Label()
        Me.MD = New MaskedTextBox()
        Me.MS = New MaskedTextBox()
        Me.MM = New MaskedTextBox()
        Me.MC = New MaskedTextBox()
        Me.LLC = New MaskedTextBox()
        Me.LLM = New MaskedTextBox()
        Me.LLS = New MaskedTextBox()
        Me.LLD = New MaskedTextBox()
        Me.Label16 = New Label()
        Me.Label17 = New Label()
        Me.HD = New MaskedTextBox()
        Me.HSN = New MaskedTextBox()
        Me.HM = New MaskedTextBox()
        Me.HC = New MaskedTextBox()
        Me.cboPrecio = New ComboBox()
        Me.PrecioH = New MaskedTextBox()
        Me.IDia = New MaskedTextBox()
        Me.ISem = New MaskedTextBox()
        Me.IMes = New MaskedTextBox()
        Me.ICam = New MaskedTextBox()
        Me.Label31 = New Label()
        Me.LLH = New MaskedTextBox()
        Me.Label28 = New Label()
        Me.Label29 = New Label()
        Me.Label30 = New Label()
        Me.PrecioM = New MaskedTextBox()
        Me.IMd = New MaskedTextBox()
        Me.IMS = New MaskedTextBox()
        Me.IMM = New MaskedTextBox()
        Me.IMC = New MaskedTextBox()
        Me.ITotal = New MaskedTextBox()
        Me.btnBorrarLT = New Button()
        Me.btnVerLT = New Button()
        Me.btnGrabarLT = New Button()
        Me.btnBorraA = New Button()
        Me.SuspendLayout()
        Me.frame2.Name = "frame2" : Me.frame2.Text = "Datos de la empresa"
        Me.btnEnviarEmail.Name = "btnEnviarEmail" : Me.btnEnviarEmail.Text = "Enviar e-mail"
        Me.lblTipoID.Name = "lblTipoID"
        Me.numPosiciones.Name = "numPosiciones"
        Me.numHorasDia.Name = "numHorasDia"
        Me.InicioC.Name = "InicioC"
        Me.FinalC.Name = "FinalC"
        Me.numDias.Name = "numDias"
        Me.chkLOPD.Name = "chkLOPD" : Me.chkLOPD.Text = "LOPD"
        Me.txtFax.Name = "txtFax"
        Me.btnEmpresa.Name = "btnEmpresa" : Me.btnEmpresa.Text = "Ficha"
        Me.txt_Direccion1.Name = "txt_Direccion1"
        Me.txt_CIF.Name = "txt_CIF"
        Me.txt_Telefono1.Name = "txt_Telefono1"
        Me.txt_Telefono.Name = "txt_Telefono"
        Me.txt_Nombre.Name = "txt_Nombre"
        Me.txt_Email.Name = "txt_Email"
        Me.txt_Poblacion.Name = "txt_Poblacion"
        Me.txt_Provincia.Name = "txt_Provincia"
        Me.txt_CPostal.Name = "txt_CPostal"
        Me.txt_Direccion.Name = "txt_Direccion"
        Me.Pestanas.Name = "Pestanas"
        Me.Planificacion.Name = "Planificacion" : Me.Planificacion.Text = "Planificación"
        Me.Listas.Name = "Listas" : Me.Listas.Text = "Listas"
        Me.Acciones.Name = "Acciones" : Me.Acciones.Text = "Acciones"
        Me.Resultados.Name = "Resultados" : Me.Resultados.Text = "Resultados"
        Me.Oportunidades.Name = "Oportunidades" : Me.Oportunidades.Text = "Artículos"
        Me.Operadores.Name = "Operadores" : Me.Operadores.Text = "Operadores"
        Me.Duplicar.Name = "Duplicar" : Me.Duplicar.Text = "Copiar"
        Me.Empresa.Name = "Empresa" : Me.Empresa.Text = "Datos generales"
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.Label5.Name = "Label5" : Me.Label5.Text = "Lunes"
        Me.Label7.Name = "Label7" : Me.Label7.Text = "Martes"
        Me.Label12.Name = "Label12" : Me.Label12.Text = "Miércoles"
        Me.Label20.Name = "Label20" : Me.Label20.Text = "Jueves"
        Me.Label21.Name = "Label21" : Me.Label21.Text = "Viernes"
        Me.lblSabado.Name = "lblSabado" : Me.lblSabado.Text = "Sábado"
        Me.Label14.Name = "Label14" : Me.Label14.Text = "Inicio 1"
        Me.Label13.Name = "Label13" : Me.Label13.Text = "Fin 1"
        Me.LI1.Name = "LI1"
        Me.MI1.Name = "MI1"
        Me.LF1.Name = "LF1"
        Me.MF1.Name = "MF1"
        Me.XI1.Name = "XI1"
        Me.JI1.Name = "JI1"
        Me.VI1.Name = "VI1"
        Me.SI1.Name = "SI1"
        Me.XF1.Name = "XF1"
        Me.JF1.Name = "JF1"
        Me.btnVerA.Name = "btnVerA" : Me.btnVerA.Text = "Ver"
        Me.btnGrabaA.Name = "btnGrabaA" : Me.btnGrabaA.Text = "Añadir"
        Me.btnAcciones.Name = "btnAcciones" : Me.btnAcciones.Text = "..."
        Me.cboAcciones.Name = "cboAcciones"
        Me.GridA.Name = "GridA"
        Me.btnBorrarR.Name = "btnBorrarR" : Me.btnBorrarR.Text = "Borrar"
        Me.btnVerR.Name = "btnVerR" : Me.btnVerR.Text = "Ver"
        Me.btnResultados.Name = "btnResultados" : Me.btnResultados.Text = "..."
        Me.cboResultados.Name = "cboResultados"
        Me.GridR.Name = "GridR"
        Me.btnBorrarArt.Name = "btnBorrarArt" : Me.btnBorrarArt.Text = "Borrar"
        Me.btnVerArt.Name = "btnVerArt" : Me.btnVerArt.Text = "Ver"
        Me.btnGrabarArt.Name = "btnGrabarArt" : Me.btnGrabarArt.Text = "Grabar"
        Me.btnOportunidades.Name = "btnOportunidades" : Me.btnOportunidades.Text = "..."
        Me.cboArticulo.Name = "cboArticulo"
        Me.GridO.Name = "GridO"
        Me.btnBorrarOpe.Name = "btnBorrarOpe" : Me.btnBorrarOpe.Text = "Borrar"
        Me.btnVerOpe.Name = "btnVerOpe" : Me.btnVerOpe.Text = "Ver"
        Me.btnGrabarOpe.Name = "btnGrabarOpe" : Me.btnGrabarOpe.Text = "Añadir"
        Me.btnOpe.Name = "btnOpe" : Me.btnOpe.Text = "..."
        Me.cboOpe.Name = "cboOpe"
        Me.GridOpe.Name = "GridOpe"
        Me.btnWeb.Name = "btnWeb" : Me.btnWeb.Text = "Web"
        Me.txtWeb.Name = "txtWeb"
        Me.lblTipoVia.Name = "lblTipoVia"
        Me.lblTipoClte.Name = "lblTipoClte"
        Me.Button5.Name = "Button5"
        Me.Button6.Name = "Button6"
        Me.btnPresupuesto.Name = "btnPresupuesto" : Me.btnPresupuesto.Text = "Presupuesto"
        Me.btnSalir.Name = "btnSalir" : Me.btnSalir.Text = "Salir"
        Me.btnAyuda.Name = "btnAyuda" : Me.btnAyuda.Text = "Ayuda"
        Me.btnImprimirP.Name = "btnImprimirP" : Me.btnImprimirP.Text = "Imprimir"
        Me.NrPresupuesto.Name = "NrPresupuesto"
        Me.SrPresupuesto.Name = "SrPresupuesto"
        Me.btnYouTubeP.Name = "btnYouTubeP" : Me.btnYouTubeP.Text = "Vídeo"
        Me.btnBorrarCue.Name = "btnBorrarCue" : Me.btnBorrarCue.Text = "Borrar"
        Me.btnVerC.Name = "btnVerC" : Me.btnVerC.Text = "Ver"
        Me.btnOtroCue.Name = "btnOtroCue" : Me.btnOtroCue.Text = "Añadir"
        Me.Label38.Name = "Label38" : Me.Label38.Text = "Presupuesto (fecha)"
        Me.FePresupuesto.Name = "FePresupuesto"
        Me.txtEmpresa.Name = "txtEmpresa"
        Me.Label1.Name = "Label1" : Me.Label1.Text = "Empresa"
        Me.GroupBox2.Name = "GroupBox2" : Me.GroupBox2.Text = "Cobro"
        Me.btnFP.Name = "btnFP" : Me.btnFP.Text = "..."
        Me.lblIBANno.Name = "lblIBANno" : Me.lblIBANno.Text = "IBAN incorrecto"
        Me.lblIBANsi.Name = "lblIBANsi" : Me.lblIBANsi.Text = "IBAN correcto"
        Me.lblCtaNO.Name = "lblCtaNO" : Me.lblCtaNO.Text = "Cuenta incorrecta"
        Me.txtCCCO.Name = "txtCCCO"
        Me.lblEntidad.Name = "lblEntidad" : Me.lblEntidad.Text = "IBAN / Entidad Oficina DC Cuenta"
        Me.txtCCCE.Name = "txtCCCE"
        Me.lblCtaSI.Name = "lblCtaSI" : Me.lblCtaSI.Text = "Cuenta correcta"
        Me.VF1.Name = "VF1"
        Me.SF1.Name = "SF1"
        Me.LI2.Name = "LI2"
        Me.MI2.Name = "MI2"
        Me.XI2.Name = "XI2"
        Me.JI2.Name = "JI2"
        Me.VI2.Name = "VI2"
        Me.SI2.Name = "SI2"
        Me.LF2.Name = "LF2"
        Me.MF2.Name = "MF2"
        Me.XF2.Name = "XF2"
        Me.JF2.Name = "JF2"
        Me.VF2.Name = "VF2"
        Me.SF2.Name = "SF2"
        Me.Label23.Name = "Label23" : Me.Label23.Text = "Inicio 2"
        Me.Label22.Name = "Label22" : Me.Label22.Text = "Fin 2"
        Me.Label24.Name = "Label24" : Me.Label24.Text = "Horas"
        Me.Label25.Name = "Label25" : Me.Label25.Text = "Mes"
        Me.Label26.Name = "Label26" : Me.Label26.Text = "Campaña"
        Me.btnTD.Name = "btnTD" : Me.btnTD.Text = "Todos como el lunes"
        Me.Label27.Name = "Label27" : Me.Label27.Text = "Horas semana"
        Me.lblDomingo.Name = "lblDomingo" : Me.lblDomingo.Text = "Domingo"
        Me.DI1.Name = "DI1"
        Me.DF1.Name = "DF1"
        Me.DI2.Name = "DI2"
        Me.DF2.Name = "DF2"
        Me.LH.Name = "LH"
        Me.MH.Name = "MH"
        Me.XH.Name = "XH"
        Me.JH.Name = "JH"
        Me.VH.Name = "VH"
        Me.SH.Name = "SH"
        Me.DH.Name = "DH"
        Me.chkPagada.Name = "chkPagada" : Me.chkPagada.Text = "Pagada"
        Me.chkFacturada.Name = "chkFacturada" : Me.chkFacturada.Text = "Facturada"
        Me.chkAceptada.Name = "chkAceptada" : Me.chkAceptada.Text = "Aceptada"
        Me.chkCerrada.Name = "chkCerrada" : Me.chkCerrada.Text = "Cerrada"
        Me.GroupBox3.Name = "GroupBox3" : Me.GroupBox3.Text = "Copiar la campaña"
        Me.btnCrear.Name = "btnCrear" : Me.btnCrear.Text = "Crear copia"
        Me.GroupBox5.Name = "GroupBox5" : Me.GroupBox5.Text = "Nuevo nombre"
        Me.txtNuevoNombre.Name = "txtNuevoNombre"
        Me.GroupBox4.Name = "GroupBox4" : Me.GroupBox4.Text = "Nuevo código"
        Me.txtNuevaCampana.Name = "txtNuevaCampana"
        Me.Label34.Name = "Label34" : Me.Label34.Text = "Código"
        Me.GroupBox6.Name = "GroupBox6"
        Me.txtFiltro.Name = "txtFiltro"
        Me.pesCerrarCampana.Name = "pesCerrarCampana" : Me.pesCerrarCampana.Text = "Borrar acciones"
        Me.GroupBox8.Name = "GroupBox8" : Me.GroupBox8.Text = "Tarifa"
        Me.GroupBox13.Name = "GroupBox13" : Me.GroupBox13.Text = "Acciones"
        Me.opcPendientes.Name = "opcPendientes" : Me.opcPendientes.Text = "Pendientes"
        Me.opcVencidas.Name = "opcVencidas" : Me.opcVencidas.Text = "Vencidas"
        Me.OpcTodas.Name = "OpcTodas" : Me.OpcTodas.Text = "Todas"
        Me.GroupBox12.Name = "GroupBox12" : Me.GroupBox12.Text = "Hasta"
        Me.fHasta.Name = "fHasta"
        Me.GroupBox11.Name = "GroupBox11" : Me.GroupBox11.Text = "Desde"
        Me.FDesde.Name = "FDesde"
        Me.cboOperadorO.Name = "cboOperadorO"
        Me.GroupBox9.Name = "GroupBox9"
        Me.cboListaO.Name = "cboListaO"
        Me.btnBorrarAcciones.Name = "btnBorrarAcciones" : Me.btnBorrarAcciones.Text = "Borrar acciones"
        Me.chkAccionesLista.Name = "chkAccionesLista" : Me.chkAccionesLista.Text = "Archivar en lista"
        Me.txtOrdenCampana.Name = "txtOrdenCampana"
        Me.Label35.Name = "Label35" : Me.Label35.Text = "Orden"
        Me.GroupBox7.Name = "GroupBox7" : Me.GroupBox7.Text = "Cerrar campaña"
        Me.btnActivar.Name = "btnActivar" : Me.btnActivar.Text = "Activar"
        Me.btnCerrarCampana.Name = "btnCerrarCampana" : Me.btnCerrarCampana.Text = "Cerrar campaña"
        Me.chkBorrarAcFueraC.Name = "chkBorrarAcFueraC" : Me.chkBorrarAcFueraC.Text = "Borrar acciones pendientes fuera de fechas"
        Me.chkMotivoUnico.Name = "chkMotivoUnico" : Me.chkMotivoUnico.Text = "Motivo único"
        Me.cboMotivosUnico.Name = "cboMotivosUnico"
        Me.chkPedirEnvio.Name = "chkPedirEnvio" : Me.chkPedirEnvio.Text = "Pedir fecha envío"
        Me.chkMostrarTodosArt.Name = "chkMostrarTodosArt" : Me.chkMostrarTodosArt.Text = "Mostrar todos los artículos"
        Me.pesLimpiar.Name = "pesLimpiar" : Me.pesLimpiar.Text = "Cerrar campaña"
        Me.cboCampanaO.Name = "cboCampanaO"
        Me.GroupBox15.Name = "GroupBox15" : Me.GroupBox15.Text = "Origen (campaña, lista, operador)"
        Me.GroupBox16.Name = "GroupBox16" : Me.GroupBox16.Text = "Archivar en (campaña, lista, operador)"
        Me.cboOperadorE.Name = "cboOperadorE"
        Me.cboCampanaE.Name = "cboCampanaE"
        Me.CboListaE.Name = "CboListaE"
        Me.btnQuitarSelecciones.Name = "btnQuitarSelecciones" : Me.btnQuitarSelecciones.Text = "Quitar selecciones"
        Me.Cuestionarios.Name = "Cuestionarios" : Me.Cuestionarios.Text = "Cuestionarios"
        Me.btnCuestionarios.Name = "btnCuestionarios" : Me.btnCuestionarios.Text = "..."
        Me.cboCuestionario.Name = "cboCuestionario"
        Me.GridCue.Name = "GridCue"
        Me.chkAutoClicEscalados.Name = "chkAutoClicEscalados" : Me.chkAutoClicEscalados.Text = "Auto clic escalados"
        Me.cboSectores.Name = "cboSectores"
        Me.txtListaOrden.Name = "txtListaOrden"
        Me.btnGrabarOrdenLTZA.Name = "btnGrabarOrdenLTZA" : Me.btnGrabarOrdenLTZA.Text = "Orden zzzzz"
        Me.btnGrabarOrden.Name = "btnGrabarOrden" : Me.btnGrabarOrden.Text = "Grabar orden"
        Me.txtCCCD.Name = "txtCCCD"
        Me.txtIBAN.Name = "txtIBAN"
        Me.cboFP.Name = "cboFP"
        Me.txtCCCC.Name = "txtCCCC"
        Me.txtGoogle.Name = "txtGoogle"
        Me.txtSkype.Name = "txtSkype"
        Me.txttwitter.Name = "txttwitter"
        Me.txtFacebook.Name = "txtFacebook"
        Me.btnTalk.Name = "btnTalk" : Me.btnTalk.Text = "Google"
        Me.btnSkype.Name = "btnSkype" : Me.btnSkype.Text = "Skype"
        Me.btnTwitter.Name = "btnTwitter" : Me.btnTwitter.Text = "Twitter"
        Me.btnFacebook.Name = "btnFacebook" : Me.btnFacebook.Text = "Facebook"
        Me.txtNota.Name = "txtNota"
        Me.btnOtraLT.Name = "btnOtraLT" : Me.btnOtraLT.Text = "Otra"
        Me.btnOtroResultado.Name = "btnOtroResultado" : Me.btnOtroResultado.Text = "Otro"
        Me.btnOtroArticulo.Name = "btnOtroArticulo" : Me.btnOtroArticulo.Text = "Otro"
        Me.PrecioArticulo.Name = "PrecioArticulo"
        Me.numIntentos.Name = "numIntentos"
        Me.chkCerradas.Name = "chkCerradas" : Me.chkCerradas.Text = "Ver cerradas"
        Me.FpCampana.Name = "FpCampana" : Me.FpCampana.Text = "Formas de pago"
        Me.btnBorrarFP.Name = "btnBorrarFP" : Me.btnBorrarFP.Text = "Borrar"
        Me.btnVerFP.Name = "btnVerFP" : Me.btnVerFP.Text = "Ver"
        Me.btnOtraFP.Name = "btnOtraFP" : Me.btnOtraFP.Text = "Añadir"
        Me.btnFPC.Name = "btnFPC" : Me.btnFPC.Text = "..."
        Me.cboFpC.Name = "cboFpC"
        Me.GridFP.Name = "GridFP"
        Me.numComOL.Name = "numComOL"
        Me.numComOV.Name = "numComOV"
        Me.btnGrabarRe.Name = "btnGrabarRe" : Me.btnGrabarRe.Text = "Grabar"
        Me.chkPorcien.Name = "chkPorcien" : Me.chkPorcien.Text = "%"
        Me.Label33.Name = "Label33" : Me.Label33.Text = "Com. sup. lead"
        Me.Label9.Name = "Label9" : Me.Label9.Text = "Com. sup. venta"
        Me.Label6.Name = "Label6" : Me.Label6.Text = "Com. ope. lead"
        Me.Label3.Name = "Label3" : Me.Label3.Text = "Com. ope. venta"
        Me.numComSL.Name = "numComSL"
        Me.numComSV.Name = "numComSV"
        Me.Logo.Name = "Logo"
        Me.cboPerfiles.Name = "cboPerfiles"
        Me.txtCodigoC.Name = "txtCodigoC"
        Me.txtNombreC.Name = "txtNombreC"
        Me.GridC.Name = "GridC"
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.Label10.Name = "Label10" : Me.Label10.Text = "Minutos"
        Me.MLL.Name = "MLL"
        Me.HS.Name = "HS"
        Me.cboLT.Name = "cboLT"
        Me.GridL.Name = "GridL"
        Me.btnListas.Name = "btnListas" : Me.btnListas.Text = "..."
        Me.GroupBox1.Name = "GroupBox1"
        Me.btnBuscarC.Name = "btnBuscarC" : Me.btnBuscarC.Text = "Buscar"
        Me.btnActualizarC.Name = "btnActualizarC" : Me.btnActualizarC.Text = "Actualizar"
        Me.btnBorrarC.Name = "btnBorrarC" : Me.btnBorrarC.Text = "Borrar"
        Me.btnNuevoC.Name = "btnNuevoC" : Me.btnNuevoC.Text = "Nuevo"
        Me.btnGrabarC.Name = "btnGrabarC" : Me.btnGrabarC.Text = "Grabar"
        Me.numIDCampana.Name = "numIDCampana"
        Me.cboXSemana.Name = "cboXSemana"
        Me.Label4.Name = "Label4" : Me.Label4.Text = "Código"
        Me.Label11.Name = "Label11" : Me.Label11.Text = "Campaña"
        Me.Label18.Name = "Label18" : Me.Label18.Text = "Desde"
        Me.Label15.Name = "Label15" : Me.Label15.Text = "Hasta"
        Me.Label19.Name = "Label19" : Me.Label19.Text = "Días/sem"
        Me.MD.Name = "MD"
        Me.MS.Name = "MS"
        Me.MM.Name = "MM"
        Me.MC.Name = "MC"
        Me.LLC.Name = "LLC"
        Me.LLM.Name = "LLM"
        Me.LLS.Name = "LLS"
        Me.LLD.Name = "LLD"
        Me.Label16.Name = "Label16" : Me.Label16.Text = "Horas"
        Me.Label17.Name = "Label17" : Me.Label17.Text = "Llamadas"
        Me.HD.Name = "HD"
        Me.HSN.Name = "HSN"
        Me.HM.Name = "HM"
        Me.HC.Name = "HC"
        Me.cboPrecio.Name = "cboPrecio"
        Me.PrecioH.Name = "PrecioH"
        Me.IDia.Name = "IDia"
        Me.ISem.Name = "ISem"
        Me.IMes.Name = "IMes"
        Me.ICam.Name = "ICam"
        Me.Label31.Name = "Label31" : Me.Label31.Text = "Semana"
        Me.LLH.Name = "LLH"
        Me.Label28.Name = "Label28" : Me.Label28.Text = "Importe min."
        Me.Label29.Name = "Label29" : Me.Label29.Text = "Importe"
        Me.Label30.Name = "Label30" : Me.Label30.Text = "Día"
        Me.PrecioM.Name = "PrecioM"
        Me.IMd.Name = "IMd"
        Me.IMS.Name = "IMS"
        Me.IMM.Name = "IMM"
        Me.IMC.Name = "IMC"
        Me.ITotal.Name = "ITotal"
        Me.btnBorrarLT.Name = "btnBorrarLT" : Me.btnBorrarLT.Text = "Borrar"
        Me.btnVerLT.Name = "btnVerLT" : Me.btnVerLT.Text = "Ver"
        Me.btnGrabarLT.Name = "btnGrabarLT" : Me.btnGrabarLT.Text = "Grabar"
        Me.btnBorraA.Name = "btnBorraA" : Me.btnBorraA.Text = "Borrar"
        Me.ToolTip1.SetToolTip(Me.txt_Nombre, "Nombre")
        Me.ToolTip1.SetToolTip(Me.txt_CIF, "CIF")
        Me.ToolTip1.SetToolTip(Me.txt_Direccion, "Dirección")
        Me.ToolTip1.SetToolTip(Me.txt_Direccion1, "Dirección 2")
        Me.ToolTip1.SetToolTip(Me.txt_CPostal, "C. postal")
        Me.ToolTip1.SetToolTip(Me.txt_Poblacion, "Población")
        Me.ToolTip1.SetToolTip(Me.txt_Provincia, "Provincia")
        Me.ToolTip1.SetToolTip(Me.txt_Telefono, "Teléfono")
        Me.ToolTip1.SetToolTip(Me.txt_Telefono1, "Teléfono 2")
        Me.ToolTip1.SetToolTip(Me.txtFax, "Fax")
        Me.ToolTip1.SetToolTip(Me.txt_Email, "E-mail")
        Me.ToolTip1.SetToolTip(Me.cboSectores, "Sector")
        Me.ToolTip1.SetToolTip(Me.cboFP, "Forma de pago")
        Me.ToolTip1.SetToolTip(Me.txtNota, "Nota de la lista")
        Me.ToolTip1.SetToolTip(Me.txtListaOrden, "Orden de la lista")
        Me.ToolTip1.SetToolTip(Me.PrecioArticulo, "Precio")
        Me.ToolTip1.SetToolTip(Me.cboPerfiles, "Perfil")
        Me.ToolTip1.SetToolTip(Me.MLL, "Minutos por llamada")
        Me.ToolTip1.SetToolTip(Me.PrecioM, "Precio minuto")
        Me.ToolTip1.SetToolTip(Me.PrecioH, "Precio hora/llamada")
        Me.ToolTip1.SetToolTip(Me.cboPrecio, "Tipo de precio")
        Me.ToolTip1.SetToolTip(Me.LLH, "Llamadas por hora")
        Me.ToolTip1.SetToolTip(Me.ITotal, "Total")
        Me.ToolTip1.SetToolTip(Me.numDias, "Días")
        Me.ToolTip1.SetToolTip(Me.numHorasDia, "Horas/día")
        Me.ToolTip1.SetToolTip(Me.numPosiciones, "Posiciones")
        Me.ToolTip1.SetToolTip(Me.numIntentos, "Intentos")
        Me.ToolTip1.SetToolTip(Me.numIDCampana, "ID")
        Me.ToolTip1.SetToolTip(Me.cboXSemana, "Días por semana")
        Me.ToolTip1.SetToolTip(Me.txtFiltro, "Filtro")
        Me.cboXSemana.Items.AddRange(New Object() {"5 días", "6 días", "7 días"})
        Me.cboPrecio.Items.AddRange(New Object() {"1 H por hora", "2 L por llamada"})
        Me.cboXSemana.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cboPrecio.DropDownStyle = ComboBoxStyle.DropDownList
        Me.lblIBANsi.ForeColor = Color.Green
        Me.lblIBANsi.Visible = False
        Me.lblCtaSI.ForeColor = Color.Green
        Me.lblCtaSI.Visible = False
        Me.lblIBANno.ForeColor = Color.Red
        Me.lblIBANno.Visible = False
        Me.lblCtaNO.ForeColor = Color.Red
        Me.lblCtaNO.Visible = False
        Me.InicioC.Mask = "00/00/0000" : Me.FinalC.Mask = "00/00/0000" : Me.FePresupuesto.Mask = "00/00/0000"
        Me.Logo.SizeMode = PictureBoxSizeMode.Zoom
        Me.Logo.BorderStyle = BorderStyle.FixedSingle
        Me.txtNota.Multiline = True
        Me.Button5.Visible = False
        Me.Button6.Visible = False
        Me.FDesde.ShowCheckBox = True
        Me.fHasta.ShowCheckBox = True
        Me.FDesde.Format = DateTimePickerFormat.Short
        Me.fHasta.Format = DateTimePickerFormat.Short
        Me.GridC.AllowUserToAddRows = False : Me.GridC.ReadOnly = True : Me.GridC.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Me.ID.Name = "ID" : Me.ID.DataPropertyName = "ID" : Me.ID.HeaderText = "ID" : Me.ID.Visible = False
        Me.Codigo.Name = "Codigo" : Me.Codigo.DataPropertyName = "Código" : Me.Codigo.HeaderText = "Código"
        Me.Nombre.Name = "Nombre" : Me.Nombre.DataPropertyName = "Campaña" : Me.Nombre.HeaderText = "Campaña"
        Me.Desde.Name = "Desde" : Me.Desde.DataPropertyName = "Desde" : Me.Desde.HeaderText = "Desde"
        Me.Hasta.Name = "Hasta" : Me.Hasta.DataPropertyName = "Hasta" : Me.Hasta.HeaderText = "Hasta"
        Me.DiasS.Name = "DiasS" : Me.DiasS.DataPropertyName = "Días por Semana" : Me.DiasS.HeaderText = "Días/sem"
        Me.Dias.Name = "Dias" : Me.Dias.DataPropertyName = "Días" : Me.Dias.HeaderText = "Días"
        Me.HorasDia.Name = "HorasDia" : Me.HorasDia.DataPropertyName = "Horas Día" : Me.HorasDia.HeaderText = "Horas día"
        Me.Posiciones.Name = "Posiciones" : Me.Posiciones.DataPropertyName = "Posici ones" : Me.Posiciones.HeaderText = "Posiciones"
        Me.Intentos.Name = "Intentos" : Me.Intentos.DataPropertyName = "Intentos" : Me.Intentos.HeaderText = "Intentos"
        Me.GridC.Columns.AddRange(New DataGridViewColumn() {Me.ID, Me.Codigo, Me.Nombre, Me.Desde, Me.Hasta, Me.DiasS, Me.Dias, Me.HorasDia, Me.Posiciones, Me.Intentos})
        Me.GridL.AllowUserToAddRows = False : Me.GridL.ReadOnly = True : Me.GridL.SelectionMode = DataGridViewSelectionMode.FullRowSelect : Me.GridL.AutoGenerateColumns = False
        Me.NumLT.Name = "NumLT" : Me.NumLT.DataPropertyName = "Id" : Me.NumLT.HeaderText = "Id" : Me.NumLT.Visible = False
        Me.Campana.Name = "Campana" : Me.Campana.DataPropertyName = "Campana" : Me.Campana.HeaderText = "Campaña" : Me.Campana.Visible = False
        Me.Lista.Name = "Lista" : Me.Lista.DataPropertyName = "ListaT" : Me.Lista.HeaderText = "Lista" : Me.Lista.Visible = False
        Me.ListaT.Name = "ListaT" : Me.ListaT.DataPropertyName = "ListaT" : Me.ListaT.HeaderText = "Lista"
        Me.Descripcion.Name = "Descripcion" : Me.Descripcion.DataPropertyName = "Descripcion" : Me.Descripcion.HeaderText = "Descripción"
        Me.Orden.Name = "Orden" : Me.Orden.DataPropertyName = "Orden" : Me.Orden.HeaderText = "Orden"
        Me.Nota.Name = "Nota" : Me.Nota.DataPropertyName = "Nota" : Me.Nota.HeaderText = "Nota"
        Me.GridL.Columns.AddRange(New DataGridViewColumn() {Me.NumLT, Me.Campana, Me.Lista, Me.ListaT, Me.Descripcion, Me.Orden, Me.Nota})
        Me.GridA.AllowUserToAddRows = False : Me.GridA.ReadOnly = True : Me.GridA.SelectionMode = DataGridViewSelectionMode.FullRowSelect : Me.GridA.AutoGenerateColumns = False
        Me.NumAcc.Name = "NumAcc" : Me.NumAcc.DataPropertyName = "Id" : Me.NumAcc.HeaderText = "Id" : Me.NumAcc.Visible = False
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1" : Me.DataGridViewTextBoxColumn1.DataPropertyName = "AccionT" : Me.DataGridViewTextBoxColumn1.HeaderText = "Acción"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2" : Me.DataGridViewTextBoxColumn2.DataPropertyName = "Descripcion" : Me.DataGridViewTextBoxColumn2.HeaderText = "Descripción"
        Me.GridA.Columns.AddRange(New DataGridViewColumn() {Me.NumAcc, Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2})
        Me.GridR.AllowUserToAddRows = False : Me.GridR.ReadOnly = True : Me.GridR.SelectionMode = DataGridViewSelectionMode.FullRowSelect : Me.GridR.AutoGenerateColumns = False
        Me.NumResultado.Name = "NumResultado" : Me.NumResultado.DataPropertyName = "Id" : Me.NumResultado.HeaderText = "Id" : Me.NumResultado.Visible = False
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3" : Me.DataGridViewTextBoxColumn3.DataPropertyName = "ResultadoT" : Me.DataGridViewTextBoxColumn3.HeaderText = "Resultado"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4" : Me.DataGridViewTextBoxColumn4.DataPropertyName = "Descripcion" : Me.DataGridViewTextBoxColumn4.HeaderText = "Descripción"
        Me.NuevaAccion.Name = "NuevaAccion" : Me.NuevaAccion.DataPropertyName = "Nueva" : Me.NuevaAccion.HeaderText = "Nueva acción"
        Me.GridR.Columns.AddRange(New DataGridViewColumn() {Me.NumResultado, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.NuevaAccion})
        Me.GridOpe.AllowUserToAddRows = False : Me.GridOpe.ReadOnly = True : Me.GridOpe.SelectionMode = DataGridViewSelectionMode.FullRowSelect : Me.GridOpe.AutoGenerateColumns = False
        Me.NumOp.Name = "NumOp" : Me.NumOp.DataPropertyName = "Id" : Me.NumOp.HeaderText = "Id" : Me.NumOp.Visible = False
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7" : Me.DataGridViewTextBoxColumn7.DataPropertyName = "Operador" : Me.DataGridViewTextBoxColumn7.HeaderText = "Operador"
        Me.GOpeNombre.Name = "GOpeNombre" : Me.GOpeNombre.DataPropertyName = "Nombre" : Me.GOpeNombre.HeaderText = "Nombre"
        Me.Perfil.Name = "Perfil" : Me.Perfil.DataPropertyName = "Perfil" : Me.Perfil.HeaderText = "Perfil"
        Me.GridOpe.Columns.AddRange(New DataGridViewColumn() {Me.NumOp, Me.DataGridViewTextBoxColumn7, Me.GOpeNombre, Me.Perfil})
        Me.GridFP.AllowUserToAddRows = False : Me.GridFP.ReadOnly = True : Me.GridFP.SelectionMode = DataGridViewSelectionMode.FullRowSelect : Me.GridFP.AutoGenerateColumns = False
        Me.NumFP.Name = "NumFP" : Me.NumFP.DataPropertyName = "Id" : Me.NumFP.HeaderText = "Id" : Me.NumFP.Visible = False
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8" : Me.DataGridViewTextBoxColumn8.DataPropertyName = "FP" : Me.DataGridViewTextBoxColumn8.HeaderText = "Forma de pago"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11" : Me.DataGridViewTextBoxColumn11.DataPropertyName = "Descripcion" : Me.DataGridViewTextBoxColumn11.HeaderText = "Descripción"
        Me.GridFP.Columns.AddRange(New DataGridViewColumn() {Me.NumFP, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn11})
        Me.GridCue.AllowUserToAddRows = False : Me.GridCue.ReadOnly = True : Me.GridCue.SelectionMode = DataGridViewSelectionMode.FullRowSelect : Me.GridCue.AutoGenerateColumns = False
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5" : Me.DataGridViewTextBoxColumn5.DataPropertyName = "Cuestionario" : Me.DataGridViewTextBoxColumn5.HeaderText = "Cuestionario"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6" : Me.DataGridViewTextBoxColumn6.DataPropertyName = "Descripcion" : Me.DataGridViewTextBoxColumn6.HeaderText = "Descripción"
        Me.GridCue.Columns.AddRange(New DataGridViewColumn() {Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6})
        Me.GridO.AllowUserToAddRows = False : Me.GridO.ReadOnly = True : Me.GridO.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Me.GridL.MultiSelect = True
        Me.GroupBox1.Dock = DockStyle.Top
        Me.GroupBox1.Height = 46
        Me.btnNuevoC.SetBounds(6, 14, 80, 24)
        Me.GroupBox1.Controls.Add(Me.btnNuevoC)
        Me.btnGrabarC.SetBounds(90, 14, 80, 24)
        Me.GroupBox1.Controls.Add(Me.btnGrabarC)
        Me.btnBorrarC.SetBounds(174, 14, 80, 24)
        Me.GroupBox1.Controls.Add(Me.btnBorrarC)
        Me.btnBuscarC.SetBounds(258, 14, 80, 24)
        Me.GroupBox1.Controls.Add(Me.btnBuscarC)
        Me.btnActualizarC.SetBounds(342, 14, 86, 24)
        Me.GroupBox1.Controls.Add(Me.btnActualizarC)
        Me.chkCerradas.AutoSize = True : Me.chkCerradas.Location = New Point(432, 17)
        Me.GroupBox1.Controls.Add(Me.chkCerradas)
        Me.btnEnviarEmail.SetBounds(544, 14, 107, 24)
        Me.GroupBox1.Controls.Add(Me.btnEnviarEmail)
        Me.btnAyuda.SetBounds(655, 14, 80, 24)
        Me.GroupBox1.Controls.Add(Me.btnAyuda)
        Me.btnYouTubeP.SetBounds(739, 14, 80, 24)
        Me.GroupBox1.Controls.Add(Me.btnYouTubeP)
        Me.btnSalir.SetBounds(823, 14, 80, 24)
        Me.GroupBox1.Controls.Add(Me.btnSalir)
        Me.Button5.SetBounds(907, 14, 80, 24)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.Button6.SetBounds(991, 14, 80, 24)
        Me.GroupBox1.Controls.Add(Me.Button6)
        Me.Label4.AutoSize = True : Me.Label4.Location = New Point(6, 17)
        Me.GroupBox6.Controls.Add(Me.Label4)
        Me.txtCodigoC.SetBounds(58, 14, 120, 20)
        Me.GroupBox6.Controls.Add(Me.txtCodigoC)
        Me.Label11.AutoSize = True : Me.Label11.Location = New Point(182, 17)
        Me.GroupBox6.Controls.Add(Me.Label11)
        Me.txtNombreC.SetBounds(241, 14, 180, 20)
        Me.GroupBox6.Controls.Add(Me.txtNombreC)
        Me.Label18.AutoSize = True : Me.Label18.Location = New Point(425, 17)
        Me.GroupBox6.Controls.Add(Me.Label18)
        Me.InicioC.SetBounds(470, 14, 90, 20)
        Me.GroupBox6.Controls.Add(Me.InicioC)
        Me.Label15.AutoSize = True : Me.Label15.Location = New Point(564, 17)
        Me.GroupBox6.Controls.Add(Me.Label15)
        Me.FinalC.SetBounds(609, 14, 90, 20)
        Me.GroupBox6.Controls.Add(Me.FinalC)
        Me.Label19.AutoSize = True : Me.Label19.Location = New Point(703, 17)
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.cboXSemana.SetBounds(769, 14, 70, 20)
        Me.GroupBox6.Controls.Add(Me.cboXSemana)
        Me.numDias.SetBounds(843, 14, 45, 20)
        Me.GroupBox6.Controls.Add(Me.numDias)
        Me.numHorasDia.SetBounds(892, 14, 45, 20)
        Me.GroupBox6.Controls.Add(Me.numHorasDia)
        Me.numPosiciones.SetBounds(941, 14, 45, 20)
        Me.GroupBox6.Controls.Add(Me.numPosiciones)
        Me.numIntentos.SetBounds(990, 14, 45, 20)
        Me.GroupBox6.Controls.Add(Me.numIntentos)
        Me.numIDCampana.SetBounds(1039, 14, 45, 20)
        Me.GroupBox6.Controls.Add(Me.numIDCampana)
        Me.txtFiltro.SetBounds(1088, 14, 80, 20)
        Me.GroupBox6.Controls.Add(Me.txtFiltro)
        Me.GroupBox6.Location = New Point(6, 50)
        Me.GroupBox6.Size = New Size(1150, 44)
        Me.GroupBox6.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Me.GridC.Location = New Point(6, 98)
        Me.GridC.Size = New Size(1150, 170)
        Me.GridC.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Me.Pestanas.Location = New Point(6, 272)
        Me.Pestanas.Size = New Size(1150, 440)
        Me.Pestanas.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Me.Planificacion.AutoScroll = True
        Me.TableLayoutPanel1.ColumnCount = 6
        Me.TableLayoutPanel1.RowCount = 8
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.Location = New Point(6, 6)
        Me.Label14.AutoSize = True : Me.Label14.Anchor = AnchorStyles.Left
        Me.TableLayoutPanel1.Controls.Add(Me.Label14, 1, 0)
        Me.Label13.AutoSize = True : Me.Label13.Anchor = AnchorStyles.Left
        Me.TableLayoutPanel1.Controls.Add(Me.Label13, 2, 0)
        Me.Label23.AutoSize = True : Me.Label23.Anchor = AnchorStyles.Left
        Me.TableLayoutPanel1.Controls.Add(Me.Label23, 3, 0)
        Me.Label22.AutoSize = True : Me.Label22.Anchor = AnchorStyles.Left
        Me.TableLayoutPanel1.Controls.Add(Me.Label22, 4, 0)
        Me.Label24.AutoSize = True : Me.Label24.Anchor = AnchorStyles.Left
        Me.TableLayoutPanel1.Controls.Add(Me.Label24, 5, 0)
        Me.Label5.AutoSize = True : Me.Label5.Anchor = AnchorStyles.Left
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 1)
        Me.LI1.Size = New Size(70, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.LI1, 1, 1)
        Me.LF1.Size = New Size(70, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.LF1, 2, 1)
        Me.LI2.Size = New Size(70, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.LI2, 3, 1)
        Me.LF2.Size = New Size(70, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.LF2, 4, 1)
        Me.LH.Size = New Size(70, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.LH, 5, 1)
        Me.Label7.AutoSize = True : Me.Label7.Anchor = AnchorStyles.Left
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 0, 2)
        Me.MI1.Size = New Size(70, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.MI1, 1, 2)
        Me.MF1.Size = New Size(70, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.MF1, 2, 2)
        Me.MI2.Size = New Size(70, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.MI2, 3, 2)
        Me.MF2.Size = New Size(70, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.MF2, 4, 2)
        Me.MH.Size = New Size(70, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.MH, 5, 2)
        Me.Label12.AutoSize = True : Me.Label12.Anchor = AnchorStyles.Left
        Me.TableLayoutPanel1.Controls.Add(Me.Label12, 0, 3)
        Me.XI1.Size = New Size(70, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.XI1, 1, 3)
        Me.XF1.Size = New Size(70, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.XF1, 2, 3)
        Me.XI2.Size = New Size(70, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.XI2, 3, 3)
        Me.XF2.Size = New Size(70, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.XF2, 4, 3)
        Me.XH.Size = New Size(70, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.XH, 5, 3)
        Me.Label20.AutoSize = True : Me.Label20.Anchor = AnchorStyles.Left
        Me.TableLayoutPanel1.Controls.Add(Me.Label20, 0, 4)
        Me.JI1.Size = New Size(70, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.JI1, 1, 4)
        Me.JF1.Size = New Size(70, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.JF1, 2, 4)
        Me.JI2.Size = New Size(70, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.JI2, 3, 4)
        Me.JF2.Size = New Size(70, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.JF2, 4, 4)
        Me.JH.Size = New Size(70, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.JH, 5, 4)
        Me.Label21.AutoSize = True : Me.Label21.Anchor = AnchorStyles.Left
        Me.TableLayoutPanel1.Controls.Add(Me.Label21, 0, 5)
        Me.VI1.Size = New Size(70, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.VI1, 1, 5)
        Me.VF1.Size = New Size(70, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.VF1, 2, 5)
        Me.VI2.Size = New Size(70, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.VI2, 3, 5)
        Me.VF2.Size = New Size(70, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.VF2, 4, 5)
        Me.VH.Size = New Size(70, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.VH, 5, 5)
        Me.lblSabado.AutoSize = True : Me.lblSabado.Anchor = AnchorStyles.Left
        Me.TableLayoutPanel1.Controls.Add(Me.lblSabado, 0, 6)
        Me.SI1.Size = New Size(70, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.SI1, 1, 6)
        Me.SF1.Size = New Size(70, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.SF1, 2, 6)
        Me.SI2.Size = New Size(70, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.SI2, 3, 6)
        Me.SF2.Size = New Size(70, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.SF2, 4, 6)
        Me.SH.Size = New Size(70, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.SH, 5, 6)
        Me.lblDomingo.AutoSize = True : Me.lblDomingo.Anchor = AnchorStyles.Left
        Me.TableLayoutPanel1.Controls.Add(Me.lblDomingo, 0, 7)
        Me.DI1.Size = New Size(70, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.DI1, 1, 7)
        Me.DF1.Size = New Size(70, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.DF1, 2, 7)
        Me.DI2.Size = New Size(70, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.DI2, 3, 7)
        Me.DF2.Size = New Size(70, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.DF2, 4, 7)
        Me.DH.Size = New Size(70, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.DH, 5, 7)
        Me.Planificacion.Controls.Add(Me.TableLayoutPanel1)
        Me.MLL.SetBounds(6, 18, 60, 20)
        Me.GroupBox8.Controls.Add(Me.MLL)
        Me.PrecioM.SetBounds(70, 18, 60, 20)
        Me.GroupBox8.Controls.Add(Me.PrecioM)
        Me.PrecioH.SetBounds(134, 18, 60, 20)
        Me.GroupBox8.Controls.Add(Me.PrecioH)
        Me.cboPrecio.SetBounds(6, 48, 120, 20)
        Me.GroupBox8.Controls.Add(Me.cboPrecio)
        Me.LLH.SetBounds(130, 48, 60, 20)
        Me.GroupBox8.Controls.Add(Me.LLH)
        Me.ITotal.SetBounds(6, 78, 90, 20)
        Me.GroupBox8.Controls.Add(Me.ITotal)
        Me.GroupBox8.SetBounds(478, 6, 204, 104)
        Me.Planificacion.Controls.Add(Me.GroupBox8)
        Me.TableLayoutPanel2.ColumnCount = 6
        Me.TableLayoutPanel2.RowCount = 5
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.Location = New Point(688, 6)
        Me.Label10.AutoSize = True : Me.Label10.Anchor = AnchorStyles.Left
        Me.TableLayoutPanel2.Controls.Add(Me.Label10, 1, 0)
        Me.Label16.AutoSize = True : Me.Label16.Anchor = AnchorStyles.Left
        Me.TableLayoutPanel2.Controls.Add(Me.Label16, 2, 0)
        Me.Label17.AutoSize = True : Me.Label17.Anchor = AnchorStyles.Left
        Me.TableLayoutPanel2.Controls.Add(Me.Label17, 3, 0)
        Me.Label28.AutoSize = True : Me.Label28.Anchor = AnchorStyles.Left
        Me.TableLayoutPanel2.Controls.Add(Me.Label28, 4, 0)
        Me.Label29.AutoSize = True : Me.Label29.Anchor = AnchorStyles.Left
        Me.TableLayoutPanel2.Controls.Add(Me.Label29, 5, 0)
        Me.Label30.AutoSize = True : Me.Label30.Anchor = AnchorStyles.Left
        Me.TableLayoutPanel2.Controls.Add(Me.Label30, 0, 1)
        Me.MD.Size = New Size(70, 20)
        Me.TableLayoutPanel2.Controls.Add(Me.MD, 1, 1)
        Me.HD.Size = New Size(70, 20)
        Me.TableLayoutPanel2.Controls.Add(Me.HD, 2, 1)
        Me.LLD.Size = New Size(70, 20)
        Me.TableLayoutPanel2.Controls.Add(Me.LLD, 3, 1)
        Me.IMd.Size = New Size(70, 20)
        Me.TableLayoutPanel2.Controls.Add(Me.IMd, 4, 1)
        Me.IDia.Size = New Size(70, 20)
        Me.TableLayoutPanel2.Controls.Add(Me.IDia, 5, 1)
        Me.Label31.AutoSize = True : Me.Label31.Anchor = AnchorStyles.Left
        Me.TableLayoutPanel2.Controls.Add(Me.Label31, 0, 2)
        Me.MS.Size = New Size(70, 20)
        Me.TableLayoutPanel2.Controls.Add(Me.MS, 1, 2)
        Me.HSN.Size = New Size(70, 20)
        Me.TableLayoutPanel2.Controls.Add(Me.HSN, 2, 2)
        Me.LLS.Size = New Size(70, 20)
        Me.TableLayoutPanel2.Controls.Add(Me.LLS, 3, 2)
        Me.IMS.Size = New Size(70, 20)
        Me.TableLayoutPanel2.Controls.Add(Me.IMS, 4, 2)
        Me.ISem.Size = New Size(70, 20)
        Me.TableLayoutPanel2.Controls.Add(Me.ISem, 5, 2)
        Me.Label25.AutoSize = True : Me.Label25.Anchor = AnchorStyles.Left
        Me.TableLayoutPanel2.Controls.Add(Me.Label25, 0, 3)
        Me.MM.Size = New Size(70, 20)
        Me.TableLayoutPanel2.Controls.Add(Me.MM, 1, 3)
        Me.HM.Size = New Size(70, 20)
        Me.TableLayoutPanel2.Controls.Add(Me.HM, 2, 3)
        Me.LLM.Size = New Size(70, 20)
        Me.TableLayoutPanel2.Controls.Add(Me.LLM, 3, 3)
        Me.IMM.Size = New Size(70, 20)
        Me.TableLayoutPanel2.Controls.Add(Me.IMM, 4, 3)
        Me.IMes.Size = New Size(70, 20)
        Me.TableLayoutPanel2.Controls.Add(Me.IMes, 5, 3)
        Me.Label26.AutoSize = True : Me.Label26.Anchor = AnchorStyles.Left
        Me.TableLayoutPanel2.Controls.Add(Me.Label26, 0, 4)
        Me.MC.Size = New Size(70, 20)
        Me.TableLayoutPanel2.Controls.Add(Me.MC, 1, 4)
        Me.HC.Size = New Size(70, 20)
        Me.TableLayoutPanel2.Controls.Add(Me.HC, 2, 4)
        Me.LLC.Size = New Size(70, 20)
        Me.TableLayoutPanel2.Controls.Add(Me.LLC, 3, 4)
        Me.IMC.Size = New Size(70, 20)
        Me.TableLayoutPanel2.Controls.Add(Me.IMC, 4, 4)
        Me.ICam.Size = New Size(70, 20)
        Me.TableLayoutPanel2.Controls.Add(Me.ICam, 5, 4)
        Me.Planificacion.Controls.Add(Me.TableLayoutPanel2)
        Me.Label27.AutoSize = True : Me.Label27.Location = New Point(6, 229)
        Me.Planificacion.Controls.Add(Me.Label27)
        Me.HS.SetBounds(100, 226, 60, 20)
        Me.Planificacion.Controls.Add(Me.HS)
        Me.btnTD.SetBounds(164, 226, 140, 24)
        Me.Planificacion.Controls.Add(Me.btnTD)
        Me.Label38.AutoSize = True : Me.Label38.Location = New Point(308, 229)
        Me.Planificacion.Controls.Add(Me.Label38)
        Me.FePresupuesto.SetBounds(451, 226, 90, 20)
        Me.Planificacion.Controls.Add(Me.FePresupuesto)
        Me.SrPresupuesto.AutoSize = True : Me.SrPresupuesto.Location = New Point(545, 229)
        Me.Planificacion.Controls.Add(Me.SrPresupuesto)
        Me.NrPresupuesto.AutoSize = True : Me.NrPresupuesto.Location = New Point(555, 229)
        Me.Planificacion.Controls.Add(Me.NrPresupuesto)
        Me.btnPresupuesto.SetBounds(565, 226, 90, 24)
        Me.Planificacion.Controls.Add(Me.btnPresupuesto)
        Me.btnImprimirP.SetBounds(659, 226, 80, 24)
        Me.Planificacion.Controls.Add(Me.btnImprimirP)
        Me.chkAceptada.AutoSize = True : Me.chkAceptada.Location = New Point(743, 229)
        Me.Planificacion.Controls.Add(Me.chkAceptada)
        Me.chkFacturada.AutoSize = True : Me.chkFacturada.Location = New Point(827, 229)
        Me.Planificacion.Controls.Add(Me.chkFacturada)
        Me.chkPagada.AutoSize = True : Me.chkPagada.Location = New Point(918, 229)
        Me.Planificacion.Controls.Add(Me.chkPagada)
        Me.chkCerrada.AutoSize = True : Me.chkCerrada.Location = New Point(988, 229)
        Me.Planificacion.Controls.Add(Me.chkCerrada)
        Me.Empresa.AutoScroll = True
        Me.Label1.AutoSize = True : Me.Label1.Location = New Point(6, 9)
        Me.Empresa.Controls.Add(Me.Label1)
        Me.txtEmpresa.SetBounds(65, 6, 120, 20)
        Me.Empresa.Controls.Add(Me.txtEmpresa)
        Me.btnEmpresa.SetBounds(189, 6, 80, 24)
        Me.Empresa.Controls.Add(Me.btnEmpresa)
        Me.cboSectores.SetBounds(273, 6, 170, 20)
        Me.Empresa.Controls.Add(Me.cboSectores)
        Me.Label35.AutoSize = True : Me.Label35.Location = New Point(447, 9)
        Me.Empresa.Controls.Add(Me.Label35)
        Me.txtOrdenCampana.SetBounds(492, 6, 60, 20)
        Me.Empresa.Controls.Add(Me.txtOrdenCampana)
        Me.chkMotivoUnico.AutoSize = True : Me.chkMotivoUnico.Location = New Point(6, 39)
        Me.Empresa.Controls.Add(Me.chkMotivoUnico)
        Me.cboMotivosUnico.SetBounds(118, 36, 220, 20)
        Me.Empresa.Controls.Add(Me.cboMotivosUnico)
        Me.chkPedirEnvio.AutoSize = True : Me.chkPedirEnvio.Location = New Point(342, 39)
        Me.Empresa.Controls.Add(Me.chkPedirEnvio)
        Me.chkMostrarTodosArt.AutoSize = True : Me.chkMostrarTodosArt.Location = New Point(489, 39)
        Me.Empresa.Controls.Add(Me.chkMostrarTodosArt)
        Me.chkAutoClicEscalados.AutoSize = True : Me.chkAutoClicEscalados.Location = New Point(706, 39)
        Me.Empresa.Controls.Add(Me.chkAutoClicEscalados)
        Me.cboFP.SetBounds(6, 18, 170, 20)
        Me.GroupBox2.Controls.Add(Me.cboFP)
        Me.btnFP.SetBounds(180, 18, 30, 24)
        Me.GroupBox2.Controls.Add(Me.btnFP)
        Me.lblEntidad.AutoSize = True : Me.lblEntidad.Location = New Point(6, 51)
        Me.GroupBox2.Controls.Add(Me.lblEntidad)
        Me.txtIBAN.SetBounds(6, 78, 200, 20)
        Me.GroupBox2.Controls.Add(Me.txtIBAN)
        Me.lblIBANsi.AutoSize = True : Me.lblIBANsi.Location = New Point(210, 81)
        Me.GroupBox2.Controls.Add(Me.lblIBANsi)
        Me.lblIBANno.AutoSize = True : Me.lblIBANno.Location = New Point(311, 81)
        Me.GroupBox2.Controls.Add(Me.lblIBANno)
        Me.txtCCCE.SetBounds(6, 108, 45, 20)
        Me.GroupBox2.Controls.Add(Me.txtCCCE)
        Me.txtCCCO.SetBounds(55, 108, 45, 20)
        Me.GroupBox2.Controls.Add(Me.txtCCCO)
        Me.txtCCCD.SetBounds(104, 108, 30, 20)
        Me.GroupBox2.Controls.Add(Me.txtCCCD)
        Me.txtCCCC.SetBounds(138, 108, 100, 20)
        Me.GroupBox2.Controls.Add(Me.txtCCCC)
        Me.lblCtaSI.AutoSize = True : Me.lblCtaSI.Location = New Point(242, 111)
        Me.GroupBox2.Controls.Add(Me.lblCtaSI)
        Me.lblCtaNO.AutoSize = True : Me.lblCtaNO.Location = New Point(357, 111)
        Me.GroupBox2.Controls.Add(Me.lblCtaNO)
        Me.GroupBox2.SetBounds(6, 66, 492, 134)
        Me.Empresa.Controls.Add(Me.GroupBox2)
        Me.lblTipoID.AutoSize = True : Me.lblTipoID.Location = New Point(6, 21)
        Me.frame2.Controls.Add(Me.lblTipoID)
        Me.txt_Nombre.SetBounds(16, 18, 250, 20)
        Me.frame2.Controls.Add(Me.txt_Nombre)
        Me.txt_CIF.SetBounds(270, 18, 100, 20)
        Me.frame2.Controls.Add(Me.txt_CIF)
        Me.lblTipoClte.AutoSize = True : Me.lblTipoClte.Location = New Point(374, 21)
        Me.frame2.Controls.Add(Me.lblTipoClte)
        Me.lblTipoVia.AutoSize = True : Me.lblTipoVia.Location = New Point(6, 51)
        Me.frame2.Controls.Add(Me.lblTipoVia)
        Me.txt_Direccion.SetBounds(16, 48, 250, 20)
        Me.frame2.Controls.Add(Me.txt_Direccion)
        Me.txt_Direccion1.SetBounds(270, 48, 150, 20)
        Me.frame2.Controls.Add(Me.txt_Direccion1)
        Me.txt_CPostal.SetBounds(6, 78, 60, 20)
        Me.frame2.Controls.Add(Me.txt_CPostal)
        Me.txt_Poblacion.SetBounds(70, 78, 160, 20)
        Me.frame2.Controls.Add(Me.txt_Poblacion)
        Me.txt_Provincia.SetBounds(234, 78, 120, 20)
        Me.frame2.Controls.Add(Me.txt_Provincia)
        Me.txt_Telefono.SetBounds(6, 108, 100, 20)
        Me.frame2.Controls.Add(Me.txt_Telefono)
        Me.txt_Telefono1.SetBounds(110, 108, 100, 20)
        Me.frame2.Controls.Add(Me.txt_Telefono1)
        Me.txtFax.SetBounds(214, 108, 100, 20)
        Me.frame2.Controls.Add(Me.txtFax)
        Me.txt_Email.SetBounds(318, 108, 180, 20)
        Me.frame2.Controls.Add(Me.txt_Email)
        Me.txtWeb.SetBounds(6, 138, 200, 20)
        Me.frame2.Controls.Add(Me.txtWeb)
        Me.btnWeb.SetBounds(210, 138, 80, 24)
        Me.frame2.Controls.Add(Me.btnWeb)
        Me.txtFacebook.SetBounds(294, 138, 200, 20)
        Me.frame2.Controls.Add(Me.txtFacebook)
        Me.btnFacebook.SetBounds(498, 138, 80, 24)
        Me.frame2.Controls.Add(Me.btnFacebook)
        Me.txttwitter.SetBounds(6, 168, 200, 20)
        Me.frame2.Controls.Add(Me.txttwitter)
        Me.btnTwitter.SetBounds(210, 168, 80, 24)
        Me.frame2.Controls.Add(Me.btnTwitter)
        Me.txtSkype.SetBounds(294, 168, 200, 20)
        Me.frame2.Controls.Add(Me.txtSkype)
        Me.btnSkype.SetBounds(498, 168, 80, 24)
        Me.frame2.Controls.Add(Me.btnSkype)
        Me.txtGoogle.SetBounds(6, 198, 200, 20)
        Me.frame2.Controls.Add(Me.txtGoogle)
        Me.btnTalk.SetBounds(210, 198, 80, 24)
        Me.frame2.Controls.Add(Me.btnTalk)
        Me.chkLOPD.AutoSize = True : Me.chkLOPD.Location = New Point(294, 201)
        Me.frame2.Controls.Add(Me.chkLOPD)
        Me.Logo.SetBounds(350, 198, 100, 60)
        Me.frame2.Controls.Add(Me.Logo)
        Me.frame2.SetBounds(504, 66, 588, 262)
        Me.Empresa.Controls.Add(Me.frame2)
        Me.Listas.AutoScroll = True
        Me.cboLT.SetBounds(6, 6, 220, 20)
        Me.Listas.Controls.Add(Me.cboLT)
        Me.btnListas.SetBounds(230, 6, 30, 24)
        Me.Listas.Controls.Add(Me.btnListas)
        Me.txtNota.SetBounds(264, 6, 250, 20)
        Me.Listas.Controls.Add(Me.txtNota)
        Me.btnGrabarLT.SetBounds(518, 6, 80, 24)
        Me.Listas.Controls.Add(Me.btnGrabarLT)
        Me.btnOtraLT.SetBounds(602, 6, 80, 24)
        Me.Listas.Controls.Add(Me.btnOtraLT)
        Me.btnVerLT.SetBounds(686, 6, 80, 24)
        Me.Listas.Controls.Add(Me.btnVerLT)
        Me.btnBorrarLT.SetBounds(770, 6, 80, 24)
        Me.Listas.Controls.Add(Me.btnBorrarLT)
        Me.txtListaOrden.SetBounds(6, 36, 80, 20)
        Me.Listas.Controls.Add(Me.txtListaOrden)
        Me.btnGrabarOrden.SetBounds(90, 36, 100, 24)
        Me.Listas.Controls.Add(Me.btnGrabarOrden)
        Me.btnGrabarOrdenLTZA.SetBounds(194, 36, 100, 24)
        Me.Listas.Controls.Add(Me.btnGrabarOrdenLTZA)
        Me.GridL.SetBounds(6, 66, 1120, 330)
        Me.GridL.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Me.Listas.Controls.Add(Me.GridL)
        Me.Acciones.AutoScroll = True
        Me.cboAcciones.SetBounds(6, 6, 250, 20)
        Me.Acciones.Controls.Add(Me.cboAcciones)
        Me.btnAcciones.SetBounds(260, 6, 30, 24)
        Me.Acciones.Controls.Add(Me.btnAcciones)
        Me.btnGrabaA.SetBounds(294, 6, 80, 24)
        Me.Acciones.Controls.Add(Me.btnGrabaA)
        Me.btnVerA.SetBounds(378, 6, 80, 24)
        Me.Acciones.Controls.Add(Me.btnVerA)
        Me.btnBorraA.SetBounds(462, 6, 80, 24)
        Me.Acciones.Controls.Add(Me.btnBorraA)
        Me.GridA.SetBounds(6, 36, 1120, 330)
        Me.GridA.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Me.Acciones.Controls.Add(Me.GridA)
        Me.Resultados.AutoScroll = True
        Me.cboResultados.SetBounds(6, 6, 250, 20)
        Me.Resultados.Controls.Add(Me.cboResultados)
        Me.btnResultados.SetBounds(260, 6, 30, 24)
        Me.Resultados.Controls.Add(Me.btnResultados)
        Me.btnOtroResultado.SetBounds(294, 6, 80, 24)
        Me.Resultados.Controls.Add(Me.btnOtroResultado)
        Me.btnGrabarRe.SetBounds(378, 6, 80, 24)
        Me.Resultados.Controls.Add(Me.btnGrabarRe)
        Me.btnVerR.SetBounds(462, 6, 80, 24)
        Me.Resultados.Controls.Add(Me.btnVerR)
        Me.btnBorrarR.SetBounds(546, 6, 80, 24)
        Me.Resultados.Controls.Add(Me.btnBorrarR)
        Me.GridR.SetBounds(6, 36, 1120, 330)
        Me.GridR.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Me.Resultados.Controls.Add(Me.GridR)
        Me.Oportunidades.AutoScroll = True
        Me.cboArticulo.SetBounds(6, 6, 250, 20)
        Me.Oportunidades.Controls.Add(Me.cboArticulo)
        Me.btnOportunidades.SetBounds(260, 6, 30, 24)
        Me.Oportunidades.Controls.Add(Me.btnOportunidades)
        Me.PrecioArticulo.SetBounds(294, 6, 70, 20)
        Me.Oportunidades.Controls.Add(Me.PrecioArticulo)
        Me.chkPorcien.AutoSize = True : Me.chkPorcien.Location = New Point(368, 9)
        Me.Oportunidades.Controls.Add(Me.chkPorcien)
        Me.btnGrabarArt.SetBounds(403, 6, 80, 24)
        Me.Oportunidades.Controls.Add(Me.btnGrabarArt)
        Me.btnOtroArticulo.SetBounds(487, 6, 80, 24)
        Me.Oportunidades.Controls.Add(Me.btnOtroArticulo)
        Me.btnVerArt.SetBounds(571, 6, 80, 24)
        Me.Oportunidades.Controls.Add(Me.btnVerArt)
        Me.btnBorrarArt.SetBounds(655, 6, 80, 24)
        Me.Oportunidades.Controls.Add(Me.btnBorrarArt)
        Me.Label3.AutoSize = True : Me.Label3.Location = New Point(6, 39)
        Me.Oportunidades.Controls.Add(Me.Label3)
        Me.numComOV.SetBounds(121, 36, 60, 20)
        Me.Oportunidades.Controls.Add(Me.numComOV)
        Me.Label6.AutoSize = True : Me.Label6.Location = New Point(185, 39)
        Me.Oportunidades.Controls.Add(Me.Label6)
        Me.numComOL.SetBounds(293, 36, 60, 20)
        Me.Oportunidades.Controls.Add(Me.numComOL)
        Me.Label9.AutoSize = True : Me.Label9.Location = New Point(357, 39)
        Me.Oportunidades.Controls.Add(Me.Label9)
        Me.numComSV.SetBounds(472, 36, 60, 20)
        Me.Oportunidades.Controls.Add(Me.numComSV)
        Me.Label33.AutoSize = True : Me.Label33.Location = New Point(536, 39)
        Me.Oportunidades.Controls.Add(Me.Label33)
        Me.numComSL.SetBounds(644, 36, 60, 20)
        Me.Oportunidades.Controls.Add(Me.numComSL)
        Me.GridO.SetBounds(6, 66, 1120, 330)
        Me.GridO.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Me.Oportunidades.Controls.Add(Me.GridO)
        Me.Operadores.AutoScroll = True
        Me.cboOpe.SetBounds(6, 6, 250, 20)
        Me.Operadores.Controls.Add(Me.cboOpe)
        Me.btnOpe.SetBounds(260, 6, 30, 24)
        Me.Operadores.Controls.Add(Me.btnOpe)
        Me.cboPerfiles.SetBounds(294, 6, 170, 20)
        Me.Operadores.Controls.Add(Me.cboPerfiles)
        Me.btnGrabarOpe.SetBounds(468, 6, 80, 24)
        Me.Operadores.Controls.Add(Me.btnGrabarOpe)
        Me.btnVerOpe.SetBounds(552, 6, 80, 24)
        Me.Operadores.Controls.Add(Me.btnVerOpe)
        Me.btnBorrarOpe.SetBounds(636, 6, 80, 24)
        Me.Operadores.Controls.Add(Me.btnBorrarOpe)
        Me.GridOpe.SetBounds(6, 36, 1120, 330)
        Me.GridOpe.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Me.Operadores.Controls.Add(Me.GridOpe)
        Me.FpCampana.AutoScroll = True
        Me.cboFpC.SetBounds(6, 6, 250, 20)
        Me.FpCampana.Controls.Add(Me.cboFpC)
        Me.btnFPC.SetBounds(260, 6, 30, 24)
        Me.FpCampana.Controls.Add(Me.btnFPC)
        Me.btnOtraFP.SetBounds(294, 6, 80, 24)
        Me.FpCampana.Controls.Add(Me.btnOtraFP)
        Me.btnVerFP.SetBounds(378, 6, 80, 24)
        Me.FpCampana.Controls.Add(Me.btnVerFP)
        Me.btnBorrarFP.SetBounds(462, 6, 80, 24)
        Me.FpCampana.Controls.Add(Me.btnBorrarFP)
        Me.GridFP.SetBounds(6, 36, 1120, 330)
        Me.GridFP.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Me.FpCampana.Controls.Add(Me.GridFP)
        Me.Cuestionarios.AutoScroll = True
        Me.cboCuestionario.SetBounds(6, 6, 250, 20)
        Me.Cuestionarios.Controls.Add(Me.cboCuestionario)
        Me.btnCuestionarios.SetBounds(260, 6, 30, 24)
        Me.Cuestionarios.Controls.Add(Me.btnCuestionarios)
        Me.btnOtroCue.SetBounds(294, 6, 80, 24)
        Me.Cuestionarios.Controls.Add(Me.btnOtroCue)
        Me.btnVerC.SetBounds(378, 6, 80, 24)
        Me.Cuestionarios.Controls.Add(Me.btnVerC)
        Me.btnBorrarCue.SetBounds(462, 6, 80, 24)
        Me.Cuestionarios.Controls.Add(Me.btnBorrarCue)
        Me.GridCue.SetBounds(6, 36, 1120, 330)
        Me.GridCue.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Me.Cuestionarios.Controls.Add(Me.GridCue)
        Me.Duplicar.AutoScroll = True
        Me.Label34.AutoSize = True : Me.Label34.Location = New Point(6, 21)
        Me.GroupBox4.Controls.Add(Me.Label34)
        Me.txtNuevaCampana.SetBounds(58, 18, 120, 20)
        Me.GroupBox4.Controls.Add(Me.txtNuevaCampana)
        Me.GroupBox4.SetBounds(6, 6, 188, 44)
        Me.Duplicar.Controls.Add(Me.GroupBox4)
        Me.txtNuevoNombre.SetBounds(6, 18, 250, 20)
        Me.GroupBox5.Controls.Add(Me.txtNuevoNombre)
        Me.GroupBox5.SetBounds(200, 6, 266, 44)
        Me.Duplicar.Controls.Add(Me.GroupBox5)
        Me.btnCrear.SetBounds(6, 18, 100, 24)
        Me.GroupBox3.Controls.Add(Me.btnCrear)
        Me.GroupBox3.SetBounds(472, 6, 116, 44)
        Me.Duplicar.Controls.Add(Me.GroupBox3)
        Me.pesCerrarCampana.AutoScroll = True
        Me.cboCampanaO.SetBounds(6, 18, 200, 20)
        Me.GroupBox15.Controls.Add(Me.cboCampanaO)
        Me.cboListaO.SetBounds(6, 48, 200, 20)
        Me.GroupBox15.Controls.Add(Me.cboListaO)
        Me.cboOperadorO.SetBounds(6, 78, 200, 20)
        Me.GroupBox15.Controls.Add(Me.cboOperadorO)
        Me.GroupBox15.SetBounds(6, 6, 216, 104)
        Me.pesCerrarCampana.Controls.Add(Me.GroupBox15)
        Me.chkAccionesLista.AutoSize = True : Me.chkAccionesLista.Location = New Point(6, 21)
        Me.GroupBox16.Controls.Add(Me.chkAccionesLista)
        Me.cboCampanaE.SetBounds(6, 48, 200, 20)
        Me.GroupBox16.Controls.Add(Me.cboCampanaE)
        Me.CboListaE.SetBounds(6, 78, 200, 20)
        Me.GroupBox16.Controls.Add(Me.CboListaE)
        Me.cboOperadorE.SetBounds(6, 108, 200, 20)
        Me.GroupBox16.Controls.Add(Me.cboOperadorE)
        Me.GroupBox16.SetBounds(228, 6, 216, 134)
        Me.pesCerrarCampana.Controls.Add(Me.GroupBox16)
        Me.opcPendientes.AutoSize = True : Me.opcPendientes.Location = New Point(6, 21)
        Me.GroupBox13.Controls.Add(Me.opcPendientes)
        Me.opcVencidas.AutoSize = True : Me.opcVencidas.Location = New Point(6, 51)
        Me.GroupBox13.Controls.Add(Me.opcVencidas)
        Me.OpcTodas.AutoSize = True : Me.OpcTodas.Location = New Point(6, 81)
        Me.GroupBox13.Controls.Add(Me.OpcTodas)
        Me.GroupBox13.SetBounds(6, 144, 110, 104)
        Me.pesCerrarCampana.Controls.Add(Me.GroupBox13)
        Me.FDesde.SetBounds(6, 18, 140, 20)
        Me.GroupBox11.Controls.Add(Me.FDesde)
        Me.GroupBox11.SetBounds(122, 144, 156, 44)
        Me.pesCerrarCampana.Controls.Add(Me.GroupBox11)
        Me.fHasta.SetBounds(6, 18, 140, 20)
        Me.GroupBox12.Controls.Add(Me.fHasta)
        Me.GroupBox12.SetBounds(284, 144, 156, 44)
        Me.pesCerrarCampana.Controls.Add(Me.GroupBox12)
        Me.btnBorrarAcciones.SetBounds(6, 18, 130, 24)
        Me.GroupBox9.Controls.Add(Me.btnBorrarAcciones)
        Me.btnQuitarSelecciones.SetBounds(6, 48, 130, 24)
        Me.GroupBox9.Controls.Add(Me.btnQuitarSelecciones)
        Me.GroupBox9.SetBounds(446, 144, 146, 74)
        Me.pesCerrarCampana.Controls.Add(Me.GroupBox9)
        Me.pesLimpiar.AutoScroll = True
        Me.chkBorrarAcFueraC.AutoSize = True : Me.chkBorrarAcFueraC.Location = New Point(6, 21)
        Me.GroupBox7.Controls.Add(Me.chkBorrarAcFueraC)
        Me.btnCerrarCampana.SetBounds(6, 48, 120, 24)
        Me.GroupBox7.Controls.Add(Me.btnCerrarCampana)
        Me.btnActivar.SetBounds(130, 48, 80, 24)
        Me.GroupBox7.Controls.Add(Me.btnActivar)
        Me.GroupBox7.SetBounds(6, 6, 334, 74)
        Me.pesLimpiar.Controls.Add(Me.GroupBox7)
        Me.Pestanas.TabPages.AddRange(New TabPage() {Me.Planificacion, Me.Empresa, Me.Listas, Me.Acciones, Me.Resultados, Me.Oportunidades, Me.Operadores, Me.FpCampana, Me.Cuestionarios, Me.Duplicar, Me.pesCerrarCampana, Me.pesLimpiar})
        Me.Controls.Add(Me.Pestanas)
        Me.Controls.Add(Me.GridC)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox1)
        Me.ClientSize = New Size(1164, 720)
        Me.Text = "Campañas"
        Me.Name = "frmCampanas"
        Me.ResumeLayout(False)
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub
End Class

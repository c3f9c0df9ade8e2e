Partial Class frmEditorPedidos2
    Inherits System.Windows.Forms.Form

    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents numImporte As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grid As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNotaPedido As System.Windows.Forms.TextBox
    Friend WithEvents txtRefVenta As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblCtaSI As System.Windows.Forms.Label
    Friend WithEvents lblCtaNO As System.Windows.Forms.Label
    Friend WithEvents txtIBAN6 As System.Windows.Forms.TextBox
    Friend WithEvents txtIBAN5 As System.Windows.Forms.TextBox
    Friend WithEvents txtIBAN1 As System.Windows.Forms.TextBox
    Friend WithEvents txtIBAN4 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtIBAN3 As System.Windows.Forms.TextBox
    Friend WithEvents txtIBAN2 As System.Windows.Forms.TextBox
    Friend WithEvents cboMayor As System.Windows.Forms.ComboBox
    Friend WithEvents txtMayor As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtfiltroMayor As System.Windows.Forms.TextBox
    Friend WithEvents cboFP As System.Windows.Forms.ComboBox
    Friend WithEvents lblNOT As System.Windows.Forms.Label
    Friend WithEvents lblOKT As System.Windows.Forms.Label
    Friend WithEvents txtCCV As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtTarjeta As System.Windows.Forms.TextBox
    Friend WithEvents txtValidez As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents BaseIVA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pREC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalconIVA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents gridIVA As System.Windows.Forms.DataGridView
    Friend WithEvents gridP As System.Windows.Forms.DataGridView
    Friend WithEvents txtBuscarPed As System.Windows.Forms.TextBox
    Friend WithEvents btnBuscarPed As System.Windows.Forms.Button
    Friend WithEvents txtNumero As System.Windows.Forms.TextBox
    Friend WithEvents btnGrabar As System.Windows.Forms.Button
    Friend WithEvents txtSr As System.Windows.Forms.TextBox
    Friend WithEvents Fecha As System.Windows.Forms.MaskedTextBox
    Friend WithEvents btnBorrarPedido As System.Windows.Forms.Button
    Friend WithEvents FechaB As System.Windows.Forms.DateTimePicker
    Friend WithEvents Ayuda As System.Windows.Forms.StatusStrip
    Friend WithEvents lblAyuda As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents pgrPie As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents btnEmail As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer() : Me.Ayuda = New System.Windows.Forms.StatusStrip() : Me.lblAyuda = New System.Windows.Forms.ToolStripStatusLabel() : Me.pgrPie = New System.Windows.Forms.ToolStripProgressBar()
        Me.gridP = New System.Windows.Forms.DataGridView() : Me.Panel2 = New System.Windows.Forms.Panel() : Me.FechaB = New System.Windows.Forms.DateTimePicker() : Me.txtBuscarPed = New System.Windows.Forms.TextBox()
        Me.btnBuscarPed = New System.Windows.Forms.Button() : Me.btnSelTodo = New System.Windows.Forms.Button() : Me.btnAnulSel = New System.Windows.Forms.Button() : Me.btnFijarColumnasG1 = New System.Windows.Forms.Button()
        Me.btnEnviarPedido = New System.Windows.Forms.Button() : Me.btnSalir = New System.Windows.Forms.Button() : Me.Paneli = New System.Windows.Forms.Panel() : Me.grid = New System.Windows.Forms.DataGridView()
        Me.Panel3 = New System.Windows.Forms.Panel() : Me.Label10 = New System.Windows.Forms.Label() : Me.lblCantP = New System.Windows.Forms.Label() : Me.Label9 = New System.Windows.Forms.Label()
        Me.lblBonfT = New System.Windows.Forms.Label() : Me.Label19 = New System.Windows.Forms.Label() : Me.lblCTotalP = New System.Windows.Forms.Label() : Me.lblDesPie = New System.Windows.Forms.Label()
        Me.btnSalvarConf = New System.Windows.Forms.Button() : Me.tbl = New System.Windows.Forms.TableLayoutPanel() : Me.txtCodigo = New System.Windows.Forms.TextBox() : Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.lblCantidad = New System.Windows.Forms.Label() : Me.lblCBonif = New System.Windows.Forms.Label() : Me.lblCTotal = New System.Windows.Forms.Label() : Me.panelGrabar = New System.Windows.Forms.Panel()
        Me.btnGrabar = New System.Windows.Forms.Button() : Me.btmModificar = New System.Windows.Forms.Button() : Me.btnBorrarPedido = New System.Windows.Forms.Button() : Me.btnImprimir = New System.Windows.Forms.Button()
        Me.btnPDF = New System.Windows.Forms.Button() : Me.btnExcell = New System.Windows.Forms.Button() : Me.btnEmail = New System.Windows.Forms.Button() : Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox() : Me.Fecha = New System.Windows.Forms.MaskedTextBox() : Me.chkFecha = New System.Windows.Forms.CheckBox() : Me.txtSr = New System.Windows.Forms.TextBox()
        Me.txtNumero = New System.Windows.Forms.TextBox() : Me.lblID = New System.Windows.Forms.Label() : Me.txtRefERP = New System.Windows.Forms.TextBox() : Me.btnCliente = New System.Windows.Forms.Button()
        Me.lblCodigo = New System.Windows.Forms.Label() : Me.lblAlias = New System.Windows.Forms.Label() : Me.lblNombre = New System.Windows.Forms.Label() : Me.lblDireccion = New System.Windows.Forms.Label()
        Me.lblCP = New System.Windows.Forms.Label() : Me.lblPoblacion = New System.Windows.Forms.Label() : Me.lblProvincia = New System.Windows.Forms.Label() : Me.lblEmail = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel() : Me.GroupBox1 = New System.Windows.Forms.GroupBox() : Me.cboFP = New System.Windows.Forms.ComboBox() : Me.tabFP = New System.Windows.Forms.TabControl()
        Me.tabFPCTA = New System.Windows.Forms.TabPage() : Me.tabFPTAR = New System.Windows.Forms.TabPage() : Me.tabFPMAY = New System.Windows.Forms.TabPage() : Me.Label16 = New System.Windows.Forms.Label()
        Me.txtIBAN1 = New System.Windows.Forms.TextBox() : Me.txtIBAN2 = New System.Windows.Forms.TextBox() : Me.txtIBAN3 = New System.Windows.Forms.TextBox() : Me.txtIBAN4 = New System.Windows.Forms.TextBox()
        Me.txtIBAN5 = New System.Windows.Forms.TextBox() : Me.txtIBAN6 = New System.Windows.Forms.TextBox() : Me.lblCtaSI = New System.Windows.Forms.Label() : Me.lblCtaNO = New System.Windows.Forms.Label()
        Me.btnLeerCta = New System.Windows.Forms.Button() : Me.Label3 = New System.Windows.Forms.Label() : Me.txtTarjeta = New System.Windows.Forms.TextBox() : Me.Label18 = New System.Windows.Forms.Label()
        Me.txtValidez = New System.Windows.Forms.MaskedTextBox() : Me.txtCCV = New System.Windows.Forms.TextBox() : Me.lblOKT = New System.Windows.Forms.Label() : Me.lblNOT = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label() : Me.txtAutorizacion = New System.Windows.Forms.TextBox() : Me.Label17 = New System.Windows.Forms.Label() : Me.txtfiltroMayor = New System.Windows.Forms.TextBox()
        Me.cboMayor = New System.Windows.Forms.ComboBox() : Me.txtMayor = New System.Windows.Forms.TextBox() : Me.GroupBox2 = New System.Windows.Forms.GroupBox() : Me.gridIVA = New System.Windows.Forms.DataGridView()
        Me.numImporte = New System.Windows.Forms.MaskedTextBox() : Me.Button1 = New System.Windows.Forms.Button() : Me.GroupBox5 = New System.Windows.Forms.GroupBox() : Me.FechaEnvio = New System.Windows.Forms.DateTimePicker()
        Me.lblAlternativa = New System.Windows.Forms.Label() : Me.cboRutas = New System.Windows.Forms.ComboBox() : Me.GroupBox6 = New System.Windows.Forms.GroupBox() : Me.txtPortes = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox() : Me.txtRefVenta = New System.Windows.Forms.TextBox() : Me.GroupBox4 = New System.Windows.Forms.GroupBox() : Me.txtNotaPedido = New System.Windows.Forms.TextBox()
        Me.BaseIVA = New System.Windows.Forms.DataGridViewTextBoxColumn() : Me.pREC = New System.Windows.Forms.DataGridViewTextBoxColumn() : Me.TotalconIVA = New System.Windows.Forms.DataGridViewTextBoxColumn() : Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SplitContainer1.Name = "SplitContainer1" : Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill : Me.SplitContainer1.Size = New System.Drawing.Size(1280, 756) : Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1 : Me.Controls.Add(Me.SplitContainer1)
        Me.Ayuda.Name = "Ayuda" : Me.Ayuda.Dock = System.Windows.Forms.DockStyle.Bottom : Me.Controls.Add(Me.Ayuda)
        Me.lblAyuda.Name = "lblAyuda" : Me.lblAyuda.Text = ""
        Me.pgrPie.Name = "pgrPie" : Me.pgrPie.Visible = False
        Me.gridP.Name = "gridP" : Me.gridP.Dock = System.Windows.Forms.DockStyle.Fill : Me.gridP.AllowUserToAddRows = False : Me.gridP.AllowUserToDeleteRows = False : Me.gridP.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect : Me.gridP.RowHeadersWidth = 24 : Me.gridP.ReadOnly = True : Me.SplitContainer1.Panel1.Controls.Add(Me.gridP)
        Me.Panel2.Name = "Panel2" : Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top : Me.Panel2.Size = New System.Drawing.Size(420, 104) : Me.SplitContainer1.Panel1.Controls.Add(Me.Panel2)
        Me.FechaB.Name = "FechaB" : Me.FechaB.Location = New System.Drawing.Point(5, 8) : Me.FechaB.Size = New System.Drawing.Size(130, 22) : Me.FechaB.ShowCheckBox = True : Me.FechaB.Format = System.Windows.Forms.DateTimePickerFormat.Short : Me.Panel2.Controls.Add(Me.FechaB)
        Me.txtBuscarPed.Name = "txtBuscarPed" : Me.txtBuscarPed.Location = New System.Drawing.Point(140, 8) : Me.txtBuscarPed.Size = New System.Drawing.Size(180, 22) : Me.Panel2.Controls.Add(Me.txtBuscarPed)
        Me.btnBuscarPed.Name = "btnBuscarPed" : Me.btnBuscarPed.Location = New System.Drawing.Point(325, 5) : Me.btnBuscarPed.Size = New System.Drawing.Size(85, 28) : Me.btnBuscarPed.Text = "Buscar" : Me.btnBuscarPed.UseVisualStyleBackColor = True : Me.Panel2.Controls.Add(Me.btnBuscarPed)
        Me.btnSelTodo.Name = "btnSelTodo" : Me.btnSelTodo.Location = New System.Drawing.Point(5, 38) : Me.btnSelTodo.Size = New System.Drawing.Size(80, 28) : Me.btnSelTodo.Text = "Todos" : Me.btnSelTodo.UseVisualStyleBackColor = True : Me.Panel2.Controls.Add(Me.btnSelTodo)
        Me.btnAnulSel.Name = "btnAnulSel" : Me.btnAnulSel.Location = New System.Drawing.Point(90, 38) : Me.btnAnulSel.Size = New System.Drawing.Size(80, 28) : Me.btnAnulSel.Text = "Ninguno" : Me.btnAnulSel.UseVisualStyleBackColor = True : Me.Panel2.Controls.Add(Me.btnAnulSel)
        Me.btnFijarColumnasG1.Name = "btnFijarColumnasG1" : Me.btnFijarColumnasG1.Location = New System.Drawing.Point(175, 38) : Me.btnFijarColumnasG1.Size = New System.Drawing.Size(130, 28) : Me.btnFijarColumnasG1.Text = "Guardar columnas" : Me.btnFijarColumnasG1.UseVisualStyleBackColor = True : Me.Panel2.Controls.Add(Me.btnFijarColumnasG1)
        Me.btnEnviarPedido.Name = "btnEnviarPedido" : Me.btnEnviarPedido.Location = New System.Drawing.Point(5, 70) : Me.btnEnviarPedido.Size = New System.Drawing.Size(140, 28) : Me.btnEnviarPedido.Text = "Enviar al ERP" : Me.btnEnviarPedido.UseVisualStyleBackColor = True : Me.Panel2.Controls.Add(Me.btnEnviarPedido)
        Me.btnSalir.Name = "btnSalir" : Me.btnSalir.Location = New System.Drawing.Point(325, 70) : Me.btnSalir.Size = New System.Drawing.Size(85, 28) : Me.btnSalir.Text = "Salir" : Me.btnSalir.UseVisualStyleBackColor = True : Me.Panel2.Controls.Add(Me.btnSalir)
        Me.Paneli.Name = "Paneli" : Me.Paneli.Dock = System.Windows.Forms.DockStyle.Fill : Me.Paneli.Visible = False : Me.SplitContainer1.Panel2.Controls.Add(Me.Paneli)
        Me.grid.Name = "grid" : Me.grid.Dock = System.Windows.Forms.DockStyle.Fill : Me.grid.AllowUserToAddRows = False : Me.grid.AllowUserToDeleteRows = False : Me.grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect : Me.grid.RowHeadersWidth = 24 : Me.Paneli.Controls.Add(Me.grid)
        Me.Panel3.Name = "Panel3" : Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom : Me.Panel3.Size = New System.Drawing.Size(800, 30) : Me.Paneli.Controls.Add(Me.Panel3)
        Me.Label10.Name = "Label10" : Me.Label10.Location = New System.Drawing.Point(5, 7) : Me.Label10.AutoSize = True : Me.Label10.Text = "C Venta" : Me.Panel3.Controls.Add(Me.Label10)
        Me.lblCantP.Name = "lblCantP" : Me.lblCantP.Location = New System.Drawing.Point(70, 7) : Me.lblCantP.AutoSize = True : Me.lblCantP.Text = "" : Me.Panel3.Controls.Add(Me.lblCantP)
        Me.Label9.Name = "Label9" : Me.Label9.Location = New System.Drawing.Point(165, 7) : Me.Label9.AutoSize = True : Me.Label9.Text = "C Bonif" : Me.Panel3.Controls.Add(Me.Label9)
        Me.lblBonfT.Name = "lblBonfT" : Me.lblBonfT.Location = New System.Drawing.Point(230, 7) : Me.lblBonfT.AutoSize = True : Me.lblBonfT.Text = "" : Me.Panel3.Controls.Add(Me.lblBonfT)
        Me.Label19.Name = "Label19" : Me.Label19.Location = New System.Drawing.Point(325, 7) : Me.Label19.AutoSize = True : Me.Label19.Text = "C Total" : Me.Panel3.Controls.Add(Me.Label19)
        Me.lblCTotalP.Name = "lblCTotalP" : Me.lblCTotalP.Location = New System.Drawing.Point(390, 7) : Me.lblCTotalP.AutoSize = True : Me.lblCTotalP.Text = "" : Me.Panel3.Controls.Add(Me.lblCTotalP)
        Me.lblDesPie.Name = "lblDesPie" : Me.lblDesPie.Location = New System.Drawing.Point(490, 7) : Me.lblDesPie.AutoSize = True : Me.lblDesPie.Text = "" : Me.Panel3.Controls.Add(Me.lblDesPie)
        Me.btnSalvarConf.Name = "btnSalvarConf" : Me.btnSalvarConf.Location = New System.Drawing.Point(560, 1) : Me.btnSalvarConf.Size = New System.Drawing.Size(130, 28) : Me.btnSalvarConf.Text = "Guardar columnas" : Me.btnSalvarConf.UseVisualStyleBackColor = True : Me.Panel3.Controls.Add(Me.btnSalvarConf)
        Me.tbl.Name = "tbl" : Me.tbl.Dock = System.Windows.Forms.DockStyle.Top : Me.tbl.Size = New System.Drawing.Size(800, 28) : Me.tbl.ColumnCount = 5 : Me.tbl.RowCount = 1 : Me.SplitContainer1.Panel2.Controls.Add(Me.tbl)
        Me.txtCodigo.Name = "txtCodigo" : Me.txtCodigo.Size = New System.Drawing.Size(110, 22) : Me.tbl.Controls.Add(Me.txtCodigo)
        Me.txtDescripcion.Name = "txtDescripcion" : Me.txtDescripcion.Size = New System.Drawing.Size(260, 22) : Me.tbl.Controls.Add(Me.txtDescripcion)
        Me.lblCantidad.Name = "lblCantidad" : Me.lblCantidad.AutoSize = True : Me.lblCantidad.Text = "Cantidad" : Me.tbl.Controls.Add(Me.lblCantidad)
        Me.lblCBonif.Name = "lblCBonif" : Me.lblCBonif.AutoSize = True : Me.lblCBonif.Text = "C Bonif" : Me.tbl.Controls.Add(Me.lblCBonif)
        Me.lblCTotal.Name = "lblCTotal" : Me.lblCTotal.AutoSize = True : Me.lblCTotal.Text = "C Total" : Me.tbl.Controls.Add(Me.lblCTotal)
        Me.panelGrabar.Name = "panelGrabar" : Me.panelGrabar.Dock = System.Windows.Forms.DockStyle.Top : Me.panelGrabar.Size = New System.Drawing.Size(800, 36) : Me.panelGrabar.Visible = False : Me.SplitContainer1.Panel2.Controls.Add(Me.panelGrabar)
        Me.btnGrabar.Name = "btnGrabar" : Me.btnGrabar.Location = New System.Drawing.Point(5, 4) : Me.btnGrabar.Size = New System.Drawing.Size(95, 28) : Me.btnGrabar.Text = "Grabar" : Me.btnGrabar.UseVisualStyleBackColor = True : Me.panelGrabar.Controls.Add(Me.btnGrabar)
        Me.btmModificar.Name = "btmModificar" : Me.btmModificar.Location = New System.Drawing.Point(105, 4) : Me.btmModificar.Size = New System.Drawing.Size(95, 28) : Me.btmModificar.Text = "Modificar" : Me.btmModificar.UseVisualStyleBackColor = True : Me.panelGrabar.Controls.Add(Me.btmModificar)
        Me.btnBorrarPedido.Name = "btnBorrarPedido" : Me.btnBorrarPedido.Location = New System.Drawing.Point(205, 4) : Me.btnBorrarPedido.Size = New System.Drawing.Size(95, 28) : Me.btnBorrarPedido.Text = "Borrar" : Me.btnBorrarPedido.UseVisualStyleBackColor = True : Me.panelGrabar.Controls.Add(Me.btnBorrarPedido)
        Me.btnImprimir.Name = "btnImprimir" : Me.btnImprimir.Location = New System.Drawing.Point(305, 4) : Me.btnImprimir.Size = New System.Drawing.Size(95, 28) : Me.btnImprimir.Text = "Imprimir" : Me.btnImprimir.UseVisualStyleBackColor = True : Me.panelGrabar.Controls.Add(Me.btnImprimir)
        Me.btnPDF.Name = "btnPDF" : Me.btnPDF.Location = New System.Drawing.Point(405, 4) : Me.btnPDF.Size = New System.Drawing.Size(95, 28) : Me.btnPDF.Text = "PDF" : Me.btnPDF.UseVisualStyleBackColor = True : Me.panelGrabar.Controls.Add(Me.btnPDF)
        Me.btnExcell.Name = "btnExcell" : Me.btnExcell.Location = New System.Drawing.Point(505, 4) : Me.btnExcell.Size = New System.Drawing.Size(95, 28) : Me.btnExcell.Text = "Excel" : Me.btnExcell.UseVisualStyleBackColor = True : Me.panelGrabar.Controls.Add(Me.btnExcell)
        Me.btnEmail.Name = "btnEmail" : Me.btnEmail.Location = New System.Drawing.Point(605, 4) : Me.btnEmail.Size = New System.Drawing.Size(95, 28) : Me.btnEmail.Text = "Email" : Me.btnEmail.UseVisualStyleBackColor = True : Me.panelGrabar.Controls.Add(Me.btnEmail)
        Me.Panel1.Name = "Panel1" : Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top : Me.Panel1.Size = New System.Drawing.Size(800, 122) : Me.SplitContainer1.Panel2.Controls.Add(Me.Panel1)
        Me.GroupBox7.Name = "GroupBox7" : Me.GroupBox7.Location = New System.Drawing.Point(3, 3) : Me.GroupBox7.Size = New System.Drawing.Size(330, 114) : Me.GroupBox7.Text = "Pedido (fecha, serie, nº, ref. ERP)" : Me.Panel1.Controls.Add(Me.GroupBox7)
        Me.Fecha.Name = "Fecha" : Me.Fecha.Location = New System.Drawing.Point(10, 22) : Me.Fecha.Size = New System.Drawing.Size(90, 22) : Me.Fecha.Mask = "00/00/0000" : Me.GroupBox7.Controls.Add(Me.Fecha)
        Me.chkFecha.Name = "chkFecha" : Me.chkFecha.Location = New System.Drawing.Point(108, 24) : Me.chkFecha.AutoSize = True : Me.chkFecha.Text = "Filtrar fecha" : Me.GroupBox7.Controls.Add(Me.chkFecha)
        Me.txtSr.Name = "txtSr" : Me.txtSr.Location = New System.Drawing.Point(10, 52) : Me.txtSr.Size = New System.Drawing.Size(80, 22) : Me.GroupBox7.Controls.Add(Me.txtSr)
        Me.txtNumero.Name = "txtNumero" : Me.txtNumero.Location = New System.Drawing.Point(95, 52) : Me.txtNumero.Size = New System.Drawing.Size(90, 22) : Me.GroupBox7.Controls.Add(Me.txtNumero)
        Me.lblID.Name = "lblID" : Me.lblID.Location = New System.Drawing.Point(195, 55) : Me.lblID.AutoSize = True : Me.lblID.Text = "" : Me.GroupBox7.Controls.Add(Me.lblID)
        Me.txtRefERP.Name = "txtRefERP" : Me.txtRefERP.Location = New System.Drawing.Point(10, 82) : Me.txtRefERP.Size = New System.Drawing.Size(175, 22) : Me.txtRefERP.ReadOnly = True : Me.GroupBox7.Controls.Add(Me.txtRefERP)
        Me.btnCliente.Name = "btnCliente" : Me.btnCliente.Location = New System.Drawing.Point(340, 6) : Me.btnCliente.Size = New System.Drawing.Size(100, 28) : Me.btnCliente.Text = "Cliente" : Me.btnCliente.UseVisualStyleBackColor = True : Me.Panel1.Controls.Add(Me.btnCliente)
        Me.lblCodigo.Name = "lblCodigo" : Me.lblCodigo.Location = New System.Drawing.Point(448, 12) : Me.lblCodigo.AutoSize = True : Me.lblCodigo.Text = "" : Me.Panel1.Controls.Add(Me.lblCodigo)
        Me.lblAlias.Name = "lblAlias" : Me.lblAlias.Location = New System.Drawing.Point(560, 12) : Me.lblAlias.AutoSize = True : Me.lblAlias.Text = "" : Me.Panel1.Controls.Add(Me.lblAlias)
        Me.lblNombre.Name = "lblNombre" : Me.lblNombre.Location = New System.Drawing.Point(340, 40) : Me.lblNombre.AutoSize = True : Me.lblNombre.Text = "" : Me.Panel1.Controls.Add(Me.lblNombre)
        Me.lblDireccion.Name = "lblDireccion" : Me.lblDireccion.Location = New System.Drawing.Point(340, 60) : Me.lblDireccion.AutoSize = True : Me.lblDireccion.Text = "" : Me.Panel1.Controls.Add(Me.lblDireccion)
        Me.lblCP.Name = "lblCP" : Me.lblCP.Location = New System.Drawing.Point(340, 80) : Me.lblCP.AutoSize = True : Me.lblCP.Text = "" : Me.Panel1.Controls.Add(Me.lblCP)
        Me.lblPoblacion.Name = "lblPoblacion" : Me.lblPoblacion.Location = New System.Drawing.Point(400, 80) : Me.lblPoblacion.AutoSize = True : Me.lblPoblacion.Text = "" : Me.Panel1.Controls.Add(Me.lblPoblacion)
        Me.lblProvincia.Name = "lblProvincia" : Me.lblProvincia.Location = New System.Drawing.Point(620, 80) : Me.lblProvincia.AutoSize = True : Me.lblProvincia.Text = "" : Me.Panel1.Controls.Add(Me.lblProvincia)
        Me.lblEmail.Name = "lblEmail" : Me.lblEmail.Location = New System.Drawing.Point(340, 100) : Me.lblEmail.AutoSize = True : Me.lblEmail.Text = "" : Me.Panel1.Controls.Add(Me.lblEmail)
        Me.Panel4.Name = "Panel4" : Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom : Me.Panel4.Size = New System.Drawing.Size(800, 242) : Me.Panel4.AutoScroll = True : Me.SplitContainer1.Panel2.Controls.Add(Me.Panel4)
        Me.GroupBox1.Name = "GroupBox1" : Me.GroupBox1.Location = New System.Drawing.Point(3, 3) : Me.GroupBox1.Size = New System.Drawing.Size(420, 234) : Me.GroupBox1.Text = "Forma de pago" : Me.Panel4.Controls.Add(Me.GroupBox1)
        Me.cboFP.Name = "cboFP" : Me.cboFP.Location = New System.Drawing.Point(10, 20) : Me.cboFP.Size = New System.Drawing.Size(250, 22) : Me.cboFP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList : Me.GroupBox1.Controls.Add(Me.cboFP)
        Me.tabFP.Name = "tabFP" : Me.tabFP.Location = New System.Drawing.Point(10, 50) : Me.tabFP.Size = New System.Drawing.Size(400, 175) : Me.GroupBox1.Controls.Add(Me.tabFP)
        Me.tabFPCTA.Name = "tabFPCTA" : Me.tabFPCTA.Text = "Cuenta" : Me.tabFP.Controls.Add(Me.tabFPCTA)
        Me.tabFPTAR.Name = "tabFPTAR" : Me.tabFPTAR.Text = "Tarjeta" : Me.tabFP.Controls.Add(Me.tabFPTAR)
        Me.tabFPMAY.Name = "tabFPMAY" : Me.tabFPMAY.Text = "Mayorista" : Me.tabFP.Controls.Add(Me.tabFPMAY)
        Me.Label16.Name = "Label16" : Me.Label16.Location = New System.Drawing.Point(5, 12) : Me.Label16.AutoSize = True : Me.Label16.Text = "IBAN" : Me.tabFPCTA.Controls.Add(Me.Label16)
        Me.txtIBAN1.Name = "txtIBAN1" : Me.txtIBAN1.Location = New System.Drawing.Point(42, 10) : Me.txtIBAN1.Size = New System.Drawing.Size(52, 22) : Me.tabFPCTA.Controls.Add(Me.txtIBAN1)
        Me.txtIBAN2.Name = "txtIBAN2" : Me.txtIBAN2.Location = New System.Drawing.Point(98, 10) : Me.txtIBAN2.Size = New System.Drawing.Size(52, 22) : Me.tabFPCTA.Controls.Add(Me.txtIBAN2)
        Me.txtIBAN3.Name = "txtIBAN3" : Me.txtIBAN3.Location = New System.Drawing.Point(154, 10) : Me.txtIBAN3.Size = New System.Drawing.Size(52, 22) : Me.tabFPCTA.Controls.Add(Me.txtIBAN3)
        Me.txtIBAN4.Name = "txtIBAN4" : Me.txtIBAN4.Location = New System.Drawing.Point(210, 10) : Me.txtIBAN4.Size = New System.Drawing.Size(52, 22) : Me.tabFPCTA.Controls.Add(Me.txtIBAN4)
        Me.txtIBAN5.Name = "txtIBAN5" : Me.txtIBAN5.Location = New System.Drawing.Point(266, 10) : Me.txtIBAN5.Size = New System.Drawing.Size(52, 22) : Me.tabFPCTA.Controls.Add(Me.txtIBAN5)
        Me.txtIBAN6.Name = "txtIBAN6" : Me.txtIBAN6.Location = New System.Drawing.Point(322, 10) : Me.txtIBAN6.Size = New System.Drawing.Size(52, 22) : Me.tabFPCTA.Controls.Add(Me.txtIBAN6)
        Me.lblCtaSI.Name = "lblCtaSI" : Me.lblCtaSI.Location = New System.Drawing.Point(5, 45) : Me.lblCtaSI.AutoSize = True : Me.lblCtaSI.Text = "Cuenta correcta" : Me.lblCtaSI.ForeColor = System.Drawing.Color.Green : Me.lblCtaSI.Visible = False : Me.tabFPCTA.Controls.Add(Me.lblCtaSI)
        Me.lblCtaNO.Name = "lblCtaNO" : Me.lblCtaNO.Location = New System.Drawing.Point(150, 45) : Me.lblCtaNO.AutoSize = True : Me.lblCtaNO.Text = "Cuenta NO válida" : Me.lblCtaNO.ForeColor = System.Drawing.Color.Red : Me.lblCtaNO.Visible = False : Me.tabFPCTA.Controls.Add(Me.lblCtaNO)
        Me.btnLeerCta.Name = "btnLeerCta" : Me.btnLeerCta.Location = New System.Drawing.Point(5, 75) : Me.btnLeerCta.Size = New System.Drawing.Size(180, 28) : Me.btnLeerCta.Text = "Leer cuenta del cliente" : Me.btnLeerCta.UseVisualStyleBackColor = True : Me.tabFPCTA.Controls.Add(Me.btnLeerCta)
        Me.Label3.Name = "Label3" : Me.Label3.Location = New System.Drawing.Point(5, 13) : Me.Label3.AutoSize = True : Me.Label3.Text = "Tarjeta" : Me.tabFPTAR.Controls.Add(Me.Label3)
        Me.txtTarjeta.Name = "txtTarjeta" : Me.txtTarjeta.Location = New System.Drawing.Point(110, 10) : Me.txtTarjeta.Size = New System.Drawing.Size(200, 22) : Me.tabFPTAR.Controls.Add(Me.txtTarjeta)
        Me.Label18.Name = "Label18" : Me.Label18.Location = New System.Drawing.Point(5, 43) : Me.Label18.AutoSize = True : Me.Label18.Text = "Validez / CCV" : Me.tabFPTAR.Controls.Add(Me.Label18)
        Me.txtValidez.Name = "txtValidez" : Me.txtValidez.Location = New System.Drawing.Point(110, 40) : Me.txtValidez.Size = New System.Drawing.Size(60, 22) : Me.txtValidez.Mask = "00/00" : Me.tabFPTAR.Controls.Add(Me.txtValidez)
        Me.txtCCV.Name = "txtCCV" : Me.txtCCV.Location = New System.Drawing.Point(180, 40) : Me.txtCCV.Size = New System.Drawing.Size(50, 22) : Me.tabFPTAR.Controls.Add(Me.txtCCV)
        Me.lblOKT.Name = "lblOKT" : Me.lblOKT.Location = New System.Drawing.Point(240, 43) : Me.lblOKT.AutoSize = True : Me.lblOKT.Text = "OK" : Me.lblOKT.ForeColor = System.Drawing.Color.Green : Me.lblOKT.Visible = False : Me.tabFPTAR.Controls.Add(Me.lblOKT)
        Me.lblNOT.Name = "lblNOT" : Me.lblNOT.Location = New System.Drawing.Point(280, 43) : Me.lblNOT.AutoSize = True : Me.lblNOT.Text = "NO válida" : Me.lblNOT.ForeColor = System.Drawing.Color.Red : Me.lblNOT.Visible = False : Me.tabFPTAR.Controls.Add(Me.lblNOT)
        Me.Label21.Name = "Label21" : Me.Label21.Location = New System.Drawing.Point(5, 73) : Me.Label21.AutoSize = True : Me.Label21.Text = "Autorización" : Me.tabFPTAR.Controls.Add(Me.Label21)
        Me.txtAutorizacion.Name = "txtAutorizacion" : Me.txtAutorizacion.Location = New System.Drawing.Point(110, 70) : Me.txtAutorizacion.Size = New System.Drawing.Size(120, 22) : Me.tabFPTAR.Controls.Add(Me.txtAutorizacion)
        Me.Label17.Name = "Label17" : Me.Label17.Location = New System.Drawing.Point(5, 13) : Me.Label17.AutoSize = True : Me.Label17.Text = "Buscar" : Me.tabFPMAY.Controls.Add(Me.Label17)
        Me.txtfiltroMayor.Name = "txtfiltroMayor" : Me.txtfiltroMayor.Location = New System.Drawing.Point(60, 10) : Me.txtfiltroMayor.Size = New System.Drawing.Size(150, 22) : Me.tabFPMAY.Controls.Add(Me.txtfiltroMayor)
        Me.cboMayor.Name = "cboMayor" : Me.cboMayor.Location = New System.Drawing.Point(5, 40) : Me.cboMayor.Size = New System.Drawing.Size(300, 22) : Me.cboMayor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList : Me.tabFPMAY.Controls.Add(Me.cboMayor)
        Me.txtMayor.Name = "txtMayor" : Me.txtMayor.Location = New System.Drawing.Point(5, 70) : Me.txtMayor.Size = New System.Drawing.Size(150, 22) : Me.tabFPMAY.Controls.Add(Me.txtMayor)
        Me.GroupBox2.Name = "GroupBox2" : Me.GroupBox2.Location = New System.Drawing.Point(430, 3) : Me.GroupBox2.Size = New System.Drawing.Size(400, 150) : Me.GroupBox2.Text = "Desglose IVA y total" : Me.Panel4.Controls.Add(Me.GroupBox2)
        Me.gridIVA.Name = "gridIVA" : Me.gridIVA.Location = New System.Drawing.Point(10, 20) : Me.gridIVA.Size = New System.Drawing.Size(380, 92) : Me.gridIVA.AllowUserToAddRows = False : Me.gridIVA.ReadOnly = True : Me.gridIVA.RowHeadersVisible = False : Me.GroupBox2.Controls.Add(Me.gridIVA)
        Me.numImporte.Name = "numImporte" : Me.numImporte.Location = New System.Drawing.Point(10, 118) : Me.numImporte.Size = New System.Drawing.Size(150, 22) : Me.numImporte.ReadOnly = True : Me.GroupBox2.Controls.Add(Me.numImporte)
        Me.Button1.Name = "Button1" : Me.Button1.Location = New System.Drawing.Point(170, 115) : Me.Button1.Size = New System.Drawing.Size(130, 28) : Me.Button1.Text = "Guardar columnas" : Me.Button1.UseVisualStyleBackColor = True : Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox5.Name = "GroupBox5" : Me.GroupBox5.Location = New System.Drawing.Point(430, 156) : Me.GroupBox5.Size = New System.Drawing.Size(250, 80) : Me.GroupBox5.Text = "Fecha de envío y ruta" : Me.Panel4.Controls.Add(Me.GroupBox5)
        Me.FechaEnvio.Name = "FechaEnvio" : Me.FechaEnvio.Location = New System.Drawing.Point(10, 20) : Me.FechaEnvio.Size = New System.Drawing.Size(130, 22) : Me.FechaEnvio.ShowCheckBox = True : Me.FechaEnvio.Format = System.Windows.Forms.DateTimePickerFormat.Short : Me.GroupBox5.Controls.Add(Me.FechaEnvio)
        Me.lblAlternativa.Name = "lblAlternativa" : Me.lblAlternativa.Location = New System.Drawing.Point(148, 23) : Me.lblAlternativa.AutoSize = True : Me.lblAlternativa.Text = "" : Me.GroupBox5.Controls.Add(Me.lblAlternativa)
        Me.cboRutas.Name = "cboRutas" : Me.cboRutas.Location = New System.Drawing.Point(10, 48) : Me.cboRutas.Size = New System.Drawing.Size(230, 22) : Me.cboRutas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList : Me.GroupBox5.Controls.Add(Me.cboRutas)
        Me.GroupBox6.Name = "GroupBox6" : Me.GroupBox6.Location = New System.Drawing.Point(685, 156) : Me.GroupBox6.Size = New System.Drawing.Size(145, 52) : Me.GroupBox6.Text = "Portes" : Me.Panel4.Controls.Add(Me.GroupBox6)
        Me.txtPortes.Name = "txtPortes" : Me.txtPortes.Location = New System.Drawing.Point(10, 20) : Me.txtPortes.Size = New System.Drawing.Size(125, 22) : Me.GroupBox6.Controls.Add(Me.txtPortes)
        Me.GroupBox3.Name = "GroupBox3" : Me.GroupBox3.Location = New System.Drawing.Point(836, 3) : Me.GroupBox3.Size = New System.Drawing.Size(250, 52) : Me.GroupBox3.Text = "Ref. venta" : Me.Panel4.Controls.Add(Me.GroupBox3)
        Me.txtRefVenta.Name = "txtRefVenta" : Me.txtRefVenta.Location = New System.Drawing.Point(10, 20) : Me.txtRefVenta.Size = New System.Drawing.Size(230, 22) : Me.GroupBox3.Controls.Add(Me.txtRefVenta)
        Me.GroupBox4.Name = "GroupBox4" : Me.GroupBox4.Location = New System.Drawing.Point(836, 58) : Me.GroupBox4.Size = New System.Drawing.Size(250, 178) : Me.GroupBox4.Text = "Nota" : Me.Panel4.Controls.Add(Me.GroupBox4)
        Me.txtNotaPedido.Name = "txtNotaPedido" : Me.txtNotaPedido.Location = New System.Drawing.Point(10, 20) : Me.txtNotaPedido.Size = New System.Drawing.Size(230, 150) : Me.txtNotaPedido.Multiline = True : Me.GroupBox4.Controls.Add(Me.txtNotaPedido)
        Me.BaseIVA.Name = "BaseIVA" : Me.BaseIVA.HeaderText = "Base"
        Me.pREC.Name = "pREC" : Me.pREC.HeaderText = "% Rec"
        Me.TotalconIVA.Name = "TotalconIVA" : Me.TotalconIVA.HeaderText = "Total con IVA"
        Me.Ayuda.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblAyuda, Me.pgrPie})
        Me.SplitContainer1.SplitterDistance = 420
        Me.ToolTip1.SetToolTip(Me.txtRefERP, "Referencia del pedido en el ERP")
        Me.ClientSize = New System.Drawing.Size(1280, 780)
        Me.Name = "frmEditorPedidos2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Editor de Pedidos"
    End Sub
End Class

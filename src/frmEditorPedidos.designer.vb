Partial Class frmEditorPedidos
    Inherits System.Windows.Forms.Form

    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents txtBuscarArt As TextBox
    Friend WithEvents btnBuscarArt As Button
    Friend WithEvents Label19 As Label
    Friend WithEvents numImporte As MaskedTextBox
    Friend WithEvents lblCantP As Label
    Friend WithEvents lblDesPie As Label
    Friend WithEvents lblImporteP As Label
    Friend WithEvents lblCTotalP As Label
    Friend WithEvents lblBonfT As Label
    Friend WithEvents grid As DataGridView
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents txtNotaPedido As TextBox
    Friend WithEvents txtRefVenta As TextBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents PanelCta As Panel
    Friend WithEvents lblCtaSI As Label
    Friend WithEvents lblCtaNO As Label
    Friend WithEvents txtIBAN6 As TextBox
    Friend WithEvents txtIBAN5 As TextBox
    Friend WithEvents txtIBAN1 As TextBox
    Friend WithEvents txtIBAN4 As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents txtIBAN3 As TextBox
    Friend WithEvents txtIBAN2 As TextBox
    Friend WithEvents PanelMayor As Panel
    Friend WithEvents cboMayor As ComboBox
    Friend WithEvents txtMayor As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents txtfiltroMayor As TextBox
    Friend WithEvents cboFP As ComboBox
    Friend WithEvents PanelTarjeta As Panel
    Friend WithEvents lblNOT As Label
    Friend WithEvents lblOKT As Label
    Friend WithEvents txtCCV As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents txtTarjeta As TextBox
    Friend WithEvents txtValidez As MaskedTextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents BaseIVA As DataGridViewTextBoxColumn
    Friend WithEvents pREC As DataGridViewTextBoxColumn
    Friend WithEvents TotalconIVA As DataGridViewTextBoxColumn
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents btnMasArt As Button
    Friend WithEvents gridIVA As DataGridView
    Friend WithEvents gridP As DataGridView
    Friend WithEvents txtBuscarPed As TextBox
    Friend WithEvents btnBuscarPed As Button

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer() : Me.Ayuda = New System.Windows.Forms.StatusStrip() : Me.lblAyuda = New System.Windows.Forms.ToolStripStatusLabel() : Me.pgrPie = New System.Windows.Forms.ToolStripProgressBar()
        Me.gridP = New System.Windows.Forms.DataGridView() : Me.GroupBox5 = New System.Windows.Forms.GroupBox() : Me.FechaB = New System.Windows.Forms.DateTimePicker() : Me.txtBuscarPed = New System.Windows.Forms.TextBox()
        Me.btnBuscarPed = New System.Windows.Forms.Button() : Me.chkValidar = New System.Windows.Forms.CheckBox() : Me.btnSelTodo = New System.Windows.Forms.Button() : Me.btnAnulSel = New System.Windows.Forms.Button()
        Me.btnExcell = New System.Windows.Forms.Button() : Me.btnSalir = New System.Windows.Forms.Button() : Me.TabControl1 = New System.Windows.Forms.TabControl() : Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage() : Me.grid = New System.Windows.Forms.DataGridView() : Me.tbl = New System.Windows.Forms.TableLayoutPanel() : Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.txtDescripcion = New System.Windows.Forms.TextBox() : Me.lblCantidad = New System.Windows.Forms.Label() : Me.lblCBonif = New System.Windows.Forms.Label() : Me.lblCTotal = New System.Windows.Forms.Label()
        Me.lblMinima = New System.Windows.Forms.Label() : Me.lblCoste = New System.Windows.Forms.Label() : Me.lblVenta = New System.Windows.Forms.Label() : Me.lblDescuento = New System.Windows.Forms.Label()
        Me.lblpDTO = New System.Windows.Forms.Label() : Me.lblIDTO = New System.Windows.Forms.Label() : Me.GridA = New System.Windows.Forms.DataGridView() : Me.Label1 = New System.Windows.Forms.Label()
        Me.txtBuscarArt = New System.Windows.Forms.TextBox() : Me.btnBuscarArt = New System.Windows.Forms.Button() : Me.btnMasArt = New System.Windows.Forms.Button() : Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Fecha = New System.Windows.Forms.MaskedTextBox() : Me.chkFecha = New System.Windows.Forms.CheckBox() : Me.txtSr = New System.Windows.Forms.TextBox() : Me.txtNumero = New System.Windows.Forms.TextBox()
        Me.btnCliente = New System.Windows.Forms.Button() : Me.lblCodigo = New System.Windows.Forms.Label() : Me.lblNombre = New System.Windows.Forms.Label() : Me.lblDireccion = New System.Windows.Forms.Label()
        Me.lblCP = New System.Windows.Forms.Label() : Me.lblPoblacion = New System.Windows.Forms.Label() : Me.lblProvincia = New System.Windows.Forms.Label() : Me.lblEmail = New System.Windows.Forms.Label()
        Me.btnGrabar = New System.Windows.Forms.Button() : Me.btnBorrarPedido = New System.Windows.Forms.Button() : Me.btnImprimir = New System.Windows.Forms.Button() : Me.btnPDF = New System.Windows.Forms.Button()
        Me.btnEmail = New System.Windows.Forms.Button() : Me.GroupBox1 = New System.Windows.Forms.GroupBox() : Me.cboFP = New System.Windows.Forms.ComboBox() : Me.PanelCta = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label() : Me.txtIBAN1 = New System.Windows.Forms.TextBox() : Me.txtIBAN2 = New System.Windows.Forms.TextBox() : Me.txtIBAN3 = New System.Windows.Forms.TextBox()
        Me.txtIBAN4 = New System.Windows.Forms.TextBox() : Me.txtIBAN5 = New System.Windows.Forms.TextBox() : Me.txtIBAN6 = New System.Windows.Forms.TextBox() : Me.lblCtaSI = New System.Windows.Forms.Label()
        Me.lblCtaNO = New System.Windows.Forms.Label() : Me.PanelTarjeta = New System.Windows.Forms.Panel() : Me.Label3 = New System.Windows.Forms.Label() : Me.txtTarjeta = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label() : Me.txtValidez = New System.Windows.Forms.MaskedTextBox() : Me.txtCCV = New System.Windows.Forms.TextBox() : Me.lblOKT = New System.Windows.Forms.Label()
        Me.lblNOT = New System.Windows.Forms.Label() : Me.PanelMayor = New System.Windows.Forms.Panel() : Me.Label17 = New System.Windows.Forms.Label() : Me.txtfiltroMayor = New System.Windows.Forms.TextBox()
        Me.cboMayor = New System.Windows.Forms.ComboBox() : Me.txtMayor = New System.Windows.Forms.TextBox() : Me.GroupBox3 = New System.Windows.Forms.GroupBox() : Me.txtRefVenta = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox() : Me.txtNotaPedido = New System.Windows.Forms.TextBox() : Me.gridIVA = New System.Windows.Forms.DataGridView() : Me.numImporte = New System.Windows.Forms.MaskedTextBox()
        Me.Label10 = New System.Windows.Forms.Label() : Me.lblCantP = New System.Windows.Forms.Label() : Me.Label9 = New System.Windows.Forms.Label() : Me.lblBonfT = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label() : Me.lblCTotalP = New System.Windows.Forms.Label() : Me.Label2 = New System.Windows.Forms.Label() : Me.lblImporteP = New System.Windows.Forms.Label()
        Me.lblDesPie = New System.Windows.Forms.Label() : Me.BaseIVA = New System.Windows.Forms.DataGridViewTextBoxColumn() : Me.pREC = New System.Windows.Forms.DataGridViewTextBoxColumn() : Me.TotalconIVA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SplitContainer1.Name = "SplitContainer1" : Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill : Me.SplitContainer1.Size = New System.Drawing.Size(1280, 756) : Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1 : Me.Controls.Add(Me.SplitContainer1)
        Me.Ayuda.Name = "Ayuda" : Me.Ayuda.Dock = System.Windows.Forms.DockStyle.Bottom : Me.Controls.Add(Me.Ayuda)
        Me.lblAyuda.Name = "lblAyuda" : Me.lblAyuda.Text = ""
        Me.pgrPie.Name = "pgrPie" : Me.pgrPie.Visible = False
        Me.gridP.Name = "gridP" : Me.gridP.Dock = System.Windows.Forms.DockStyle.Fill : Me.gridP.AllowUserToAddRows = False : Me.gridP.AllowUserToDeleteRows = False : Me.gridP.RowHeadersWidth = 24 : Me.gridP.ReadOnly = True : Me.gridP.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect : Me.SplitContainer1.Panel1.Controls.Add(Me.gridP)
        Me.GroupBox5.Name = "GroupBox5" : Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Top : Me.GroupBox5.Size = New System.Drawing.Size(420, 110) : Me.GroupBox5.Text = "Buscar pedidos (fecha, cliente, serie, referencia)" : Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox5)
        Me.FechaB.Name = "FechaB" : Me.FechaB.Location = New System.Drawing.Point(8, 20) : Me.FechaB.Size = New System.Drawing.Size(130, 22) : Me.FechaB.ShowCheckBox = True : Me.FechaB.Format = System.Windows.Forms.DateTimePickerFormat.Short : Me.GroupBox5.Controls.Add(Me.FechaB)
        Me.txtBuscarPed.Name = "txtBuscarPed" : Me.txtBuscarPed.Location = New System.Drawing.Point(143, 20) : Me.txtBuscarPed.Size = New System.Drawing.Size(180, 22) : Me.GroupBox5.Controls.Add(Me.txtBuscarPed)
        Me.btnBuscarPed.Name = "btnBuscarPed" : Me.btnBuscarPed.Location = New System.Drawing.Point(328, 17) : Me.btnBuscarPed.Size = New System.Drawing.Size(85, 28) : Me.btnBuscarPed.Text = "Buscar" : Me.btnBuscarPed.UseVisualStyleBackColor = True : Me.GroupBox5.Controls.Add(Me.btnBuscarPed)
        Me.chkValidar.Name = "chkValidar" : Me.chkValidar.Location = New System.Drawing.Point(8, 50) : Me.chkValidar.AutoSize = True : Me.chkValidar.Text = "Sólo pendientes de enviar" : Me.GroupBox5.Controls.Add(Me.chkValidar)
        Me.btnSelTodo.Name = "btnSelTodo" : Me.btnSelTodo.Location = New System.Drawing.Point(8, 74) : Me.btnSelTodo.Size = New System.Drawing.Size(80, 28) : Me.btnSelTodo.Text = "Todos" : Me.btnSelTodo.UseVisualStyleBackColor = True : Me.GroupBox5.Controls.Add(Me.btnSelTodo)
        Me.btnAnulSel.Name = "btnAnulSel" : Me.btnAnulSel.Location = New System.Drawing.Point(93, 74) : Me.btnAnulSel.Size = New System.Drawing.Size(80, 28) : Me.btnAnulSel.Text = "Ninguno" : Me.btnAnulSel.UseVisualStyleBackColor = True : Me.GroupBox5.Controls.Add(Me.btnAnulSel)
        Me.btnExcell.Name = "btnExcell" : Me.btnExcell.Location = New System.Drawing.Point(178, 74) : Me.btnExcell.Size = New System.Drawing.Size(80, 28) : Me.btnExcell.Text = "Excel" : Me.btnExcell.UseVisualStyleBackColor = True : Me.GroupBox5.Controls.Add(Me.btnExcell)
        Me.btnSalir.Name = "btnSalir" : Me.btnSalir.Location = New System.Drawing.Point(328, 74) : Me.btnSalir.Size = New System.Drawing.Size(85, 28) : Me.btnSalir.Text = "Salir" : Me.btnSalir.UseVisualStyleBackColor = True : Me.GroupBox5.Controls.Add(Me.btnSalir)
        Me.TabControl1.Name = "TabControl1" : Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill : Me.SplitContainer1.Panel2.Controls.Add(Me.TabControl1)
        Me.TabPage1.Name = "TabPage1" : Me.TabPage1.Text = "Líneas del pedido" : Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabPage2.Name = "TabPage2" : Me.TabPage2.Text = "Añadir artículos" : Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.grid.Name = "grid" : Me.grid.Dock = System.Windows.Forms.DockStyle.Fill : Me.grid.AllowUserToAddRows = False : Me.grid.AllowUserToDeleteRows = False : Me.grid.RowHeadersWidth = 24 : Me.TabPage1.Controls.Add(Me.grid)
        Me.tbl.Name = "tbl" : Me.tbl.Dock = System.Windows.Forms.DockStyle.Top : Me.tbl.Size = New System.Drawing.Size(800, 26) : Me.tbl.ColumnCount = 11 : Me.tbl.RowCount = 1 : Me.TabPage1.Controls.Add(Me.tbl)
        Me.txtCodigo.Name = "txtCodigo" : Me.txtCodigo.Size = New System.Drawing.Size(100, 22) : Me.tbl.Controls.Add(Me.txtCodigo)
        Me.txtDescripcion.Name = "txtDescripcion" : Me.txtDescripcion.Size = New System.Drawing.Size(100, 22) : Me.tbl.Controls.Add(Me.txtDescripcion)
        Me.lblCantidad.Name = "lblCantidad" : Me.lblCantidad.AutoSize = True : Me.lblCantidad.Text = "Cantidad" : Me.tbl.Controls.Add(Me.lblCantidad)
        Me.lblCBonif.Name = "lblCBonif" : Me.lblCBonif.AutoSize = True : Me.lblCBonif.Text = "C Bonif" : Me.tbl.Controls.Add(Me.lblCBonif)
        Me.lblCTotal.Name = "lblCTotal" : Me.lblCTotal.AutoSize = True : Me.lblCTotal.Text = "C Total" : Me.tbl.Controls.Add(Me.lblCTotal)
        Me.lblMinima.Name = "lblMinima" : Me.lblMinima.AutoSize = True : Me.lblMinima.Text = "Mínima" : Me.tbl.Controls.Add(Me.lblMinima)
        Me.lblCoste.Name = "lblCoste" : Me.lblCoste.AutoSize = True : Me.lblCoste.Text = "Coste" : Me.tbl.Controls.Add(Me.lblCoste)
        Me.lblVenta.Name = "lblVenta" : Me.lblVenta.AutoSize = True : Me.lblVenta.Text = "Venta" : Me.tbl.Controls.Add(Me.lblVenta)
        Me.lblDescuento.Name = "lblDescuento" : Me.lblDescuento.AutoSize = True : Me.lblDescuento.Text = "Descuento" : Me.tbl.Controls.Add(Me.lblDescuento)
        Me.lblpDTO.Name = "lblpDTO" : Me.lblpDTO.AutoSize = True : Me.lblpDTO.Text = "% Dto" : Me.tbl.Controls.Add(Me.lblpDTO)
        Me.lblIDTO.Name = "lblIDTO" : Me.lblIDTO.AutoSize = True : Me.lblIDTO.Text = "Imp Dto" : Me.tbl.Controls.Add(Me.lblIDTO)
        Me.GridA.Name = "GridA" : Me.GridA.Dock = System.Windows.Forms.DockStyle.Fill : Me.GridA.AllowUserToAddRows = False : Me.GridA.AllowUserToDeleteRows = False : Me.GridA.RowHeadersWidth = 24 : Me.GridA.ReadOnly = True : Me.GridA.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect : Me.TabPage2.Controls.Add(Me.GridA)
        Me.Label1.Name = "Label1" : Me.Label1.Dock = System.Windows.Forms.DockStyle.Top : Me.Label1.Text = "Artículos de la campaña: busque por descripción y pulse Añadir" : Me.TabPage2.Controls.Add(Me.Label1)
        Me.txtBuscarArt.Name = "txtBuscarArt" : Me.txtBuscarArt.Dock = System.Windows.Forms.DockStyle.Top : Me.TabPage2.Controls.Add(Me.txtBuscarArt)
        Me.btnBuscarArt.Name = "btnBuscarArt" : Me.btnBuscarArt.Dock = System.Windows.Forms.DockStyle.Top : Me.btnBuscarArt.Text = "Buscar" : Me.TabPage2.Controls.Add(Me.btnBuscarArt)
        Me.btnMasArt.Name = "btnMasArt" : Me.btnMasArt.Dock = System.Windows.Forms.DockStyle.Bottom : Me.btnMasArt.Size = New System.Drawing.Size(100, 30) : Me.btnMasArt.Text = "Añadir al pedido" : Me.TabPage2.Controls.Add(Me.btnMasArt)
        Me.GroupBox2.Name = "GroupBox2" : Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Top : Me.GroupBox2.Size = New System.Drawing.Size(800, 120) : Me.GroupBox2.Text = "Pedido y cliente" : Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox2)
        Me.Fecha.Name = "Fecha" : Me.Fecha.Location = New System.Drawing.Point(10, 22) : Me.Fecha.Size = New System.Drawing.Size(90, 22) : Me.Fecha.Mask = "00/00/0000" : Me.GroupBox2.Controls.Add(Me.Fecha)
        Me.chkFecha.Name = "chkFecha" : Me.chkFecha.Location = New System.Drawing.Point(105, 24) : Me.chkFecha.AutoSize = True : Me.chkFecha.Text = "Fecha" : Me.GroupBox2.Controls.Add(Me.chkFecha)
        Me.txtSr.Name = "txtSr" : Me.txtSr.Location = New System.Drawing.Point(10, 52) : Me.txtSr.Size = New System.Drawing.Size(60, 22) : Me.GroupBox2.Controls.Add(Me.txtSr)
        Me.txtNumero.Name = "txtNumero" : Me.txtNumero.Location = New System.Drawing.Point(75, 52) : Me.txtNumero.Size = New System.Drawing.Size(80, 22) : Me.GroupBox2.Controls.Add(Me.txtNumero)
        Me.btnCliente.Name = "btnCliente" : Me.btnCliente.Location = New System.Drawing.Point(10, 82) : Me.btnCliente.Size = New System.Drawing.Size(100, 28) : Me.btnCliente.Text = "Cliente" : Me.btnCliente.UseVisualStyleBackColor = True : Me.GroupBox2.Controls.Add(Me.btnCliente)
        Me.lblCodigo.Name = "lblCodigo" : Me.lblCodigo.Location = New System.Drawing.Point(200, 22) : Me.lblCodigo.AutoSize = True : Me.lblCodigo.Text = "" : Me.GroupBox2.Controls.Add(Me.lblCodigo)
        Me.lblNombre.Name = "lblNombre" : Me.lblNombre.Location = New System.Drawing.Point(300, 22) : Me.lblNombre.AutoSize = True : Me.lblNombre.Text = "" : Me.GroupBox2.Controls.Add(Me.lblNombre)
        Me.lblDireccion.Name = "lblDireccion" : Me.lblDireccion.Location = New System.Drawing.Point(200, 44) : Me.lblDireccion.AutoSize = True : Me.lblDireccion.Text = "" : Me.GroupBox2.Controls.Add(Me.lblDireccion)
        Me.lblCP.Name = "lblCP" : Me.lblCP.Location = New System.Drawing.Point(200, 66) : Me.lblCP.AutoSize = True : Me.lblCP.Text = "" : Me.GroupBox2.Controls.Add(Me.lblCP)
        Me.lblPoblacion.Name = "lblPoblacion" : Me.lblPoblacion.Location = New System.Drawing.Point(260, 66) : Me.lblPoblacion.AutoSize = True : Me.lblPoblacion.Text = "" : Me.GroupBox2.Controls.Add(Me.lblPoblacion)
        Me.lblProvincia.Name = "lblProvincia" : Me.lblProvincia.Location = New System.Drawing.Point(480, 66) : Me.lblProvincia.AutoSize = True : Me.lblProvincia.Text = "" : Me.GroupBox2.Controls.Add(Me.lblProvincia)
        Me.lblEmail.Name = "lblEmail" : Me.lblEmail.Location = New System.Drawing.Point(200, 88) : Me.lblEmail.AutoSize = True : Me.lblEmail.Text = "" : Me.GroupBox2.Controls.Add(Me.lblEmail)
        Me.btnGrabar.Name = "btnGrabar" : Me.btnGrabar.Location = New System.Drawing.Point(650, 16) : Me.btnGrabar.Size = New System.Drawing.Size(90, 28) : Me.btnGrabar.Text = "Grabar" : Me.btnGrabar.UseVisualStyleBackColor = True : Me.GroupBox2.Controls.Add(Me.btnGrabar)
        Me.btnBorrarPedido.Name = "btnBorrarPedido" : Me.btnBorrarPedido.Location = New System.Drawing.Point(745, 16) : Me.btnBorrarPedido.Size = New System.Drawing.Size(90, 28) : Me.btnBorrarPedido.Text = "Borrar" : Me.btnBorrarPedido.UseVisualStyleBackColor = True : Me.GroupBox2.Controls.Add(Me.btnBorrarPedido)
        Me.btnImprimir.Name = "btnImprimir" : Me.btnImprimir.Location = New System.Drawing.Point(650, 48) : Me.btnImprimir.Size = New System.Drawing.Size(90, 28) : Me.btnImprimir.Text = "Imprimir" : Me.btnImprimir.UseVisualStyleBackColor = True : Me.GroupBox2.Controls.Add(Me.btnImprimir)
        Me.btnPDF.Name = "btnPDF" : Me.btnPDF.Location = New System.Drawing.Point(745, 48) : Me.btnPDF.Size = New System.Drawing.Size(90, 28) : Me.btnPDF.Text = "PDF" : Me.btnPDF.UseVisualStyleBackColor = True : Me.GroupBox2.Controls.Add(Me.btnPDF)
        Me.btnEmail.Name = "btnEmail" : Me.btnEmail.Location = New System.Drawing.Point(650, 80) : Me.btnEmail.Size = New System.Drawing.Size(90, 28) : Me.btnEmail.Text = "Email" : Me.btnEmail.UseVisualStyleBackColor = True : Me.GroupBox2.Controls.Add(Me.btnEmail)
        Me.GroupBox1.Name = "GroupBox1" : Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom : Me.GroupBox1.Size = New System.Drawing.Size(800, 250) : Me.GroupBox1.Text = "Forma de pago, notas y totales" : Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox1)
        Me.cboFP.Name = "cboFP" : Me.cboFP.Location = New System.Drawing.Point(10, 20) : Me.cboFP.Size = New System.Drawing.Size(250, 22) : Me.cboFP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList : Me.GroupBox1.Controls.Add(Me.cboFP)
        Me.PanelCta.Name = "PanelCta" : Me.PanelCta.Location = New System.Drawing.Point(10, 48) : Me.PanelCta.Size = New System.Drawing.Size(380, 60) : Me.PanelCta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle : Me.GroupBox1.Controls.Add(Me.PanelCta)
        Me.Label16.Name = "Label16" : Me.Label16.Location = New System.Drawing.Point(3, 8) : Me.Label16.AutoSize = True : Me.Label16.Text = "IBAN" : Me.PanelCta.Controls.Add(Me.Label16)
        Me.txtIBAN1.Name = "txtIBAN1" : Me.txtIBAN1.Location = New System.Drawing.Point(40, 5) : Me.txtIBAN1.Size = New System.Drawing.Size(52, 22) : Me.PanelCta.Controls.Add(Me.txtIBAN1)
        Me.txtIBAN2.Name = "txtIBAN2" : Me.txtIBAN2.Location = New System.Drawing.Point(96, 5) : Me.txtIBAN2.Size = New System.Drawing.Size(52, 22) : Me.PanelCta.Controls.Add(Me.txtIBAN2)
        Me.txtIBAN3.Name = "txtIBAN3" : Me.txtIBAN3.Location = New System.Drawing.Point(152, 5) : Me.txtIBAN3.Size = New System.Drawing.Size(52, 22) : Me.PanelCta.Controls.Add(Me.txtIBAN3)
        Me.txtIBAN4.Name = "txtIBAN4" : Me.txtIBAN4.Location = New System.Drawing.Point(208, 5) : Me.txtIBAN4.Size = New System.Drawing.Size(52, 22) : Me.PanelCta.Controls.Add(Me.txtIBAN4)
        Me.txtIBAN5.Name = "txtIBAN5" : Me.txtIBAN5.Location = New System.Drawing.Point(264, 5) : Me.txtIBAN5.Size = New System.Drawing.Size(52, 22) : Me.PanelCta.Controls.Add(Me.txtIBAN5)
        Me.txtIBAN6.Name = "txtIBAN6" : Me.txtIBAN6.Location = New System.Drawing.Point(320, 5) : Me.txtIBAN6.Size = New System.Drawing.Size(52, 22) : Me.PanelCta.Controls.Add(Me.txtIBAN6)
        Me.lblCtaSI.Name = "lblCtaSI" : Me.lblCtaSI.Location = New System.Drawing.Point(3, 35) : Me.lblCtaSI.AutoSize = True : Me.lblCtaSI.Text = "Cuenta correcta" : Me.lblCtaSI.ForeColor = System.Drawing.Color.Green : Me.lblCtaSI.Visible = False : Me.PanelCta.Controls.Add(Me.lblCtaSI)
        Me.lblCtaNO.Name = "lblCtaNO" : Me.lblCtaNO.Location = New System.Drawing.Point(150, 35) : Me.lblCtaNO.AutoSize = True : Me.lblCtaNO.Text = "Cuenta NO válida" : Me.lblCtaNO.ForeColor = System.Drawing.Color.Red : Me.lblCtaNO.Visible = False : Me.PanelCta.Controls.Add(Me.lblCtaNO)
        Me.PanelTarjeta.Name = "PanelTarjeta" : Me.PanelTarjeta.Location = New System.Drawing.Point(10, 112) : Me.PanelTarjeta.Size = New System.Drawing.Size(380, 60) : Me.PanelTarjeta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle : Me.GroupBox1.Controls.Add(Me.PanelTarjeta)
        Me.Label3.Name = "Label3" : Me.Label3.Location = New System.Drawing.Point(3, 8) : Me.Label3.AutoSize = True : Me.Label3.Text = "Tarjeta" : Me.PanelTarjeta.Controls.Add(Me.Label3)
        Me.txtTarjeta.Name = "txtTarjeta" : Me.txtTarjeta.Location = New System.Drawing.Point(60, 5) : Me.txtTarjeta.Size = New System.Drawing.Size(180, 22) : Me.PanelTarjeta.Controls.Add(Me.txtTarjeta)
        Me.Label18.Name = "Label18" : Me.Label18.Location = New System.Drawing.Point(3, 36) : Me.Label18.AutoSize = True : Me.Label18.Text = "Validez / CCV" : Me.PanelTarjeta.Controls.Add(Me.Label18)
        Me.txtValidez.Name = "txtValidez" : Me.txtValidez.Location = New System.Drawing.Point(95, 33) : Me.txtValidez.Size = New System.Drawing.Size(60, 22) : Me.txtValidez.Mask = "00/00" : Me.PanelTarjeta.Controls.Add(Me.txtValidez)
        Me.txtCCV.Name = "txtCCV" : Me.txtCCV.Location = New System.Drawing.Point(160, 33) : Me.txtCCV.Size = New System.Drawing.Size(50, 22) : Me.PanelTarjeta.Controls.Add(Me.txtCCV)
        Me.lblOKT.Name = "lblOKT" : Me.lblOKT.Location = New System.Drawing.Point(250, 8) : Me.lblOKT.AutoSize = True : Me.lblOKT.Text = "OK" : Me.lblOKT.ForeColor = System.Drawing.Color.Green : Me.lblOKT.Visible = False : Me.PanelTarjeta.Controls.Add(Me.lblOKT)
        Me.lblNOT.Name = "lblNOT" : Me.lblNOT.Location = New System.Drawing.Point(280, 8) : Me.lblNOT.AutoSize = True : Me.lblNOT.Text = "NO válida" : Me.lblNOT.ForeColor = System.Drawing.Color.Red : Me.lblNOT.Visible = False : Me.PanelTarjeta.Controls.Add(Me.lblNOT)
        Me.PanelMayor.Name = "PanelMayor" : Me.PanelMayor.Location = New System.Drawing.Point(10, 176) : Me.PanelMayor.Size = New System.Drawing.Size(380, 66) : Me.PanelMayor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle : Me.GroupBox1.Controls.Add(Me.PanelMayor)
        Me.Label17.Name = "Label17" : Me.Label17.Location = New System.Drawing.Point(3, 8) : Me.Label17.AutoSize = True : Me.Label17.Text = "Mayorista" : Me.PanelMayor.Controls.Add(Me.Label17)
        Me.txtfiltroMayor.Name = "txtfiltroMayor" : Me.txtfiltroMayor.Location = New System.Drawing.Point(70, 5) : Me.txtfiltroMayor.Size = New System.Drawing.Size(100, 22) : Me.PanelMayor.Controls.Add(Me.txtfiltroMayor)
        Me.cboMayor.Name = "cboMayor" : Me.cboMayor.Location = New System.Drawing.Point(175, 5) : Me.cboMayor.Size = New System.Drawing.Size(195, 22) : Me.cboMayor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList : Me.PanelMayor.Controls.Add(Me.cboMayor)
        Me.txtMayor.Name = "txtMayor" : Me.txtMayor.Location = New System.Drawing.Point(70, 35) : Me.txtMayor.Size = New System.Drawing.Size(100, 22) : Me.PanelMayor.Controls.Add(Me.txtMayor)
        Me.GroupBox3.Name = "GroupBox3" : Me.GroupBox3.Location = New System.Drawing.Point(400, 14) : Me.GroupBox3.Size = New System.Drawing.Size(200, 50) : Me.GroupBox3.Text = "Ref. venta" : Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.txtRefVenta.Name = "txtRefVenta" : Me.txtRefVenta.Location = New System.Drawing.Point(8, 20) : Me.txtRefVenta.Size = New System.Drawing.Size(184, 22) : Me.GroupBox3.Controls.Add(Me.txtRefVenta)
        Me.GroupBox4.Name = "GroupBox4" : Me.GroupBox4.Location = New System.Drawing.Point(400, 66) : Me.GroupBox4.Size = New System.Drawing.Size(200, 176) : Me.GroupBox4.Text = "Nota" : Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.txtNotaPedido.Name = "txtNotaPedido" : Me.txtNotaPedido.Location = New System.Drawing.Point(8, 20) : Me.txtNotaPedido.Size = New System.Drawing.Size(184, 148) : Me.txtNotaPedido.Multiline = True : Me.GroupBox4.Controls.Add(Me.txtNotaPedido)
        Me.gridIVA.Name = "gridIVA" : Me.gridIVA.Location = New System.Drawing.Point(610, 20) : Me.gridIVA.Size = New System.Drawing.Size(380, 110) : Me.gridIVA.AllowUserToAddRows = False : Me.gridIVA.ReadOnly = True : Me.gridIVA.RowHeadersVisible = False : Me.GroupBox1.Controls.Add(Me.gridIVA)
        Me.numImporte.Name = "numImporte" : Me.numImporte.Location = New System.Drawing.Point(610, 136) : Me.numImporte.Size = New System.Drawing.Size(150, 22) : Me.numImporte.ReadOnly = True : Me.GroupBox1.Controls.Add(Me.numImporte)
        Me.Label10.Name = "Label10" : Me.Label10.Location = New System.Drawing.Point(610, 170) : Me.Label10.AutoSize = True : Me.Label10.Text = "C Venta" : Me.GroupBox1.Controls.Add(Me.Label10)
        Me.lblCantP.Name = "lblCantP" : Me.lblCantP.Location = New System.Drawing.Point(680, 170) : Me.lblCantP.AutoSize = True : Me.lblCantP.Text = "" : Me.GroupBox1.Controls.Add(Me.lblCantP)
        Me.Label9.Name = "Label9" : Me.Label9.Location = New System.Drawing.Point(800, 170) : Me.Label9.AutoSize = True : Me.Label9.Text = "C Bonif" : Me.GroupBox1.Controls.Add(Me.Label9)
        Me.lblBonfT.Name = "lblBonfT" : Me.lblBonfT.Location = New System.Drawing.Point(870, 170) : Me.lblBonfT.AutoSize = True : Me.lblBonfT.Text = "" : Me.GroupBox1.Controls.Add(Me.lblBonfT)
        Me.Label19.Name = "Label19" : Me.Label19.Location = New System.Drawing.Point(610, 194) : Me.Label19.AutoSize = True : Me.Label19.Text = "C Total" : Me.GroupBox1.Controls.Add(Me.Label19)
        Me.lblCTotalP.Name = "lblCTotalP" : Me.lblCTotalP.Location = New System.Drawing.Point(680, 194) : Me.lblCTotalP.AutoSize = True : Me.lblCTotalP.Text = "" : Me.GroupBox1.Controls.Add(Me.lblCTotalP)
        Me.Label2.Name = "Label2" : Me.Label2.Location = New System.Drawing.Point(800, 194) : Me.Label2.AutoSize = True : Me.Label2.Text = "Importe" : Me.GroupBox1.Controls.Add(Me.Label2)
        Me.lblImporteP.Name = "lblImporteP" : Me.lblImporteP.Location = New System.Drawing.Point(870, 194) : Me.lblImporteP.AutoSize = True : Me.lblImporteP.Text = "" : Me.GroupBox1.Controls.Add(Me.lblImporteP)
        Me.lblDesPie.Name = "lblDesPie" : Me.lblDesPie.Location = New System.Drawing.Point(610, 220) : Me.lblDesPie.AutoSize = True : Me.lblDesPie.Text = "" : Me.GroupBox1.Controls.Add(Me.lblDesPie)
        Me.BaseIVA.Name = "BaseIVA" : Me.BaseIVA.HeaderText = "Base"
        Me.pREC.Name = "pREC" : Me.pREC.HeaderText = "% Rec"
        Me.TotalconIVA.Name = "TotalconIVA" : Me.TotalconIVA.HeaderText = "Total con IVA"
        Me.Ayuda.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblAyuda, Me.pgrPie})
        Me.ToolTip1.SetToolTip(Me.chkValidar, "Pedidos aún no enviados al ERP")
        Me.ClientSize = New System.Drawing.Size(1430, 780)
        Me.SplitContainer1.SplitterDistance = 420
        Me.Name = "frmEditorPedidos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Editor de Pedidos"
    End Sub
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExportarActividad
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExportarActividad))
        Me.chkListaT = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkPedidos = New System.Windows.Forms.CheckBox()
        Me.btnFecha = New System.Windows.Forms.Button()
        Me.btnLimpiar = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.cboResultados = New System.Windows.Forms.ComboBox()
        Me.chkResultados = New System.Windows.Forms.CheckBox()
        Me.cboAcciones = New System.Windows.Forms.ComboBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.H = New System.Windows.Forms.DateTimePicker()
        Me.Hasta = New System.Windows.Forms.MaskedTextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.D = New System.Windows.Forms.DateTimePicker()
        Me.Desde = New System.Windows.Forms.MaskedTextBox()
        Me.chkAcciones = New System.Windows.Forms.CheckBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.cboSituaciones = New System.Windows.Forms.ComboBox()
        Me.chkCuestionarios = New System.Windows.Forms.CheckBox()
        Me.chkSituaciones = New System.Windows.Forms.CheckBox()
        Me.chkVencimientos = New System.Windows.Forms.CheckBox()
        Me.lbl4m = New System.Windows.Forms.Label()
        Me.lbl6m = New System.Windows.Forms.Label()
        Me.lbl1m = New System.Windows.Forms.Label()
        Me.lbl2m = New System.Windows.Forms.Label()
        Me.lbl3m = New System.Windows.Forms.Label()
        Me.lblDemo = New System.Windows.Forms.Label()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.btnExportar = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnActuales = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.cboExpediente = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cboOperador = New System.Windows.Forms.ComboBox()
        Me.btnOperador = New System.Windows.Forms.Button()
        Me.btnLista = New System.Windows.Forms.Button()
        Me.cboLista = New System.Windows.Forms.ComboBox()
        Me.btnCampana = New System.Windows.Forms.Button()
        Me.cboCampana = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkAccVencidas = New System.Windows.Forms.CheckBox()
        Me.chkBorrarAccExportadas = New System.Windows.Forms.CheckBox()
        Me.chkAccPdtes = New System.Windows.Forms.CheckBox()
        Me.chkAccTodas = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtFichero = New System.Windows.Forms.TextBox()
        Me.lblRuta = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.chkContactos = New System.Windows.Forms.RadioButton()
        Me.chkPotenciales = New System.Windows.Forms.RadioButton()
        Me.chkClientes = New System.Windows.Forms.RadioButton()
        Me.btnAbrir = New System.Windows.Forms.Button()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.btnExportarNC = New System.Windows.Forms.Button()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.cboOperadorE = New System.Windows.Forms.ComboBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.cboListaE = New System.Windows.Forms.ComboBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.cboCampanaE = New System.Windows.Forms.ComboBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkListaT
        '
        Me.chkListaT.Location = New System.Drawing.Point(18, 96)
        Me.chkListaT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkListaT.Name = "chkListaT"
        Me.chkListaT.Size = New System.Drawing.Size(138, 25)
        Me.chkListaT.TabIndex = 2
        Me.chkListaT.Text = "Lista de Trabajo"
        Me.chkListaT.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.chkPedidos)
        Me.GroupBox1.Controls.Add(Me.btnFecha)
        Me.GroupBox1.Controls.Add(Me.btnLimpiar)
        Me.GroupBox1.Controls.Add(Me.cboResultados)
        Me.GroupBox1.Controls.Add(Me.chkResultados)
        Me.GroupBox1.Controls.Add(Me.cboAcciones)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.chkAcciones)
        Me.GroupBox1.Controls.Add(Me.chkListaT)
        Me.GroupBox1.Location = New System.Drawing.Point(501, 108)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(396, 215)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Exportar"
        '
        'chkPedidos
        '
        Me.chkPedidos.Location = New System.Drawing.Point(18, 188)
        Me.chkPedidos.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkPedidos.Name = "chkPedidos"
        Me.chkPedidos.Size = New System.Drawing.Size(115, 25)
        Me.chkPedidos.TabIndex = 360
        Me.chkPedidos.Text = "Pedidos"
        Me.chkPedidos.UseVisualStyleBackColor = True
        '
        'btnFecha
        '
        Me.btnFecha.FlatAppearance.BorderSize = 0
        Me.btnFecha.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnFecha.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFecha.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnFecha.ImageKey = "Localizador20.jpg"
        Me.btnFecha.Location = New System.Drawing.Point(313, 0)
        Me.btnFecha.Name = "btnFecha"
        Me.btnFecha.Size = New System.Drawing.Size(40, 34)
        Me.btnFecha.TabIndex = 357
        Me.btnFecha.Text = "Hoy"
        Me.ToolTip1.SetToolTip(Me.btnFecha, "Poner fechas del día")
        Me.btnFecha.UseVisualStyleBackColor = True
        '
        'btnLimpiar
        '
        Me.btnLimpiar.FlatAppearance.BorderSize = 0
        Me.btnLimpiar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLimpiar.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLimpiar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnLimpiar.ImageKey = "Blank-Alt.ico"
        Me.btnLimpiar.ImageList = Me.ImageList1
        Me.btnLimpiar.Location = New System.Drawing.Point(350, 0)
        Me.btnLimpiar.Name = "btnLimpiar"
        Me.btnLimpiar.Size = New System.Drawing.Size(40, 34)
        Me.btnLimpiar.TabIndex = 347
        Me.btnLimpiar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnLimpiar, "Limpiar campos")
        Me.btnLimpiar.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Anouncement.ico")
        Me.ImageList1.Images.SetKeyName(1, "Rename.ico")
        Me.ImageList1.Images.SetKeyName(2, "Buddy-Blue.ico")
        Me.ImageList1.Images.SetKeyName(3, "report-icon.png")
        Me.ImageList1.Images.SetKeyName(4, "Blank-Alt.ico")
        Me.ImageList1.Images.SetKeyName(5, "Localizador20.jpg")
        Me.ImageList1.Images.SetKeyName(6, "Search.ico")
        '
        'cboResultados
        '
        Me.cboResultados.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboResultados.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboResultados.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboResultados.FormattingEnabled = True
        Me.cboResultados.Location = New System.Drawing.Point(140, 153)
        Me.cboResultados.Margin = New System.Windows.Forms.Padding(2, 0, 2, 2)
        Me.cboResultados.Name = "cboResultados"
        Me.cboResultados.Size = New System.Drawing.Size(252, 28)
        Me.cboResultados.TabIndex = 350
        '
        'chkResultados
        '
        Me.chkResultados.Location = New System.Drawing.Point(18, 153)
        Me.chkResultados.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkResultados.Name = "chkResultados"
        Me.chkResultados.Size = New System.Drawing.Size(115, 25)
        Me.chkResultados.TabIndex = 349
        Me.chkResultados.Text = "Resultados"
        Me.chkResultados.UseVisualStyleBackColor = True
        '
        'cboAcciones
        '
        Me.cboAcciones.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboAcciones.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAcciones.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAcciones.FormattingEnabled = True
        Me.cboAcciones.Location = New System.Drawing.Point(140, 123)
        Me.cboAcciones.Margin = New System.Windows.Forms.Padding(2, 0, 2, 2)
        Me.cboAcciones.Name = "cboAcciones"
        Me.cboAcciones.Size = New System.Drawing.Size(252, 28)
        Me.cboAcciones.TabIndex = 348
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.H)
        Me.GroupBox4.Controls.Add(Me.Hasta)
        Me.GroupBox4.Location = New System.Drawing.Point(217, 28)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(160, 58)
        Me.GroupBox4.TabIndex = 345
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Hasta"
        '
        'H
        '
        Me.H.CustomFormat = "dd/MM/yyyy"
        Me.H.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.H.Location = New System.Drawing.Point(36, 23)
        Me.H.Name = "H"
        Me.H.Size = New System.Drawing.Size(15, 29)
        Me.H.TabIndex = 345
        '
        'Hasta
        '
        Me.Hasta.Location = New System.Drawing.Point(57, 23)
        Me.Hasta.Mask = "00/00/0000"
        Me.Hasta.Name = "Hasta"
        Me.Hasta.Size = New System.Drawing.Size(97, 29)
        Me.Hasta.TabIndex = 343
        Me.Hasta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Hasta.ValidatingType = GetType(Date)
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.D)
        Me.GroupBox3.Controls.Add(Me.Desde)
        Me.GroupBox3.Location = New System.Drawing.Point(18, 28)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(169, 58)
        Me.GroupBox3.TabIndex = 344
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Desde"
        '
        'D
        '
        Me.D.CustomFormat = "dd/MM/yyyy"
        Me.D.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.D.Location = New System.Drawing.Point(35, 23)
        Me.D.Name = "D"
        Me.D.Size = New System.Drawing.Size(15, 29)
        Me.D.TabIndex = 344
        '
        'Desde
        '
        Me.Desde.Location = New System.Drawing.Point(56, 23)
        Me.Desde.Mask = "00/00/0000"
        Me.Desde.Name = "Desde"
        Me.Desde.Size = New System.Drawing.Size(97, 29)
        Me.Desde.TabIndex = 343
        Me.Desde.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Desde.ValidatingType = GetType(Date)
        '
        'chkAcciones
        '
        Me.chkAcciones.Location = New System.Drawing.Point(18, 123)
        Me.chkAcciones.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkAcciones.Name = "chkAcciones"
        Me.chkAcciones.Size = New System.Drawing.Size(90, 25)
        Me.chkAcciones.TabIndex = 3
        Me.chkAcciones.Text = "Acciones"
        Me.chkAcciones.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.cboSituaciones)
        Me.GroupBox7.Controls.Add(Me.chkCuestionarios)
        Me.GroupBox7.Controls.Add(Me.chkSituaciones)
        Me.GroupBox7.Controls.Add(Me.chkVencimientos)
        Me.GroupBox7.Controls.Add(Me.lbl4m)
        Me.GroupBox7.Controls.Add(Me.lbl6m)
        Me.GroupBox7.Controls.Add(Me.lbl1m)
        Me.GroupBox7.Controls.Add(Me.lbl2m)
        Me.GroupBox7.Controls.Add(Me.lbl3m)
        Me.GroupBox7.Location = New System.Drawing.Point(501, 329)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(396, 130)
        Me.GroupBox7.TabIndex = 359
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Expedientes"
        '
        'cboSituaciones
        '
        Me.cboSituaciones.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboSituaciones.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSituaciones.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSituaciones.FormattingEnabled = True
        Me.cboSituaciones.Location = New System.Drawing.Point(140, 25)
        Me.cboSituaciones.Margin = New System.Windows.Forms.Padding(2, 0, 2, 2)
        Me.cboSituaciones.Name = "cboSituaciones"
        Me.cboSituaciones.Size = New System.Drawing.Size(252, 28)
        Me.cboSituaciones.TabIndex = 351
        '
        'chkCuestionarios
        '
        Me.chkCuestionarios.Location = New System.Drawing.Point(18, 95)
        Me.chkCuestionarios.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkCuestionarios.Name = "chkCuestionarios"
        Me.chkCuestionarios.Size = New System.Drawing.Size(359, 25)
        Me.chkCuestionarios.TabIndex = 358
        Me.chkCuestionarios.Text = "Respuestas Tabuladas en Columnas"
        Me.chkCuestionarios.UseVisualStyleBackColor = True
        '
        'chkSituaciones
        '
        Me.chkSituaciones.Location = New System.Drawing.Point(18, 30)
        Me.chkSituaciones.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkSituaciones.Name = "chkSituaciones"
        Me.chkSituaciones.Size = New System.Drawing.Size(109, 25)
        Me.chkSituaciones.TabIndex = 7
        Me.chkSituaciones.Text = "Situaciones"
        Me.chkSituaciones.UseVisualStyleBackColor = True
        '
        'chkVencimientos
        '
        Me.chkVencimientos.Location = New System.Drawing.Point(18, 60)
        Me.chkVencimientos.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkVencimientos.Name = "chkVencimientos"
        Me.chkVencimientos.Size = New System.Drawing.Size(123, 25)
        Me.chkVencimientos.TabIndex = 8
        Me.chkVencimientos.Text = "Vencimientos"
        Me.chkVencimientos.UseVisualStyleBackColor = True
        '
        'lbl4m
        '
        Me.lbl4m.Location = New System.Drawing.Point(282, 59)
        Me.lbl4m.Name = "lbl4m"
        Me.lbl4m.Size = New System.Drawing.Size(52, 24)
        Me.lbl4m.TabIndex = 355
        Me.lbl4m.Text = "+4m"
        Me.lbl4m.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl6m
        '
        Me.lbl6m.Location = New System.Drawing.Point(333, 59)
        Me.lbl6m.Name = "lbl6m"
        Me.lbl6m.Size = New System.Drawing.Size(52, 24)
        Me.lbl6m.TabIndex = 356
        Me.lbl6m.Text = "+6m"
        Me.lbl6m.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl1m
        '
        Me.lbl1m.Location = New System.Drawing.Point(141, 59)
        Me.lbl1m.Name = "lbl1m"
        Me.lbl1m.Size = New System.Drawing.Size(48, 24)
        Me.lbl1m.TabIndex = 352
        Me.lbl1m.Text = "+1m"
        Me.lbl1m.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl2m
        '
        Me.lbl2m.Location = New System.Drawing.Point(181, 59)
        Me.lbl2m.Name = "lbl2m"
        Me.lbl2m.Size = New System.Drawing.Size(52, 24)
        Me.lbl2m.TabIndex = 353
        Me.lbl2m.Text = "+2m"
        Me.lbl2m.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl3m
        '
        Me.lbl3m.Location = New System.Drawing.Point(229, 59)
        Me.lbl3m.Name = "lbl3m"
        Me.lbl3m.Size = New System.Drawing.Size(52, 24)
        Me.lbl3m.TabIndex = 354
        Me.lbl3m.Text = "+3m"
        Me.lbl3m.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDemo
        '
        Me.lblDemo.BackColor = System.Drawing.Color.DarkGray
        Me.lblDemo.Font = New System.Drawing.Font("Arial Rounded MT Bold", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDemo.ForeColor = System.Drawing.Color.White
        Me.lblDemo.Location = New System.Drawing.Point(12, 459)
        Me.lblDemo.Name = "lblDemo"
        Me.lblDemo.Size = New System.Drawing.Size(476, 129)
        Me.lblDemo.TabIndex = 343
        Me.lblDemo.Text = "NO FUNCIONAL EN MODO DEMO"
        Me.lblDemo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSalir
        '
        Me.btnSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSalir.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalir.Image = CType(resources.GetObject("btnSalir.Image"), System.Drawing.Image)
        Me.btnSalir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSalir.Location = New System.Drawing.Point(903, 247)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(93, 69)
        Me.btnSalir.TabIndex = 345
        Me.btnSalir.Text = "Salir"
        Me.btnSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSalir.UseVisualStyleBackColor = True
        '
        'btnExportar
        '
        Me.btnExportar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExportar.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExportar.Image = CType(resources.GetObject("btnExportar.Image"), System.Drawing.Image)
        Me.btnExportar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnExportar.Location = New System.Drawing.Point(903, 38)
        Me.btnExportar.Name = "btnExportar"
        Me.btnExportar.Size = New System.Drawing.Size(93, 128)
        Me.btnExportar.TabIndex = 344
        Me.btnExportar.Text = "Exportar"
        Me.btnExportar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnExportar.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.btnActuales)
        Me.GroupBox2.Controls.Add(Me.Button2)
        Me.GroupBox2.Controls.Add(Me.cboExpediente)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Controls.Add(Me.cboOperador)
        Me.GroupBox2.Controls.Add(Me.btnOperador)
        Me.GroupBox2.Controls.Add(Me.btnLista)
        Me.GroupBox2.Controls.Add(Me.cboLista)
        Me.GroupBox2.Controls.Add(Me.btnCampana)
        Me.GroupBox2.Controls.Add(Me.cboCampana)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 108)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(483, 175)
        Me.GroupBox2.TabIndex = 346
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Seleccionar Origen"
        '
        'btnActuales
        '
        Me.btnActuales.FlatAppearance.BorderSize = 0
        Me.btnActuales.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnActuales.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnActuales.Image = Global.NorviNor.CRM.My.Resources.Resources.to_do_list_cheked_all1
        Me.btnActuales.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnActuales.Location = New System.Drawing.Point(395, -3)
        Me.btnActuales.Name = "btnActuales"
        Me.btnActuales.Size = New System.Drawing.Size(40, 45)
        Me.btnActuales.TabIndex = 352
        Me.btnActuales.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnActuales, "Selecciona campaña, lista y operador(a) actual")
        Me.btnActuales.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button2.ImageKey = "Blank-Alt.ico"
        Me.Button2.ImageList = Me.ImageList1
        Me.Button2.Location = New System.Drawing.Point(437, 0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(40, 34)
        Me.Button2.TabIndex = 351
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button2, "Limpiar campos")
        Me.Button2.UseVisualStyleBackColor = True
        '
        'cboExpediente
        '
        Me.cboExpediente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboExpediente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboExpediente.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboExpediente.FormattingEnabled = True
        Me.cboExpediente.Location = New System.Drawing.Point(163, 135)
        Me.cboExpediente.Margin = New System.Windows.Forms.Padding(2, 0, 2, 2)
        Me.cboExpediente.Name = "cboExpediente"
        Me.cboExpediente.Size = New System.Drawing.Size(316, 28)
        Me.cboExpediente.TabIndex = 299
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.ImageIndex = 3
        Me.Button1.ImageList = Me.ImageList1
        Me.Button1.Location = New System.Drawing.Point(4, 135)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(159, 28)
        Me.Button1.TabIndex = 298
        Me.Button1.Text = "Expedientes"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'cboOperador
        '
        Me.cboOperador.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboOperador.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOperador.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOperador.FormattingEnabled = True
        Me.cboOperador.Location = New System.Drawing.Point(163, 106)
        Me.cboOperador.Margin = New System.Windows.Forms.Padding(2, 0, 2, 2)
        Me.cboOperador.Name = "cboOperador"
        Me.cboOperador.Size = New System.Drawing.Size(316, 28)
        Me.cboOperador.TabIndex = 296
        '
        'btnOperador
        '
        Me.btnOperador.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOperador.Image = Global.NorviNor.CRM.My.Resources.Resources.headphone_mic1
        Me.btnOperador.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOperador.Location = New System.Drawing.Point(4, 106)
        Me.btnOperador.Name = "btnOperador"
        Me.btnOperador.Size = New System.Drawing.Size(159, 28)
        Me.btnOperador.TabIndex = 295
        Me.btnOperador.Text = "Operador(a)"
        Me.btnOperador.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOperador.UseVisualStyleBackColor = True
        '
        'btnLista
        '
        Me.btnLista.Image = Global.NorviNor.CRM.My.Resources.Resources.text_list_numbers1
        Me.btnLista.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLista.Location = New System.Drawing.Point(4, 77)
        Me.btnLista.Name = "btnLista"
        Me.btnLista.Size = New System.Drawing.Size(159, 28)
        Me.btnLista.TabIndex = 289
        Me.btnLista.Text = "Lista Trabajo"
        Me.btnLista.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLista.UseVisualStyleBackColor = True
        '
        'cboLista
        '
        Me.cboLista.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboLista.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLista.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLista.FormattingEnabled = True
        Me.cboLista.Location = New System.Drawing.Point(163, 77)
        Me.cboLista.Name = "cboLista"
        Me.cboLista.Size = New System.Drawing.Size(316, 28)
        Me.cboLista.TabIndex = 288
        '
        'btnCampana
        '
        Me.btnCampana.Image = Global.NorviNor.CRM.My.Resources.Resources.events1
        Me.btnCampana.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCampana.Location = New System.Drawing.Point(4, 48)
        Me.btnCampana.Name = "btnCampana"
        Me.btnCampana.Size = New System.Drawing.Size(159, 28)
        Me.btnCampana.TabIndex = 287
        Me.btnCampana.Text = "Campaña"
        Me.btnCampana.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCampana.UseVisualStyleBackColor = True
        '
        'cboCampana
        '
        Me.cboCampana.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboCampana.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCampana.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCampana.FormattingEnabled = True
        Me.cboCampana.Location = New System.Drawing.Point(163, 48)
        Me.cboCampana.Name = "cboCampana"
        Me.cboCampana.Size = New System.Drawing.Size(316, 28)
        Me.cboCampana.TabIndex = 4
        '
        'chkAccVencidas
        '
        Me.chkAccVencidas.Location = New System.Drawing.Point(7, 149)
        Me.chkAccVencidas.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkAccVencidas.Name = "chkAccVencidas"
        Me.chkAccVencidas.Size = New System.Drawing.Size(163, 25)
        Me.chkAccVencidas.TabIndex = 359
        Me.chkAccVencidas.Text = "Acciones Vencidas"
        Me.ToolTip1.SetToolTip(Me.chkAccVencidas, "Se exportan las acciones vencidas de la campaña, lista, operador(a) seleccionados" &
        " en Origen")
        Me.chkAccVencidas.UseVisualStyleBackColor = True
        '
        'chkBorrarAccExportadas
        '
        Me.chkBorrarAccExportadas.Location = New System.Drawing.Point(213, 124)
        Me.chkBorrarAccExportadas.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkBorrarAccExportadas.Name = "chkBorrarAccExportadas"
        Me.chkBorrarAccExportadas.Size = New System.Drawing.Size(139, 73)
        Me.chkBorrarAccExportadas.TabIndex = 360
        Me.chkBorrarAccExportadas.Text = "Borrar Acciones al terminar la exportación"
        Me.ToolTip1.SetToolTip(Me.chkBorrarAccExportadas, "Una vez exportadas las acciones, se borran en la  campaña, lista y operador(a) de" &
        " origen")
        Me.chkBorrarAccExportadas.UseVisualStyleBackColor = True
        '
        'chkAccPdtes
        '
        Me.chkAccPdtes.Location = New System.Drawing.Point(7, 175)
        Me.chkAccPdtes.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkAccPdtes.Name = "chkAccPdtes"
        Me.chkAccPdtes.Size = New System.Drawing.Size(179, 25)
        Me.chkAccPdtes.TabIndex = 362
        Me.chkAccPdtes.Text = "Acciones Pendientes"
        Me.ToolTip1.SetToolTip(Me.chkAccPdtes, "Se exportan las acciones pendientes de la campaña, lista, operador(a) seleccionad" &
        "os en Origen")
        Me.chkAccPdtes.UseVisualStyleBackColor = True
        '
        'chkAccTodas
        '
        Me.chkAccTodas.Location = New System.Drawing.Point(7, 124)
        Me.chkAccTodas.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkAccTodas.Name = "chkAccTodas"
        Me.chkAccTodas.Size = New System.Drawing.Size(163, 25)
        Me.chkAccTodas.TabIndex = 364
        Me.chkAccTodas.Text = "Todo"
        Me.ToolTip1.SetToolTip(Me.chkAccTodas, "Se exportan todas las acciones de la campaña, lista, operador(a) seleccionados en" &
        " Origen")
        Me.chkAccTodas.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.txtFichero)
        Me.GroupBox5.Location = New System.Drawing.Point(502, 28)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(395, 62)
        Me.GroupBox5.TabIndex = 347
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Nombre Fichero Destino"
        '
        'txtFichero
        '
        Me.txtFichero.Location = New System.Drawing.Point(18, 27)
        Me.txtFichero.Name = "txtFichero"
        Me.txtFichero.Size = New System.Drawing.Size(373, 29)
        Me.txtFichero.TabIndex = 0
        '
        'lblRuta
        '
        Me.lblRuta.Location = New System.Drawing.Point(501, 0)
        Me.lblRuta.Name = "lblRuta"
        Me.lblRuta.Size = New System.Drawing.Size(396, 25)
        Me.lblRuta.TabIndex = 348
        Me.lblRuta.Text = "C:\CallaRiaTelemarketing\Exportaciones\"
        Me.lblRuta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.chkContactos)
        Me.GroupBox6.Controls.Add(Me.chkPotenciales)
        Me.GroupBox6.Controls.Add(Me.chkClientes)
        Me.GroupBox6.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(483, 78)
        Me.GroupBox6.TabIndex = 349
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Contactos Origen"
        '
        'chkContactos
        '
        Me.chkContactos.Location = New System.Drawing.Point(326, 38)
        Me.chkContactos.Name = "chkContactos"
        Me.chkContactos.Size = New System.Drawing.Size(130, 25)
        Me.chkContactos.TabIndex = 2
        Me.chkContactos.TabStop = True
        Me.chkContactos.Text = "Contactos"
        Me.chkContactos.UseVisualStyleBackColor = True
        '
        'chkPotenciales
        '
        Me.chkPotenciales.Location = New System.Drawing.Point(163, 38)
        Me.chkPotenciales.Name = "chkPotenciales"
        Me.chkPotenciales.Size = New System.Drawing.Size(127, 25)
        Me.chkPotenciales.TabIndex = 1
        Me.chkPotenciales.TabStop = True
        Me.chkPotenciales.Text = "Potenciales"
        Me.chkPotenciales.UseVisualStyleBackColor = True
        '
        'chkClientes
        '
        Me.chkClientes.Location = New System.Drawing.Point(11, 38)
        Me.chkClientes.Name = "chkClientes"
        Me.chkClientes.Size = New System.Drawing.Size(119, 25)
        Me.chkClientes.TabIndex = 0
        Me.chkClientes.TabStop = True
        Me.chkClientes.Text = "Clientes"
        Me.chkClientes.UseVisualStyleBackColor = True
        '
        'btnAbrir
        '
        Me.btnAbrir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbrir.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAbrir.Image = Global.NorviNor.CRM.My.Resources.Resources.file_extension_xls
        Me.btnAbrir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAbrir.Location = New System.Drawing.Point(903, 172)
        Me.btnAbrir.Name = "btnAbrir"
        Me.btnAbrir.Size = New System.Drawing.Size(93, 69)
        Me.btnAbrir.TabIndex = 350
        Me.btnAbrir.Text = "Abrir"
        Me.btnAbrir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAbrir.UseVisualStyleBackColor = True
        Me.btnAbrir.Visible = False
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Grid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.Grid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.Grid.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Grid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Location = New System.Drawing.Point(12, 306)
        Me.Grid.Name = "Grid"
        Me.Grid.ReadOnly = True
        Me.Grid.RowHeadersVisible = False
        Me.Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid.Size = New System.Drawing.Size(483, 364)
        Me.Grid.TabIndex = 351
        '
        'btnExportarNC
        '
        Me.btnExportarNC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExportarNC.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExportarNC.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnExportarNC.ImageIndex = 6
        Me.btnExportarNC.Location = New System.Drawing.Point(388, 121)
        Me.btnExportarNC.Name = "btnExportarNC"
        Me.btnExportarNC.Size = New System.Drawing.Size(93, 79)
        Me.btnExportarNC.TabIndex = 352
        Me.btnExportarNC.Text = "Exportar a Campaña Lista Operador"
        Me.btnExportarNC.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnExportarNC.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.chkAccTodas)
        Me.GroupBox8.Controls.Add(Me.chkAccPdtes)
        Me.GroupBox8.Controls.Add(Me.chkBorrarAccExportadas)
        Me.GroupBox8.Controls.Add(Me.chkAccVencidas)
        Me.GroupBox8.Controls.Add(Me.cboOperadorE)
        Me.GroupBox8.Controls.Add(Me.Button4)
        Me.GroupBox8.Controls.Add(Me.Button5)
        Me.GroupBox8.Controls.Add(Me.cboListaE)
        Me.GroupBox8.Controls.Add(Me.Button6)
        Me.GroupBox8.Controls.Add(Me.cboCampanaE)
        Me.GroupBox8.Controls.Add(Me.btnExportarNC)
        Me.GroupBox8.Location = New System.Drawing.Point(502, 465)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(495, 205)
        Me.GroupBox8.TabIndex = 361
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Exportar a  Campaña - Lista - Operador(a)"
        '
        'cboOperadorE
        '
        Me.cboOperadorE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboOperadorE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOperadorE.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOperadorE.FormattingEnabled = True
        Me.cboOperadorE.Location = New System.Drawing.Point(140, 88)
        Me.cboOperadorE.Margin = New System.Windows.Forms.Padding(2, 0, 2, 2)
        Me.cboOperadorE.Name = "cboOperadorE"
        Me.cboOperadorE.Size = New System.Drawing.Size(341, 28)
        Me.cboOperadorE.TabIndex = 358
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Image = Global.NorviNor.CRM.My.Resources.Resources.headphone_mic1
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.Location = New System.Drawing.Point(6, 88)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(130, 28)
        Me.Button4.TabIndex = 357
        Me.Button4.Text = "Operador(a)"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Image = Global.NorviNor.CRM.My.Resources.Resources.text_list_numbers1
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button5.Location = New System.Drawing.Point(6, 59)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(130, 28)
        Me.Button5.TabIndex = 356
        Me.Button5.Text = "Lista Trabajo"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button5.UseVisualStyleBackColor = True
        '
        'cboListaE
        '
        Me.cboListaE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboListaE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboListaE.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboListaE.FormattingEnabled = True
        Me.cboListaE.Location = New System.Drawing.Point(140, 59)
        Me.cboListaE.Name = "cboListaE"
        Me.cboListaE.Size = New System.Drawing.Size(341, 28)
        Me.cboListaE.TabIndex = 355
        '
        'Button6
        '
        Me.Button6.Image = Global.NorviNor.CRM.My.Resources.Resources.events1
        Me.Button6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button6.Location = New System.Drawing.Point(6, 30)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(130, 28)
        Me.Button6.TabIndex = 354
        Me.Button6.Text = "Campaña"
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button6.UseVisualStyleBackColor = True
        '
        'cboCampanaE
        '
        Me.cboCampanaE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboCampanaE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCampanaE.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCampanaE.FormattingEnabled = True
        Me.cboCampanaE.Location = New System.Drawing.Point(140, 30)
        Me.cboCampanaE.Name = "cboCampanaE"
        Me.cboCampanaE.Size = New System.Drawing.Size(341, 28)
        Me.cboCampanaE.TabIndex = 353
        '
        'frmExportarActividad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.lblDemo)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.btnAbrir)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.lblRuta)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnSalir)
        Me.Controls.Add(Me.btnExportar)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmExportarActividad"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Exportar Actividad"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents chkListaT As CheckBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents chkAcciones As CheckBox
    Friend WithEvents chkVencimientos As CheckBox
    Friend WithEvents chkSituaciones As CheckBox
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents Hasta As MaskedTextBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents Desde As MaskedTextBox
    Friend WithEvents lblDemo As Label
    Friend WithEvents btnSalir As Button
    Friend WithEvents btnExportar As Button
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents cboExpediente As ComboBox
    Friend WithEvents Button1 As Button
    Friend WithEvents cboOperador As ComboBox
    Friend WithEvents btnOperador As Button
    Friend WithEvents btnLista As Button
    Friend WithEvents cboLista As ComboBox
    Friend WithEvents btnCampana As Button
    Friend WithEvents cboCampana As ComboBox
    Friend WithEvents cboSituaciones As ComboBox
    Friend WithEvents cboResultados As ComboBox
    Friend WithEvents chkResultados As CheckBox
    Friend WithEvents cboAcciones As ComboBox
    Friend WithEvents lbl3m As Label
    Friend WithEvents lbl2m As Label
    Friend WithEvents lbl1m As Label
    Friend WithEvents btnLimpiar As Button
    Friend WithEvents lbl6m As Label
    Friend WithEvents lbl4m As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents btnFecha As Button
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents txtFichero As TextBox
    Friend WithEvents lblRuta As Label
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents chkContactos As RadioButton
    Friend WithEvents chkPotenciales As RadioButton
    Friend WithEvents chkClientes As RadioButton
    Friend WithEvents btnAbrir As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Grid As DataGridView
    Friend WithEvents chkCuestionarios As CheckBox
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents H As DateTimePicker
    Friend WithEvents D As DateTimePicker
    Friend WithEvents chkPedidos As CheckBox
    Friend WithEvents btnExportarNC As Button
    Friend WithEvents GroupBox8 As GroupBox
    Friend WithEvents cboOperadorE As ComboBox
    Friend WithEvents Button4 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents cboListaE As ComboBox
    Friend WithEvents Button6 As Button
    Friend WithEvents cboCampanaE As ComboBox
    Friend WithEvents chkAccPdtes As CheckBox
    Friend WithEvents chkBorrarAccExportadas As CheckBox
    Friend WithEvents chkAccVencidas As CheckBox
    Friend WithEvents btnActuales As Button
    Friend WithEvents chkAccTodas As CheckBox
End Class

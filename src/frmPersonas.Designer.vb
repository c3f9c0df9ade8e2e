<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPersonas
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
        Dim Label30 As System.Windows.Forms.Label
        Dim Label32 As System.Windows.Forms.Label
        Dim Label36 As System.Windows.Forms.Label
        Dim Label37 As System.Windows.Forms.Label
        Dim Label47 As System.Windows.Forms.Label
        Dim Label1 As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPersonas))
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.btnVerCon = New System.Windows.Forms.Button()
        Me.btnBorrarCon = New System.Windows.Forms.Button()
        Me.btnNuevoCon = New System.Windows.Forms.Button()
        Me.btnGrabarCon = New System.Windows.Forms.Button()
        Me.PanelContacto = New System.Windows.Forms.TableLayoutPanel()
        Me.cboSexo = New System.Windows.Forms.ComboBox()
        Me.cboDiscapacidad = New System.Windows.Forms.ComboBox()
        Me.lblC5 = New System.Windows.Forms.Label()
        Me.txtPerCampoLibre = New System.Windows.Forms.TextBox()
        Me.lblC4 = New System.Windows.Forms.Label()
        Me.lblC3 = New System.Windows.Forms.Label()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.lblC2 = New System.Windows.Forms.Label()
        Me.chkEmailC = New System.Windows.Forms.CheckBox()
        Me.lblC1 = New System.Windows.Forms.Label()
        Me.chkSMSC = New System.Windows.Forms.CheckBox()
        Me.txtEmailC = New System.Windows.Forms.TextBox()
        Me.cboTratamientoC = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtNIFC = New System.Windows.Forms.TextBox()
        Me.txtFaxC = New System.Windows.Forms.TextBox()
        Me.btnC6 = New System.Windows.Forms.Button()
        Me.txtNombreC = New System.Windows.Forms.TextBox()
        Me.cboCargoC = New System.Windows.Forms.ComboBox()
        Me.btnC1 = New System.Windows.Forms.Button()
        Me.btnC4 = New System.Windows.Forms.Button()
        Me.txtT2C = New System.Windows.Forms.TextBox()
        Me.txtNombrePC = New System.Windows.Forms.TextBox()
        Me.btnC5 = New System.Windows.Forms.Button()
        Me.txtTMC = New System.Windows.Forms.TextBox()
        Me.btnC3 = New System.Windows.Forms.Button()
        Me.txtT1C = New System.Windows.Forms.TextBox()
        Me.txtExtension = New System.Windows.Forms.TextBox()
        Me.FecNacC = New System.Windows.Forms.MaskedTextBox()
        Me.btnEmailP = New System.Windows.Forms.Button()
        Me.txtC2 = New System.Windows.Forms.TextBox()
        Me.txtC4 = New System.Windows.Forms.TextBox()
        Me.txtC1 = New System.Windows.Forms.TextBox()
        Me.txtC3 = New System.Windows.Forms.TextBox()
        Me.chkLOPDC = New System.Windows.Forms.CheckBox()
        Me.txtAfiliacion = New System.Windows.Forms.TextBox()
        Me.txtGrupoCotizacion = New System.Windows.Forms.TextBox()
        Me.chkFaxC = New System.Windows.Forms.CheckBox()
        Me.txtC5 = New System.Windows.Forms.TextBox()
        Me.chkRobinsonC = New System.Windows.Forms.CheckBox()
        Label30 = New System.Windows.Forms.Label()
        Label32 = New System.Windows.Forms.Label()
        Label36 = New System.Windows.Forms.Label()
        Label37 = New System.Windows.Forms.Label()
        Label47 = New System.Windows.Forms.Label()
        Label1 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        Me.Panel3.SuspendLayout()
        Me.PanelContacto.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label30
        '
        Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Label30.Dock = System.Windows.Forms.DockStyle.Fill
        Label30.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label30.ForeColor = System.Drawing.Color.White
        Label30.Location = New System.Drawing.Point(449, 141)
        Label30.Margin = New System.Windows.Forms.Padding(1)
        Label30.Name = "Label30"
        Label30.Size = New System.Drawing.Size(145, 26)
        Label30.TabIndex = 321
        Label30.Text = "Nacimiento"
        Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Label32.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Label32.Dock = System.Windows.Forms.DockStyle.Fill
        Label32.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label32.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label32.ForeColor = System.Drawing.Color.White
        Label32.Location = New System.Drawing.Point(449, 57)
        Label32.Margin = New System.Windows.Forms.Padding(1)
        Label32.Name = "Label32"
        Label32.Size = New System.Drawing.Size(145, 26)
        Label32.TabIndex = 315
        Label32.Text = "Nombre Propio"
        Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label36
        '
        Label36.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Label36.Dock = System.Windows.Forms.DockStyle.Fill
        Label36.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label36.ForeColor = System.Drawing.Color.White
        Label36.Location = New System.Drawing.Point(1, 169)
        Label36.Margin = New System.Windows.Forms.Padding(1)
        Label36.Name = "Label36"
        Label36.Size = New System.Drawing.Size(135, 26)
        Label36.TabIndex = 389
        Label36.Text = "Nº Afiliación SS"
        Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label37
        '
        Label37.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Label37.Dock = System.Windows.Forms.DockStyle.Fill
        Label37.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label37.ForeColor = System.Drawing.Color.White
        Label37.Location = New System.Drawing.Point(449, 169)
        Label37.Margin = New System.Windows.Forms.Padding(1)
        Label37.Name = "Label37"
        Label37.Size = New System.Drawing.Size(145, 26)
        Label37.TabIndex = 390
        Label37.Text = "Grupo Cotización"
        Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label47
        '
        Label47.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Label47.Dock = System.Windows.Forms.DockStyle.Fill
        Label47.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label47.ForeColor = System.Drawing.Color.White
        Label47.Location = New System.Drawing.Point(1, 281)
        Label47.Margin = New System.Windows.Forms.Padding(1)
        Label47.Name = "Label47"
        Label47.Size = New System.Drawing.Size(135, 32)
        Label47.TabIndex = 391
        Label47.Text = "Campo libre"
        Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.White
        Label1.Location = New System.Drawing.Point(779, 113)
        Label1.Margin = New System.Windows.Forms.Padding(1)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(135, 26)
        Label1.TabIndex = 392
        Label1.Text = "Sexo (H/M)"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.White
        Label2.Location = New System.Drawing.Point(779, 141)
        Label2.Margin = New System.Windows.Forms.Padding(1)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(135, 26)
        Label2.TabIndex = 393
        Label2.Text = "Discapacidad (S/N)"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.Control
        Me.Panel3.Controls.Add(Me.btnSalir)
        Me.Panel3.Controls.Add(Me.btnVerCon)
        Me.Panel3.Controls.Add(Me.btnBorrarCon)
        Me.Panel3.Controls.Add(Me.btnNuevoCon)
        Me.Panel3.Controls.Add(Me.btnGrabarCon)
        Me.Panel3.Controls.Add(Me.PanelContacto)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1067, 322)
        Me.Panel3.TabIndex = 1
        '
        'btnSalir
        '
        Me.btnSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSalir.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnSalir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalir.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalir.Image = Global.NorviNor.CRM.My.Resources.Resources.salir
        Me.btnSalir.Location = New System.Drawing.Point(1007, 7)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(52, 44)
        Me.btnSalir.TabIndex = 376
        Me.btnSalir.Tag = ""
        Me.btnSalir.UseVisualStyleBackColor = True
        '
        'btnVerCon
        '
        Me.btnVerCon.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVerCon.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnVerCon.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnVerCon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVerCon.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVerCon.Image = CType(resources.GetObject("btnVerCon.Image"), System.Drawing.Image)
        Me.btnVerCon.Location = New System.Drawing.Point(1007, 204)
        Me.btnVerCon.Margin = New System.Windows.Forms.Padding(2)
        Me.btnVerCon.Name = "btnVerCon"
        Me.btnVerCon.Size = New System.Drawing.Size(52, 44)
        Me.btnVerCon.TabIndex = 375
        Me.btnVerCon.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.btnVerCon.UseVisualStyleBackColor = True
        Me.btnVerCon.Visible = False
        '
        'btnBorrarCon
        '
        Me.btnBorrarCon.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBorrarCon.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnBorrarCon.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnBorrarCon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBorrarCon.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBorrarCon.Image = CType(resources.GetObject("btnBorrarCon.Image"), System.Drawing.Image)
        Me.btnBorrarCon.Location = New System.Drawing.Point(1007, 156)
        Me.btnBorrarCon.Margin = New System.Windows.Forms.Padding(2)
        Me.btnBorrarCon.Name = "btnBorrarCon"
        Me.btnBorrarCon.Size = New System.Drawing.Size(52, 44)
        Me.btnBorrarCon.TabIndex = 374
        Me.btnBorrarCon.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.btnBorrarCon.UseVisualStyleBackColor = True
        '
        'btnNuevoCon
        '
        Me.btnNuevoCon.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNuevoCon.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnNuevoCon.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnNuevoCon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNuevoCon.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNuevoCon.Image = Global.NorviNor.CRM.My.Resources.Resources.page
        Me.btnNuevoCon.Location = New System.Drawing.Point(1007, 107)
        Me.btnNuevoCon.Name = "btnNuevoCon"
        Me.btnNuevoCon.Size = New System.Drawing.Size(52, 44)
        Me.btnNuevoCon.TabIndex = 373
        Me.btnNuevoCon.Tag = ""
        Me.btnNuevoCon.UseVisualStyleBackColor = True
        '
        'btnGrabarCon
        '
        Me.btnGrabarCon.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGrabarCon.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnGrabarCon.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnGrabarCon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGrabarCon.Image = CType(resources.GetObject("btnGrabarCon.Image"), System.Drawing.Image)
        Me.btnGrabarCon.Location = New System.Drawing.Point(1007, 57)
        Me.btnGrabarCon.Name = "btnGrabarCon"
        Me.btnGrabarCon.Size = New System.Drawing.Size(52, 44)
        Me.btnGrabarCon.TabIndex = 0
        Me.btnGrabarCon.UseVisualStyleBackColor = True
        '
        'PanelContacto
        '
        Me.PanelContacto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelContacto.ColumnCount = 7
        Me.PanelContacto.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.01472!))
        Me.PanelContacto.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.01963!))
        Me.PanelContacto.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 13.93523!))
        Me.PanelContacto.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.99608!))
        Me.PanelContacto.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.01963!))
        Me.PanelContacto.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.01472!))
        Me.PanelContacto.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 79.0!))
        Me.PanelContacto.Controls.Add(Me.cboSexo, 6, 4)
        Me.PanelContacto.Controls.Add(Me.cboDiscapacidad, 6, 5)
        Me.PanelContacto.Controls.Add(Label2, 5, 5)
        Me.PanelContacto.Controls.Add(Me.lblC5, 0, 9)
        Me.PanelContacto.Controls.Add(Me.txtPerCampoLibre, 1, 10)
        Me.PanelContacto.Controls.Add(Me.lblC4, 3, 8)
        Me.PanelContacto.Controls.Add(Me.lblC3, 0, 8)
        Me.PanelContacto.Controls.Add(Me.Button9, 0, 2)
        Me.PanelContacto.Controls.Add(Me.lblC2, 3, 7)
        Me.PanelContacto.Controls.Add(Me.chkEmailC, 1, 1)
        Me.PanelContacto.Controls.Add(Me.lblC1, 0, 7)
        Me.PanelContacto.Controls.Add(Me.chkSMSC, 2, 4)
        Me.PanelContacto.Controls.Add(Me.txtEmailC, 2, 1)
        Me.PanelContacto.Controls.Add(Me.cboTratamientoC, 1, 2)
        Me.PanelContacto.Controls.Add(Me.Label29, 0, 5)
        Me.PanelContacto.Controls.Add(Me.txtNIFC, 1, 5)
        Me.PanelContacto.Controls.Add(Label30, 3, 5)
        Me.PanelContacto.Controls.Add(Me.txtFaxC, 4, 4)
        Me.PanelContacto.Controls.Add(Me.btnC6, 3, 4)
        Me.PanelContacto.Controls.Add(Me.txtNombreC, 2, 0)
        Me.PanelContacto.Controls.Add(Me.cboCargoC, 1, 0)
        Me.PanelContacto.Controls.Add(Me.btnC1, 0, 0)
        Me.PanelContacto.Controls.Add(Me.btnC4, 3, 3)
        Me.PanelContacto.Controls.Add(Me.txtT2C, 4, 3)
        Me.PanelContacto.Controls.Add(Label32, 3, 2)
        Me.PanelContacto.Controls.Add(Me.txtNombrePC, 4, 2)
        Me.PanelContacto.Controls.Add(Me.btnC5, 0, 4)
        Me.PanelContacto.Controls.Add(Me.txtTMC, 1, 4)
        Me.PanelContacto.Controls.Add(Me.btnC3, 0, 3)
        Me.PanelContacto.Controls.Add(Me.txtT1C, 1, 3)
        Me.PanelContacto.Controls.Add(Me.txtExtension, 2, 3)
        Me.PanelContacto.Controls.Add(Me.FecNacC, 4, 5)
        Me.PanelContacto.Controls.Add(Me.btnEmailP, 0, 1)
        Me.PanelContacto.Controls.Add(Me.txtC2, 4, 7)
        Me.PanelContacto.Controls.Add(Me.txtC4, 4, 8)
        Me.PanelContacto.Controls.Add(Me.txtC1, 1, 7)
        Me.PanelContacto.Controls.Add(Me.txtC3, 1, 8)
        Me.PanelContacto.Controls.Add(Me.chkLOPDC, 2, 5)
        Me.PanelContacto.Controls.Add(Me.txtAfiliacion, 1, 6)
        Me.PanelContacto.Controls.Add(Me.txtGrupoCotizacion, 4, 6)
        Me.PanelContacto.Controls.Add(Label36, 0, 6)
        Me.PanelContacto.Controls.Add(Label37, 3, 6)
        Me.PanelContacto.Controls.Add(Me.chkFaxC, 5, 0)
        Me.PanelContacto.Controls.Add(Me.txtC5, 1, 9)
        Me.PanelContacto.Controls.Add(Label47, 0, 10)
        Me.PanelContacto.Controls.Add(Me.chkRobinsonC, 5, 1)
        Me.PanelContacto.Controls.Add(Label1, 5, 4)
        Me.PanelContacto.Location = New System.Drawing.Point(3, 1)
        Me.PanelContacto.Name = "PanelContacto"
        Me.PanelContacto.RowCount = 11
        Me.PanelContacto.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.PanelContacto.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.PanelContacto.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.PanelContacto.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.PanelContacto.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.PanelContacto.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.PanelContacto.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.PanelContacto.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.PanelContacto.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.PanelContacto.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.PanelContacto.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.PanelContacto.Size = New System.Drawing.Size(998, 314)
        Me.PanelContacto.TabIndex = 368
        '
        'cboSexo
        '
        Me.cboSexo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboSexo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSexo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSexo.FormattingEnabled = True
        Me.cboSexo.Items.AddRange(New Object() {" ", "H", "M"})
        Me.cboSexo.Location = New System.Drawing.Point(917, 114)
        Me.cboSexo.Margin = New System.Windows.Forms.Padding(2)
        Me.cboSexo.MaxLength = 5
        Me.cboSexo.Name = "cboSexo"
        Me.cboSexo.Size = New System.Drawing.Size(79, 24)
        Me.cboSexo.TabIndex = 13
        '
        'cboDiscapacidad
        '
        Me.cboDiscapacidad.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboDiscapacidad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDiscapacidad.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDiscapacidad.FormattingEnabled = True
        Me.cboDiscapacidad.Items.AddRange(New Object() {"", "S", "N"})
        Me.cboDiscapacidad.Location = New System.Drawing.Point(917, 142)
        Me.cboDiscapacidad.Margin = New System.Windows.Forms.Padding(2)
        Me.cboDiscapacidad.MaxLength = 5
        Me.cboDiscapacidad.Name = "cboDiscapacidad"
        Me.cboDiscapacidad.Size = New System.Drawing.Size(79, 24)
        Me.cboDiscapacidad.TabIndex = 14
        '
        'lblC5
        '
        Me.lblC5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblC5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblC5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC5.ForeColor = System.Drawing.Color.White
        Me.lblC5.Location = New System.Drawing.Point(1, 253)
        Me.lblC5.Margin = New System.Windows.Forms.Padding(1)
        Me.lblC5.Name = "lblC5"
        Me.lblC5.Size = New System.Drawing.Size(135, 26)
        Me.lblC5.TabIndex = 395
        Me.lblC5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPerCampoLibre
        '
        Me.PanelContacto.SetColumnSpan(Me.txtPerCampoLibre, 5)
        Me.txtPerCampoLibre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPerCampoLibre.Location = New System.Drawing.Point(139, 282)
        Me.txtPerCampoLibre.Margin = New System.Windows.Forms.Padding(2)
        Me.txtPerCampoLibre.MaxLength = 150
        Me.txtPerCampoLibre.Name = "txtPerCampoLibre"
        Me.txtPerCampoLibre.Size = New System.Drawing.Size(774, 27)
        Me.txtPerCampoLibre.TabIndex = 22
        '
        'lblC4
        '
        Me.lblC4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblC4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblC4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC4.ForeColor = System.Drawing.Color.White
        Me.lblC4.Location = New System.Drawing.Point(449, 225)
        Me.lblC4.Margin = New System.Windows.Forms.Padding(1)
        Me.lblC4.Name = "lblC4"
        Me.lblC4.Size = New System.Drawing.Size(145, 26)
        Me.lblC4.TabIndex = 394
        Me.lblC4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblC3
        '
        Me.lblC3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblC3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblC3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC3.ForeColor = System.Drawing.Color.White
        Me.lblC3.Location = New System.Drawing.Point(1, 225)
        Me.lblC3.Margin = New System.Windows.Forms.Padding(1)
        Me.lblC3.Name = "lblC3"
        Me.lblC3.Size = New System.Drawing.Size(135, 26)
        Me.lblC3.TabIndex = 393
        Me.lblC3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.ForeColor = System.Drawing.Color.White
        Me.Button9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button9.Location = New System.Drawing.Point(0, 56)
        Me.Button9.Margin = New System.Windows.Forms.Padding(0)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(137, 28)
        Me.Button9.TabIndex = 386
        Me.Button9.Text = "Tratamiento"
        Me.Button9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button9.UseVisualStyleBackColor = False
        '
        'lblC2
        '
        Me.lblC2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblC2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblC2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC2.ForeColor = System.Drawing.Color.White
        Me.lblC2.Location = New System.Drawing.Point(449, 197)
        Me.lblC2.Margin = New System.Windows.Forms.Padding(1)
        Me.lblC2.Name = "lblC2"
        Me.lblC2.Size = New System.Drawing.Size(145, 26)
        Me.lblC2.TabIndex = 392
        Me.lblC2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkEmailC
        '
        Me.chkEmailC.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkEmailC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEmailC.Location = New System.Drawing.Point(140, 31)
        Me.chkEmailC.Name = "chkEmailC"
        Me.chkEmailC.Size = New System.Drawing.Size(117, 19)
        Me.chkEmailC.TabIndex = 3
        Me.chkEmailC.Text = "Acepta envío"
        Me.chkEmailC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkEmailC.UseVisualStyleBackColor = True
        '
        'lblC1
        '
        Me.lblC1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblC1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblC1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC1.ForeColor = System.Drawing.Color.White
        Me.lblC1.Location = New System.Drawing.Point(1, 197)
        Me.lblC1.Margin = New System.Windows.Forms.Padding(1)
        Me.lblC1.Name = "lblC1"
        Me.lblC1.Size = New System.Drawing.Size(135, 26)
        Me.lblC1.TabIndex = 391
        Me.lblC1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkSMSC
        '
        Me.chkSMSC.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSMSC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkSMSC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSMSC.Location = New System.Drawing.Point(323, 115)
        Me.chkSMSC.Name = "chkSMSC"
        Me.chkSMSC.Size = New System.Drawing.Size(122, 22)
        Me.chkSMSC.TabIndex = 377
        Me.chkSMSC.Text = "SMS"
        Me.chkSMSC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSMSC.UseVisualStyleBackColor = True
        '
        'txtEmailC
        '
        Me.PanelContacto.SetColumnSpan(Me.txtEmailC, 3)
        Me.txtEmailC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtEmailC.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmailC.Location = New System.Drawing.Point(322, 30)
        Me.txtEmailC.Margin = New System.Windows.Forms.Padding(2)
        Me.txtEmailC.MaxLength = 50
        Me.txtEmailC.Name = "txtEmailC"
        Me.txtEmailC.Size = New System.Drawing.Size(454, 24)
        Me.txtEmailC.TabIndex = 4
        '
        'cboTratamientoC
        '
        Me.PanelContacto.SetColumnSpan(Me.cboTratamientoC, 2)
        Me.cboTratamientoC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboTratamientoC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTratamientoC.FormattingEnabled = True
        Me.cboTratamientoC.Location = New System.Drawing.Point(137, 56)
        Me.cboTratamientoC.Margin = New System.Windows.Forms.Padding(0)
        Me.cboTratamientoC.Name = "cboTratamientoC"
        Me.cboTratamientoC.Size = New System.Drawing.Size(311, 28)
        Me.cboTratamientoC.TabIndex = 5
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label29.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Location = New System.Drawing.Point(1, 141)
        Me.Label29.Margin = New System.Windows.Forms.Padding(1)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(135, 26)
        Me.Label29.TabIndex = 150
        Me.Label29.Text = "NIF/NIE"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNIFC
        '
        Me.txtNIFC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNIFC.Location = New System.Drawing.Point(139, 142)
        Me.txtNIFC.Margin = New System.Windows.Forms.Padding(2)
        Me.txtNIFC.MaxLength = 15
        Me.txtNIFC.Name = "txtNIFC"
        Me.txtNIFC.Size = New System.Drawing.Size(179, 27)
        Me.txtNIFC.TabIndex = 11
        '
        'txtFaxC
        '
        Me.txtFaxC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtFaxC.Location = New System.Drawing.Point(597, 114)
        Me.txtFaxC.Margin = New System.Windows.Forms.Padding(2)
        Me.txtFaxC.MaxLength = 25
        Me.txtFaxC.Name = "txtFaxC"
        Me.txtFaxC.Size = New System.Drawing.Size(179, 27)
        Me.txtFaxC.TabIndex = 10
        '
        'btnC6
        '
        Me.btnC6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnC6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnC6.FlatAppearance.BorderSize = 0
        Me.btnC6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnC6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnC6.ForeColor = System.Drawing.Color.White
        Me.btnC6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnC6.Location = New System.Drawing.Point(449, 113)
        Me.btnC6.Margin = New System.Windows.Forms.Padding(1)
        Me.btnC6.Name = "btnC6"
        Me.btnC6.Size = New System.Drawing.Size(145, 26)
        Me.btnC6.TabIndex = 284
        Me.btnC6.Text = "Teléfono 3"
        Me.btnC6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnC6.UseVisualStyleBackColor = False
        '
        'txtNombreC
        '
        Me.PanelContacto.SetColumnSpan(Me.txtNombreC, 3)
        Me.txtNombreC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNombreC.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNombreC.Location = New System.Drawing.Point(322, 2)
        Me.txtNombreC.Margin = New System.Windows.Forms.Padding(2)
        Me.txtNombreC.MaxLength = 150
        Me.txtNombreC.Name = "txtNombreC"
        Me.txtNombreC.Size = New System.Drawing.Size(454, 24)
        Me.txtNombreC.TabIndex = 1
        '
        'cboCargoC
        '
        Me.cboCargoC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCargoC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCargoC.FormattingEnabled = True
        Me.cboCargoC.Items.AddRange(New Object() {"", "D.", "Dña", "Sr.", "Sra.", "Empresa", "Autónomo", "Profesional", "-"})
        Me.cboCargoC.Location = New System.Drawing.Point(139, 2)
        Me.cboCargoC.Margin = New System.Windows.Forms.Padding(2)
        Me.cboCargoC.MaxLength = 5
        Me.cboCargoC.Name = "cboCargoC"
        Me.cboCargoC.Size = New System.Drawing.Size(179, 24)
        Me.cboCargoC.TabIndex = 0
        '
        'btnC1
        '
        Me.btnC1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnC1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnC1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnC1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnC1.ForeColor = System.Drawing.Color.White
        Me.btnC1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnC1.Location = New System.Drawing.Point(0, 0)
        Me.btnC1.Margin = New System.Windows.Forms.Padding(0)
        Me.btnC1.Name = "btnC1"
        Me.btnC1.Size = New System.Drawing.Size(137, 28)
        Me.btnC1.TabIndex = 10
        Me.btnC1.Text = "Contacto"
        Me.btnC1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnC1.UseVisualStyleBackColor = False
        '
        'btnC4
        '
        Me.btnC4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnC4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnC4.FlatAppearance.BorderSize = 0
        Me.btnC4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnC4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnC4.ForeColor = System.Drawing.Color.White
        Me.btnC4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnC4.Location = New System.Drawing.Point(449, 85)
        Me.btnC4.Margin = New System.Windows.Forms.Padding(1)
        Me.btnC4.Name = "btnC4"
        Me.btnC4.Size = New System.Drawing.Size(145, 26)
        Me.btnC4.TabIndex = 300
        Me.btnC4.Text = "Teléfono 2"
        Me.btnC4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnC4.UseVisualStyleBackColor = False
        '
        'txtT2C
        '
        Me.txtT2C.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtT2C.Location = New System.Drawing.Point(597, 86)
        Me.txtT2C.Margin = New System.Windows.Forms.Padding(2)
        Me.txtT2C.MaxLength = 25
        Me.txtT2C.Name = "txtT2C"
        Me.txtT2C.Size = New System.Drawing.Size(179, 27)
        Me.txtT2C.TabIndex = 8
        '
        'txtNombrePC
        '
        Me.PanelContacto.SetColumnSpan(Me.txtNombrePC, 3)
        Me.txtNombrePC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNombrePC.Location = New System.Drawing.Point(597, 58)
        Me.txtNombrePC.Margin = New System.Windows.Forms.Padding(2)
        Me.txtNombrePC.MaxLength = 50
        Me.txtNombrePC.Name = "txtNombrePC"
        Me.txtNombrePC.Size = New System.Drawing.Size(399, 27)
        Me.txtNombrePC.TabIndex = 6
        '
        'btnC5
        '
        Me.btnC5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnC5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnC5.FlatAppearance.BorderSize = 0
        Me.btnC5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnC5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnC5.ForeColor = System.Drawing.Color.White
        Me.btnC5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnC5.Location = New System.Drawing.Point(1, 113)
        Me.btnC5.Margin = New System.Windows.Forms.Padding(1)
        Me.btnC5.Name = "btnC5"
        Me.btnC5.Size = New System.Drawing.Size(135, 26)
        Me.btnC5.TabIndex = 301
        Me.btnC5.Text = "Móvil"
        Me.btnC5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnC5.UseVisualStyleBackColor = False
        '
        'txtTMC
        '
        Me.txtTMC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTMC.Location = New System.Drawing.Point(139, 114)
        Me.txtTMC.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTMC.MaxLength = 25
        Me.txtTMC.Name = "txtTMC"
        Me.txtTMC.Size = New System.Drawing.Size(179, 27)
        Me.txtTMC.TabIndex = 9
        '
        'btnC3
        '
        Me.btnC3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnC3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnC3.FlatAppearance.BorderSize = 0
        Me.btnC3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnC3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnC3.ForeColor = System.Drawing.Color.White
        Me.btnC3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnC3.Location = New System.Drawing.Point(1, 85)
        Me.btnC3.Margin = New System.Windows.Forms.Padding(1)
        Me.btnC3.Name = "btnC3"
        Me.btnC3.Size = New System.Drawing.Size(135, 26)
        Me.btnC3.TabIndex = 283
        Me.btnC3.Text = "Teléfono 1"
        Me.btnC3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnC3.UseVisualStyleBackColor = False
        '
        'txtT1C
        '
        Me.txtT1C.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtT1C.Location = New System.Drawing.Point(139, 86)
        Me.txtT1C.Margin = New System.Windows.Forms.Padding(2)
        Me.txtT1C.MaxLength = 25
        Me.txtT1C.Name = "txtT1C"
        Me.txtT1C.Size = New System.Drawing.Size(179, 27)
        Me.txtT1C.TabIndex = 7
        '
        'txtExtension
        '
        Me.txtExtension.Location = New System.Drawing.Point(322, 86)
        Me.txtExtension.Margin = New System.Windows.Forms.Padding(2)
        Me.txtExtension.MaxLength = 6
        Me.txtExtension.Name = "txtExtension"
        Me.txtExtension.Size = New System.Drawing.Size(124, 27)
        Me.txtExtension.TabIndex = 304
        '
        'FecNacC
        '
        Me.FecNacC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FecNacC.Location = New System.Drawing.Point(597, 142)
        Me.FecNacC.Margin = New System.Windows.Forms.Padding(2)
        Me.FecNacC.Mask = "00/00/0000"
        Me.FecNacC.Name = "FecNacC"
        Me.FecNacC.Size = New System.Drawing.Size(179, 27)
        Me.FecNacC.TabIndex = 12
        Me.FecNacC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.FecNacC.ValidatingType = GetType(Date)
        '
        'btnEmailP
        '
        Me.btnEmailP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnEmailP.Enabled = False
        Me.btnEmailP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnEmailP.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEmailP.Location = New System.Drawing.Point(0, 28)
        Me.btnEmailP.Margin = New System.Windows.Forms.Padding(0)
        Me.btnEmailP.Name = "btnEmailP"
        Me.btnEmailP.Size = New System.Drawing.Size(137, 28)
        Me.btnEmailP.TabIndex = 370
        Me.btnEmailP.Text = "Email"
        Me.btnEmailP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEmailP.UseVisualStyleBackColor = True
        '
        'txtC2
        '
        Me.PanelContacto.SetColumnSpan(Me.txtC2, 2)
        Me.txtC2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtC2.Location = New System.Drawing.Point(597, 198)
        Me.txtC2.Margin = New System.Windows.Forms.Padding(2)
        Me.txtC2.MaxLength = 150
        Me.txtC2.Name = "txtC2"
        Me.txtC2.Size = New System.Drawing.Size(316, 27)
        Me.txtC2.TabIndex = 18
        '
        'txtC4
        '
        Me.PanelContacto.SetColumnSpan(Me.txtC4, 2)
        Me.txtC4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtC4.Location = New System.Drawing.Point(597, 226)
        Me.txtC4.Margin = New System.Windows.Forms.Padding(2)
        Me.txtC4.MaxLength = 150
        Me.txtC4.Name = "txtC4"
        Me.txtC4.Size = New System.Drawing.Size(316, 27)
        Me.txtC4.TabIndex = 20
        '
        'txtC1
        '
        Me.PanelContacto.SetColumnSpan(Me.txtC1, 2)
        Me.txtC1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtC1.Location = New System.Drawing.Point(139, 198)
        Me.txtC1.Margin = New System.Windows.Forms.Padding(2)
        Me.txtC1.MaxLength = 150
        Me.txtC1.Name = "txtC1"
        Me.txtC1.Size = New System.Drawing.Size(307, 27)
        Me.txtC1.TabIndex = 17
        '
        'txtC3
        '
        Me.PanelContacto.SetColumnSpan(Me.txtC3, 2)
        Me.txtC3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtC3.Location = New System.Drawing.Point(139, 226)
        Me.txtC3.Margin = New System.Windows.Forms.Padding(2)
        Me.txtC3.MaxLength = 150
        Me.txtC3.Name = "txtC3"
        Me.txtC3.Size = New System.Drawing.Size(307, 27)
        Me.txtC3.TabIndex = 19
        '
        'chkLOPDC
        '
        Me.chkLOPDC.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkLOPDC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkLOPDC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLOPDC.Location = New System.Drawing.Point(323, 143)
        Me.chkLOPDC.Name = "chkLOPDC"
        Me.chkLOPDC.Size = New System.Drawing.Size(122, 22)
        Me.chkLOPDC.TabIndex = 376
        Me.chkLOPDC.Text = "LOPD"
        Me.chkLOPDC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkLOPDC.UseVisualStyleBackColor = True
        '
        'txtAfiliacion
        '
        Me.PanelContacto.SetColumnSpan(Me.txtAfiliacion, 2)
        Me.txtAfiliacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAfiliacion.Location = New System.Drawing.Point(139, 170)
        Me.txtAfiliacion.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAfiliacion.MaxLength = 20
        Me.txtAfiliacion.Name = "txtAfiliacion"
        Me.txtAfiliacion.Size = New System.Drawing.Size(307, 27)
        Me.txtAfiliacion.TabIndex = 15
        '
        'txtGrupoCotizacion
        '
        Me.PanelContacto.SetColumnSpan(Me.txtGrupoCotizacion, 2)
        Me.txtGrupoCotizacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtGrupoCotizacion.Location = New System.Drawing.Point(597, 170)
        Me.txtGrupoCotizacion.Margin = New System.Windows.Forms.Padding(2)
        Me.txtGrupoCotizacion.MaxLength = 50
        Me.txtGrupoCotizacion.Name = "txtGrupoCotizacion"
        Me.txtGrupoCotizacion.Size = New System.Drawing.Size(316, 27)
        Me.txtGrupoCotizacion.TabIndex = 16
        '
        'chkFaxC
        '
        Me.chkFaxC.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkFaxC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFaxC.Location = New System.Drawing.Point(781, 3)
        Me.chkFaxC.Name = "chkFaxC"
        Me.chkFaxC.Size = New System.Drawing.Size(131, 19)
        Me.chkFaxC.TabIndex = 2
        Me.chkFaxC.Text = "Inactiva"
        Me.chkFaxC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkFaxC.UseVisualStyleBackColor = True
        '
        'txtC5
        '
        Me.PanelContacto.SetColumnSpan(Me.txtC5, 5)
        Me.txtC5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtC5.Location = New System.Drawing.Point(139, 254)
        Me.txtC5.Margin = New System.Windows.Forms.Padding(2)
        Me.txtC5.MaxLength = 150
        Me.txtC5.Name = "txtC5"
        Me.txtC5.Size = New System.Drawing.Size(774, 27)
        Me.txtC5.TabIndex = 21
        '
        'chkRobinsonC
        '
        Me.chkRobinsonC.BackColor = System.Drawing.Color.Transparent
        Me.chkRobinsonC.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkRobinsonC.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRobinsonC.Location = New System.Drawing.Point(781, 31)
        Me.chkRobinsonC.Name = "chkRobinsonC"
        Me.chkRobinsonC.Size = New System.Drawing.Size(131, 19)
        Me.chkRobinsonC.TabIndex = 377
        Me.chkRobinsonC.Text = "Robinson"
        Me.chkRobinsonC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkRobinsonC.UseVisualStyleBackColor = False
        '
        'frmPersonas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1067, 322)
        Me.Controls.Add(Me.Panel3)
        Me.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmPersonas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Personas"
        Me.Panel3.ResumeLayout(False)
        Me.PanelContacto.ResumeLayout(False)
        Me.PanelContacto.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnVerCon As System.Windows.Forms.Button
    Friend WithEvents btnBorrarCon As System.Windows.Forms.Button
    Friend WithEvents btnNuevoCon As System.Windows.Forms.Button
    Friend WithEvents btnGrabarCon As System.Windows.Forms.Button
    Friend WithEvents PanelContacto As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblC5 As System.Windows.Forms.Label
    Friend WithEvents txtPerCampoLibre As System.Windows.Forms.TextBox
    Friend WithEvents lblC4 As System.Windows.Forms.Label
    Friend WithEvents chkRobinsonC As System.Windows.Forms.CheckBox
    Friend WithEvents lblC3 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents lblC2 As System.Windows.Forms.Label
    Friend WithEvents chkEmailC As System.Windows.Forms.CheckBox
    Friend WithEvents lblC1 As System.Windows.Forms.Label
    Friend WithEvents chkSMSC As System.Windows.Forms.CheckBox
    Friend WithEvents txtEmailC As System.Windows.Forms.TextBox
    Friend WithEvents cboTratamientoC As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtNIFC As System.Windows.Forms.TextBox
    Friend WithEvents txtFaxC As System.Windows.Forms.TextBox
    Friend WithEvents btnC6 As System.Windows.Forms.Button
    Friend WithEvents txtNombreC As System.Windows.Forms.TextBox
    Friend WithEvents cboCargoC As System.Windows.Forms.ComboBox
    Friend WithEvents btnC1 As System.Windows.Forms.Button
    Friend WithEvents btnC4 As System.Windows.Forms.Button
    Friend WithEvents txtT2C As System.Windows.Forms.TextBox
    Friend WithEvents txtNombrePC As System.Windows.Forms.TextBox
    Friend WithEvents btnC5 As System.Windows.Forms.Button
    Friend WithEvents txtTMC As System.Windows.Forms.TextBox
    Friend WithEvents btnC3 As System.Windows.Forms.Button
    Friend WithEvents txtT1C As System.Windows.Forms.TextBox
    Friend WithEvents txtExtension As System.Windows.Forms.TextBox
    Friend WithEvents FecNacC As System.Windows.Forms.MaskedTextBox
    Friend WithEvents btnEmailP As System.Windows.Forms.Button
    Friend WithEvents chkFaxC As System.Windows.Forms.CheckBox
    Friend WithEvents txtC2 As System.Windows.Forms.TextBox
    Friend WithEvents txtC4 As System.Windows.Forms.TextBox
    Friend WithEvents txtC1 As System.Windows.Forms.TextBox
    Friend WithEvents txtC3 As System.Windows.Forms.TextBox
    Friend WithEvents txtC5 As System.Windows.Forms.TextBox
    Friend WithEvents chkLOPDC As System.Windows.Forms.CheckBox
    Friend WithEvents txtAfiliacion As System.Windows.Forms.TextBox
    Friend WithEvents txtGrupoCotizacion As System.Windows.Forms.TextBox
    Friend WithEvents cboSexo As System.Windows.Forms.ComboBox
    Friend WithEvents cboDiscapacidad As System.Windows.Forms.ComboBox
    Friend WithEvents btnSalir As System.Windows.Forms.Button
End Class

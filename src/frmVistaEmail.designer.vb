<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVistaEmail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVistaEmail))
        Me.tblCabecera = New System.Windows.Forms.TableLayoutPanel()
        Me.lblAcuse = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Email = New System.Windows.Forms.TextBox()
        Me.Destinatario = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CC = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Asunto = New System.Windows.Forms.TextBox()
        Me.Adjuntos = New System.Windows.Forms.TextBox()
        Me.CCO = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblCampana = New System.Windows.Forms.Label()
        Me.lblLista = New System.Windows.Forms.Label()
        Me.lblMotivo = New System.Windows.Forms.Label()
        Me.lblPrioridad = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblFecha = New System.Windows.Forms.Label()
        Me.PanelEdicion = New System.Windows.Forms.Panel()
        Me.Texto = New System.Windows.Forms.RichTextBox()
        Me.PanelVP = New System.Windows.Forms.Panel()
        Me.WB = New System.Windows.Forms.WebBrowser()
        Me.lblHtml = New System.Windows.Forms.Label()
        Me.tblCabecera.SuspendLayout()
        Me.PanelEdicion.SuspendLayout()
        Me.PanelVP.SuspendLayout()
        Me.SuspendLayout()
        '
        'tblCabecera
        '
        Me.tblCabecera.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tblCabecera.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.OutsetPartial
        Me.tblCabecera.ColumnCount = 4
        Me.tblCabecera.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 114.0!))
        Me.tblCabecera.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblCabecera.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 105.0!))
        Me.tblCabecera.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 333.0!))
        Me.tblCabecera.Controls.Add(Me.lblAcuse, 3, 4)
        Me.tblCabecera.Controls.Add(Me.Label1, 0, 5)
        Me.tblCabecera.Controls.Add(Me.Label8, 0, 4)
        Me.tblCabecera.Controls.Add(Me.Email, 1, 1)
        Me.tblCabecera.Controls.Add(Me.Destinatario, 1, 0)
        Me.tblCabecera.Controls.Add(Me.Label2, 0, 0)
        Me.tblCabecera.Controls.Add(Me.Label3, 0, 1)
        Me.tblCabecera.Controls.Add(Me.Label7, 0, 3)
        Me.tblCabecera.Controls.Add(Me.CC, 1, 3)
        Me.tblCabecera.Controls.Add(Me.Label4, 0, 2)
        Me.tblCabecera.Controls.Add(Me.Asunto, 1, 2)
        Me.tblCabecera.Controls.Add(Me.Adjuntos, 1, 5)
        Me.tblCabecera.Controls.Add(Me.CCO, 1, 4)
        Me.tblCabecera.Controls.Add(Me.Label5, 2, 0)
        Me.tblCabecera.Controls.Add(Me.Label6, 2, 1)
        Me.tblCabecera.Controls.Add(Me.Label9, 2, 2)
        Me.tblCabecera.Controls.Add(Me.Label10, 2, 3)
        Me.tblCabecera.Controls.Add(Me.lblCampana, 3, 0)
        Me.tblCabecera.Controls.Add(Me.lblLista, 3, 1)
        Me.tblCabecera.Controls.Add(Me.lblMotivo, 3, 2)
        Me.tblCabecera.Controls.Add(Me.lblPrioridad, 3, 3)
        Me.tblCabecera.Controls.Add(Me.Label11, 2, 4)
        Me.tblCabecera.Controls.Add(Me.Label12, 2, 5)
        Me.tblCabecera.Controls.Add(Me.lblFecha, 3, 5)
        Me.tblCabecera.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tblCabecera.Location = New System.Drawing.Point(13, 13)
        Me.tblCabecera.Margin = New System.Windows.Forms.Padding(4)
        Me.tblCabecera.Name = "tblCabecera"
        Me.tblCabecera.RowCount = 6
        Me.tblCabecera.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tblCabecera.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tblCabecera.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tblCabecera.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.tblCabecera.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.tblCabecera.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tblCabecera.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tblCabecera.Size = New System.Drawing.Size(983, 217)
        Me.tblCabecera.TabIndex = 2
        '
        'lblAcuse
        '
        Me.lblAcuse.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAcuse.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAcuse.Location = New System.Drawing.Point(651, 146)
        Me.lblAcuse.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAcuse.Name = "lblAcuse"
        Me.lblAcuse.Size = New System.Drawing.Size(325, 31)
        Me.lblAcuse.TabIndex = 302
        Me.lblAcuse.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 180)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(106, 34)
        Me.Label1.TabIndex = 290
        Me.Label1.Text = "Adjuntos"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(7, 146)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(106, 31)
        Me.Label8.TabIndex = 288
        Me.Label8.Text = "CCO"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Email
        '
        Me.Email.AcceptsReturn = True
        Me.Email.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Email.Location = New System.Drawing.Point(124, 42)
        Me.Email.Margin = New System.Windows.Forms.Padding(4)
        Me.Email.Name = "Email"
        Me.Email.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Email.Size = New System.Drawing.Size(408, 26)
        Me.Email.TabIndex = 4
        Me.Email.WordWrap = False
        '
        'Destinatario
        '
        Me.Destinatario.AcceptsReturn = True
        Me.Destinatario.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Destinatario.Location = New System.Drawing.Point(124, 7)
        Me.Destinatario.Margin = New System.Windows.Forms.Padding(4)
        Me.Destinatario.Name = "Destinatario"
        Me.Destinatario.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Destinatario.Size = New System.Drawing.Size(408, 26)
        Me.Destinatario.TabIndex = 0
        Me.Destinatario.WordWrap = False
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 3)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(106, 32)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Destinatario"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(7, 38)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(106, 32)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Dirección"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(7, 110)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(106, 33)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "CC"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CC
        '
        Me.CC.AcceptsReturn = True
        Me.CC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CC.Location = New System.Drawing.Point(124, 114)
        Me.CC.Margin = New System.Windows.Forms.Padding(4)
        Me.CC.Name = "CC"
        Me.CC.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.CC.Size = New System.Drawing.Size(408, 26)
        Me.CC.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 73)
        Me.Label4.Margin = New System.Windows.Forms.Padding(0, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 34)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Asunto"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Asunto
        '
        Me.Asunto.AcceptsReturn = True
        Me.Asunto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Asunto.Location = New System.Drawing.Point(124, 77)
        Me.Asunto.Margin = New System.Windows.Forms.Padding(4)
        Me.Asunto.Name = "Asunto"
        Me.Asunto.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.Asunto.Size = New System.Drawing.Size(408, 26)
        Me.Asunto.TabIndex = 5
        '
        'Adjuntos
        '
        Me.Adjuntos.AcceptsReturn = True
        Me.Adjuntos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Adjuntos.Location = New System.Drawing.Point(124, 184)
        Me.Adjuntos.Margin = New System.Windows.Forms.Padding(4)
        Me.Adjuntos.Name = "Adjuntos"
        Me.Adjuntos.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Adjuntos.Size = New System.Drawing.Size(408, 26)
        Me.Adjuntos.TabIndex = 3
        '
        'CCO
        '
        Me.CCO.AcceptsReturn = True
        Me.CCO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CCO.Location = New System.Drawing.Point(124, 150)
        Me.CCO.Margin = New System.Windows.Forms.Padding(4)
        Me.CCO.Name = "CCO"
        Me.CCO.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.CCO.Size = New System.Drawing.Size(408, 26)
        Me.CCO.TabIndex = 289
        '
        'Label5
        '
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(543, 3)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(97, 32)
        Me.Label5.TabIndex = 291
        Me.Label5.Text = "Campaña"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(543, 38)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(97, 32)
        Me.Label6.TabIndex = 292
        Me.Label6.Text = "Lista"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(543, 73)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(97, 34)
        Me.Label9.TabIndex = 293
        Me.Label9.Text = "Motivo"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(543, 110)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(97, 32)
        Me.Label10.TabIndex = 294
        Me.Label10.Text = "Prioridad"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCampana
        '
        Me.lblCampana.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCampana.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCampana.Location = New System.Drawing.Point(651, 3)
        Me.lblCampana.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCampana.Name = "lblCampana"
        Me.lblCampana.Size = New System.Drawing.Size(325, 32)
        Me.lblCampana.TabIndex = 295
        Me.lblCampana.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLista
        '
        Me.lblLista.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblLista.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLista.Location = New System.Drawing.Point(651, 38)
        Me.lblLista.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLista.Name = "lblLista"
        Me.lblLista.Size = New System.Drawing.Size(325, 32)
        Me.lblLista.TabIndex = 296
        Me.lblLista.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMotivo
        '
        Me.lblMotivo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMotivo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMotivo.Location = New System.Drawing.Point(651, 73)
        Me.lblMotivo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMotivo.Name = "lblMotivo"
        Me.lblMotivo.Size = New System.Drawing.Size(325, 34)
        Me.lblMotivo.TabIndex = 297
        Me.lblMotivo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPrioridad
        '
        Me.lblPrioridad.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPrioridad.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrioridad.Location = New System.Drawing.Point(651, 110)
        Me.lblPrioridad.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPrioridad.Name = "lblPrioridad"
        Me.lblPrioridad.Size = New System.Drawing.Size(325, 33)
        Me.lblPrioridad.TabIndex = 298
        Me.lblPrioridad.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(543, 146)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(97, 31)
        Me.Label11.TabIndex = 299
        Me.Label11.Text = "Con Acuse"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(543, 180)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(97, 32)
        Me.Label12.TabIndex = 300
        Me.Label12.Text = "Fecha"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFecha
        '
        Me.lblFecha.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFecha.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFecha.Location = New System.Drawing.Point(651, 180)
        Me.lblFecha.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(325, 34)
        Me.lblFecha.TabIndex = 301
        Me.lblFecha.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelEdicion
        '
        Me.PanelEdicion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PanelEdicion.Controls.Add(Me.Texto)
        Me.PanelEdicion.Location = New System.Drawing.Point(12, 237)
        Me.PanelEdicion.Name = "PanelEdicion"
        Me.PanelEdicion.Size = New System.Drawing.Size(122, 481)
        Me.PanelEdicion.TabIndex = 325
        '
        'Texto
        '
        Me.Texto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Texto.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Texto.Location = New System.Drawing.Point(0, 0)
        Me.Texto.Name = "Texto"
        Me.Texto.ReadOnly = True
        Me.Texto.Size = New System.Drawing.Size(122, 481)
        Me.Texto.TabIndex = 280
        Me.Texto.Text = ""
        '
        'PanelVP
        '
        Me.PanelVP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PanelVP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelVP.Controls.Add(Me.WB)
        Me.PanelVP.Location = New System.Drawing.Point(140, 237)
        Me.PanelVP.Name = "PanelVP"
        Me.PanelVP.Size = New System.Drawing.Size(64, 481)
        Me.PanelVP.TabIndex = 326
        '
        'WB
        '
        Me.WB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WB.Location = New System.Drawing.Point(0, 0)
        Me.WB.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WB.Name = "WB"
        Me.WB.Size = New System.Drawing.Size(60, 477)
        Me.WB.TabIndex = 290
        '
        'lblHtml
        '
        Me.lblHtml.AutoSize = True
        Me.lblHtml.Location = New System.Drawing.Point(229, 240)
        Me.lblHtml.Name = "lblHtml"
        Me.lblHtml.Size = New System.Drawing.Size(45, 13)
        Me.lblHtml.TabIndex = 327
        Me.lblHtml.Text = "Label13"
        Me.lblHtml.Visible = False
        '
        'frmVistaEmail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 730)
        Me.Controls.Add(Me.lblHtml)
        Me.Controls.Add(Me.PanelVP)
        Me.Controls.Add(Me.PanelEdicion)
        Me.Controls.Add(Me.tblCabecera)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmVistaEmail"
        Me.Text = "Vista Email"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tblCabecera.ResumeLayout(False)
        Me.tblCabecera.PerformLayout()
        Me.PanelEdicion.ResumeLayout(False)
        Me.PanelVP.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tblCabecera As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Email As System.Windows.Forms.TextBox
    Friend WithEvents Destinatario As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CC As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Asunto As System.Windows.Forms.TextBox
    Friend WithEvents Adjuntos As System.Windows.Forms.TextBox
    Friend WithEvents CCO As System.Windows.Forms.TextBox
    Friend WithEvents PanelEdicion As System.Windows.Forms.Panel
    Friend WithEvents Texto As System.Windows.Forms.RichTextBox
    Friend WithEvents PanelVP As System.Windows.Forms.Panel
    Friend WithEvents WB As System.Windows.Forms.WebBrowser
    Friend WithEvents lblAcuse As System.Windows.Forms.Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents lblCampana As Label
    Friend WithEvents lblLista As Label
    Friend WithEvents lblMotivo As Label
    Friend WithEvents lblPrioridad As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents lblFecha As Label
    Friend WithEvents lblHtml As Label
End Class

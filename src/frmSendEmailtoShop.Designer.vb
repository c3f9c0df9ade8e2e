<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSendEmailtoShop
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSendEmailtoShop))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnAdjuntar1 = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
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
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.btnEnviar = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 476.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnAdjuntar1, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Email, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Destinatario, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.CC, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Asunto, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Adjuntos, 3, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.CCO, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 2)
        Me.TableLayoutPanel1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(2, 4)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 6
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(642, 202)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'btnAdjuntar1
        '
        Me.btnAdjuntar1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnAdjuntar1.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnAdjuntar1.FlatAppearance.BorderSize = 0
        Me.btnAdjuntar1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnAdjuntar1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdjuntar1.Image = CType(resources.GetObject("btnAdjuntar1.Image"), System.Drawing.Image)
        Me.btnAdjuntar1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAdjuntar1.Location = New System.Drawing.Point(43, 165)
        Me.btnAdjuntar1.Name = "btnAdjuntar1"
        Me.btnAdjuntar1.Size = New System.Drawing.Size(74, 34)
        Me.btnAdjuntar1.TabIndex = 329
        Me.btnAdjuntar1.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label9.Font = New System.Drawing.Font("Arial Rounded MT Bold", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(21, 66)
        Me.Label9.Margin = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(19, 32)
        Me.Label9.TabIndex = 291
        Me.Label9.Text = "-"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label8, 3)
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(4, 131)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(112, 31)
        Me.Label8.TabIndex = 288
        Me.Label8.Text = "CCO"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Email
        '
        Me.Email.AcceptsReturn = True
        Me.Email.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Email.Location = New System.Drawing.Point(124, 37)
        Me.Email.Margin = New System.Windows.Forms.Padding(4)
        Me.Email.Name = "Email"
        Me.Email.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Email.Size = New System.Drawing.Size(514, 26)
        Me.Email.TabIndex = 4
        Me.Email.WordWrap = False
        '
        'Destinatario
        '
        Me.Destinatario.AcceptsReturn = True
        Me.Destinatario.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Destinatario.Location = New System.Drawing.Point(124, 4)
        Me.Destinatario.Margin = New System.Windows.Forms.Padding(4)
        Me.Destinatario.Name = "Destinatario"
        Me.Destinatario.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Destinatario.Size = New System.Drawing.Size(514, 26)
        Me.Destinatario.TabIndex = 0
        Me.Destinatario.WordWrap = False
        '
        'Label2
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label2, 3)
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(4, 0)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 33)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Destinatario"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label3, 3)
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(4, 33)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 33)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Dirección"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label7, 3)
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(4, 98)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(112, 33)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "CC"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CC
        '
        Me.CC.AcceptsReturn = True
        Me.CC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CC.Location = New System.Drawing.Point(124, 102)
        Me.CC.Margin = New System.Windows.Forms.Padding(4)
        Me.CC.Name = "CC"
        Me.CC.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.CC.Size = New System.Drawing.Size(514, 26)
        Me.CC.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(40, 66)
        Me.Label4.Margin = New System.Windows.Forms.Padding(0, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 32)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Asunto"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Asunto
        '
        Me.Asunto.AcceptsReturn = True
        Me.Asunto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Asunto.Location = New System.Drawing.Point(124, 70)
        Me.Asunto.Margin = New System.Windows.Forms.Padding(4)
        Me.Asunto.Name = "Asunto"
        Me.Asunto.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.Asunto.Size = New System.Drawing.Size(514, 26)
        Me.Asunto.TabIndex = 5
        '
        'Adjuntos
        '
        Me.Adjuntos.AcceptsReturn = True
        Me.Adjuntos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Adjuntos.Location = New System.Drawing.Point(124, 166)
        Me.Adjuntos.Margin = New System.Windows.Forms.Padding(4)
        Me.Adjuntos.Name = "Adjuntos"
        Me.Adjuntos.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Adjuntos.Size = New System.Drawing.Size(514, 26)
        Me.Adjuntos.TabIndex = 3
        '
        'CCO
        '
        Me.CCO.AcceptsReturn = True
        Me.CCO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CCO.Location = New System.Drawing.Point(124, 135)
        Me.CCO.Margin = New System.Windows.Forms.Padding(4)
        Me.CCO.Name = "CCO"
        Me.CCO.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.CCO.Size = New System.Drawing.Size(514, 26)
        Me.CCO.TabIndex = 289
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Green
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Font = New System.Drawing.Font("Arial Rounded MT Bold", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(0, 66)
        Me.Label5.Margin = New System.Windows.Forms.Padding(0, 0, 1, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(19, 32)
        Me.Label5.TabIndex = 290
        Me.Label5.Text = "+"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSalir
        '
        Me.btnSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSalir.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnSalir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalir.Image = CType(resources.GetObject("btnSalir.Image"), System.Drawing.Image)
        Me.btnSalir.Location = New System.Drawing.Point(776, 4)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(61, 60)
        Me.btnSalir.TabIndex = 330
        Me.btnSalir.UseVisualStyleBackColor = True
        '
        'btnEnviar
        '
        Me.btnEnviar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnviar.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnEnviar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnEnviar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnviar.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEnviar.ForeColor = System.Drawing.Color.Black
        Me.btnEnviar.Image = CType(resources.GetObject("btnEnviar.Image"), System.Drawing.Image)
        Me.btnEnviar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnEnviar.Location = New System.Drawing.Point(776, 67)
        Me.btnEnviar.Margin = New System.Windows.Forms.Padding(0)
        Me.btnEnviar.Name = "btnEnviar"
        Me.btnEnviar.Size = New System.Drawing.Size(61, 98)
        Me.btnEnviar.TabIndex = 329
        Me.btnEnviar.Text = "Enviar ahora"
        Me.btnEnviar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEnviar.UseVisualStyleBackColor = True
        '
        'frmSendEmailtoShop
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(846, 450)
        Me.Controls.Add(Me.btnSalir)
        Me.Controls.Add(Me.btnEnviar)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "frmSendEmailtoShop"
        Me.Text = "Envio de emails a tiendas - sucursales"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents btnAdjuntar1 As Button
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Email As TextBox
    Friend WithEvents Destinatario As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents CC As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Asunto As TextBox
    Friend WithEvents Adjuntos As TextBox
    Friend WithEvents CCO As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents btnSalir As Button
    Friend WithEvents btnEnviar As Button
End Class

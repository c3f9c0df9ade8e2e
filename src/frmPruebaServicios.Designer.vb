<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPruebaServicios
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
        Me.txtResultado = New System.Windows.Forms.TextBox()
        Me.btnConsultar = New System.Windows.Forms.Button()
        Me.txtEndPoint = New System.Windows.Forms.TextBox()
        Me.opcCS = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.opcCC = New System.Windows.Forms.RadioButton()
        Me.opcCH = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtUsu = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtClave = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtToken = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtCliente = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.txtArticulo = New System.Windows.Forms.TextBox()
        Me.GV = New System.Windows.Forms.DataGridView()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.GV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtResultado
        '
        Me.txtResultado.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtResultado.Location = New System.Drawing.Point(16, 225)
        Me.txtResultado.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtResultado.Multiline = True
        Me.txtResultado.Name = "txtResultado"
        Me.txtResultado.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtResultado.Size = New System.Drawing.Size(1129, 517)
        Me.txtResultado.TabIndex = 0
        Me.txtResultado.Visible = False
        '
        'btnConsultar
        '
        Me.btnConsultar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConsultar.Location = New System.Drawing.Point(1045, 165)
        Me.btnConsultar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnConsultar.Name = "btnConsultar"
        Me.btnConsultar.Size = New System.Drawing.Size(100, 44)
        Me.btnConsultar.TabIndex = 1
        Me.btnConsultar.Text = "Consulta"
        Me.btnConsultar.UseVisualStyleBackColor = True
        '
        'txtEndPoint
        '
        Me.txtEndPoint.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEndPoint.Location = New System.Drawing.Point(12, 28)
        Me.txtEndPoint.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtEndPoint.Name = "txtEndPoint"
        Me.txtEndPoint.Size = New System.Drawing.Size(987, 27)
        Me.txtEndPoint.TabIndex = 2
        '
        'opcCS
        '
        Me.opcCS.AutoSize = True
        Me.opcCS.Location = New System.Drawing.Point(28, 99)
        Me.opcCS.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.opcCS.Name = "opcCS"
        Me.opcCS.Size = New System.Drawing.Size(124, 24)
        Me.opcCS.TabIndex = 3
        Me.opcCS.TabStop = True
        Me.opcCS.Text = "Consulta Stock"
        Me.opcCS.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.txtEndPoint)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 146)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1011, 71)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "End Point"
        '
        'opcCC
        '
        Me.opcCC.AutoSize = True
        Me.opcCC.Location = New System.Drawing.Point(192, 99)
        Me.opcCC.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.opcCC.Name = "opcCC"
        Me.opcCC.Size = New System.Drawing.Size(134, 24)
        Me.opcCC.TabIndex = 5
        Me.opcCC.TabStop = True
        Me.opcCC.Text = "Consulta Cliente"
        Me.opcCC.UseVisualStyleBackColor = True
        '
        'opcCH
        '
        Me.opcCH.AutoSize = True
        Me.opcCH.Location = New System.Drawing.Point(353, 99)
        Me.opcCH.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.opcCH.Name = "opcCH"
        Me.opcCH.Size = New System.Drawing.Size(148, 24)
        Me.opcCH.TabIndex = 6
        Me.opcCH.TabStop = True
        Me.opcCH.Text = "Consulta Histórico"
        Me.opcCH.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtUsu)
        Me.GroupBox2.Location = New System.Drawing.Point(235, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(213, 71)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Usuario"
        '
        'txtUsu
        '
        Me.txtUsu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUsu.Location = New System.Drawing.Point(12, 28)
        Me.txtUsu.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtUsu.Name = "txtUsu"
        Me.txtUsu.Size = New System.Drawing.Size(189, 27)
        Me.txtUsu.TabIndex = 2
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtClave)
        Me.GroupBox3.Location = New System.Drawing.Point(16, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(213, 71)
        Me.GroupBox3.TabIndex = 9
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Clave Empresa"
        '
        'txtClave
        '
        Me.txtClave.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtClave.Location = New System.Drawing.Point(12, 28)
        Me.txtClave.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtClave.Name = "txtClave"
        Me.txtClave.Size = New System.Drawing.Size(189, 27)
        Me.txtClave.TabIndex = 2
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtToken)
        Me.GroupBox4.Location = New System.Drawing.Point(454, 12)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(573, 71)
        Me.GroupBox4.TabIndex = 10
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Token"
        '
        'txtToken
        '
        Me.txtToken.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtToken.Location = New System.Drawing.Point(12, 28)
        Me.txtToken.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtToken.Name = "txtToken"
        Me.txtToken.Size = New System.Drawing.Size(549, 27)
        Me.txtToken.TabIndex = 2
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtCliente)
        Me.GroupBox5.Location = New System.Drawing.Point(815, 89)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(213, 65)
        Me.GroupBox5.TabIndex = 11
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Cliente"
        '
        'txtCliente
        '
        Me.txtCliente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCliente.Location = New System.Drawing.Point(12, 28)
        Me.txtCliente.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtCliente.Name = "txtCliente"
        Me.txtCliente.Size = New System.Drawing.Size(189, 27)
        Me.txtCliente.TabIndex = 2
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtArticulo)
        Me.GroupBox6.Location = New System.Drawing.Point(596, 89)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(213, 65)
        Me.GroupBox6.TabIndex = 12
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Artículo"
        '
        'txtArticulo
        '
        Me.txtArticulo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtArticulo.Location = New System.Drawing.Point(12, 28)
        Me.txtArticulo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtArticulo.Name = "txtArticulo"
        Me.txtArticulo.Size = New System.Drawing.Size(189, 27)
        Me.txtArticulo.TabIndex = 2
        '
        'GV
        '
        Me.GV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GV.Location = New System.Drawing.Point(28, 257)
        Me.GV.Name = "GV"
        Me.GV.Size = New System.Drawing.Size(1086, 458)
        Me.GV.TabIndex = 13
        Me.GV.Visible = False
        '
        'frmPruebaServicios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1156, 763)
        Me.Controls.Add(Me.GV)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.opcCH)
        Me.Controls.Add(Me.opcCC)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.opcCS)
        Me.Controls.Add(Me.btnConsultar)
        Me.Controls.Add(Me.txtResultado)
        Me.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmPruebaServicios"
        Me.Text = "Prueba de Acceso WS API"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.GV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtResultado As TextBox
    Friend WithEvents btnConsultar As Button
    Friend WithEvents txtEndPoint As TextBox
    Friend WithEvents opcCS As RadioButton
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents opcCC As RadioButton
    Friend WithEvents opcCH As RadioButton
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents txtUsu As TextBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents txtClave As TextBox
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents txtToken As TextBox
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents txtCliente As TextBox
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents txtArticulo As TextBox
    Friend WithEvents GV As DataGridView
End Class

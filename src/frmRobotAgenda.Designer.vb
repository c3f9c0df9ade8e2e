<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmRobotAgenda
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRobotAgenda))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Milisegundos = New System.Windows.Forms.MaskedTextBox()
        Me.btnAplicar = New System.Windows.Forms.Button()
        Me.btnDetener = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.MenuC = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Abrir = New System.Windows.Forms.ToolStripMenuItem()
        Me.Detener = New System.Windows.Forms.ToolStripMenuItem()
        Me.Aplicar = New System.Windows.Forms.ToolStripMenuItem()
        Me.Salir = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox1.SuspendLayout()
        Me.MenuC.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Milisegundos)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(21, 73)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(280, 60)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Comprobación cada (milisegundos)"
        '
        'Milisegundos
        '
        Me.Milisegundos.Location = New System.Drawing.Point(50, 28)
        Me.Milisegundos.Name = "Milisegundos"
        Me.Milisegundos.Size = New System.Drawing.Size(171, 26)
        Me.Milisegundos.TabIndex = 0
        Me.Milisegundos.Text = "30000"
        Me.Milisegundos.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnAplicar
        '
        Me.btnAplicar.Location = New System.Drawing.Point(195, 146)
        Me.btnAplicar.Name = "btnAplicar"
        Me.btnAplicar.Size = New System.Drawing.Size(106, 34)
        Me.btnAplicar.TabIndex = 2
        Me.btnAplicar.Text = "Aplicar"
        Me.btnAplicar.UseVisualStyleBackColor = True
        '
        'btnDetener
        '
        Me.btnDetener.Location = New System.Drawing.Point(21, 146)
        Me.btnDetener.Name = "btnDetener"
        Me.btnDetener.Size = New System.Drawing.Size(106, 34)
        Me.btnDetener.TabIndex = 3
        Me.btnDetener.Text = "Detener"
        Me.btnDetener.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.NotifyIcon1.BalloonTipText = "Comprobación de Acciones Vencidas"
        Me.NotifyIcon1.BalloonTipTitle = "Acciones Vencidas"
        Me.NotifyIcon1.ContextMenuStrip = Me.MenuC
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Visible = True
        '
        'MenuC
        '
        Me.MenuC.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Abrir, Me.Detener, Me.Aplicar, Me.Salir})
        Me.MenuC.Name = "ContextMenuStrip1"
        Me.MenuC.Size = New System.Drawing.Size(132, 92)
        Me.MenuC.Text = "Opciones"
        '
        'Abrir
        '
        Me.Abrir.Image = CType(resources.GetObject("Abrir.Image"), System.Drawing.Image)
        Me.Abrir.Name = "Abrir"
        Me.Abrir.Size = New System.Drawing.Size(131, 22)
        Me.Abrir.Text = "Configurar"
        '
        'Detener
        '
        Me.Detener.Image = CType(resources.GetObject("Detener.Image"), System.Drawing.Image)
        Me.Detener.Name = "Detener"
        Me.Detener.Size = New System.Drawing.Size(131, 22)
        Me.Detener.Text = "Detener"
        '
        'Aplicar
        '
        Me.Aplicar.Image = CType(resources.GetObject("Aplicar.Image"), System.Drawing.Image)
        Me.Aplicar.Name = "Aplicar"
        Me.Aplicar.Size = New System.Drawing.Size(131, 22)
        Me.Aplicar.Text = "Activar"
        '
        'Salir
        '
        Me.Salir.Image = CType(resources.GetObject("Salir.Image"), System.Drawing.Image)
        Me.Salir.Name = "Salir"
        Me.Salir.Size = New System.Drawing.Size(131, 22)
        Me.Salir.Text = "Salir"
        '
        'frmRobotAgenda
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(329, 219)
        Me.Controls.Add(Me.btnDetener)
        Me.Controls.Add(Me.btnAplicar)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmRobotAgenda"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Comprobación Acciones Vencidas "
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.MenuC.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Milisegundos As MaskedTextBox
    Friend WithEvents btnAplicar As Button
    Friend WithEvents btnDetener As Button
    Friend WithEvents Timer1 As Timer
    Friend WithEvents NotifyIcon1 As NotifyIcon
    Friend WithEvents MenuC As ContextMenuStrip
    Friend WithEvents Abrir As ToolStripMenuItem
    Friend WithEvents Detener As ToolStripMenuItem
    Friend WithEvents Aplicar As ToolStripMenuItem
    Friend WithEvents Salir As ToolStripMenuItem
End Class

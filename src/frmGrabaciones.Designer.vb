<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGrabaciones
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGrabaciones))
        Me.Lista = New System.Windows.Forms.ListBox()
        Me.Fecha = New System.Windows.Forms.DateTimePicker()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnCargar = New System.Windows.Forms.Button()
        Me.btnOir = New System.Windows.Forms.Button()
        Me.lblEstado = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Lista
        '
        Me.Lista.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Lista.FormattingEnabled = True
        Me.Lista.ItemHeight = 18
        Me.Lista.Location = New System.Drawing.Point(18, 46)
        Me.Lista.Margin = New System.Windows.Forms.Padding(4)
        Me.Lista.Name = "Lista"
        Me.Lista.Size = New System.Drawing.Size(554, 670)
        Me.Lista.TabIndex = 0
        '
        'Fecha
        '
        Me.Fecha.CalendarFont = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fecha.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Fecha.Location = New System.Drawing.Point(18, 9)
        Me.Fecha.Margin = New System.Windows.Forms.Padding(4)
        Me.Fecha.Name = "Fecha"
        Me.Fecha.ShowCheckBox = True
        Me.Fecha.Size = New System.Drawing.Size(164, 29)
        Me.Fecha.TabIndex = 1
        '
        'btnCargar
        '
        Me.btnCargar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCargar.Image = Global.NorviNor.CRM.My.Resources.Resources.control_repeat_blue
        Me.btnCargar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCargar.Location = New System.Drawing.Point(533, 1)
        Me.btnCargar.Name = "btnCargar"
        Me.btnCargar.Size = New System.Drawing.Size(39, 42)
        Me.btnCargar.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.btnCargar, "Oir Grabación")
        Me.btnCargar.UseVisualStyleBackColor = True
        '
        'btnOir
        '
        Me.btnOir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOir.Image = Global.NorviNor.CRM.My.Resources.Resources.resultset_next
        Me.btnOir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOir.Location = New System.Drawing.Point(493, 1)
        Me.btnOir.Name = "btnOir"
        Me.btnOir.Size = New System.Drawing.Size(39, 42)
        Me.btnOir.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.btnOir, "Oir Grabación")
        Me.btnOir.UseVisualStyleBackColor = True
        '
        'lblEstado
        '
        Me.lblEstado.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstado.ForeColor = System.Drawing.Color.Navy
        Me.lblEstado.Location = New System.Drawing.Point(189, 12)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(293, 26)
        Me.lblEstado.TabIndex = 4
        Me.lblEstado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmGrabaciones
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(587, 730)
        Me.Controls.Add(Me.lblEstado)
        Me.Controls.Add(Me.btnCargar)
        Me.Controls.Add(Me.btnOir)
        Me.Controls.Add(Me.Fecha)
        Me.Controls.Add(Me.Lista)
        Me.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmGrabaciones"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Visor de Grabaciones"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Lista As ListBox
    Friend WithEvents Fecha As DateTimePicker
    Friend WithEvents btnOir As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents btnCargar As Button
    Friend WithEvents lblEstado As Label
End Class

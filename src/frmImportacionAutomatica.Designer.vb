<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmImportacionAutomatica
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportacionAutomatica))
        Me.btnInicio = New System.Windows.Forms.Button()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.lb = New System.Windows.Forms.ListBox()
        Me.chkPlanificar = New System.Windows.Forms.CheckBox()
        Me.chkBorrarAntes = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkTrazarPantalla = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'btnInicio
        '
        Me.btnInicio.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInicio.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnInicio.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnInicio.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Teal
        Me.btnInicio.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnInicio.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInicio.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInicio.ForeColor = System.Drawing.Color.White
        Me.btnInicio.Location = New System.Drawing.Point(712, 51)
        Me.btnInicio.Name = "btnInicio"
        Me.btnInicio.Size = New System.Drawing.Size(89, 35)
        Me.btnInicio.TabIndex = 0
        Me.btnInicio.Text = "Inicio"
        Me.btnInicio.UseVisualStyleBackColor = False
        '
        'btnSalir
        '
        Me.btnSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSalir.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnSalir.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnSalir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Teal
        Me.btnSalir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalir.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalir.ForeColor = System.Drawing.Color.White
        Me.btnSalir.Location = New System.Drawing.Point(712, 12)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(89, 35)
        Me.btnSalir.TabIndex = 1
        Me.btnSalir.Text = "Salir"
        Me.btnSalir.UseVisualStyleBackColor = False
        '
        'lb
        '
        Me.lb.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb.FormattingEnabled = True
        Me.lb.HorizontalScrollbar = True
        Me.lb.ItemHeight = 16
        Me.lb.Location = New System.Drawing.Point(12, 12)
        Me.lb.Name = "lb"
        Me.lb.Size = New System.Drawing.Size(694, 372)
        Me.lb.TabIndex = 2
        '
        'chkPlanificar
        '
        Me.chkPlanificar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkPlanificar.AutoSize = True
        Me.chkPlanificar.Checked = True
        Me.chkPlanificar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPlanificar.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPlanificar.Location = New System.Drawing.Point(712, 103)
        Me.chkPlanificar.Name = "chkPlanificar"
        Me.chkPlanificar.Size = New System.Drawing.Size(85, 21)
        Me.chkPlanificar.TabIndex = 3
        Me.chkPlanificar.Text = "Planificar"
        Me.ToolTip1.SetToolTip(Me.chkPlanificar, "Por defecto planifica las acciones")
        Me.chkPlanificar.UseVisualStyleBackColor = True
        '
        'chkBorrarAntes
        '
        Me.chkBorrarAntes.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkBorrarAntes.AutoSize = True
        Me.chkBorrarAntes.Checked = True
        Me.chkBorrarAntes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkBorrarAntes.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBorrarAntes.Location = New System.Drawing.Point(712, 143)
        Me.chkBorrarAntes.Name = "chkBorrarAntes"
        Me.chkBorrarAntes.Size = New System.Drawing.Size(65, 21)
        Me.chkBorrarAntes.TabIndex = 4
        Me.chkBorrarAntes.Text = "Borrar"
        Me.ToolTip1.SetToolTip(Me.chkBorrarAntes, "Por defecto borra antes de añadir")
        Me.chkBorrarAntes.UseVisualStyleBackColor = True
        '
        'chkTrazarPantalla
        '
        Me.chkTrazarPantalla.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkTrazarPantalla.AutoSize = True
        Me.chkTrazarPantalla.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTrazarPantalla.Location = New System.Drawing.Point(712, 184)
        Me.chkTrazarPantalla.Name = "chkTrazarPantalla"
        Me.chkTrazarPantalla.Size = New System.Drawing.Size(77, 21)
        Me.chkTrazarPantalla.TabIndex = 5
        Me.chkTrazarPantalla.Text = "Ver LOG"
        Me.ToolTip1.SetToolTip(Me.chkTrazarPantalla, "LOG Pantalla")
        Me.chkTrazarPantalla.UseVisualStyleBackColor = True
        '
        'frmInicio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(813, 399)
        Me.Controls.Add(Me.chkTrazarPantalla)
        Me.Controls.Add(Me.chkBorrarAntes)
        Me.Controls.Add(Me.chkPlanificar)
        Me.Controls.Add(Me.lb)
        Me.Controls.Add(Me.btnSalir)
        Me.Controls.Add(Me.btnInicio)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmInicio"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CallaRiaServiceImport"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnInicio As Button
    Friend WithEvents btnSalir As Button
    Friend WithEvents lb As ListBox
    Friend WithEvents chkPlanificar As CheckBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents chkBorrarAntes As CheckBox
    Friend WithEvents chkTrazarPantalla As CheckBox
End Class

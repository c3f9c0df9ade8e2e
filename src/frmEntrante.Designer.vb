<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEntrante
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEntrante))
        Me.lblTelefono = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.btnTel = New System.Windows.Forms.Button()
        Me.lblNombre = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblTelefono
        '
        Me.lblTelefono.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTelefono.BackColor = System.Drawing.SystemColors.Control
        Me.lblTelefono.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTelefono.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTelefono.ForeColor = System.Drawing.Color.Black
        Me.lblTelefono.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTelefono.Location = New System.Drawing.Point(103, 9)
        Me.lblTelefono.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblTelefono.Name = "lblTelefono"
        Me.lblTelefono.Size = New System.Drawing.Size(453, 33)
        Me.lblTelefono.TabIndex = 1
        Me.lblTelefono.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 500
        '
        'btnTel
        '
        Me.btnTel.FlatAppearance.BorderColor = System.Drawing.Color.DarkRed
        Me.btnTel.FlatAppearance.BorderSize = 0
        Me.btnTel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTel.Image = Global.NorviNor.CRM.My.Resources.Resources.phoneinboung48
        Me.btnTel.Location = New System.Drawing.Point(6, 8)
        Me.btnTel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnTel.Name = "btnTel"
        Me.btnTel.Size = New System.Drawing.Size(87, 60)
        Me.btnTel.TabIndex = 2
        Me.btnTel.UseVisualStyleBackColor = True
        '
        'lblNombre
        '
        Me.lblNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNombre.BackColor = System.Drawing.SystemColors.Control
        Me.lblNombre.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNombre.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNombre.ForeColor = System.Drawing.Color.Black
        Me.lblNombre.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNombre.Location = New System.Drawing.Point(103, 42)
        Me.lblNombre.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Size = New System.Drawing.Size(453, 31)
        Me.lblNombre.TabIndex = 3
        Me.lblNombre.Text = "..."
        Me.lblNombre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmEntrante
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(571, 82)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblNombre)
        Me.Controls.Add(Me.btnTel)
        Me.Controls.Add(Me.lblTelefono)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmEntrante"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Potenciales"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblTelefono As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents btnTel As Button
    Friend WithEvents lblNombre As Label
End Class

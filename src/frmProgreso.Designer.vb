<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProgreso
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProgreso))
        Me.Progreso = New System.Windows.Forms.ProgressBar()
        Me.lblProgreso = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Progreso
        '
        Me.Progreso.Location = New System.Drawing.Point(22, 52)
        Me.Progreso.Name = "Progreso"
        Me.Progreso.Size = New System.Drawing.Size(611, 34)
        Me.Progreso.TabIndex = 0
        '
        'lblProgreso
        '
        Me.lblProgreso.Image = CType(resources.GetObject("lblProgreso.Image"), System.Drawing.Image)
        Me.lblProgreso.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblProgreso.Location = New System.Drawing.Point(22, 89)
        Me.lblProgreso.Name = "lblProgreso"
        Me.lblProgreso.Size = New System.Drawing.Size(610, 37)
        Me.lblProgreso.TabIndex = 1
        Me.lblProgreso.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmProgreso
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(650, 135)
        Me.Controls.Add(Me.lblProgreso)
        Me.Controls.Add(Me.Progreso)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmProgreso"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmProgreso"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Progreso As ProgressBar
    Friend WithEvents lblProgreso As Label
End Class

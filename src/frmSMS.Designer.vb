<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmSMS
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Grid = New DataGridView()
        Me.Panel1 = New FlowLayoutPanel()
        Me.Label1 = New Label()
        Me.cboPlantilla = New ComboBox()
        Me.Texto = New TextBox()
        Me.Botones = New FlowLayoutPanel()
        Me.btnEnviar = New Button()
        Me.btnSalir = New Button()
        Me.Grid.Dock = DockStyle.Fill
        Me.Grid.AllowUserToAddRows = False
        Me.Panel1.Dock = DockStyle.Bottom
        Me.Panel1.Height = 32
        Me.Label1.Text = "Plantilla"
        Me.Label1.TextAlign = ContentAlignment.MiddleRight
        Me.cboPlantilla.Width = 300
        Me.Panel1.Controls.AddRange({Me.Label1, Me.cboPlantilla})
        Me.Texto.Dock = DockStyle.Bottom
        Me.Texto.Multiline = True
        Me.Texto.Height = 120
        Me.Botones.Dock = DockStyle.Bottom
        Me.Botones.Height = 36
        Me.Botones.FlowDirection = FlowDirection.RightToLeft
        Me.btnSalir.Text = "Salir"
        Me.btnEnviar.Text = "Enviar"
        Me.Botones.Controls.AddRange({Me.btnSalir, Me.btnEnviar})
        Me.ClientSize = New Size(560, 420)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Texto)
        Me.Controls.Add(Me.Botones)
        Me.Name = "frmSMS"
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = "SMS"
    End Sub
    Friend WithEvents Grid As DataGridView
    Friend WithEvents Panel1 As FlowLayoutPanel
    Friend WithEvents Label1 As Label
    Friend WithEvents cboPlantilla As ComboBox
    Friend WithEvents Texto As TextBox
    Friend WithEvents Botones As FlowLayoutPanel
    Friend WithEvents btnEnviar As Button
    Friend WithEvents btnSalir As Button
End Class

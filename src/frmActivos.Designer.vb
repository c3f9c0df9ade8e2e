<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmActivos
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnDesconectar = New System.Windows.Forms.Button()
        Me.btnCerrar = New System.Windows.Forms.Button()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.ReadOnly = True
        Me.Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.btnDesconectar.Location = New System.Drawing.Point(10, 8)
        Me.btnDesconectar.Size = New System.Drawing.Size(130, 28)
        Me.btnDesconectar.Text = "Liberar licencia"
        Me.btnCerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCerrar.Location = New System.Drawing.Point(150, 8)
        Me.btnCerrar.Size = New System.Drawing.Size(95, 28)
        Me.btnCerrar.Text = "Cerrar"
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnDesconectar, Me.btnCerrar})
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Size = New System.Drawing.Size(480, 44)
        Me.CancelButton = Me.btnCerrar
        Me.ClientSize = New System.Drawing.Size(480, 300)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Grid, Me.Panel1})
        Me.Name = "frmActivos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Colaboradores activos"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnDesconectar As System.Windows.Forms.Button
    Friend WithEvents btnCerrar As System.Windows.Forms.Button
End Class

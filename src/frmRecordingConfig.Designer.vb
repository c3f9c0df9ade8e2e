<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRecordingConfig
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblRutaGrabaciones = New System.Windows.Forms.Label()
        Me.lblDestino = New System.Windows.Forms.Label()
        Me.lblTextoDestino = New System.Windows.Forms.Label()
        Me.btnGrabarRutas = New System.Windows.Forms.Button()
        Me.OFD = New System.Windows.Forms.OpenFileDialog()
        Me.FBD = New System.Windows.Forms.FolderBrowserDialog()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.InsetDouble
        Me.TableLayoutPanel1.ColumnCount = 5
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 96.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblRutaGrabaciones, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblDestino, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblTextoDestino, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnGrabarRutas, 4, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(12, 12)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1053, 43)
        Me.TableLayoutPanel1.TabIndex = 393
        '
        'Label8
        '
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label8.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label8.Location = New System.Drawing.Point(6, 3)
        Me.Label8.Name = "Label8"
        Me.Label8.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.Label8.Size = New System.Drawing.Size(87, 37)
        Me.Label8.TabIndex = 387
        Me.Label8.Text = "Origen"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRutaGrabaciones
        '
        Me.lblRutaGrabaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblRutaGrabaciones.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblRutaGrabaciones.Font = New System.Drawing.Font("Segoe UI Semilight", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRutaGrabaciones.Location = New System.Drawing.Point(102, 3)
        Me.lblRutaGrabaciones.Name = "lblRutaGrabaciones"
        Me.lblRutaGrabaciones.Size = New System.Drawing.Size(369, 37)
        Me.lblRutaGrabaciones.TabIndex = 386
        Me.lblRutaGrabaciones.Text = "..."
        Me.lblRutaGrabaciones.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDestino
        '
        Me.lblDestino.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDestino.Font = New System.Drawing.Font("Segoe UI Semilight", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDestino.Location = New System.Drawing.Point(576, 3)
        Me.lblDestino.Name = "lblDestino"
        Me.lblDestino.Size = New System.Drawing.Size(369, 37)
        Me.lblDestino.TabIndex = 388
        Me.lblDestino.Text = "..."
        Me.lblDestino.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTextoDestino
        '
        Me.lblTextoDestino.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTextoDestino.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTextoDestino.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblTextoDestino.Location = New System.Drawing.Point(480, 3)
        Me.lblTextoDestino.Name = "lblTextoDestino"
        Me.lblTextoDestino.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.lblTextoDestino.Size = New System.Drawing.Size(87, 37)
        Me.lblTextoDestino.TabIndex = 389
        Me.lblTextoDestino.Text = "Destino"
        Me.lblTextoDestino.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnGrabarRutas
        '
        Me.btnGrabarRutas.BackColor = System.Drawing.Color.White
        Me.btnGrabarRutas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnGrabarRutas.FlatAppearance.BorderColor = System.Drawing.Color.Teal
        Me.btnGrabarRutas.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Teal
        Me.btnGrabarRutas.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.btnGrabarRutas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGrabarRutas.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGrabarRutas.ForeColor = System.Drawing.Color.Green
        Me.btnGrabarRutas.Image = Global.NorviNor.CRM.My.Resources.Resources.save_data
        Me.btnGrabarRutas.Location = New System.Drawing.Point(951, 3)
        Me.btnGrabarRutas.Margin = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnGrabarRutas.Name = "btnGrabarRutas"
        Me.btnGrabarRutas.Padding = New System.Windows.Forms.Padding(2)
        Me.btnGrabarRutas.Size = New System.Drawing.Size(97, 35)
        Me.btnGrabarRutas.TabIndex = 390
        Me.btnGrabarRutas.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnGrabarRutas.UseCompatibleTextRendering = True
        Me.btnGrabarRutas.UseVisualStyleBackColor = False
        '
        'OFD
        '
        Me.OFD.FileName = "OpenFileDialog1"
        '
        'frmRecordingConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1065, 72)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "frmRecordingConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Configuración grabaciones"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblRutaGrabaciones As System.Windows.Forms.Label
    Friend WithEvents lblDestino As Label
    Friend WithEvents lblTextoDestino As Label
    Friend WithEvents btnGrabarRutas As Button
    Friend WithEvents OFD As OpenFileDialog
    Friend WithEvents FBD As FolderBrowserDialog
End Class

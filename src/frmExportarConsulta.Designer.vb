<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmExportarConsulta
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExportarConsulta))
        Me.btnExportar = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkCabeceras = New System.Windows.Forms.CheckBox()
        Me.chkXLSX = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnBuscarF = New System.Windows.Forms.Button()
        Me.txtFichero = New System.Windows.Forms.TextBox()
        Me.lblRutaBase = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtHoja = New System.Windows.Forms.TextBox()
        Me.lblDelimitador = New System.Windows.Forms.Label()
        Me.chkXLS = New System.Windows.Forms.CheckBox()
        Me.txtDelimitador = New System.Windows.Forms.TextBox()
        Me.chkCSV = New System.Windows.Forms.CheckBox()
        Me.OFD = New System.Windows.Forms.OpenFileDialog()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnExportar
        '
        Me.btnExportar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExportar.Image = CType(resources.GetObject("btnExportar.Image"), System.Drawing.Image)
        Me.btnExportar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnExportar.Location = New System.Drawing.Point(693, 287)
        Me.btnExportar.Name = "btnExportar"
        Me.btnExportar.Size = New System.Drawing.Size(93, 92)
        Me.btnExportar.TabIndex = 0
        Me.btnExportar.Text = "Exportar"
        Me.btnExportar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnExportar.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkCabeceras)
        Me.GroupBox1.Controls.Add(Me.chkXLSX)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(42, 37)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(635, 342)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "| Destino |"
        '
        'chkCabeceras
        '
        Me.chkCabeceras.AutoSize = True
        Me.chkCabeceras.Checked = True
        Me.chkCabeceras.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCabeceras.Location = New System.Drawing.Point(150, 157)
        Me.chkCabeceras.Name = "chkCabeceras"
        Me.chkCabeceras.Size = New System.Drawing.Size(261, 24)
        Me.chkCabeceras.TabIndex = 3
        Me.chkCabeceras.Text = "Nombre de campo en primera fila"
        Me.chkCabeceras.UseVisualStyleBackColor = True
        '
        'chkXLSX
        '
        Me.chkXLSX.AutoSize = True
        Me.chkXLSX.Location = New System.Drawing.Point(6, 150)
        Me.chkXLSX.Name = "chkXLSX"
        Me.chkXLSX.Size = New System.Drawing.Size(95, 24)
        Me.chkXLSX.TabIndex = 4
        Me.chkXLSX.Text = "xlsx Excel"
        Me.chkXLSX.UseVisualStyleBackColor = True
        Me.chkXLSX.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnBuscarF)
        Me.GroupBox3.Controls.Add(Me.txtFichero)
        Me.GroupBox3.Controls.Add(Me.lblRutaBase)
        Me.GroupBox3.Location = New System.Drawing.Point(83, 197)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(524, 106)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Fichero Destino"
        '
        'btnBuscarF
        '
        Me.btnBuscarF.Image = CType(resources.GetObject("btnBuscarF.Image"), System.Drawing.Image)
        Me.btnBuscarF.Location = New System.Drawing.Point(6, 69)
        Me.btnBuscarF.Name = "btnBuscarF"
        Me.btnBuscarF.Size = New System.Drawing.Size(37, 28)
        Me.btnBuscarF.TabIndex = 258
        Me.btnBuscarF.UseVisualStyleBackColor = True
        '
        'txtFichero
        '
        Me.txtFichero.Location = New System.Drawing.Point(49, 70)
        Me.txtFichero.Name = "txtFichero"
        Me.txtFichero.Size = New System.Drawing.Size(469, 26)
        Me.txtFichero.TabIndex = 2
        '
        'lblRutaBase
        '
        Me.lblRutaBase.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRutaBase.Location = New System.Drawing.Point(6, 31)
        Me.lblRutaBase.Name = "lblRutaBase"
        Me.lblRutaBase.Size = New System.Drawing.Size(512, 27)
        Me.lblRutaBase.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GroupBox4)
        Me.GroupBox2.Controls.Add(Me.lblDelimitador)
        Me.GroupBox2.Controls.Add(Me.chkXLS)
        Me.GroupBox2.Controls.Add(Me.txtDelimitador)
        Me.GroupBox2.Controls.Add(Me.chkCSV)
        Me.GroupBox2.Location = New System.Drawing.Point(82, 25)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(531, 119)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Formato"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtHoja)
        Me.GroupBox4.Location = New System.Drawing.Point(229, 53)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(290, 60)
        Me.GroupBox4.TabIndex = 7
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Nombre hoja"
        '
        'txtHoja
        '
        Me.txtHoja.Location = New System.Drawing.Point(6, 25)
        Me.txtHoja.Name = "txtHoja"
        Me.txtHoja.Size = New System.Drawing.Size(278, 26)
        Me.txtHoja.TabIndex = 5
        Me.txtHoja.Text = "Hoja 1"
        '
        'lblDelimitador
        '
        Me.lblDelimitador.Location = New System.Drawing.Point(276, 26)
        Me.lblDelimitador.Name = "lblDelimitador"
        Me.lblDelimitador.Size = New System.Drawing.Size(150, 24)
        Me.lblDelimitador.TabIndex = 3
        Me.lblDelimitador.Text = "..."
        '
        'chkXLS
        '
        Me.chkXLS.AutoSize = True
        Me.chkXLS.Checked = True
        Me.chkXLS.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkXLS.Location = New System.Drawing.Point(68, 78)
        Me.chkXLS.Name = "chkXLS"
        Me.chkXLS.Size = New System.Drawing.Size(88, 24)
        Me.chkXLS.TabIndex = 2
        Me.chkXLS.Text = "xls Excel"
        Me.chkXLS.UseVisualStyleBackColor = True
        '
        'txtDelimitador
        '
        Me.txtDelimitador.Location = New System.Drawing.Point(242, 23)
        Me.txtDelimitador.Name = "txtDelimitador"
        Me.txtDelimitador.ReadOnly = True
        Me.txtDelimitador.Size = New System.Drawing.Size(28, 26)
        Me.txtDelimitador.TabIndex = 1
        Me.txtDelimitador.Text = ","
        Me.txtDelimitador.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkCSV
        '
        Me.chkCSV.AutoSize = True
        Me.chkCSV.Checked = True
        Me.chkCSV.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCSV.Location = New System.Drawing.Point(68, 25)
        Me.chkCSV.Name = "chkCSV"
        Me.chkCSV.Size = New System.Drawing.Size(168, 24)
        Me.chkCSV.TabIndex = 0
        Me.chkCSV.Text = "CSV delimitado por "
        Me.chkCSV.UseVisualStyleBackColor = True
        '
        'OFD
        '
        Me.OFD.FileName = "OpenFileDialog1"
        '
        'btnSalir
        '
        Me.btnSalir.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalir.Image = CType(resources.GetObject("btnSalir.Image"), System.Drawing.Image)
        Me.btnSalir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSalir.Location = New System.Drawing.Point(693, 215)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(93, 66)
        Me.btnSalir.TabIndex = 2
        Me.btnSalir.Text = "Salir"
        Me.btnSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSalir.UseVisualStyleBackColor = True
        '
        'frmExportarConsulta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(801, 400)
        Me.Controls.Add(Me.btnSalir)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnExportar)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmExporta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Exportador"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnExportar As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents txtFichero As TextBox
    Friend WithEvents lblRutaBase As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents chkXLSX As CheckBox
    Friend WithEvents lblDelimitador As Label
    Friend WithEvents chkXLS As CheckBox
    Friend WithEvents txtDelimitador As TextBox
    Friend WithEvents chkCSV As CheckBox
    Friend WithEvents btnBuscarF As Button
    Friend WithEvents OFD As OpenFileDialog
    Friend WithEvents chkCabeceras As CheckBox
    Friend WithEvents btnSalir As Button
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents txtHoja As TextBox
End Class

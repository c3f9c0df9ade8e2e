<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmMail
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Cabecera = New TableLayoutPanel()
        Me.Destinatario = New TextBox() : Me.Email = New TextBox() : Me.CC = New TextBox()
        Me.CCO = New TextBox() : Me.Asunto = New TextBox() : Me.Adjuntos = New TextBox()
        Me.Texto = New RichTextBox()
        Me.Botones = New FlowLayoutPanel()
        Me.btnEnviar = New Button() : Me.btnAdjuntar = New Button() : Me.btnSalir = New Button()
        Me.Cabecera.Dock = DockStyle.Top
        Me.Cabecera.Height = 170
        Me.Cabecera.ColumnCount = 2
        Me.Cabecera.RowCount = 6
        Me.Cabecera.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 100))
        Me.Cabecera.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
        Dim i As Integer = 0
        For Each t As String In {"Destinatario", "Email", "CC", "CCO", "Asunto", "Adjuntos"}
            Me.Cabecera.RowStyles.Add(New RowStyle(SizeType.Absolute, 28))
            Me.Cabecera.Controls.Add(New Label With {.Text = t, .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleRight}, 0, i)
            i += 1
        Next
        Me.Cabecera.Controls.Add(Me.Destinatario, 1, 0) : Me.Cabecera.Controls.Add(Me.Email, 1, 1)
        Me.Cabecera.Controls.Add(Me.CC, 1, 2) : Me.Cabecera.Controls.Add(Me.CCO, 1, 3)
        Me.Cabecera.Controls.Add(Me.Asunto, 1, 4) : Me.Cabecera.Controls.Add(Me.Adjuntos, 1, 5)
        For Each t As TextBox In {Destinatario, Email, CC, CCO, Asunto, Adjuntos}
            t.Dock = DockStyle.Fill
        Next
        Me.Texto.Dock = DockStyle.Fill
        Me.Texto.Name = "Texto"
        Me.Botones.Dock = DockStyle.Bottom
        Me.Botones.Height = 36
        Me.Botones.FlowDirection = FlowDirection.RightToLeft
        Me.btnSalir.Text = "Salir" : Me.btnEnviar.Text = "Enviar" : Me.btnAdjuntar.Text = "Adjuntar"
        Me.Botones.Controls.AddRange({Me.btnSalir, Me.btnEnviar, Me.btnAdjuntar})
        Me.ClientSize = New Size(640, 480)
        Me.Controls.Add(Me.Texto)
        Me.Controls.Add(Me.Botones)
        Me.Controls.Add(Me.Cabecera)
        Me.Name = "frmMail"
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = "Email"
    End Sub
    Friend WithEvents Cabecera As TableLayoutPanel
    Friend WithEvents Destinatario As TextBox
    Friend WithEvents Email As TextBox
    Friend WithEvents CC As TextBox
    Friend WithEvents CCO As TextBox
    Friend WithEvents Asunto As TextBox
    Friend WithEvents Adjuntos As TextBox
    Friend WithEvents Texto As RichTextBox
    Friend WithEvents Botones As FlowLayoutPanel
    Friend WithEvents btnEnviar As Button
    Friend WithEvents btnAdjuntar As Button
    Friend WithEvents btnSalir As Button
End Class

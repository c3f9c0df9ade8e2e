''' <summary>Call through the 3CX PBX (clsDialer, dialer type 3CX): tells the operator the number to dial from their extension.</summary>
Public Class frm3cxLlamar
    Inherits Form
    Private ReadOnly lblLlamada As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}
    Public Sub New()
        Text = "3CX" : ClientSize = New Size(380, 90) : StartPosition = FormStartPosition.CenterScreen
        Controls.Add(lblLlamada)
    End Sub
    Public Sub Llamada3CX(numero As String, operador As String, extension As String, pin As String)
        lblLlamada.Text = String.Format("Marque {0} desde la extensión {1} ({2})", numero, extension, operador)
        Show()
    End Sub
End Class

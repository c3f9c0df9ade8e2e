''' <summary>Click-to-call on a 3CX phone system (clsDialer, switchboard "3CX"): asks the server at vvvDialerRuta to ring the operator's extension and then the number.</summary>
Public Class frm3cxLlamar
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblEstado As Label

    Public Sub New()
        lblEstado = New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}
        Controls.Add(lblEstado)
        Name = "frm3cxLlamar" : Text = "3CX" : ClientSize = New Size(360, 80) : StartPosition = FormStartPosition.CenterScreen
    End Sub

    Public Sub Llamada3CX(numero As String, operador As String, extension As String, pin As String)
        Show()
        lblEstado.Text = String.Format("Llamando a {0} desde la extensión {1} ({2})", numero, extension, operador)
        Refresh()
        Try
            Using w As New Net.WebClient
                lblEstado.Text = w.DownloadString(String.Format("{0}?func=make_call&number={1}&pin={2}&dest={3}", vvvDialerRuta, Uri.EscapeDataString(extension), Uri.EscapeDataString(pin), Uri.EscapeDataString(numero)))
            End Using
        Catch ex As Exception
            lblEstado.Text = ex.Message
        End Try
    End Sub
End Class

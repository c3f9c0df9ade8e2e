''' <summary>Web viewer opened by clsCiTiWeb.Mostrar: the address in txtURL, the page in WB.</summary>
Public Class frmWB
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtURL As TextBox
    Friend WithEvents WB As WebBrowser

    Public Sub New()
        txtURL = New TextBox With {.Dock = DockStyle.Top}
        WB = New WebBrowser With {.Dock = DockStyle.Fill}
        Controls.Add(WB) : Controls.Add(txtURL)
        Name = "frmWB" : ClientSize = New Size(900, 600) : StartPosition = FormStartPosition.CenterScreen
    End Sub

    ''' <summary>
    ''' Navigation waits for Shown so an address set in txtURL after construction is used. An empty
    ''' address leaves a blank page, and the title keeps that starting address.
    ''' </summary>
    Private Sub frmWB_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Text = txtURL.Text
        If txtURL.Text <> "" Then WB.Navigate(txtURL.Text)
    End Sub

    Private Sub txtURL_KeyDown(sender As Object, e As KeyEventArgs) Handles txtURL.KeyDown
        ' Enter navigates to the typed address but does not change the window title.
        If e.KeyCode = Keys.Enter Then WB.Navigate(txtURL.Text)
    End Sub
End Class

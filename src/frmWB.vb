''' <summary>Browser window of clsCallaRiaWeb.Mostrar: the address box and the page.</summary>
Public Class frmWB
    Inherits Form
    Friend WithEvents txtURL As New TextBox With {.Dock = DockStyle.Top}
    Friend WithEvents WB As New WebBrowser With {.Dock = DockStyle.Fill}

    Public Sub New()
        Controls.Add(WB) : Controls.Add(txtURL)
        Size = New Size(900, 650)
    End Sub

    Private Sub txtURL_TextChanged(sender As Object, e As EventArgs) Handles txtURL.TextChanged
        If txtURL.Text <> "" Then WB.Navigate(txtURL.Text)
    End Sub
End Class

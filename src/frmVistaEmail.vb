Public Class frmVistaEmail
    Private Sub frmVistaEmail_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
    End Sub
    Private Sub frmVistaEmail_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Me.Tag holds the temporary file's path.
        If compruebaFichero(Me.Tag) = True Then Kill(Me.Tag)
    End Sub

    Private Sub frmVistaEmail_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Private Sub frmVistaEmail_Shown(sender As Object, e As EventArgs) Handles Me.Shown
    End Sub

    Private Sub frmVistaEmail_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' The hidden lblHtml text is the body mode: "S" shows the browser panel, anything else the
        ' plain-text panel, each stretched to the header's width.
        If lblHtml.Text = "S" Then
            PanelVP.Left = tblCabecera.Left
            PanelVP.Width = tblCabecera.Width
            PanelVP.Visible = True
            PanelVP.BringToFront()
        Else
            PanelEdicion.Left = tblCabecera.Left
            PanelEdicion.Width = tblCabecera.Width
            PanelEdicion.Visible = True
            PanelEdicion.BringToFront()
        End If
    End Sub
End Class

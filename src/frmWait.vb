''' <summary>
''' Records a click on btnDetener by setting that button's Tag to ".".
''' </summary>
Public Class frmWait
    Private Sub btnDetener_Click(sender As Object, e As EventArgs) Handles btnDetener.Click
        Me.btnDetener.Tag = "."
    End Sub
End Class

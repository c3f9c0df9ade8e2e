''' <summary>
''' Centers and shows the form, then calls Zoom(2) on its Informe member; closing the form disposes
''' Informe.
''' </summary>
Public Class frmInformeSAT

    Sub Mostrar()
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Show()
        Me.Informe.Zoom(2)
    End Sub

    Private Sub frmInforme_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Informe.Dispose()
    End Sub
End Class

' Opens a URL in a browser control or in a web form, shown modal or modeless, and shows an image
' file in a photo form after checking that the file exists.
Namespace Mantenimientos
Public Class clsCiTiWeb

    Public Sub Mostrar(ByRef vUrl As String, ByVal vBrowser As Boolean, ByVal VModal As Boolean, ByRef vFormulario As String)
        Dim vFrm As New frmWB()
    
        If vBrowser Then
            ' With True as its second argument, Navigate opens the URL in a new window, so the
            ' form is disposed without ever being shown.
            vFrm.WB.Navigate(vUrl, vBrowser)
            vFrm.Dispose()
        Else
            If VModal Then
                vFrm.txtURL.Text = vUrl
                vFrm.ShowDialog()
                vFrm.Dispose()
            Else
                vFrm.txtURL.Text = vUrl
                vFrm.Show()
            End If
        End If

    End Sub


    Public Sub VerFoto(ByRef vFichero As String)

        If compruebaFichero(vFichero) Then
            Dim vFrm As New frmFoto

            vFrm.Text = vFichero
            vFrm.CargarFoto()
            vFrm.Show()
        Else
            MsgBox("No se localiza la imagen")
        End If
    End Sub


    Public Function compruebaFichero(ByVal nFichero As String) As Boolean

        ' File.Exists returns False for an empty or invalid path, or when access is denied.
        If System.IO.File.Exists(nFichero) Then
            Return True
        Else
            Return False
        End If

    End Function

End Class
End Namespace

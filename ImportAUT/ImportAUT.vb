Imports System.Windows.Forms
''' <summary>Start of the automatic import service: connects as the program does (CompruebaRegistro), then shows frmImportacionAutomatica.</summary>
Module ImportAUT
    Sub Main()
        Application.EnableVisualStyles()
        If Not CompruebaRegistro(False) Then Exit Sub
        ' With /I /F the import runs and the window closes once it is first shown (Shown); a form closed by then is not run again.
        Dim f As New frmImportacionAutomatica
        Try
            f.Show()
        Catch ex As ObjectDisposedException
        End Try
        If Not f.IsDisposed Then Application.Run(f)
    End Sub
End Module

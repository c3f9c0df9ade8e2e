Imports System.Windows.Forms
''' <summary>Start of the automatic import service: connects as the program does (CompruebaRegistro), then shows frmImportacionAutomatica.</summary>
Module ImportAUT
    Sub Main()
        Application.EnableVisualStyles()
        If CompruebaRegistro(False) Then Application.Run(New frmImportacionAutomatica)
    End Sub
End Module

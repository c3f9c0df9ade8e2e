Namespace Impresion
    ''' <summary>
    ''' Report and grid printing, joined by its callers to MiImp.cr (reports in MiRutaInformes) and to frmImprimirGrid.
    ''' </summary>
    Public Class Imprimir

        Private Sub Preparar(titulo As String, archivo As String)
            MiImp.cr.rutaRpt = NoNulos(MiRutaInformes)
            MiImp.cr.custTitle = titulo
            MiImp.cr.RutaArchivo = archivo
            MiImp.cr.conectar(vvvServidor, vvvBD, vvvBDUsuario, vvvBDPwd)
        End Sub

        ''' <summary>Shows the report in the viewer; with pdf it is also archived as a PDF at rutaPdf.</summary>
        Public Sub ImprimirRpt(aplicacion As String, titulo As String, rpt As String, filtro As String, parametros As String, pdf As Boolean, rutaPdf As String)
            Preparar(titulo, rutaPdf)
            MiImp.cr.Archivar = pdf
            MiImp.cr.printrpt(rpt, parametros, True)
        End Sub

        ''' <summary>Exports the report to the PDF file fichero only.</summary>
        Public Sub GenerarPDF(aplicacion As String, titulo As String, rpt As String, filtro As String, parametros As String, preview As Boolean, fichero As String)
            Preparar(titulo, fichero)
            MiImp.cr.printPDF(rpt, parametros, preview)
        End Sub

        ''' <summary>Opens frmImprimirGrid on the rows of dt, with the columns as the screen grid shows them.</summary>
        Public Function ImprimirGrid(aplicacion As String, titulo As String, subtitulo As String, dt As DataTable, grid As DataGridView) As frmImprimirGrid
            Dim f As New frmImprimirGrid
            f.Text = aplicacion
            f.Titulo.Text = titulo
            f.Subtitulo.Text = subtitulo
            f.MiNombreCial = MiNombreCial
            f.MiDireccion1 = MiDireccion1
            f.MiPoblacion = MiCPostal & " " & MiPoblacion & " (" & MiProvincia & ")"
            f.MiEmail = MiEmail
            f.Grid.DataSource = dt
            f.Show()
            For Each c As DataGridViewColumn In f.Grid.Columns
                If grid.Columns.Contains(c.Name) Then
                    c.Visible = grid.Columns(c.Name).Visible
                    c.Width = grid.Columns(c.Name).Width
                End If
            Next
            Return f
        End Function
    End Class
End Namespace

Imports System.IO
Imports System.Drawing.Printing
Imports NorviNor.CRM.Impresion

Public Class InformesTests
    ''' <summary>
    ''' Reports are read from the Informes folder beside the test assembly. Output goes to a folder
    ''' that is new on each call because its name carries the tick count.
    ''' </summary>
    Private Shared Function Preparar() As String
        Db.Conectar()
        MiRutaInformes = Path.GetDirectoryName(GetType(InformesTests).Assembly.Location) & "\Informes\"
        MiRutaGD = Path.Combine(Path.GetTempPath(), "gd" & Now.Ticks) & "\"
        Directory.CreateDirectory(MiRutaGD)
        vvvUsu = "admin" : MiNombreCial = "Empresa"
        Return MiRutaGD
    End Function

    Private Shared Sub Cerrar()
        ' ToList takes a snapshot because closing a form removes it from OpenForms.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList : f.Close() : Next
    End Sub

    <Fact>
    Public Sub Each_report_group_prints_its_template_with_the_filters_to_a_pdf_in_its_folder()
        Dim gd = Preparar()
        ' Each tuple holds the report group, the report index, the output subfolder and the
        ' template expected in the PDF. Group 1 with index 0 or 9 picks different templates.
        For Each c In {Tuple.Create(1, 0, "Actividad", "rptActividad-0.rpt"), Tuple.Create(1, 9, "Actividad", "rptActividad-1.rpt"), Tuple.Create(2, 3, "Ventas", "rptVentasV3.rpt"),
                       Tuple.Create(3, 0, "Leads", "rptleads-1.rpt"), Tuple.Create(12, 6, "Personalizados", "rptLRPositivos.rpt")}
            Directory.CreateDirectory(gd & "Informes\" & c.Item3)
            ' Emptying the folder lets Single below find exactly the one PDF this call wrote.
            For Each v In Directory.GetFiles(gd & "Informes\" & c.Item3) : File.Delete(v) : Next
            BCInformes.CargaInforme(c.Item1, c.Item2, "C1", "Campaña 1", "", "", "op", "Operador", "01/03/2026", "31/03/2026", "", "", "", "", True, True, " ")
            ' The PDF name ends in the user code "(admin)"; its content is read as text that lists
            ' the template and the parameters.
            Dim t = File.ReadAllText(Directory.GetFiles(gd & "Informes\" & c.Item3, "* (admin).pdf").Single)
            Assert.Contains("Report: " & c.Item4, t)
            Assert.Contains("pCampana: C1", t)
            Assert.Contains("pColaborador: op", t)
            Assert.Contains("Desde: 01/03/2026", t)
            ' Only group 1 adds pAgendadas and only group 2 adds Operacion, so each is checked
            ' both present and absent.
            Assert.Equal(c.Item1 = 1, t.Contains("pAgendadas: S"))
            Assert.Equal(c.Item1 = 2, t.Contains("Operacion: V"))
        Next
        For Each v In Directory.GetFiles(gd & "Informes\Actividad") : File.Delete(v) : Next
        ' Called with an empty start date.
        BCInformes.CargaInforme(1, 0, "C1", "Campaña 1", "", "", "op", "Operador", "", "31/03/2026", "", "", "", "", True, True, " ")
        Dim h = File.ReadAllText(Directory.GetFiles(gd & "Informes\Actividad", "* (admin).pdf").Single)
        Assert.Contains("Hasta: 31/03/2026", h)
        ' The end date must not be copied into the missing start date.
        Assert.DoesNotContain("Desde: 31/03/2026", h)
        Cerrar()
    End Sub

    <Fact>
    Public Sub Pdf_goes_to_the_asked_path_and_a_former_file_is_kept_under_a_stamped_name()
        Dim gd = Preparar()
        Dim ruta = gd & "T-0000042.pdf"
        Dim imp As New Imprimir
        ' The parameters are given as name;value pairs separated by commas.
        imp.ImprimirRpt("App", "Informe IRPF", "rptCltesLOPD.rpt", "", "Tipo;T,ID;42", True, ruta)
        Assert.Contains("ID: 42", File.ReadAllText(ruta))
        Assert.Contains("MiNombre: Empresa", File.ReadAllText(ruta))
        imp.GenerarPDF("App", "Generando PDF", "rptLEADsArchivo.rpt", "", "IDAccion;7,", True, ruta)
        Assert.Contains("IDAccion: 7", File.ReadAllText(ruta))
        ' The earlier PDF was kept under the asked name followed by a further suffix, and still
        ' holds the first report.
        Assert.Contains("ID: 42", File.ReadAllText(Directory.GetFiles(gd).Single(Function(x) Path.GetFileName(x).StartsWith("T-0000042.pdf."))))
        Cerrar()
    End Sub

    ''' <summary>The grid's pages as PrintDocument lays them out, in landscape with the print window's margins, on paper turned
    ''' 45.5 lines of the grid's font high (36 rows under the 10 heading lines) whatever font stands in for Arial Narrow.
    ''' More than 9 pages stop the print.</summary>
    Private Shared Function Paginas(f As frmImprimirGrid) As Integer
        Dim n As Integer, ps = f.PrintDocument1.DefaultPageSettings
        ' The height is 45.5 font lines plus 50, which matches the top and bottom margins of 25
        ' each. With Landscape on, the 1100 side runs across the page.
        ps.PaperSize = New PaperSize("Prueba", CInt(New Font("Arial Narrow", 8).GetHeight(Graphics.FromImage(New Bitmap(1, 1))) * 45.5) + 50, 1100)
        ps.Margins = New Margins(400, 400, 25, 25) : ps.Landscape = True
        Dim contar As PrintPageEventHandler = Sub(s, e)
                                                  ' Cancelling after page 9 stops a print that would
                                                  ' otherwise keep producing pages.
                                                  n += 1 : e.Cancel = n > 9
                                              End Sub
        AddHandler f.PrintDocument1.PrintPage, contar
        ' The preview controller renders the pages in memory, so no printer is needed.
        f.PrintDocument1.PrintController = New PreviewPrintController
        f.PrintDocument1.Print()
        RemoveHandler f.PrintDocument1.PrintPage, contar
        Return n
    End Function

    <Fact>
    Public Sub Grid_print_carries_every_row_over_its_pages_and_starts_again_on_reprint()
        Preparar()
        Dim dt As New DataTable : dt.Columns.Add("Nombre") : dt.Columns.Add("Llamadas", GetType(Integer))
        ' 70 rows at 36 per page give 2 pages: 36 on the first and 34 on the second.
        For i = 1 To 70 : dt.Rows.Add("N" & i, i) : Next
        Dim pantalla As New DataGridView With {.DataSource = dt, .BindingContext = New BindingContext}
        pantalla.Columns("Llamadas").Visible = False
        Dim f = New Imprimir().ImprimirGrid("App", "Lista de Trabajo", "Campaña (C1)", dt, pantalla)
        Assert.Equal(70, f.Grid.Rows.Count)
        Assert.False(f.Grid.Columns("Llamadas").Visible)
        Assert.Equal(2, Paginas(f))
        ' A second print must again give 2 pages, so the row position has to restart at 0.
        Assert.Equal(2, Paginas(f))
        Cerrar()
    End Sub
End Class

' Prints the rows of the DataGridView named Grid as a paged report, headed by a company name and
' address lines set through properties and by the title and subtitle controls. The PrintPage
' handler draws the header block, the captions of the visible columns, and then one line per grid
' row until the page's line budget runs out. The form-level counter i carries the next row across
' PrintPage calls and goes back to 0 after the last page. Buttons preview (forcing landscape and
' margins), print, or open the print and page setup dialogs, all on PrintDocument1. Helper
' functions turn DBNull or non-numeric cell values into empty text or zero and format numbers and
' dates.
Imports System
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D

Public Class frmImprimirGrid

    Private vNombre As String

    ''' <summary>
    ''' Drawn at the left of the first header line on every page; the next four properties follow on
    ''' later lines in the order Direccion1, Direccion2, Poblacion, Email.
    ''' </summary>
    Public Property MiNombreCial() As String
        Get
            Return vNombre
        End Get
        Set(ByVal value As String)
            vNombre = value
        End Set
    End Property

    Private vDir1 As String
    Public Property MiDireccion1() As String
        Get
            Return vDir1
        End Get
        Set(ByVal value As String)
            vDir1 = value
        End Set
    End Property
    Private vDir2 As String
    Public Property MiDireccion2() As String
        Get
            Return vDir2
        End Get
        Set(ByVal value As String)
            vDir2 = value
        End Set
    End Property
    Private vPob As String
    Public Property MiPoblacion() As String
        Get
            Return vPob
        End Get
        Set(ByVal value As String)
            vPob = value
        End Set
    End Property
    Private vEmail As String
    Public Property MiEmail() As String
        Get
            Return vEmail
        End Get
        Set(ByVal value As String)
            vEmail = value
        End Set
    End Property

    ''' <summary>
    ''' Index of the next grid row to print. It persists between PrintPage events, so each page
    ''' continues where the previous one stopped.
    ''' </summary>
    Dim i As Integer
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Mono's printer Graphics puts text in points but lines in hundredths of an inch, and draws no
        ' text in a rectangle: printing in points scaled to hundredths both agree, with the fonts
        ' enlarged by as much to keep their size. The preview and .NET keep k = 1.
        Dim k As Single = If(Type.GetType("Mono.Runtime") IsNot Nothing AndAlso Not PrintDocument1.PrintController.IsPreview, 0.72F, 1.0F)
        ' Under Mono printing k is 0.72, so 14 / 0.72 ≈ 19.44; the ScaleTransform below shrinks
        ' that back to 14 points on paper.
        Dim fontTitulo As New Font("Arial", 14 / k, FontStyle.Bold)
        Dim fontSubtitulo As New Font("Arial", 12 / k, FontStyle.Italic)
        Dim fontGrid As New Font("Arial Narrow", 8 / k, FontStyle.Regular)
        Dim fontGridBold As New Font("Arial Narrow", 8 / k, FontStyle.Bold)
        ' Copies the grid's own font for the address lines, enlarged by the same k.
        Dim fontDir As New Font(Grid.Font.FontFamily, Grid.Font.Size / k, Grid.Font.Style, Grid.Font.Unit)
        ' With points scaled by 0.72, a coordinate of 100 becomes 72 points, which is one inch,
        ' the same as 100 hundredths of an inch under the default unit.
        If k <> 1 Then e.Graphics.PageUnit = GraphicsUnit.Point : e.Graphics.ScaleTransform(k, k)

        ' Every y position is the top margin plus count times the grid font's line height, so
        ' count is a line counter measured in grid-font lines. The header lines use up part of the
        ' same linesPerPage budget.
        Dim iTopMargin As Double = e.MarginBounds.Top()
        Dim yPos As Long = 0
        Dim texto As String
        Dim linesPerPage As Double = 0
        Dim count As Int32 = 0
        Dim iFAC As Int32 = 0
        Dim vSql As String = ""
        Dim p As New Pen(Color.Black)
        Dim sftStringFormat As New StringFormat()


        sftStringFormat.Trimming = StringTrimming.EllipsisCharacter

        Dim texto1 As String

        p.Width = 1


        ' Calculate the number of lines per page: the paper's height as turned, less the top and bottom
        ' margins (Mono's MarginBounds takes the margins off the unturned paper in landscape).
        linesPerPage = (IIf(e.PageSettings.Landscape, e.PageSettings.PaperSize.Width, e.PageSettings.PaperSize.Height) - e.PageSettings.Margins.Top - e.PageSettings.Margins.Bottom) / _
        fontGrid.GetHeight(e.Graphics)
        Dim row As DataGridViewRow

        Dim Ndr As Int32
        Dim cont As Int32
        Dim vImp As Decimal
        ' x of the first column and of the header's left text. It grows across the columns and is
        ' reset to 20 for each row.
        Dim dftLeft As Long = 20
        Dim dftTop As Long = 10

        yPos = iTopMargin + (count * fontGrid.GetHeight(e.Graphics))
        count += 1

        yPos = iTopMargin + (count * fontGrid.GetHeight(e.Graphics))
        e.Graphics.DrawString(MiNombreCial, fontGridBold, Brushes.Black, dftLeft, yPos)
        ' Right-aligned: x is the page width less the measured title width less 20, so the title
        ' ends 20 units from the page's right edge.
        e.Graphics.DrawString(Titulo.Text, fontTitulo, Brushes.Black, e.PageBounds.Width - e.Graphics.MeasureString(Titulo.Text, fontTitulo).Width - 20, yPos)
        count += 1

        yPos = iTopMargin + (count * fontGrid.GetHeight(e.Graphics))
        e.Graphics.DrawString(MiDireccion1, fontDir, Brushes.Black, dftLeft, yPos)

        count += 1
        yPos = iTopMargin + (count * fontGrid.GetHeight(e.Graphics))
        e.Graphics.DrawString(MiDireccion2, fontDir, Brushes.Black, dftLeft, yPos)
        e.Graphics.DrawString(Subtitulo.Text, fontSubtitulo, Brushes.Black, e.PageBounds.Width - e.Graphics.MeasureString(Subtitulo.Text, fontSubtitulo).Width - 20, yPos)

        count += 1
        yPos = iTopMargin + (count * fontGrid.GetHeight(e.Graphics))
        e.Graphics.DrawString(MiPoblacion, fontDir, Brushes.Black, dftLeft, yPos)
        count += 1
        yPos = iTopMargin + (count * fontGrid.GetHeight(e.Graphics))
        e.Graphics.DrawString(MiEmail, fontDir, Brushes.Black, dftLeft, yPos)

        count += 1
        yPos = iTopMargin + (count * fontGrid.GetHeight(e.Graphics))
        ' Separator across the full page width, 4 units below the email line.
        e.Graphics.DrawLine(p, 1, yPos + 4, e.PageBounds.Width, yPos + 4)

        ' Skipping two lines leaves a blank line before the column captions.
        count += 2
        yPos = iTopMargin + (count * fontGrid.GetHeight(e.Graphics))

        ' The row loop changes Alignment per column type, so each type case sets its own alignment
        ' before drawing.
        sftStringFormat.Alignment = StringAlignment.Center
        Dim ColHeaderCell As DataGridViewHeaderCell
        For Each col As DataGridViewColumn In Grid.Columns
            If col.Visible Then
                ColHeaderCell = col.HeaderCell
                ' Captions use the column's Name, not its header text. Each is clipped to the
                ' column width with an ellipsis by sftStringFormat and boxed 2 units larger on
                ' each side.
                e.Graphics.DrawString(col.Name, fontGridBold, Brushes.Black, New Rectangle(dftLeft, yPos, col.Width, fontGrid.GetHeight(e.Graphics)), sftStringFormat)
                e.Graphics.DrawRectangle(p, dftLeft - 2, yPos - 2, col.Width + 2, fontGrid.GetHeight(e.Graphics) + 2)
                ' Each column advances by its grid width plus a 2-unit gap; the same step at the
                ' end of each cell keeps the cells under their captions.
                dftLeft = dftLeft + col.Width + 2
            End If
        Next
        count += 2
        Dim contfila As Long = 0
        ' Ends when the page's line budget is used or the grid runs out of rows. i is not reset
        ' here, so the next page starts at the first unprinted row.
        While count < linesPerPage AndAlso i < Grid.Rows.Count
            contfila = i

            row = Grid.Rows(i)
            dftLeft = 20
            yPos = iTopMargin + (count * fontGrid.GetHeight(e.Graphics))
            vSql = ""
            For Column As Int32 = 0 To Grid.Columns.Count - 1
                If Grid.Columns(Column).Visible Then

                    ' Making the row current is what lets Grid.CurrentRow.DataBoundItem read the
                    ' row being printed. This also moves the user's visible selection. The bound
                    ' item is indexed by column position through late binding, so its column order
                    ' must match the grid's.
                    Grid.Rows(contfila).Selected = True
                    Grid.CurrentCell = Grid.Rows(contfila).Cells(Column)

                    ' Dates print centred as short dates. Decimal, Double and Single print
                    ' right-aligned with two decimals. Int32, Int16 and Byte print centred with
                    ' none. Booleans print centred as [Si] or [No], and strings print
                    ' left-aligned. Any other type draws nothing but still takes its column width,
                    ' and its type name goes to debug output.
                    Select Case Grid.Columns(Column).ValueType.ToString
                        Case "System.DateTime"
                            sftStringFormat.Alignment = StringAlignment.Center
                            texto1 = fmtFecha(Grid.CurrentRow.DataBoundItem(Column))
                            e.Graphics.DrawString(texto1, fontGrid, Brushes.Black, New Rectangle(dftLeft, yPos, Grid.Columns(Column).Width, fontGrid.GetHeight(e.Graphics)), sftStringFormat)
                        Case "System.Decimal"
                            texto1 = Fmt2D(NoNulosN(Grid.CurrentRow.DataBoundItem(Column)))
                            sftStringFormat.Alignment = StringAlignment.Far
                            e.Graphics.DrawString(texto1, fontGrid, Brushes.Black, New Rectangle(dftLeft, yPos, Grid.Columns(Column).Width, fontGrid.GetHeight(e.Graphics)), sftStringFormat)
                        Case "System.String"
                            sftStringFormat.Alignment = StringAlignment.Near
                            texto1 = NoNulos(Grid.CurrentRow.DataBoundItem(Column))
                            e.Graphics.DrawString(texto1, fontGrid, Brushes.Black, New Rectangle(dftLeft, yPos, Grid.Columns(Column).Width, fontGrid.GetHeight(e.Graphics)), sftStringFormat)
                        Case "System.Int32"
                            texto1 = Fmt0D(NoNulosN(Grid.CurrentRow.DataBoundItem(Column)))
                            sftStringFormat.Alignment = StringAlignment.Center
                            e.Graphics.DrawString(texto1, fontGrid, Brushes.Black, New Rectangle(dftLeft, yPos, Grid.Columns(Column).Width, fontGrid.GetHeight(e.Graphics)), sftStringFormat)
                        Case "System.Double"
                            texto1 = Fmt2D(NoNulosN(Grid.CurrentRow.DataBoundItem(Column)))
                            sftStringFormat.Alignment = StringAlignment.Far
                            e.Graphics.DrawString(texto1, fontGrid, Brushes.Black, New Rectangle(dftLeft, yPos, Grid.Columns(Column).Width, fontGrid.GetHeight(e.Graphics)), sftStringFormat)
                        Case "System.Boolean"
                            sftStringFormat.Alignment = StringAlignment.Center
                            If NoNulosBool(Grid.CurrentRow.DataBoundItem(Column)) Then
                                texto1 = "[Si]"
                            Else
                                texto1 = "[No]"
                            End If

                            e.Graphics.DrawString(texto1, fontGrid, Brushes.Black, New Rectangle(dftLeft, yPos, Grid.Columns(Column).Width, fontGrid.GetHeight(e.Graphics)), sftStringFormat)
                        Case "System.Single"
                            texto1 = Fmt2D(NoNulosN(Grid.CurrentRow.DataBoundItem(Column)))
                            sftStringFormat.Alignment = StringAlignment.Far
                            e.Graphics.DrawString(texto1, fontGrid, Brushes.Black, New Rectangle(dftLeft, yPos, Grid.Columns(Column).Width, fontGrid.GetHeight(e.Graphics)), sftStringFormat)
                        Case "System.Int16"
                            texto1 = Fmt0D(NoNulosN(Grid.CurrentRow.DataBoundItem(Column)))
                            sftStringFormat.Alignment = StringAlignment.Center
                            e.Graphics.DrawString(texto1, fontGrid, Brushes.Black, New Rectangle(dftLeft, yPos, Grid.Columns(Column).Width, fontGrid.GetHeight(e.Graphics)), sftStringFormat)
                        Case "System.Byte"
                            texto1 = Fmt0D(NoNulosN(Grid.CurrentRow.DataBoundItem(Column)))
                            sftStringFormat.Alignment = StringAlignment.Center
                            e.Graphics.DrawString(texto1, fontGrid, Brushes.Black, New Rectangle(dftLeft, yPos, Grid.Columns(Column).Width, fontGrid.GetHeight(e.Graphics)), sftStringFormat)
                        Case Else
                            System.Diagnostics.Debug.WriteLine(Grid.Columns(Column).ValueType.ToString)
                    End Select
                    dftLeft = dftLeft + Grid.Columns(Column).Width + 2
                    ' Redrawn after each visible cell from x 20 to the cell's right edge, so the
                    ' last draw spans the whole row as a dotted rule at its top.
                    p.DashStyle = DashStyle.Dot
                    p.Color = Color.DarkGray
                    e.Graphics.DrawLine(p, 20, yPos, dftLeft, yPos)

                End If

            Next
            contfila += 1
            For Each cell As DataGridViewCell In row.Cells

            Next
            count = count + 1
            i += 1
        End While


        ' Example: if a page fits rows 0 to 79 of 100, i ends at 80, which is ≤ 99, so another
        ' page is requested. After the last row i returns to 0, so a reprint or a new preview
        ' starts from the top.
        If i <= Grid.Rows.Count - 1 Then
            e.HasMorePages = True

        Else
            e.HasMorePages = False
            i = 0
        End If

        ' Fonts, pen and format are created on each PrintPage call and released before it returns.
        fontTitulo.Dispose()
        fontSubtitulo.Dispose()
        fontGrid.Dispose()
        fontGridBold.Dispose()
        fontDir.Dispose()
        p.Dispose()
        sftStringFormat.Dispose()
    End Sub
    Private Sub btnImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimir.Click

        ' Prints with the document's current page settings. Landscape is set only by the preview
        ' button. Mono's preview leaves its own print controller on the document, so the printer's is
        ' set again.
        PrintDocument1.PrintController = New StandardPrintController
        ' Print raises PrintPage once per page until HasMorePages is false.
        PrintDocument1.Print()

    End Sub

    ''' <summary>
    ''' Assigning Document makes PageSetupDialog1.PageSettings the document's default page settings,
    ''' so these margins and landscape apply to PrintDocument1. PrintPage uses only the top and
    ''' bottom margins, for its start line and line budget; columns are placed from x 20 and the
    ''' page width.
    ''' </summary>
    Private Sub btnConfiguracion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVistaPrevia.Click
        Dim dlgPreviewB As New System.Windows.Forms.PrintPreviewDialog
        dlgPreviewB.Document = Me.PrintDocument1
        Me.PageSetupDialog1.Document = Me.PrintDocument1
        Me.PageSetupDialog1.PageSettings.Margins.Bottom = 25
        Me.PageSetupDialog1.PageSettings.Margins.Top = 25
        Me.PageSetupDialog1.PageSettings.Margins.Left = 400
        Me.PageSetupDialog1.PageSettings.Margins.Right = 400
        Me.PageSetupDialog1.PageSettings.Landscape = True
        ' Show is modeless, so the handler returns while the preview renders the pages.
        dlgPreviewB.Show()
        dlgPreviewB.BringToFront()
        dlgPreviewB.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' DBNull gives an empty string; any other value gives its ToString text.
    ''' </summary>
    Function NoNulos(ByVal mm As Object) As String
        If IsDBNull(mm) Then
            Return ""
        Else
            Return mm.ToString
        End If

    End Function

    ''' <summary>
    ''' DBNull or a value that is not a date gives an empty string; otherwise the short date of the
    ''' current culture.
    ''' </summary>
    Public Function fmtFecha(ByVal mf As Object) As String
        If IsDBNull(mf) Then
            Return ""
        ElseIf Not IsDate(mf) Then
            Return ""
        Else
            Return FormatDateTime(CDate(mf), DateFormat.ShortDate)
        End If
    End Function

    ''' <summary>
    ''' Returns 0 for DBNull, empty text or text that is not numeric; otherwise it parses the
    ''' value's text with CDbl under the current culture. For example, "12,5" under a comma-decimal
    ''' culture gives 12.5.
    ''' </summary>
    Function NoNulosN(ByVal mm As Object) As Double
        ' si no es numerico

        If IsNumeric(mm.ToString) Then
            If IsDBNull(mm) Then
                Return 0
            Else
                If Len(mm) = 0 Then
                    Return 0
                Else
                    Return CDbl(mm.ToString)
                End If
            End If

        Else
            Return 0
        End If

    End Function
    ''' <summary>
    ''' Rounds to a whole number using the regional grouping; for example, 1234.6 gives 1,235 under
    ''' a culture that groups with commas.
    ''' </summary>
    Function Fmt0D(ByVal MiNumero As Object) As String
        Dim v As Double

        v = NoNulosN(MiNumero.ToString)

        If IsNumeric(v) Then
            Return FormatNumber(v, 0)
        Else
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Same path as Fmt0D with two decimals; for example, 3.14159 gives 3.14.
    ''' </summary>
    Function Fmt2D(ByVal MiNumero As Object) As String
        Dim v As Double

        v = NoNulosN(MiNumero.ToString)

        If IsNumeric(v) Then
            Return FormatNumber(v, 2)
        Else
            Return ""
        End If

    End Function
    ''' <summary>
    ''' Short date, a space, then short time. DBNull or a non-date gives an empty string.
    ''' </summary>
    Public Function fmtFechaHora(ByVal mf As Object) As String
        Dim msFechaHora As String

        If IsDBNull(mf) Or Not IsDate(mf) Then
            Return ""
        Else
            msFechaHora = FormatDateTime(CDate(mf), DateFormat.ShortDate)
            msFechaHora = msFechaHora & " " & FormatDateTime(CDate(mf), DateFormat.ShortTime)
            Return msFechaHora
        End If
    End Function


    Private Sub btnSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalir.Click

        Me.Close()
    End Sub


    ''' <summary>
    ''' Only shows the printer dialog; it does not print. A printer chosen with OK is kept in the
    ''' document's printer settings, which the print button then uses.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.PrintDialog1.Document = Me.PrintDocument1
        Me.PrintDialog1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Changes are stored in the document's default page settings, but the preview button
    ''' overwrites the margins and landscape each time it is used.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.PageSetupDialog1.Document = Me.PrintDocument1
        Me.PageSetupDialog1.ShowDialog()
    End Sub
End Class

''' <summary>
''' Integration of external sales: the first sheet of an Excel file, one sale a row, whose columns are named as the
''' Ventas columns; the columns that Ventas has go in, the others are shown in red and left out.
''' </summary>
Public Class frmImportarVentas
    Inherits System.Windows.Forms.Form
    Friend WithEvents Grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}
    Friend WithEvents txtFichero As New TextBox With {.Dock = DockStyle.Fill}
    Friend WithEvents btnBuscarF As New Button With {.Text = "Fichero", .Dock = DockStyle.Left}
    Friend WithEvents btnImportar As New Button With {.Text = "Importar", .Dock = DockStyle.Right, .Enabled = False}
    Friend WithEvents btnSalir As New Button With {.Text = "Salir", .Dock = DockStyle.Right}
    ''' <summary>
    ''' Holds the sheet last loaded by btnBuscarF_Click; btnImportar_Click imports it.
    ''' </summary>
    Private rc As DataTable
    Public Sub New()
        ' Docking follows the reverse of the Controls order. The panel and the buttons, added
        ' after Grid and txtFichero, take their edges first, and the Fill controls get only the
        ' space left.
        Dim p As New Panel With {.Dock = DockStyle.Top, .Height = 30}
        p.Controls.AddRange({txtFichero, btnBuscarF, btnImportar, btnSalir})
        Me.Controls.AddRange({Grid, p})
        Me.Text = "Integración de ventas externas"
        Me.Size = New Size(900, 500)
    End Sub
    Private Sub btnBuscarF_Click(sender As Object, e As EventArgs) Handles btnBuscarF.Click
        Dim d As New OpenFileDialog With {.Filter = "Excel|*.xlsx;*.xls"}
        If d.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        txtFichero.Text = d.FileName
        Try
            rc = New DataTable
            ' HDR=Yes takes the sheet's first row as column names, and those names are then
            ' compared with the Ventas columns.
            Using da As New OleDb.OleDbDataAdapter("SELECT * FROM [" & BC.Base.ObtenerNombrePrimeraHoja(d.FileName) & "]", "Provider=Microsoft.ACE.OLEDB.12.0;Data Source='" & d.FileName & "';Extended Properties='Excel 12.0 Xml;HDR=Yes'")
                da.Fill(rc)
            End Using
            Grid.DataSource = rc
            Dim cols = ColumnasVentas()
            For Each c As DataGridViewColumn In Grid.Columns
                ' Names are compared upper-cased, so case does not matter. A column shown red is
                ' skipped by Importar.
                If Not cols.Contains(c.Name.ToUpper) Then c.DefaultCellStyle.BackColor = Color.Red
            Next
            ' Importing is enabled only when the sheet has rows.
            btnImportar.Enabled = rc.Rows.Count > 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
    Private Function ColumnasVentas() As List(Of String)
        ' TOP 0 returns only the schema. ID is left out, so a sheet column named ID shows red and
        ' is never inserted.
        Return DAO.SqlTabla("SELECT TOP 0 * FROM Ventas").Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName.ToUpper).Where(Function(c) c <> "ID").ToList()
    End Function
    ''' <summary>Inserts every row into Ventas; returns the rows added.</summary>
    Public Shared Function Importar(tb As DataTable, cols As List(Of String)) As Long
        ' Only sheet columns whose upper-cased name is a Ventas column are used; for example,
        ' importe matches Importe.
        Dim usar = tb.Columns.Cast(Of DataColumn).Where(Function(c) cols.Contains(c.ColumnName.ToUpper)).ToList()
        Dim n As Long = 0
        For Each r As DataRow In tb.Rows
            ' Each row gets one parameterized INSERT, where column i of usar is bound from that
            ' row as @pi. n adds up what SqlEjecuta returns.
            n += DAO.SqlEjecuta("INSERT INTO Ventas (" & String.Join(",", usar.Select(Function(c) "[" & c.ColumnName & "]")) & ") VALUES (" & String.Join(",", usar.Select(Function(c, i) "@p" & i)) & ")",
                                usar.Select(Function(c, i) DAO.Prm("@p" & i, r(c))).ToArray())
        Next
        Return n
    End Function
    Private Sub btnImportar_Click(sender As Object, e As EventArgs) Handles btnImportar.Click
        Try
            MsgBox("Ventas importadas: " & Importar(rc, ColumnasVentas()), MsgBoxStyle.Information)
            ' The button is disabled only after success, so a failed import can be retried.
            btnImportar.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub
End Class

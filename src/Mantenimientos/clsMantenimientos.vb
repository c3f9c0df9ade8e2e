Imports System.Data.SqlClient

Namespace Mantenimientos
''' <summary>Maintenance of the program's small tables: a grid to list, add, change and delete rows; the modal calls return the chosen Codigo.</summary>
Public Class clsMantenimientos

    Public Class CP
        Public CPostal As String = ""
        Public Poblacion As String = ""
        Public Provincia As String = ""
    End Class

    Public Function Mantenimiento(tabla As String, aplicacion As String) As String
        Return Abrir(New frmMantenimiento(tabla, "", False), aplicacion)
    End Function

    Public Function Mantenimiento3C(tabla As String, aplicacion As String, codigo As String) As String
        Return Abrir(New frmMantenimiento(tabla, NoNulos(codigo), False), aplicacion)
    End Function

    Public Function MantenimientoCol(tabla As String, aplicacion As String, Optional codigo As String = "") As String
        Return Abrir(New frmMantenimiento(tabla, NoNulos(codigo), True), aplicacion)
    End Function

    Public Function ArticulosModal(aplicacion As String) As String
        Return Mantenimiento("Articulos", aplicacion)
    End Function

    ''' <summary>Postal-code picker: CPostales rows starting with the given code; the chosen row gives code, town and province.</summary>
    Public Function manCPostales(cpostal As String, aplicacion As String) As CP
        Dim r As New CP
        Dim f As New frmMantenimiento("CPostales", "", False)
        f.Filtro = NoNulos(cpostal)
        If Abrir(f, aplicacion) <> "" Then
            r.CPostal = NoNulos(f.Elegida("Codigo"))
            r.Poblacion = NoNulos(f.Elegida("Descripcion"))
            Using cn As New SqlConnection(strConexion), cmd As New SqlCommand("select Descripcion from Provincias where Codigo=@c", cn)
                cmd.Parameters.AddWithValue("@c", NoNulos(f.Elegida("CProvincia")))
                cn.Open() : r.Provincia = NoNulos(cmd.ExecuteScalar())
            End Using
        End If
        Return r
    End Function

    Private Function Abrir(f As frmMantenimiento, aplicacion As String) As String
        f.Text = aplicacion & " - " & f.Tabla
        f.ShowDialog()
        Dim s As String = f.Resultado
        f.Dispose()
        Return s
    End Function
End Class

Public Class frmMantenimiento
    Inherits Form
    Friend Tabla, Codigo, Filtro, Resultado As String
    Friend Datos As DataTable
    Friend Elegida As DataRow
    Private ReadOnly ConColor As Boolean
    Friend WithEvents Grid As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .SelectionMode = DataGridViewSelectionMode.RowHeaderSelect}
    Friend WithEvents btnGrabar As New Button With {.Text = "Grabar", .Dock = DockStyle.Left}
    Friend WithEvents btnBorrar As New Button With {.Text = "Borrar", .Dock = DockStyle.Left}
    Friend WithEvents btnElegir As New Button With {.Text = "Elegir", .Dock = DockStyle.Left}
    Friend WithEvents btnSalir As New Button With {.Text = "Salir", .Dock = DockStyle.Right}

    Public Sub New(vTabla As String, vCodigo As String, vColor As Boolean)
        Tabla = vTabla : Codigo = vCodigo : ConColor = vColor : Filtro = "" : Resultado = ""
        Dim p As New Panel With {.Dock = DockStyle.Bottom, .Height = 30}
        p.Controls.AddRange({btnElegir, btnBorrar, btnGrabar, btnSalir})
        Controls.Add(Grid) : Controls.Add(p)
        Size = New Size(700, 450) : StartPosition = FormStartPosition.CenterParent
        Cargar()
    End Sub

    Friend Sub Cargar()
        ' Rows are reloaded into the same table, rebound below: Mono's grid otherwise keeps its current cell on rows the reload removed.
        Dim t As DataTable = ObtenerDatos("select * from " & Tabla)
        If Datos Is Nothing Then Datos = t.Clone() Else Grid.CurrentCell = Nothing : Grid.DataSource = Nothing : Datos.Clear()
        ' The rows come in Orden order and the view stays unsorted: Mono's grid puts an edit on whatever row a live sort moves into the edited line.
        For Each r As DataRow In t.Select("", If(t.Columns.Contains("Orden"), "Orden", "")) : Datos.Rows.Add(r.ItemArray) : Next : Datos.AcceptChanges()
        ' A blank row stands for the grid's new-row line, which Mono's grid can't add to a bound view; Grabar leaves it out while it stays empty.
        Datos.Rows.Add()
        Dim dv As DataView = Datos.DefaultView
        If Filtro <> "" AndAlso Datos.Columns.Contains("Codigo") Then dv.RowFilter = "Codigo like '" & Replace(Filtro, "'", "''") & "*'"
        If Grid.DataSource Is Nothing Then Grid.DataSource = dv
        Dim k As String = Clave()
        If k <> "" AndAlso Grid.Columns.Contains(k) Then Grid.Columns(k).ReadOnly = True
        If Codigo <> "" AndAlso Datos.Columns.Contains("Codigo") Then
            For Each r As DataGridViewRow In Grid.Rows
                If Not r.IsNewRow AndAlso NoNulos(r.Cells("Codigo").Value) = Codigo Then Grid.CurrentCell = r.Cells("Codigo")
            Next
        End If
    End Sub

    ''' <summary>The key column: Id, or a name starting ID_ or ending _ID.</summary>
    Friend Function Clave() As String
        For Each c As DataColumn In Datos.Columns
            Dim n As String = c.ColumnName.ToUpper
            If n = "ID" OrElse n.StartsWith("ID_") OrElse n.EndsWith("_ID") Then Return c.ColumnName
        Next
        Return ""
    End Function

    ''' <summary>Writes the grid's added, changed and deleted rows, values as parameters, then reloads.</summary>
    Friend Sub Grabar()
        Grid.EndEdit() : BindingContext(Grid.DataSource).EndCurrentEdit()
        Dim k As String = Clave()
        Using cn As New SqlConnection(strConexion)
            cn.Open()
            ' One transaction: a save that fails writes nothing, so the next Grabar writes every row once.
            Dim t As SqlTransaction = cn.BeginTransaction()
            For Each r As DataRow In Datos.Rows
                Dim cmd As New SqlCommand("", cn, t)
                Dim campos As New List(Of String), valores As New List(Of String)
                If r.RowState = DataRowState.Added OrElse r.RowState = DataRowState.Modified Then
                    For Each c As DataColumn In Datos.Columns
                        ' An empty cell of a new row is left out, so the column takes its default.
                        If c.ColumnName = k OrElse (r.RowState = DataRowState.Added AndAlso IsDBNull(r(c))) Then Continue For
                        cmd.Parameters.AddWithValue("@p" & campos.Count, r(c))
                        valores.Add("@p" & campos.Count) : campos.Add("[" & c.ColumnName & "]")
                    Next
                End If
                Select Case r.RowState
                    Case DataRowState.Added
                        ' A row left empty is not written.
                        If campos.Count = 0 Then Continue For
                        ' An ID_ key is no identity: a new row takes the next number.
                        If k.ToUpper.StartsWith("ID_") Then campos.Add("[" & k & "]") : valores.Add("(select isnull(max([" & k & "]),0)+1 from " & Tabla & ")")
                        cmd.CommandText = "INSERT INTO " & Tabla & " (" & String.Join(",", campos) & ") VALUES (" & String.Join(",", valores) & ")"
                    Case DataRowState.Modified
                        cmd.CommandText = "UPDATE " & Tabla & " SET " & String.Join(",", campos.Select(Function(c, i) c & "=" & valores(i))) & " WHERE " & Donde(cmd, r, k)
                    Case DataRowState.Deleted
                        cmd.CommandText = "DELETE FROM " & Tabla & " WHERE " & Donde(cmd, r, k)
                    Case Else
                        Continue For
                End Select
                cmd.ExecuteNonQuery()
            Next
            t.Commit()
        End Using
        Cargar()
    End Sub

    ''' <summary>The row's key as it was read: its key column, or every column where the table has none.</summary>
    Private Function Donde(cmd As SqlCommand, r As DataRow, k As String) As String
        If k <> "" Then cmd.Parameters.AddWithValue("@k", r(k, DataRowVersion.Original)) : Return "[" & k & "]=@k"
        For Each c As DataColumn In Datos.Columns
            cmd.Parameters.AddWithValue("@o" & c.Ordinal, r(c, DataRowVersion.Original))
        Next
        Return String.Join(" AND ", Datos.Columns.Cast(Of DataColumn).Select(Function(c) "([" & c.ColumnName & "]=@o" & c.Ordinal & " OR [" & c.ColumnName & "] IS NULL AND @o" & c.Ordinal & " IS NULL)"))
    End Function

    Private Sub btnGrabar_Click(sender As Object, e As EventArgs) Handles btnGrabar.Click
        Try
            Grabar()
        Catch ex As Exception
            Base.MostrarError(ex.Message, Tabla, "Mantenimiento", "BD")
        End Try
    End Sub

    Private Sub btnBorrar_Click(sender As Object, e As EventArgs) Handles btnBorrar.Click
        If Grid.CurrentRow Is Nothing OrElse Grid.CurrentRow.IsNewRow Then Exit Sub
        If MsgBox("¿Borrar el registro?", vbQuestion + vbYesNo, Tabla) = vbNo Then Exit Sub
        ' The data row is deleted (Mono's Rows.Remove leaves it), with no current cell left on it.
        Dim v As DataRowView = CType(Grid.CurrentRow.DataBoundItem, DataRowView) : Grid.CurrentCell = Nothing : v.Delete()
        btnGrabar.PerformClick()
    End Sub

    Private Sub btnElegir_Click(sender As Object, e As EventArgs) Handles btnElegir.Click
        If Grid.CurrentRow Is Nothing OrElse Grid.CurrentRow.IsNewRow Then Exit Sub
        Elegida = CType(Grid.CurrentRow.DataBoundItem, DataRowView).Row
        If Datos.Columns.Contains("Codigo") Then Resultado = NoNulos(Elegida("Codigo"))
        DialogResult = DialogResult.OK
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Close()
    End Sub

    Private Sub Grid_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        If ConColor AndAlso Grid.Columns(e.ColumnIndex).Name.ToUpper = "COLOR" Then
            Using d As New ColorDialog
                If d.ShowDialog = DialogResult.OK Then Grid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = d.Color.ToArgb
            End Using
        ElseIf Modal Then
            btnElegir.PerformClick()
        End If
    End Sub

    Private Sub Grid_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles Grid.CellFormatting
        If ConColor AndAlso Grid.Columns(e.ColumnIndex).Name.ToUpper = "COLOR" AndAlso IsNumeric(e.Value) Then e.CellStyle.BackColor = Color.FromArgb(CInt(e.Value))
    End Sub
End Class
End Namespace

Imports NorviNor.CRM.DAO

''' <summary>Defines questionnaires (Cuestionarios) and their questions (CuestionariosLineas).</summary>
Public Class frmCuestionarioDefinir
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' GridC lists the questionnaires, and GridL lists the questions of the one selected in GridC.
    ''' </summary>
    Friend WithEvents GridC, GridL As DataGridView
    Friend WithEvents btnGrabar As Button

    Private Shared Function Datos(sql As String, ParamArray v() As Object) As DataTable
        ' Binds the arguments by position to @p0, @p1 and so on.
        Return DAO.DAOComandos.SqlTabla(sql, v.Select(Function(x, i) DAO.DAOComandos.Prm("@p" & i, x)).ToArray())
    End Function

    Public Sub New()
        GridC = New DataGridView With {.Dock = DockStyle.Left, .Width = 420, .AllowUserToAddRows = False}
        GridL = New DataGridView With {.Dock = DockStyle.Fill, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill, .AllowUserToAddRows = False}
        btnGrabar = New Button With {.Text = "Grabar", .Dock = DockStyle.Bottom}
        ' The fill grid is added first, so the left grid and the bottom button take their edges
        ' before it fills the rest.
        Controls.Add(GridL) : Controls.Add(GridC) : Controls.Add(btnGrabar)
        Name = "frmCuestionarioDefinir" : Text = "Cuestionarios" : ClientSize = New Size(980, 480) : StartPosition = FormStartPosition.CenterScreen
    End Sub

    ' A blank row stands for the grid's new-row line, which Mono's grid can't add to a bound table; Grabar leaves it out while it stays empty.
    Private Shared Function ConFilaNueva(t As DataTable) As DataTable
        ' Rows.Add with no values leaves an Added row with every column DBNull, which is the state
        ' that Grabar and btnGrabar_Click test for.
        t.Rows.Add() : Return t
    End Function

    Private Sub frmCuestionarioDefinir_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Reloading binds a fresh table, so unsaved edits are dropped and a new blank row is
        ' added.
        GridC.DataSource = ConFilaNueva(Datos("select Id, Codigo, Descripcion, Orden, Serie, Numero from Cuestionarios order by Orden"))
        GridC.Columns("Id").Visible = False
    End Sub

    Private Cargado As DataRow ' the questionnaire whose questions GridL holds: another cell of its row reloads nothing

    Private Sub GridC_SelectionChanged(sender As Object, e As EventArgs) Handles GridC.SelectionChanged
        ' With no current row or no bound item, the question grid is emptied and Cargado is
        ' cleared so that the next real row reloads.
        If GridC.CurrentRow Is Nothing OrElse GridC.CurrentRow.DataBoundItem Is Nothing Then GridL.DataSource = Nothing : Cargado = Nothing : Exit Sub
        ' DataBoundItem is late-bound here, and its Row is compared by reference with the loaded
        ' one.
        If GridC.CurrentRow.DataBoundItem.Row Is Cargado Then Exit Sub
        Cargado = GridC.CurrentRow.DataBoundItem.Row
        ' Loads the questions of the row's Codigo ordered by Orden, then Id. For the blank row the
        ' code is empty, so only a new blank line shows.
        GridL.DataSource = ConFilaNueva(Datos("select Id, Codigo, Orden, Pregunta, Tipo from CuestionariosLineas where Codigo=@p0 order by Orden, Id", NoNulos(GridC.CurrentRow.Cells("Codigo").Value)))
        GridL.Columns("Id").Visible = False : GridL.Columns("Codigo").Visible = False
    End Sub

    Private Sub Grabar(t As DataTable, tabla As String, cols() As String)
        If t Is Nothing Then Exit Sub
        For Each r As DataRow In t.Rows
            Select Case r.RowState
                Case DataRowState.Deleted
                    ' The current values of a deleted row can't be read, so the Id comes from its
                    ' original version.
                    Datos("delete from " & tabla & " where Id=@p0", r("Id", DataRowVersion.Original))
                Case DataRowState.Added, DataRowState.Modified
                    Dim v As Object() = cols.Select(Function(c) r(c)).ToArray()
                    ' An added row whose listed columns are all DBNull is the untouched blank row
                    ' and is skipped.
                    If r.RowState = DataRowState.Added AndAlso v.All(Function(x) IsDBNull(x)) Then Continue For
                    If r.RowState = DataRowState.Added Then
                        Datos("insert into " & tabla & " (" & String.Join(",", cols) & ") values (" & String.Join(",", cols.Select(Function(c, i) "@p" & i)) & ")", v)
                    Else
                        ' Update parameters follow cols, with Id appended last. For example, four
                        ' columns give Codigo=@p0, Orden=@p1, Pregunta=@p2, Tipo=@p3 where Id=@p4.
                        Datos("update " & tabla & " set " & String.Join(",", cols.Select(Function(c, i) c & "=@p" & i)) & " where Id=@p" & cols.Length, v.Concat({r("Id")}).ToArray())
                    End If
            End Select
        Next
        ' AcceptChanges marks the rows unchanged and drops the deleted ones, so a second call
        ' writes nothing again.
        t.AcceptChanges()
    End Sub

    Private Sub btnGrabar_Click(sender As Object, e As EventArgs) Handles btnGrabar.Click
        ' Commits any open cell edit in both grids first.
        GridC.EndEdit() : GridL.EndEdit()
        Dim l As DataTable = TryCast(GridL.DataSource, DataTable)
        If l IsNot Nothing AndAlso GridC.CurrentRow IsNot Nothing Then
            For Each r As DataRow In l.Rows
                ' New non-blank question rows take the selected questionnaire's code, which is
                ' hidden in the grid. The blank row stays all DBNull, so Grabar still skips it.
                If r.RowState = DataRowState.Added AndAlso Not r.ItemArray.All(Function(x) IsDBNull(x)) Then r("Codigo") = GridC.CurrentRow.Cells("Codigo").Value
            Next
        End If
        ' Questionnaires are written before their questions.
        Grabar(GridC.DataSource, "Cuestionarios", {"Codigo", "Descripcion", "Orden", "Serie", "Numero"})
        Grabar(l, "CuestionariosLineas", {"Codigo", "Orden", "Pregunta", "Tipo"})
        ' Reloads the questionnaires. The rows are new objects, so the next selection change
        ' reloads GridL as well.
        frmCuestionarioDefinir_Load(Me, e)
    End Sub
End Class

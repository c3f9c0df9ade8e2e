''' <summary>Tutorial videos (table Videos) opened by Base.VerVideos; a double click plays the chosen one.</summary>
Public Class frmVideos
    Inherits System.Windows.Forms.Form

    Friend WithEvents Grid As DataGridView

    Public Sub New()
        ' The grid is read-only, has no new-row line and selects full rows, so a double click
        ' always refers to one existing video.
        Grid = New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .RowHeadersVisible = False,
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
        Controls.Add(Grid)
        Name = "frmVideos" : Text = "Vídeos" : ClientSize = New Size(700, 450) : StartPosition = FormStartPosition.CenterScreen
    End Sub

    Private Sub frmVideos_Load(sender As Object, e As EventArgs) Handles Me.Load
        Grid.DataSource = ObtenerDatos("select Titulo as [Título], Programa, Opcion as [Opción], Video from Videos order by Orden")
        ' Video stays in the data but hidden, since the double click reads it from that cell. This
        ' must run after DataSource creates the column.
        Grid.Columns("Video").Visible = False
    End Sub

    Private Sub Grid_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellDoubleClick
        ' A RowIndex of -1 is a double click on the header, which has no video.
        If e.RowIndex < 0 Then Exit Sub
        MostrarVideoSeleccionado(NoNulos(Grid.Rows(e.RowIndex).Cells("Video").Value))
    End Sub
End Class

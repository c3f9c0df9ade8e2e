''' <summary>
''' Seats in use: the active collaborators; a seat is freed by marking the selected one out
''' (the seat checks run again when this closes).
''' </summary>
Public Class frmActivos

    Private Sub frmActivos_Load(sender As Object, e As EventArgs) Handles Me.Load
        Grid.DataSource = DAO.DAOColaboradores.GetColaboradoresActivosList()
    End Sub

    Private Sub btnDesconectar_Click(sender As Object, e As EventArgs) Handles btnDesconectar.Click
        If Grid.CurrentRow Is Nothing Then Exit Sub
        DAO.DAOColaboradores.UpdateEstado(NoNulos(Grid.CurrentRow.Cells(0).Value), "Logout", False)
        Grid.DataSource = DAO.DAOColaboradores.GetColaboradoresActivosList()
    End Sub
End Class

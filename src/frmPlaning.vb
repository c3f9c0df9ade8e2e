Imports NorviNor.CRM.DAO

''' <summary>Planning: every operator's overdue actions (stored procedure Acciones_GetPendientes_Todas).</summary>
Public Class frmPlaning
    Inherits System.Windows.Forms.Form

    Friend WithEvents Grid As DataGridView

    Public Sub New()
        Grid = New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .RowHeadersVisible = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect}
        Controls.Add(Grid)
        Name = "frmPlaning" : Text = "Planificación" : ClientSize = New Size(900, 500) : StartPosition = FormStartPosition.CenterScreen
    End Sub

    Private Sub frmPlaning_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Rows come from the stored procedure named in the call; Grid_CellDoubleClick expects an
        ' Id column among them.
        Grid.DataSource = DAOAcciones.Acciones_GetPendientes_Todas()
    End Sub

    Private Sub Grid_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellDoubleClick
        ' With no current row nothing opens.
        If Grid.CurrentRow Is Nothing Then Exit Sub
        Acciones.clsAccion.EditarAgendada(NoNulosN(Grid.CurrentRow.Cells("Id").Value), vvvAplicacion)
        ' The grid is reloaded after the edit so changed actions show as they now stand.
        Grid.DataSource = DAOAcciones.Acciones_GetPendientes_Todas()
    End Sub
End Class

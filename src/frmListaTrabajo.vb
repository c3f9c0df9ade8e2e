''' <summary>A work list (ListaTrabajo rows of CampanaSel/ListaSel, every list when empty) in a grid; Origen tells the caller ("Q" qualify).</summary>
Public Class frmListaTrabajo
    Inherits System.Windows.Forms.Form
    Public Property CampanaSel As String = ""
    Public Property ListaSel As String = ""
    Public Property Origen As String = ""
    Friend WithEvents Grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}
    Public Sub New()
        Me.Size = New Size(900, 500)
        Me.Controls.Add(Grid)
    End Sub
    Private Sub frmListaTrabajo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "Lista de Trabajo " & CampanaSel & " " & ListaSel
        Grid.DataSource = DAO.SqlTabla("SELECT Id,Campana,Lista,Operador,ContactoTipo,ContactoID,Nombre,Telefono1,Movil,CIF,Email,Fecha,TA,Resultado,Proxima,Robinson FROM ListaTrabajo " &
                                       "WHERE (Campana=@c OR @c='') AND (Lista=@l OR @l='') ORDER BY Id", DAO.Prm("@c", CampanaSel), DAO.Prm("@l", ListaSel))
    End Sub
End Class

''' <summary>Read-only grid of the dashboards: btnVer (and opening the form) shows the rows of the query held in btnVer.Tag.</summary>
Public Class frmPanelS
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnVer As New Button With {.Text = "Actualizar", .Dock = DockStyle.Left, .Width = 100}
    Friend WithEvents Grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells}
    Friend lblTotal As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleLeft}
    Friend Barra As New Panel With {.Dock = DockStyle.Top, .Height = 32}

    Public Sub New()
        Barra.Controls.AddRange({lblTotal, btnVer})
        Controls.AddRange({Grid, Barra})
        Size = New Size(1000, 550)
        StartPosition = FormStartPosition.CenterScreen
    End Sub

    Private Sub btnVer_Click(sender As Object, e As EventArgs) Handles btnVer.Click, MyBase.Load
        ' Load runs this handler too, so the query must already be in btnVer.Tag when the form
        ' opens; an empty Tag leaves the grid empty.
        If NoNulos(btnVer.Tag) = "" Then Exit Sub
        Dim dt As DataTable = ObtenerDatos(NoNulos(btnVer.Tag))
        Grid.DataSource = dt
        ' With no table returned, the count label keeps its previous text.
        If dt IsNot Nothing Then lblTotal.Text = "  " & dt.Rows.Count & " registros"
    End Sub
End Class

''' <summary>Host window whose central panel frmImportTeleventa fills when it is given as Padre.</summary>
Public Class frmProductos
    Inherits System.Windows.Forms.Form
    Friend WithEvents PanelCentral As New Panel With {.Dock = DockStyle.Fill}
    Public Sub New()
        Me.Text = "Productos"
        Me.Controls.Add(PanelCentral)
    End Sub
End Class

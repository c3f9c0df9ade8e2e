''' <summary>Maintenance of the scaled discounts (table Escalados, read by BCEscalados).</summary>
Public Class frmEscalados
    Inherits Mantenimientos.frmMantenimiento
    Public Sub New()
        MyBase.New("Escalados", "", False)
        Text = "Escalados"
    End Sub
End Class

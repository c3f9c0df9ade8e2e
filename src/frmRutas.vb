''' <summary>Maintenance of the routes (table Rutas).</summary>
Public Class frmRutas
    Inherits Mantenimientos.frmMantenimiento
    Public Sub New()
        MyBase.New("Rutas", "", False)
        Text = "Rutas"
    End Sub
End Class

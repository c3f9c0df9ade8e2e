''' <summary>Maintenance of the route changes by day (table RutasExcepciones, read by BCRutas.GetExcepcionesList).</summary>
Public Class frmExcepcionesRutas
    Inherits Mantenimientos.frmMantenimiento
    Public Sub New()
        MyBase.New("RutasExcepciones", "", False)
        Text = "Excepciones de rutas"
    End Sub
End Class

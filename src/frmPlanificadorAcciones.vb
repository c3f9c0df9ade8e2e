''' <summary>Call planning: the non-working days (table Inhabiles, by date and postal code; no code = every area) the planner skips.</summary>
Public Class frmPlanificadorAcciones
    Inherits Mantenimientos.frmMantenimiento
    Public Sub New()
        MyBase.New("Inhabiles", "", False)
        Text = "Planificación de llamadas: días inhábiles"
    End Sub
End Class

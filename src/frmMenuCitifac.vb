''' <summary>Start window of the invoicing module, opened from the menu (btnCallaRiaFAC); modFunciones.DigoFac writes its status line (Ayuda in barraInf).</summary>
Public Class frmMenuCitifac
    Inherits System.Windows.Forms.Form

    Friend WithEvents barraInf As StatusStrip
    Friend WithEvents Ayuda As ToolStripStatusLabel

    Public Sub New()
        Ayuda = New ToolStripStatusLabel
        barraInf = New StatusStrip
        barraInf.Items.Add(Ayuda)
        Controls.Add(barraInf)
        Name = "frmMenuCitifac" : Text = "CallaRiaFAC" : ClientSize = New Size(800, 500) : StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class

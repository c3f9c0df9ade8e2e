''' <summary>Start window of the technical-service module, opened from the menu (btnCallaRiaSAT); the files hold nothing more of it.</summary>
Public Class frmSATInicio
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Name = "frmSATInicio" : Text = "CallaRiaSAT" : ClientSize = New Size(800, 500) : StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class

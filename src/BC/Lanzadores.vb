' Shows frmLogin modelessly, so Login returns without waiting for it.
Namespace BC
Public Class Lanzadores
    Public Shared Sub Login()
        frmLogin.Show()
    End Sub


End Class
End Namespace

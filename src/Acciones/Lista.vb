' Stores the application name in a shared value, then opens the list form minimized without
' waiting for it.
Namespace Acciones
Public Class Lista
    Public Shared Sub Abrir(ByRef vAplicacion As String)
        vvvAplicacion = vAplicacion
        Dim f As New frmLista
        f.WindowState = FormWindowState.Minimized
        Cursor.Current = Cursors.WaitCursor
        f.Show()
    End Sub
End Class
End Namespace

' Opens the agenda and planning windows. Abrir shows the agenda either modal and then disposed, or
' non-modal and brought to front; both functions always return an empty string.
Namespace Agenda
Public Class cslAgenda
    Public Shared Function Abrir(ByRef Usuario As String, ByRef vAplicacion As String, Optional ByVal isModal As Boolean = True) As String
        vvvAplicacion = vAplicacion
        Cursor.Current = Cursors.AppStarting
        Dim frm As New frmAgendaNueva
        If isModal Then
            frm.ShowDialog()
            frm.Dispose()
        Else
            frm.Show()
            frm.BringToFront()
        End If
        Cursor.Current = Cursors.Default
        Abrir = ""
    End Function
    Public Shared Function Plannig(ByRef Usuario As String, ByRef vAplicacion As String) As String
        Dim frm As New frmPlaning
        frm.ShowDialog()
        frm.Dispose()
        Plannig = ""
    End Function
    ''' <summary>
    ''' Shows the application's product name in a message box.
    ''' </summary>
    Public Shared Sub Prueba()
        MsgBox(Application.ProductName)
    End Sub
End Class
End Namespace

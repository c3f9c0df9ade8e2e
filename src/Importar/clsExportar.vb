Namespace Importar
Public Class Exportar

    ''' <summary>
    ''' Stores the application name in the shared vvvAplicacion before opening the activity export
    ''' form non-modally.
    ''' </summary>
    Public Shared Sub ExportarActividad(ByRef vAplicacion As String)
        vvvAplicacion = vAplicacion
        Dim w As New frmExportarActividad
        w.Show()
    End Sub
    Public Shared Sub ExportarConsulta(ByRef VConsulta$, ByRef vAplicacion As String)
        Dim w As New frmExportarConsulta
        ' The query is handed over through strConsulta before the form is shown.
        w.strConsulta = VConsulta
        w.Show()
    End Sub

End Class

Public Class Lista

    Public Shared Sub Editar(ByRef vAplicacion As String)
        Dim vLT As New frmListaTrabajo
        ' ShowDialog waits until the form closes; a form shown this way is not disposed on close,
        ' hence the explicit Dispose.
        vLT.ShowDialog()
        vLT.Dispose()
    End Sub

End Class
End Namespace

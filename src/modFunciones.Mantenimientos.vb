' The maintenance piece of modFunciones: the menu's table maintenances, non-modal.
Partial Module modFunciones

    Public Sub Cargarmantenimiento(ByVal vTabla As String)
        Dim f As New Mantenimientos.frmMantenimiento(vTabla, "", False)
        f.Text = vTabla
        f.Show()
    End Sub

    Public Sub Cargarmantenimiento3C(ByVal vTabla As String)
        Cargarmantenimiento(vTabla)
    End Sub
End Module

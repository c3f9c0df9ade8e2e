Namespace Empresas
Public Class clsEmpresas

    ''' <summary>
    ''' Shows the companies form without waiting; a nonzero id is formatted by fsqEntero and written
    ''' into lblIDIntercambio.
    ''' </summary>
    Public Shared Sub AbreEmpresas(ByRef vID As Int64, ByRef vAplicacion As String)
        Dim vQue As New frmEmpresas
        vQue.Text = "Empresas"
        If vID <> 0 Then vQue.lblIDIntercambio.Text = fsqEntero(CStr(vID))
        vQue.Show()
    End Sub
    ''' <summary>
    ''' Shows the form first, since PerformClick does nothing on a button that is not yet visible. A
    ''' given name then starts a new search, fills in the name and runs it.
    ''' </summary>
    Public Shared Sub AbreCampanas(ByRef vNombre$, ByRef vAplicacion As String)
        Dim vQue As New frmCampanas
        vQue.Show()
        If vNombre <> "" Then
            vQue.btnNuevoC.PerformClick()
            vQue.txtNombreC.Text = vNombre
            vQue.btnBuscarC.PerformClick()
        End If
    End Sub

End Class
End Namespace

Imports System.IO.Ports

Namespace MailSMS
Public Class SMS
    Private compPuertoSerie As New SerialPort
    ''' <summary>
    ''' Adds one recipient row only when a phone is given. vPlantilla decides whether vCuerpo fills
    ''' the template box or the message text. Without the form, the send runs at once. Always returns
    ''' True, whatever happened.
    ''' </summary>
    Public Shared Function EnviarSMS(ByRef vAplicacion As String, ByRef vNombre As String, ByRef vContactoID As Long, ByRef vContactoTipo As String, ByRef vTelefono As String, ByRef vCuerpo As String, ByVal vPlantilla As Boolean, ByRef vAbrirFormulario As Boolean) As Boolean
        Dim frmS As New frmSMS
        ' The columns must exist before cells 0 to 3 of the first row are written.
        ComponerGrid(frmS.Grid)
        If vTelefono <> "" Then
            frmS.Grid.Rows.Add()
            frmS.Grid.Rows(0).Cells(0).Value = vContactoID
            frmS.Grid.Rows(0).Cells(1).Value = vContactoTipo
            frmS.Grid.Rows(0).Cells(2).Value = vNombre
            frmS.Grid.Rows(0).Cells(3).Value = vTelefono
        End If
        If vPlantilla Then
            frmS.cboPlantilla.Text = vCuerpo
        Else
            frmS.Texto.Text = vCuerpo
        End If
        If vAbrirFormulario Then
            frmS.ShowDialog()
        Else
            frmS.Enviar()
        End If
        frmS.Dispose()
        Return True
    End Function
    Public Shared Sub Configurar(ByRef vAplicacion As String)
        Dim frm As New frmSMSConfig
        frm.ShowDialog()
        frm.Dispose()
    End Sub
End Class
End Namespace

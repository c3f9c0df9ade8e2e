Imports NorviNor.CRM.Utils

''' <summary>
''' Connection to the database: engine (1-2 SQL Server, 3 Azure), server, port, database, user and
''' password, written encrypted to the configuration file with GuardarConfiguracion.
''' </summary>
Public Class frmCambiarBD

    Private Sub frmCambiarBD_Load(sender As Object, e As EventArgs) Handles Me.Load
        cboEntorno.Text = If(vvvEntorno = "1" Or vvvEntorno = "2" Or vvvEntorno = "3", vvvEntorno, "1")
        txtServidor.Text = vvvServidor
        txtPuerto.Text = If(NoNulos(vvvPuerto) = "0", "", NoNulos(vvvPuerto))
        txtBD.Text = vvvBD
        txtUsuario.Text = vvvBDUsuario
        txtPwd.Text = vvvBDPwd
    End Sub

    Protected Overridable Sub btnGrabar_Click(sender As Object, e As EventArgs) Handles btnGrabar.Click
        GuardarConfiguracion(CriptoUtil.Encriptar(cboEntorno.Text), CriptoUtil.Encriptar(txtServidor.Text.Trim), CriptoUtil.Encriptar(txtBD.Text.Trim),
                             CriptoUtil.Encriptar(txtUsuario.Text.Trim), CriptoUtil.Encriptar(txtPwd.Text), CriptoUtil.Encriptar(txtPuerto.Text.Trim))
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnBorrar_Click(sender As Object, e As EventArgs) Handles btnBorrar.Click
        BorrarConfiguracion()
        Me.DialogResult = DialogResult.Abort
    End Sub
End Class

Imports NorviNor.CRM.BC
Imports NorviNor.CRM.Utils

''' <summary>
''' Login: connects through CompruebaRegistro (the first run registers the connection), checks the
''' collaborator and seats, logs the session and opens the window of the profile.
''' </summary>
Public Class frmLogin
    ''' <summary>
    ''' vConectado holds the outcome of the last Conectar, so btnAceptar_Click can try to connect
    ''' again before checking the user.
    ''' </summary>
    Private vConectado As Boolean

    Private Sub frmLogin_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        lblVersion.Text = "v." & Application.ProductVersion
        Conectar()
    End Sub

    Private Function Conectar() As Boolean
        ' With no configuration file Base.Conectar opens frmPrimerRegistro and returns Ok False, so the file it wrote is read on a second try.
        Dim vHabia As Boolean = CompruebaFicheroConfiguracion(vvvIsInbound)
        vConectado = CompruebaRegistro(vvvIsInbound)
        ' The second try happens only when the file was missing before the first try and exists
        ' after it. When the file was already there, a failed connection is not retried.
        If Not vConectado And Not vHabia AndAlso CompruebaFicheroConfiguracion(vvvIsInbound) Then vConectado = CompruebaRegistro(vvvIsInbound)
        If vConectado Then
            ActualizaCambiosBD()
            ' vvvUsu and vvvPwd are read only after LeerConfiguracionUSU has run.
            chkRecordar.Checked = LeerConfiguracionUSU(vvvIsInbound)
            txtUsuario.Text = vvvUsu
            txtPwd.Text = vvvPwd
            lblEmpresa.Text = MiNombreCial
            If txtUsuario.Text = "" Then txtUsuario.Focus() Else btnAceptar.Focus()
        End If
        Return vConectado
    End Function

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        ' If the connection still fails, the login goes no further.
        If Not vConectado AndAlso Not Conectar() Then Exit Sub
        If txtUsuario.Text.Trim = "" Then
            Avisos.Exclamacion("Teclee su código de usuario", "ACCESO")
            txtUsuario.Focus()
            Exit Sub
        End If
        ' CompruebaColaborador returns the profile code. "x" stands for wrong credentials and "B"
        ' for a deregistered user, and both are tested before the profile is used.
        Dim vPerfil As String = BCColaboradores.CompruebaColaborador(txtUsuario.Text.Trim, txtPwd.Text)
        If vPerfil = "x" Then
            Avisos.Exclamacion("Usuario o contraseña incorrectos", "ACCESO DENEGADO")
            ' Only the password is cleared, so the user code stays in place for another try.
            txtPwd.Text = ""
            txtPwd.Focus()
            Exit Sub
        End If
        If vPerfil = "B" Then
            Avisos.Exclamacion("Usuario dado de baja", "ACCESO DENEGADO")
            Exit Sub
        End If
        ' The profile is stored before CargarPerfiles and the seat checks run.
        vvvTipoUsuario = vPerfil
        CargarPerfiles()
        ' If either check fails, this handler shows no message and the login form stays open.
        If Not BCColaboradores.CompruebaColaboradoresActivos() OrElse Not BCColaboradores.CompruebaNumeroOperadores() Then Exit Sub
        BCColaboradores.ConfiguracionesUsuario(vvvUsu)
        BCColaboradores.GetPermisos(vvvUsu, vPerfil)
        DAO.DAOConfiguracion.GetConfBotonesAcciones()
        CargarCampanaListaColaborador(vvvUsu)
        ' The remember flag is stored as "1" or "0" and is saved even when the box is unchecked.
        GuardarConfiguracionUSU(CriptoUtil.Encriptar(vvvUsu), CriptoUtil.Encriptar(vvvPwd), CriptoUtil.Encriptar(If(chkRecordar.Checked, "1", "0")), vvvIsInbound)
        BCColaboradores.Colaboradores_UpdateState(vvvUsuCampana, vvvUsuLista, chkRecordar.Checked, "Login", vvvUsu, True, True)

        ' The window of the profile, as the close handlers of each imply.
        If vvvTipoPerfil = "1" Then
            ' vvvTipoPerfil is tested first, so a type "1" user gets the predictive menu even with
            ' the operator profile.
            frmPredictivaMenu.Show()
        ElseIf vPerfil = vvvPerfilOperador Then
            frmLista.Show()
        Else
            BC.Base.ShowMenuEmpresa()
        End If
        Me.Close()
    End Sub

    Private Sub btnCambiarBD_Click(sender As Object, e As EventArgs) Handles btnCambiarBD.Click
        ' After PrimerAcceso, Conectar reads the connection again and reloads the saved user.
        Base.PrimerAcceso(vvvAplicacion)
        Conectar()
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub
End Class

Imports System.Data.SqlClient
Imports NorviNor.CRM.BC
Imports NorviNor.CRM.Utils

' Start and login through the program's own code: the configuration file, Base.Conectar and BCColaboradores.
Public Class LoginTests
    Implements IDisposable
    ''' <summary>
    ''' The starting folder is kept so Dispose can restore it.
    ''' </summary>
    Private ReadOnly vCarpeta As String = IO.Directory.GetCurrentDirectory()

    Public Sub New()
        ' The configuration folder is named after the current folder: each test gets its own.
        Dim d As String = IO.Path.Combine(IO.Path.GetTempPath(), "login" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(d)
        IO.Directory.SetCurrentDirectory(d)
        Dim puerto As String = If(Environment.GetEnvironmentVariable("NORVINOR_SQL_PORT"), "14330")
        ' Every setting is encrypted before saving. The port comes from NORVINOR_SQL_PORT, or
        ' 14330 when that variable is unset.
        GuardarConfiguracion(CriptoUtil.Encriptar("1"), CriptoUtil.Encriptar("127.0.0.1"), CriptoUtil.Encriptar("CRM"), CriptoUtil.Encriptar("sa"), CriptoUtil.Encriptar("x"), CriptoUtil.Encriptar(puerto))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Removes this test's own configuration folder before going back to the starting folder.
        If IO.Directory.Exists(GetCarpetaConfiguracion()) Then IO.Directory.Delete(GetCarpetaConfiguracion(), True)
        IO.Directory.SetCurrentDirectory(vCarpeta)
    End Sub

    Private Shared Function Sesiones(accion As String) As Long
        ' Counts the SESIONES rows written for admin with the given action.
        Return CLng(ObtenerDatos("select count(*) as n from SESIONES where USER_CODE='admin' and ACTION='" & accion & "'").Rows(0)("n"))
    End Function

    <Fact>
    Public Sub Saved_connection_connects_and_admin_logs_in_and_out()
        Assert.True(CompruebaRegistro(False))
        Assert.Equal("E", BCColaboradores.CompruebaColaborador("admin", "admin"))
        Assert.Equal("E", vvvTipoPerfil)
        Dim entradas As Long = Sesiones("Login"), salidas As Long = Sesiones("Logout")
        ' A login and then a logout should each add one SESIONES row.
        BCColaboradores.Colaboradores_UpdateState("", "", True, "Login", vvvUsu, True, True)
        BCColaboradores.Colaboradores_UpdateState("", "", False, "Logout", vvvUsu, False, False)
        Assert.Equal(entradas + 1, Sesiones("Login"))
        Assert.Equal(salidas + 1, Sesiones("Logout"))
    End Sub

    <Fact>
    Public Sub User_is_remembered_only_when_ticked()
        ' The third value "1" asks to remember the user. With "0" below, reading returns False and
        ' vvvUsu is cleared, while the configuration file itself stays.
        GuardarConfiguracionUSU(CriptoUtil.Encriptar("admin"), CriptoUtil.Encriptar("admin"), CriptoUtil.Encriptar("1"), False)
        Assert.True(LeerConfiguracionUSU(False))
        Assert.Equal("admin", vvvUsu)
        GuardarConfiguracionUSU(CriptoUtil.Encriptar("admin"), CriptoUtil.Encriptar("admin"), CriptoUtil.Encriptar("0"), False)
        Assert.False(LeerConfiguracionUSU(False))
        Assert.Equal("", vvvUsu)
        Assert.True(CompruebaFicheroConfiguracion(False))
        GuardarConfiguracionUSU(CriptoUtil.Encriptar("admin"), CriptoUtil.Encriptar("contraseña"), CriptoUtil.Encriptar("1"), False)
        Assert.True(LeerConfiguracionUSU(False))
        Assert.Equal("contraseña", vvvPwd)
    End Sub

    <Fact>
    Public Sub Wrong_password_or_unknown_user_is_refused()
        Db.Conectar()
        Assert.Equal("x", BCColaboradores.CompruebaColaborador("admin", "mal"))
        Assert.Equal("x", BCColaboradores.CompruebaColaborador("nadie", "admin"))
        ' A refusal leaves no user name set.
        Assert.Equal("", vvvUsuNombre)
    End Sub

    <Fact>
    Public Sub Leaver_is_refused_and_loses_the_configuration_whatever_the_day_of_leaving()
        Db.Conectar()
        Dim codigo As String = "b" & DateTime.Now.Ticks.ToString().Substring(10)
        ' A leaving day of tomorrow is still in the future, so the user is let in with profile
        ' "O".
        Baja(codigo, DateTime.Today.AddDays(1), "insert into Colaboradores (ID, Codigo, PWD, Perfil, Nombre, Baja) values ((select isnull(max(ID),0)+1 from Colaboradores), @c, 'p', 'O', 'Baja', @b)")
        Assert.Equal("O", BCColaboradores.CompruebaColaborador(codigo, "p"))
        ' Left on the last day of last year: a later day of the month than today's, so dates compared as text would let it in.
        Baja(codigo, New DateTime(DateTime.Today.Year - 1, 12, 31), "update Colaboradores set Baja=@b where Codigo=@c")
        Assert.Equal("B", BCColaboradores.CompruebaColaborador(codigo, "p"))
        ' A refused leaver also has the saved user file deleted.
        Assert.False(IO.File.Exists(GetCarpetaConfiguracion() & "ctmk.cdconfig"))
    End Sub

    ''' <summary>
    ''' The code and date are sent as parameters, so the date reaches the database typed as a date
    ''' rather than as text.
    ''' </summary>
    Private Shared Sub Baja(codigo As String, fecha As Date, sql As String)
        Using c As New SqlConnection(strConexion)
            c.Open()
            Dim cmd As New SqlCommand(sql, c)
            cmd.Parameters.AddWithValue("@c", codigo)
            cmd.Parameters.AddWithValue("@b", fecha)
            cmd.ExecuteNonQuery()
        End Using
    End Sub
End Class

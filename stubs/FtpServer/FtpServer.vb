' Stand-in for the FTP server that the call screen uploads recordings to (btnSubirFTP -> clsFTP): an FTP server
' on 127.0.0.1 (package FubarDev.FtpServer) serving a folder, accepting any user and password.
' Start: dotnet FtpServerStandIn.dll --port 2121 --root FOLDER
Imports System.Security.Claims
Imports FubarDev.FtpServer
Imports FubarDev.FtpServer.AccountManagement
Imports FubarDev.FtpServer.FileSystem.DotNet
Imports Microsoft.Extensions.DependencyInjection

Class CualquierUsuario
    Implements IMembershipProvider
    ''' <summary>
    ''' Every user name is signed in and the password is never checked, so any login succeeds,
    ''' whereas a server with real accounts refuses a wrong password.
    ''' </summary>
    Public Function ValidateUserAsync(username As String, password As String) As Task(Of MemberValidationResult) Implements IMembershipProvider.ValidateUserAsync
        Dim u As New ClaimsPrincipal(New ClaimsIdentity({New Claim(ClaimTypes.Name, username)}, "ftp"))
        Return Task.FromResult(New MemberValidationResult(MemberValidationStatus.AuthenticatedUser, u))
    End Function
End Class

Module Programa
    Sub Main(args As String())
        Dim a As New List(Of String)(args)
        Dim puerto As Integer = If(a.IndexOf("--port") >= 0, CInt(a(a.IndexOf("--port") + 1)), 2121)
        Dim raiz As String = If(a.IndexOf("--root") >= 0, a(a.IndexOf("--root") + 1), IO.Path.Combine(IO.Path.GetTempPath(), "ftp"))
        IO.Directory.CreateDirectory(raiz)
        Dim s As New ServiceCollection()
        s.Configure(Of DotNetFileSystemOptions)(Sub(o) o.RootPath = raiz)
        s.Configure(Of FtpServerOptions)(Sub(o)
                                             o.ServerAddress = "127.0.0.1"
                                             o.Port = puerto
                                         End Sub)
        s.AddFtpServer(Function(b) b.UseDotNetFileSystem())
        s.AddSingleton(Of IMembershipProvider, CualquierUsuario)()
        Using sp = s.BuildServiceProvider()
            Dim host = sp.GetRequiredService(Of IFtpServerHost)()
            host.StartAsync(Threading.CancellationToken.None).Wait()
            Console.WriteLine("listening on 127.0.0.1:" & puerto & " root " & raiz)
            Threading.Thread.Sleep(Threading.Timeout.Infinite)
        End Using
    End Sub
End Module

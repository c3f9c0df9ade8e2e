' The application framework's start: the login opens through the program's own launcher; the program lives on while any window is open.
Namespace My
    Partial Friend Class MyApplication
        Public Sub New()
            MyBase.New(ApplicationServices.AuthenticationMode.Windows)
            Me.EnableVisualStyles = True
            Me.ShutdownStyle = ApplicationServices.ShutdownMode.AfterAllFormsClose
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            BC.Lanzadores.Login()
            Me.MainForm = Global.NorviNor.CRM.frmLogin
        End Sub
    End Class
End Namespace

''' <summary>
''' E-mail integration service: the mail accounts it reads (EmailsCtas, with the campaign, list, action and
''' result each received mail is filed under) and the service settings (GuardarCFGServicioEMAILs, read back on opening).
''' </summary>
Public Class frmEmailsIntegracion
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmEmailsIntegracion_Load(sender As Object, e As EventArgs) Handles Me.Load
        Grid.DataSource = EmailsCtas_LeerTodos()
        If Grid.Columns.Contains("PWD") Then Grid.Columns("PWD").Visible = False
        Dim f = GetCarpetaConfiguracion() & "ctmk.emailservice"
        If Not IO.File.Exists(f) Then Exit Sub
        Dim v = IO.File.ReadAllLines(f, System.Text.Encoding.Default).Select(Function(l) l.Substring(3)).ToArray()
        Minutos.Value = v(0) : Proceso.Text = v(1) : Inicio.Checked = v(2) = "S" : Minimizar.Checked = v(3) = "S" : DiasArchivo.Value = v(4)
    End Sub

    Private Sub btnBorrar_Click(sender As Object, e As EventArgs) Handles btnBorrar.Click
        If IsNothing(Grid.CurrentRow) Then Exit Sub
        EmailsCtas_BorrarxID(Grid.CurrentRow.Cells("ID").Value)
        Grid.DataSource = EmailsCtas_LeerTodos()
    End Sub

    Private Sub btnGrabar_Click(sender As Object, e As EventArgs) Handles btnGrabar.Click
        GuardarCFGServicioEMAILs(Minutos.Value.ToString, Proceso.Text, If(Inicio.Checked, "S", "N"), If(Minimizar.Checked, "S", "N"), DiasArchivo.Value.ToString)
    End Sub
End Class

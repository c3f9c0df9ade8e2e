''' <summary>
''' E-mail integration service: the mail accounts it reads (EmailsCtas, with the campaign, list, action and
''' result each received mail is filed under) and the service settings (GuardarCFGServicioEMAILs).
''' </summary>
Public Class frmEmailsIntegracion
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmEmailsIntegracion_Load(sender As Object, e As EventArgs) Handles Me.Load
        Grid.DataSource = EmailsCtas_LeerTodos()
        If Grid.Columns.Contains("PWD") Then Grid.Columns("PWD").Visible = False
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

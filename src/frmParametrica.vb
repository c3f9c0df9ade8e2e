''' <summary>Keys of Parametrica: list them, and add, change or delete one through BCParametrica.Parametrica_CRUD.</summary>
Public Class frmParametrica
    Inherits Form
    Friend WithEvents Grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect}
    Friend txtClave As New TextBox With {.Width = 200}, txtValor As New TextBox With {.Width = 300}, txtValorNum As New TextBox With {.Width = 80}
    Friend chkValorBool As New CheckBox With {.Text = "Sí/No", .AutoSize = True}
    Friend WithEvents btnGrabar As New Button With {.Text = "Grabar"}
    Friend WithEvents btnBorrar As New Button With {.Text = "Borrar"}

    Public Sub New()
        Dim p As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 34}
        p.Controls.AddRange({New Label With {.Text = "Clave", .AutoSize = True}, txtClave, New Label With {.Text = "Valor", .AutoSize = True}, txtValor, chkValorBool, txtValorNum, btnGrabar, btnBorrar})
        Controls.Add(Grid) : Controls.Add(p)
        Text = "Parametrica" : Size = New Size(1000, 550)
    End Sub

    ''' <summary>Reloads the keys and stays on the key being edited.</summary>
    Friend Sub Cargar()
        ' Binding a new source fires Grid_SelectionChanged, which overwrites txtClave with the
        ' first row, so the key is kept beforehand.
        Dim k As String = txtClave.Text
        Grid.DataSource = ObtenerDatos("select Clave, Valor, VALORBOOL, VALORNUM, Descripcion from Parametrica order by Clave")
        For Each r As DataGridViewRow In Grid.Rows
            ' Moving the current cell fires Grid_SelectionChanged again and refills the fields
            ' from the matching row; a deleted key finds no match, so the fields show the first
            ' row.
            If NoNulos(r.Cells("Clave").Value) = k Then Grid.CurrentCell = r.Cells("Clave")
        Next
    End Sub

    Private Sub frmParametrica_Load(sender As Object, e As EventArgs) Handles Me.Load
        Cargar()
    End Sub

    Private Sub Grid_SelectionChanged(sender As Object, e As EventArgs) Handles Grid.SelectionChanged
        ' Rows without a bound item leave the edit fields as they are.
        If Grid.CurrentRow Is Nothing OrElse Grid.CurrentRow.DataBoundItem Is Nothing Then Exit Sub
        Dim r = Grid.CurrentRow.DataBoundItem
        txtClave.Text = NoNulos(r("Clave")) : txtValor.Text = NoNulos(r("Valor"))
        chkValorBool.Checked = NoNulosBool(r("VALORBOOL")) : txtValorNum.Text = NoNulosN(r("VALORNUM"))
    End Sub

    Private Sub btnGrabar_Click(sender As Object, e As EventArgs) Handles btnGrabar.Click
        ' Without a key there is nothing to save.
        If txtClave.Text = "" Then Exit Sub
        ' The same "U" call serves a new key and an existing one. Val reads the leading number of
        ' the text, so "12abc" becomes 12 and text with no number becomes 0.
        BC.BCParametrica.Parametrica_CRUD("U", txtClave.Text, txtValor.Text, chkValorBool.Checked, CLng(Val(txtValorNum.Text)))
        Cargar()
    End Sub

    Private Sub btnBorrar_Click(sender As Object, e As EventArgs) Handles btnBorrar.Click
        ' Nothing is deleted without a key and a Yes answer.
        If txtClave.Text = "" OrElse MsgBox("¿Borrar " & txtClave.Text & "?", vbQuestion + vbYesNo, "PARAMETRICA") = vbNo Then Exit Sub
        BC.BCParametrica.Parametrica_CRUD("D", txtClave.Text, "", False, 0)
        Cargar()
    End Sub
End Class

''' <summary>Where incoming calls land: campaign, list, operator, action and result, kept in Parametrica CONFIG-INBOUND as "c|l|o|a|r" ("*" = the user's own).</summary>
Public Class frmConfiguracionInbound
    Inherits Form
    ''' <summary>
    ''' Only the campaign combo raises events: choosing a campaign reloads the list and operator
    ''' combos from it.
    ''' </summary>
    Friend WithEvents cboCampana As New ComboBox With {.Width = 220}
    Friend cboLista As New ComboBox With {.Width = 220}, cboOperador As New ComboBox With {.Width = 220}, cboAccion As New ComboBox With {.Width = 220}, cboResultado As New ComboBox With {.Width = 220}
    Friend WithEvents btnGrabar As New Button With {.Text = "Grabar"}

    Public Sub New()
        Dim p As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2, .AutoSize = True}
        ' Each tuple is a label text and its combo. In the two-column panel the label lands on the
        ' left and the combo on the right, and the rows follow the order of the values in the
        ' stored string.
        For Each par In {("Campaña", cboCampana), ("Lista", cboLista), ("Operador", cboOperador), ("Acción", cboAccion), ("Resultado", cboResultado)}
            p.Controls.Add(New Label With {.Text = par.Item1, .AutoSize = True}) : p.Controls.Add(par.Item2)
        Next
        p.Controls.Add(btnGrabar)
        Controls.Add(p)
        Text = "Configuración de llamadas entrantes" : Size = New Size(400, 240)
    End Sub

    Private Sub frmConfiguracionInbound_Load(sender As Object, e As EventArgs) Handles Me.Load
        BC.Base.CargarCampanas(cboCampana)
        BC.Base.CargarTA(cboAccion, "")
        With cboResultado
            .DisplayMember = "Descripcion" : .ValueMember = "Codigo" : .DataSource = modAccesoDatos.TablaResultados("")
        End With
        ' The stored string is split on "|". Only its first five values are applied, so a shorter
        ' value leaves the later combos as they were loaded.
        Dim v() As String = NoNulos(BC.Base.LeeParametro("CONFIG-INBOUND", "S")).Split("|"c)
        Dim cs() As ComboBox = {cboCampana, cboLista, cboOperador, cboAccion, cboResultado}
        ' The campaign is set first (i = 0). That raises its SelectedIndexChanged, which loads the
        ' list and operator items before their values are applied at i = 1 and 2.
        For i As Integer = 0 To Math.Min(v.Length, 5) - 1
            cs(i).SelectedIndex = -1 : cs(i).SelectedValue = v(i) ' Mono keeps item 0 selected behind a reset combo, so item 0's value would not show
            ' A value that matches no item, such as "*", is shown as text so that Valor returns it
            ' unchanged on save.
            If cs(i).SelectedIndex < 0 Then cs(i).Text = v(i)
        Next
    End Sub

    Private Sub cboCampana_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCampana.SelectedIndexChanged
        If cboCampana.SelectedIndex < 0 Then Exit Sub
        BC.Base.CargarListasCampana(NoNulos(cboCampana.SelectedValue), cboLista)
        BC.Base.CargarColaboradoresCampana(NoNulos(cboCampana.SelectedValue), cboOperador, False)
    End Sub

    Friend Function Valor(c As ComboBox) As String
        ' Returns the selected item's value first, then the typed text, and "*" when both are
        ' missing. For example, no selection and empty text gives "*".
        Return If(c.SelectedIndex >= 0, NoNulos(c.SelectedValue), If(c.Text = "", "*", c.Text))
    End Function

    Private Sub btnGrabar_Click(sender As Object, e As EventArgs) Handles btnGrabar.Click
        ' Joins the five values in campaign, list, operator, action, result order and writes them
        ' with a "U" call before closing.
        BC.BCParametrica.Parametrica_CRUD("U", "CONFIG-INBOUND", String.Join("|", {Valor(cboCampana), Valor(cboLista), Valor(cboOperador), Valor(cboAccion), Valor(cboResultado)}), False, 0)
        Close()
    End Sub
End Class

Partial Public Class frmInformes

    ''' <summary>Runs report group vInforme, variant vVariante with the filters chosen on the form.</summary>
    Private Sub CargaInforme(vInforme As Integer, vVariante As Integer)
        ' Each combo's value is passed through NoNulos together with its shown text. The date
        ' texts go as they stand: dd/MM/yyyy from the pickers, or empty after btnTodo.
        ' chkComerciales is sent as "S" or a single space.
        BCInformes.CargaInforme(vInforme, vVariante, NoNulos(cboCampana.SelectedValue), cboCampana.Text, NoNulos(cboLista.SelectedValue), cboLista.Text,
            NoNulos(cboOperador.SelectedValue), cboOperador.Text, Desde.Text, Hasta.Text, NoNulos(cboAccion.SelectedValue), NoNulos(cboMotivo.SelectedValue),
            NoNulos(cboResultado.SelectedValue), NoNulos(cboSituacion.SelectedValue), chkAgendadas.Checked, chkPDF.Checked, IIf(chkComerciales.Checked, "S", " "))
    End Sub

    Private Sub frmInformes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' CargarCombos fills campaigns, lists and operators; actions and results follow. Each
        ' combo gets SelectedIndex -1, so no filter starts out selected.
        CargarCombos()
        With cboAccion
            .DataSource = AccionesCampana("")
            .DisplayMember = "NDescripcion"
            .ValueMember = "Codigo"
            .SelectedIndex = -1
        End With
        With cboResultado
            .DataSource = ResultadosCampana("", "*")
            .DisplayMember = "NDescripcion"
            .ValueMember = "Codigo"
            .SelectedIndex = -1
        End With
    End Sub

    Private Sub CargarCampanas()
        With cboCampana
            .DataSource = CampanasconN(chkCerradas.Checked, False)
            .DisplayMember = "Descripcion"
            .ValueMember = "Codigo"
            .SelectedIndex = -1
        End With
    End Sub

    Private Sub CargarListas()
        With cboLista
            ' Lists depend on the campaign, and NoNulos covers the case where no campaign is
            ' selected.
            .DataSource = ListasconN(NoNulos(cboCampana.SelectedValue), False)
            .DisplayMember = "Descripcion"
            .ValueMember = "Codigo"
            .SelectedIndex = -1
        End With
    End Sub

    Private Sub CargarOperadores()
        With cboOperador
            ' Operators are filtered by campaign, not by list, although it is cboLista's change
            ' that reloads them.
            .DataSource = OperadoresconN(NoNulos(cboCampana.SelectedValue), False)
            .DisplayMember = "Nombre"
            .ValueMember = "Codigo"
            .SelectedIndex = -1
        End With
    End Sub

    ''' <summary>Every collaborator, whether or not he works in a campaign.</summary>
    Private Sub CargarAllOperadores()
        With cboOperador
            ' Unlike CargarOperadores, this query has no campaign filter.
            .DataSource = ObtenerDatos("select Codigo, Nombre from Colaboradores order by Nombre")
            .DisplayMember = "Nombre"
            .ValueMember = "Codigo"
            .SelectedIndex = -1
        End With
    End Sub

    Private Sub CargarSituaciones()
        With cboSituacion
            ' Situations are ordered by the orden column rather than by description.
            .DataSource = ObtenerDatos("select Codigo, Descripcion from Situaciones order by orden ")
            .DisplayMember = "Descripcion"
            .ValueMember = "Codigo"
            .SelectedIndex = -1
        End With
    End Sub

    Private Sub cboCampana_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCampana.SelectedIndexChanged
        ' A new campaign invalidates the list choices, so the lists are reloaded with none
        ' selected.
        CargarListas()
    End Sub

    Private Sub cboLista_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLista.SelectedIndexChanged
        CargarOperadores()
    End Sub

    Private Sub Desde1_ValueChanged(sender As Object, e As EventArgs) Handles Desde1.ValueChanged
        ' Keeps Desde in dd/MM/yyyy, the form MarcarSeleccion parses back and CargaInforme sends.
        Desde.Text = Desde1.Value.ToString("dd/MM/yyyy")
    End Sub

    Private Sub Hasta1_ValueChanged(sender As Object, e As EventArgs) Handles Hasta1.ValueChanged
        Hasta.Text = Hasta1.Value.ToString("dd/MM/yyyy")
    End Sub

    Private Sub btnTodo_CheckedChanged(sender As Object, e As EventArgs) Handles btnTodo.CheckedChanged
        ' In a single-line If, both statements after Then depend on the condition, so unchecking
        ' leaves the dates alone.
        If btnTodo.Checked Then Desde.Text = "" : Hasta.Text = ""
    End Sub

    Private Sub btnMasCampo_Click(sender As Object, e As EventArgs) Handles btnMasCampo.Click, lblMasEmail.Click
        ' Shared by the button and the label. Blank text is ignored, and the same address can be
        ' added twice.
        If txtEmail.Text.Trim <> "" Then ListBox1.Items.Add(txtEmail.Text.Trim) : txtEmail.Text = ""
    End Sub

    Private Sub btnQuitar_Click(sender As Object, e As EventArgs) Handles btnQuitar.Click
        ' Does nothing when no item is selected.
        If ListBox1.SelectedIndex >= 0 Then ListBox1.Items.RemoveAt(ListBox1.SelectedIndex)
    End Sub

    Private Sub btnManual_Click(sender As Object, e As EventArgs) Handles btnManual.Click
        MostrarManual(Me.Name, "-")
    End Sub

    Private Sub btnVideo_Click(sender As Object, e As EventArgs) Handles btnVideo.Click
        MostrarVideo(Me.Name, "-")
    End Sub
End Class

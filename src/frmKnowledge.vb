''' <summary>Knowledge base (KNOWLEDGE through BCKnowledge): search by text, add, change and delete entries.</summary>
Public Class frmKnowledge
    Inherits Form
    Friend txtFiltro As New TextBox With {.Width = 300}, txtCorta As New TextBox With {.Dock = DockStyle.Top}, txtTags As New TextBox With {.Dock = DockStyle.Top}
    Friend txtLarga As New TextBox With {.Dock = DockStyle.Fill, .Multiline = True, .ScrollBars = ScrollBars.Vertical}
    Friend chkBorrados As New CheckBox With {.Text = "Borrados", .AutoSize = True}
    Friend WithEvents Lista As New ListBox With {.Dock = DockStyle.Left, .Width = 320}
    Friend WithEvents btnBuscar As New Button With {.Text = "Buscar"}, btnNuevo As New Button With {.Text = "Nuevo"}, btnGrabar As New Button With {.Text = "Grabar"}, btnBorrar As New Button With {.Text = "Borrar"}
    ''' <summary>
    ''' Actual is the entry being edited. btnBorrar treats a KnowledgeId of 0 as an entry that was
    ''' never saved, and does nothing for it.
    ''' </summary>
    Private Actual As New DTO.DTOKnowlEdge
    ''' <summary>
    ''' Encontrados keeps the last search results in the same order as Lista's items, so a list
    ''' index picks its entry directly.
    ''' </summary>
    Private Encontrados As New List(Of DTO.DTOKnowlEdge)

    Public Sub New()
        Dim p As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 32}
        p.Controls.AddRange({txtFiltro, chkBorrados, btnBuscar, btnNuevo, btnGrabar, btnBorrar})
        Dim d As New Panel With {.Dock = DockStyle.Fill}
        d.Controls.AddRange({txtLarga, txtTags, txtCorta})
        ' Docking is laid out from the last control added back to the first. So the toolbar takes
        ' the top, the list takes the left below it, and the detail panel fills the rest. The same
        ' order puts txtCorta above txtTags inside the panel.
        Controls.AddRange({d, Lista, p})
        Text = "Conocimiento" : Size = New Size(900, 550)
    End Sub

    ''' <summary>
    ''' This also handles Load, so the form opens with a search on the empty filter. A Nothing
    ''' result becomes an empty list.
    ''' </summary>
    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click, Me.Load
        Encontrados = If(BC.BCKnowledge.FindByText(txtFiltro.Text, chkBorrados.Checked), New List(Of DTO.DTOKnowlEdge))
        Lista.Items.Clear()
        For Each k In Encontrados : Lista.Items.Add(k.DescriptionSmall) : Next
    End Sub

    Private Sub Lista_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Lista.SelectedIndexChanged
        ' Clearing the list fires this with index -1, and that case keeps the current entry.
        If Lista.SelectedIndex < 0 Then Exit Sub
        Actual = Encontrados(Lista.SelectedIndex)
        txtCorta.Text = Actual.DescriptionSmall : txtLarga.Text = Actual.DescriptionLarge : txtTags.Text = Actual.Tags
    End Sub

    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        Actual = New DTO.DTOKnowlEdge
        txtCorta.Clear() : txtLarga.Clear() : txtTags.Clear() : txtCorta.Focus()
    End Sub

    Private Sub btnGrabar_Click(sender As Object, e As EventArgs) Handles btnGrabar.Click
        Actual.DescriptionSmall = txtCorta.Text : Actual.DescriptionLarge = txtLarga.Text : Actual.Tags = txtTags.Text
        Dim r As String = BC.BCKnowledge.InsertUpdate(Actual)
        ' A reply such as "OKI|57" sets KnowledgeId to 57, so the next save updates the entry
        ' instead of inserting it again. Any other reply leaves the id unchanged.
        If r.StartsWith("OKI|") Then Actual.KnowledgeId = CLng(r.Substring(4))
        btnBuscar.PerformClick()
    End Sub

    Private Sub btnBorrar_Click(sender As Object, e As EventArgs) Handles btnBorrar.Click
        ' Nothing happens for an unsaved entry or when the answer is No.
        If Actual.KnowledgeId = 0 OrElse MsgBox("¿Borrar?", vbQuestion + vbYesNo, Text) = vbNo Then Exit Sub
        BC.BCKnowledge.Delete(Actual)
        btnBuscar.PerformClick()
    End Sub
End Class

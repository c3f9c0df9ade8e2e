' Layout helpers for the card forms frmFicha1/frmFicha2, whose designer pieces kept only their declarations.
Friend Module modFichaDiseno
    ' Each WithEvents field is backed by "_Name": the control gets that name, as the designer would give it.
    Friend Sub Nombrar(f As Form)
        For Each c In f.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            If Not c.Name.StartsWith("_") Then Continue For
            Dim v = c.GetValue(f)
            If TypeOf v Is Control Then CType(v, Control).Name = c.Name.Substring(1)
            If TypeOf v Is ToolStripItem Then CType(v, ToolStripItem).Name = c.Name.Substring(1)
        Next
    End Sub

    ' Lays items out in a flow inside padre: alto 0 fills it, above 0 docks on top with that height,
    ' below 0 sizes padre to its content. A string is a caption label, "|" starts a new row.
    Friend Sub Poner(padre As Control, alto As Integer, ParamArray items() As Object)
        Dim f As New FlowLayoutPanel With {.AutoScroll = alto >= 0}
        If alto < 0 Then
            f.AutoSize = True : f.Location = New Point(3, If(TypeOf padre Is GroupBox, 16, 0))
        ElseIf alto = 0 Then
            f.Dock = DockStyle.Fill
        Else
            f.Dock = DockStyle.Top : f.Height = alto
        End If
        Dim ultimo As Control = Nothing
        For Each o In items
            If TypeOf o Is String AndAlso o = "|" Then
                If ultimo IsNot Nothing Then f.SetFlowBreak(ultimo, True)
                Continue For
            End If
            Dim c As Control = If(TypeOf o Is String, New Label With {.Text = o}, o)
            Formato(c)
            f.Controls.Add(c) : ultimo = c
        Next
        padre.Controls.Add(f)
        If alto < 0 Then padre.Size = f.PreferredSize + New Size(8, f.Top + 4)
    End Sub

    Private Sub Formato(c As Control)
        Select Case True
            Case TypeOf c Is Label : c.AutoSize = True : c.Margin = New Padding(3, 6, 3, 0)
            Case TypeOf c Is CheckBox, TypeOf c Is RadioButton
                c.AutoSize = True
                If c.Text = "" Then c.Text = c.Name.Replace("chk", "")
            Case TypeOf c Is Button
                If c.Text = "" Then c.Text = "..." : c.Size = New Size(26, 23) Else c.AutoSize = True
            Case TypeOf c Is MaskedTextBox : If c.Width = 100 Then c.Width = 90
            Case TypeOf c Is RichTextBox : If c.Width = 100 Then c.Size = New Size(700, 160)
            Case TypeOf c Is TextBox : If c.Width = 100 Then c.Width = 150
            Case TypeOf c Is ComboBox : c.Width = 150
            Case TypeOf c Is NumericUpDown : c.Width = 50
            Case TypeOf c Is ListBox : c.Size = New Size(300, 150)
            Case TypeOf c Is PictureBox : c.Size = New Size(160, 120) : CType(c, PictureBox).SizeMode = PictureBoxSizeMode.Zoom
            Case TypeOf c Is DataGridView
                Dim g = CType(c, DataGridView)
                g.Size = New Size(1000, 220) : g.ReadOnly = True : g.AllowUserToAddRows = False
                g.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End Select
    End Sub
End Module

''' <summary>Received-calls panel: the calls of the Llamadas table between two dates; a double click opens the call screen for the caller.</summary>
Public Class frmPanelLlamadas
    Inherits System.Windows.Forms.Form

    Friend WithEvents Desde, Hasta As DateTimePicker
    Friend WithEvents chkTodas As CheckBox
    Friend WithEvents btnVer As Button
    Friend WithEvents Grid As DataGridView

    Public Sub New()
        Desde = New DateTimePicker With {.Location = New Point(6, 6), .Width = 120, .Format = DateTimePickerFormat.Short}
        Hasta = New DateTimePicker With {.Location = New Point(132, 6), .Width = 120, .Format = DateTimePickerFormat.Short}
        chkTodas = New CheckBox With {.Location = New Point(260, 8), .Text = "Todos los operadores", .AutoSize = True}
        btnVer = New Button With {.Location = New Point(420, 4), .Text = "Ver"}
        Dim p As New Panel With {.Dock = DockStyle.Top, .Height = 34}
        p.Controls.AddRange({Desde, Hasta, chkTodas, btnVer})
        Grid = New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .RowHeadersVisible = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect}
        Controls.Add(Grid) : Controls.Add(p)
        Name = "frmPanelLlamadas" : Text = "Llamadas recibidas" : ClientSize = New Size(900, 500) : StartPosition = FormStartPosition.CenterScreen
    End Sub

    ''' <summary>
    ''' This also runs on Load, so the grid opens on the pickers' default date, today, for the
    ''' current user only.
    ''' </summary>
    Private Sub btnVer_Click(sender As Object, e As EventArgs) Handles btnVer.Click, Me.Load
        Dim c As New SqlClient.SqlCommand("select ID, Ring as Fecha, Telefono, Nombre, Status, Duracion, Operador, Campana, Lista, ContactoID, ContactoTipo, IDLista from Llamadas " &
                                          "where Ring >= @desde and Ring < @hasta and (@todas = 1 or Operador = @op) order by Ring desc")
        ' @hasta is the day after Hasta and the test is Ring < @hasta, so calls at any time of the
        ' Hasta day are included.
        c.Parameters.AddWithValue("@desde", Desde.Value.Date) : c.Parameters.AddWithValue("@hasta", Hasta.Value.Date.AddDays(1))
        ' @todas = 1 drops the operator filter; otherwise only rows whose Operador equals vvvUsu
        ' are shown.
        c.Parameters.AddWithValue("@todas", If(chkTodas.Checked, 1, 0)) : c.Parameters.AddWithValue("@op", vvvUsu)
        Dim dt As New DataTable
        Using cn As New SqlClient.SqlConnection(strConexion)
            c.Connection = cn
            ' Fill opens and closes the connection itself, and the Using block disposes it
            ' afterwards.
            Call New SqlClient.SqlDataAdapter(c).Fill(dt)
        End Using
        Grid.DataSource = dt
        ' These columns stay in the bound rows, hidden, because Grid_CellDoubleClick reads them.
        For Each col As String In {"ID", "ContactoID", "ContactoTipo", "IDLista"}
            Grid.Columns(col).Visible = False
        Next
    End Sub

    Private Sub Grid_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellDoubleClick
        ' Calls with no known contact (ContactoID 0) open nothing.
        If Grid.CurrentRow Is Nothing OrElse NoNulosN(Grid.CurrentRow.Cells("ContactoID").Value) = 0 Then Exit Sub
        Call New Acciones.clsAccion().NuevaAccion(NoNulosN(Grid.CurrentRow.Cells("ContactoID").Value), NoNulos(Grid.CurrentRow.Cells("ContactoTipo").Value), NoNulosN(Grid.CurrentRow.Cells("IDLista").Value), 0, True, vvvAplicacion)
    End Sub
End Class

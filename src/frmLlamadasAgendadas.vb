Imports NorviNor.CRM.DAO

''' <summary>Overdue (or, with chkTodo, all) pending actions of the operator, from DAOAcciones.AccionesPendientes; a double click opens the action.</summary>
Public Class frmLlamadasAgendadas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Operador is used only in the window title that Leer builds. The filtering is done by
    ''' AccionesPendientes from the controls passed to it.
    ''' </summary>
    Public Operador As String
    Friend WithEvents Grid As DataGridView
    Friend WithEvents PanelFiltro As Panel
    Friend WithEvents cboEtiqueta, cboPrioridad As ComboBox
    Friend WithEvents txtFiltro As TextBox
    Friend WithEvents chkTodo, chkAmbas, chkVentas, chkVisitas As CheckBox
    Friend WithEvents opcOrdenF, opcOrdenET, opcOrdenPr As RadioButton
    Friend WithEvents btnEditar, btnSalir As Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Grid = New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .RowHeadersVisible = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect}
        PanelFiltro = New Panel With {.Dock = DockStyle.Top, .Height = 64}
        cboEtiqueta = New ComboBox With {.Location = New Point(70, 6), .Width = 140, .DropDownStyle = ComboBoxStyle.DropDownList}
        cboPrioridad = New ComboBox With {.Location = New Point(290, 6), .Width = 140, .DropDownStyle = ComboBoxStyle.DropDownList}
        txtFiltro = New TextBox With {.Location = New Point(490, 6), .Width = 180}
        chkTodo = New CheckBox With {.Text = "Todas (también futuras)", .Location = New Point(6, 34), .AutoSize = True}
        chkVentas = New CheckBox With {.Text = "Con ventas", .Location = New Point(180, 34), .AutoSize = True}
        chkVisitas = New CheckBox With {.Text = "Con visitas", .Location = New Point(280, 34), .AutoSize = True}
        chkAmbas = New CheckBox With {.Text = "Ambas", .Location = New Point(380, 34), .AutoSize = True}
        opcOrdenF = New RadioButton With {.Text = "Por fecha", .Location = New Point(460, 34), .AutoSize = True, .Checked = True}
        opcOrdenET = New RadioButton With {.Text = "Por etiqueta", .Location = New Point(550, 34), .AutoSize = True}
        opcOrdenPr = New RadioButton With {.Text = "Por prioridad", .Location = New Point(650, 34), .AutoSize = True}
        btnEditar = New Button With {.Text = "Acción", .Location = New Point(690, 4), .Width = 80}
        btnSalir = New Button With {.Text = "Salir", .Location = New Point(780, 4), .Width = 80}
        PanelFiltro.Controls.AddRange({cboEtiqueta, cboPrioridad, txtFiltro, chkTodo, chkVentas, chkVisitas, chkAmbas, opcOrdenF, opcOrdenET, opcOrdenPr, btnEditar, btnSalir,
            New Label With {.Text = "Etiqueta", .Location = New Point(6, 9), .AutoSize = True}, New Label With {.Text = "Prioridad", .Location = New Point(225, 9), .AutoSize = True},
            New Label With {.Text = "Buscar", .Location = New Point(445, 9), .AutoSize = True}})
        Controls.Add(Grid) : Controls.Add(PanelFiltro)
        Name = "frmLlamadasAgendadas" : Text = "Acciones vencidas" : ClientSize = New Size(900, 500) : StartPosition = FormStartPosition.CenterScreen
    End Sub

    Private Sub frmLlamadasAgendadas_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Both combos show Descripcion and carry Codigo as their value. Each is loaded from its
        ' own table in Orden order.
        For Each c As ComboBox In {cboEtiqueta, cboPrioridad}
            c.DisplayMember = "Descripcion" : c.ValueMember = "Codigo"
            c.DataSource = ObtenerDatos("select Codigo, Descripcion from " & If(c Is cboEtiqueta, "Etiquetas", "Prioridades") & " order by Orden")
            ' Binding a DataSource selects the first item, so the index is reset to -1 and the
            ' first read starts with nothing picked in either combo.
            c.SelectedIndex = -1
        Next
        Leer()
    End Sub

    Private Sub Leer()
        ' opcOrdenF is not passed, so only the other two sort options reach the query.
        Grid.DataSource = DAOAcciones.AccionesPendientes(cboEtiqueta, cboPrioridad, chkTodo, txtFiltro, chkAmbas, chkVentas, chkVisitas, opcOrdenET, opcOrdenPr)
        ' A column is hidden only when the result has it. Id stays readable after hiding, and
        ' btnEditar_Click depends on that.
        For Each c As String In {"ContactoID", "ContactoTipo", "Id", "ColorEt", "ColorPr"}
            If Grid.Columns.Contains(c) Then Grid.Columns(c).Visible = False
        Next
        ' With chkTodo unchecked and three rows, the title reads "Acciones vencidas de " plus
        ' Operador plus " (3)". RowCount equals the data rows because adding rows is disabled.
        Text = String.Format("Acciones {0} de {1} ({2})", If(chkTodo.Checked, "pendientes", "vencidas"), Operador, Grid.RowCount)
    End Sub

    ''' <summary>
    ''' Switching from opcOrdenET to opcOrdenPr raises two CheckedChanged events, one for the
    ''' unchecked option and one for the checked one, so Leer runs twice.
    ''' </summary>
    Private Sub Filtro_Changed(sender As Object, e As EventArgs) Handles cboEtiqueta.SelectionChangeCommitted, cboPrioridad.SelectionChangeCommitted, txtFiltro.TextChanged, chkTodo.CheckedChanged, chkAmbas.CheckedChanged, chkVentas.CheckedChanged, chkVisitas.CheckedChanged, opcOrdenET.CheckedChanged, opcOrdenPr.CheckedChanged
        ' Leer runs here only while the form is visible. The first read is done once by the Load
        ' handler.
        If Visible Then Leer()
    End Sub

    Private Sub btnEditar_Click(sender As Object, e As EventArgs) Handles btnEditar.Click, Grid.CellDoubleClick
        ' CurrentRow is Nothing when the grid is empty.
        If Grid.CurrentRow Is Nothing Then Exit Sub
        Acciones.clsAccion.EditarAgendada(NoNulosN(Grid.CurrentRow.Cells("Id").Value), vvvAplicacion)
        ' The list is reloaded so changes made in the action editor show at once.
        Leer()
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Close()
    End Sub
End Class

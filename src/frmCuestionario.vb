Imports NorviNor.CRM.BC
Imports NorviNor.CRM.DAO

''' <summary>Fills a questionnaire for a contact: one answer per line of the questionnaire, stored in CuestionariosR under the header (CuestionariosC) of its locator.</summary>
Public Class frmCuestionario
    Inherits System.Windows.Forms.Form

    Friend WithEvents Grid As DataGridView
    Friend WithEvents PanelCab As Panel
    Friend WithEvents lblLocalizador As Label
    Friend WithEvents cboSituacion As ComboBox
    Friend WithEvents txtNota As TextBox
    Friend WithEvents btnGrabar, btnSalir As Button
    ''' <summary>
    ''' vRet collects the questionnaire, contact and locator passed to Abrir and is what Abrir
    ''' returns.
    ''' </summary>
    Private vRet As Cuestionarios.clsCuestionarios.MiCuestionario
    ''' <summary>
    ''' vIDCab is the header Id read by Leer and used in every write. vIDLista is copied into each
    ''' answer row.
    ''' </summary>
    Private vIDCab As Long, vIDLista As Long

    Private Shared Function Datos(sql As String, ParamArray v() As Object) As DataTable
        Return DAO.DAOComandos.SqlTabla(sql, v.Select(Function(x, i) DAO.DAOComandos.Prm("@p" & i, x)).ToArray())
    End Function

    Public Sub New()
        Grid = New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .RowHeadersVisible = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
        PanelCab = New Panel With {.Dock = DockStyle.Top, .Height = 64}
        lblLocalizador = New Label With {.Location = New Point(6, 8), .AutoSize = True}
        cboSituacion = New ComboBox With {.Location = New Point(260, 4), .Width = 180, .DropDownStyle = ComboBoxStyle.DropDownList}
        txtNota = New TextBox With {.Location = New Point(6, 34), .Width = 600}
        btnGrabar = New Button With {.Text = "Grabar", .Location = New Point(620, 4), .Width = 80}
        btnSalir = New Button With {.Text = "Salir", .Location = New Point(620, 32), .Width = 80}
        PanelCab.Controls.AddRange({lblLocalizador, cboSituacion, txtNota, btnGrabar, btnSalir})
        ' The grid is added before the panel, so the top-docked panel is laid out first and the
        ' grid fills the space left below it.
        Controls.Add(Grid) : Controls.Add(PanelCab)
        Name = "frmCuestionario" : Text = "Cuestionario" : ClientSize = New Size(720, 480) : StartPosition = FormStartPosition.CenterScreen
    End Sub

    ''' <summary>
    ''' Creates the header if asked, loads the situations and the answers, shows the form modally
    ''' and returns vRet once it closes.
    ''' </summary>
    Public Function Abrir(loc As String, cuest As String, contactoID As Long, tipo As String, idLista As Long, grupoSit As String, ocultarCab As Boolean, crearCab As Boolean, cif As String) As Cuestionarios.clsCuestionarios.MiCuestionario
        vRet.Cuestionario = cuest : vRet.ContactoID = contactoID : vRet.ContactoTipo = tipo : vIDLista = idLista
        ' A header is created only when no locator is given and crearCab is set. Its locator comes
        ' from the questionnaire's counter, which advances only when the insert returns a positive
        ' result; if the insert fails, loc stays empty and Leer finds no rows.
        If loc = "" And crearCab Then
            Dim c As New CuestionariosC With {.Cuestionario = cuest, .ContactoID = contactoID, .ContactoTipo = tipo, .IdLista = idLista, .Campana = vvvUsuCampana, .Lista = vvvUsuLista,
                                              .Operador = vvvUsu, .Creacion = Now, .Desde = Now, .Hasta = Now, .FecSituacion = Now, .Prevision = Now, .Localizador = BCCuestionarios.GetLocatorFromCounter(cuest)}
            If BCCuestionariosC.Insert(c) > 0 Then BCCuestionarios.UpdateCounter(cuest) : loc = c.Localizador
        End If
        vRet.Localizador = loc
        lblLocalizador.Text = "Localizador: " & loc
        DAOCuestionarios.GetSituacionesCuestionario(grupoSit, cboSituacion)
        Leer()
        ' Hiding the header shrinks the panel to its first row, which keeps the locator and the
        ' buttons but hides the note and the situation.
        PanelCab.Height = If(ocultarCab, 34, 64) : txtNota.Visible = Not ocultarCab : cboSituacion.Visible = Not ocultarCab
        ShowDialog()
        Return vRet
    End Function

    Private Sub Leer()
        ' Lines come from the header's questionnaire. The left join keeps questions that have no
        ' answer yet, with a null Respuesta.
        Dim dt As DataTable = Datos("select l.Id as IDLinea, l.Pregunta, l.Tipo, r.Respuesta, c.Nota, c.Id as IDCabecera from (CuestionariosC as c inner join CuestionariosLineas as l on l.Codigo=c.Cuestionario) " &
                                    "left join CuestionariosR as r on r.IDCabecera=c.Id and r.IDLinea=l.Id where c.Localizador=@p0 order by l.Orden, l.Id", vRet.Localizador)
        ' The header Id and note are taken from the first row, since every row carries the same
        ' header. With no rows, vIDCab keeps its earlier value.
        If dt.Rows.Count > 0 Then vIDCab = NoNulosN(dt.Rows(0)("IDCabecera")) : txtNota.Text = NoNulos(dt.Rows(0)("Nota"))
        Grid.DataSource = dt
        For Each c As DataGridViewColumn In Grid.Columns
            ' Only the answer can be edited, and only question and answer are shown. IDLinea stays
            ' in a hidden column for saving.
            c.ReadOnly = c.Name <> "Respuesta"
            c.Visible = c.Name = "Pregunta" Or c.Name = "Respuesta"
        Next
    End Sub

    Private Sub btnGrabar_Click(sender As Object, e As EventArgs) Handles btnGrabar.Click
        ' Commits the cell being edited so that its text is in the row before the rows are read.
        Grid.EndEdit()
        For Each r As DataGridViewRow In Grid.Rows
            ' Deleting before inserting replaces the line's answer for this header instead of
            ' adding a second row.
            Datos("delete from CuestionariosR where IDCabecera=@p0 and IDLinea=@p1", vIDCab, r.Cells("IDLinea").Value)
            Datos("insert into CuestionariosR (IDCabecera, Cuestionario, IDLinea, ContactoID, ContactoTipo, IdLista, Respuesta) values (@p0, @p1, @p2, @p3, @p4, @p5, @p6)",
                                   vIDCab, vRet.Cuestionario, r.Cells("IDLinea").Value, vRet.ContactoID, vRet.ContactoTipo, vIDLista, NoNulos(r.Cells("Respuesta").Value))
        Next
        ' isnull(@p2, Situacion) keeps the stored situation when the situation parameter is null.
        Datos("update CuestionariosC set Nota=@p1, Situacion=isnull(@p2, Situacion) where Id=@p0", vIDCab, txtNota.Text, cboSituacion.SelectedValue)
        Close()
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Close()
    End Sub
End Class

' Startup and shutdown logic for the list form. On load the form is hidden while it works out the
' current user's profile, name, campaign and list, restores the checkbox states and grid font
' saved under the form name, fills the filter and lookup combos, and loads the grid; then it is
' shown maximized. On closing it stores those same settings and deletes list entries without a
' contact ID. Once it has closed, operators are logged out and the application exits, while other
' profiles return to the company menu. ProcesoInicial fills the shared global user, campaign and
' list variables, and the close handlers read them.
Imports Newtonsoft.Json
Imports Google.Apis.Calendar.v3.Data
Imports Google.Apis.Calendar.v3
Imports Google.Apis.Services
Imports Google.Apis.Auth.OAuth2

Partial Public Class frmLista
    Inherits System.Windows.Forms.Form

    Private Sub frmLista_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        CursorDefecto()
    End Sub

    ''' <summary>
    ''' Reads the current user's profile from Colaboradores and falls back to an empty profile when
    ''' the user code has no row.
    ''' </summary>
    Private Sub Perfiles()
        Dim SQL As String = "select Perfil from Colaboradores where Codigo=" & preTexto(vvvUsu)
        Dim dtP As DataTable = ObtenerDatos(SQL)
        If dtP.Rows.Count > 0 Then
            vvvUsuPerfil = NoNulos(dtP.Rows(0).Item("Perfil"))
        Else
            vvvUsuPerfil = ""
        End If
        dtP.dispose()
    End Sub

    Private Sub frmLista_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The profile chosen in Perfiles decides how closing ends: operators are marked as logged
        ' out of their campaign and list, and the application exits.
        If vvvUsuPerfil = vvvPerfilOperador Then
            BC.BCColaboradores.Colaboradores_UpdateState(vvvUsuCampana, vvvUsuLista, False, "Logout", vvvUsu, False, False)
            Application.Exit()

        Else
            BC.Base.ShowMenuEmpresa()
        End If

    End Sub

    Private Sub frmLista_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Each value is stored as a string under the form name; ProcesoInicial reads it back with
        ' the same keys, so both places must change together.
        SaveSetting(Application.ProductName, Me.Name, "C", CStr(chkC.Checked))
        SaveSetting(Application.ProductName, Me.Name, "SR", CStr(chkSR.Checked))
        SaveSetting(Application.ProductName, Me.Name, "NO", CStr(chkNO.Checked))
        SaveSetting(Application.ProductName, Me.Name, "R", CStr(chkR.Checked))
        SaveSetting(Application.ProductName, Me.Name, "V", CStr(chkV.Checked))
        SaveSetting(Application.ProductName, Me.Name, "L", CStr(chkL.Checked))
        SaveSetting(Application.ProductName, Me.Name, "A", CStr(chkA.Checked))
        SaveSetting(Application.ProductName, Me.Name, "GridFont", Grid.DefaultCellStyle.Font.Name)
        SaveSetting(Application.ProductName, Me.Name, "GridSize", CStr(Grid.DefaultCellStyle.Font.Size))

        ' This runs on every close, after the settings have been stored.
        BC.BCListaTrabajo.Lista_DeleteWithoutContactoID(vvvUsuCampana, vvvUsuLista)
    End Sub
    Private Sub ProcesoInicial()
        vInicio = Now()
        CursorEspera()
        ' An empty list code becomes "-" before it is used in the CampanasLT lookup and the
        ' labels.
        If vvvUsuLista = "" Then vvvUsuLista = "-"

        Perfiles()

        lblNombreUsuario.Text = vvvUsu
        lblNombreUsuario.Tag = LeeCampo("Codigo=" & preTexto(vvvUsu), "Colaboradores", "Nombre")
        vvvNombreColaborador = lblNombreUsuario.Tag

        DAO.DAOColaboradores.CompruebaCampanaListaActualUSU()

        vvvFiltro = LeeCampo("Campana=" & preTexto(vvvUsuCampana) & " and ListaT=" & preTexto(vvvUsuLista), "CampanasLT", "Filtro")
        lblNCampana.Text = vvvUsuCampana
        lblNCampana.Tag = NombreCampana(vvvUsuCampana)
        vvvNombreCampana = lblNCampana.Tag
        lblLista.Text = vvvUsuLista
        lblLista.Tag = NombreLista(vvvUsuLista)
        vvvNombreLista = lblLista.Tag
        EstadoLista()

        vvvRellamadaNILista = BC.Base.LeeParametro("RellamadaNILista", "B")

        ' chkC.Tag holds "." while the saved states are restored and the combos are set, and it is
        ' cleared again before the grid loads.
        chkC.Tag = "."
        ' The "true" defaults make every checkbox start checked on a first run; the stored string
        ' converts implicitly to Boolean.
        chkC.Checked = GetSetting(Application.ProductName, Me.Name, "C", "true")
        chkSR.Checked = GetSetting(Application.ProductName, Me.Name, "SR", "true")
        chkNO.Checked = GetSetting(Application.ProductName, Me.Name, "NO", "true")
        chkR.Checked = GetSetting(Application.ProductName, Me.Name, "R", "true")
        chkV.Checked = GetSetting(Application.ProductName, Me.Name, "V", "true")
        chkL.Checked = GetSetting(Application.ProductName, Me.Name, "L", "true")
        chkA.Checked = GetSetting(Application.ProductName, Me.Name, "A", "true")
        Dim vGridFont As String = GetSetting(Application.ProductName, Me.Name, "GridFont", "")
        ' The size is saved as a Single but read into an Integer, so a stored "9.75" comes back as
        ' 10.
        Dim vGridSize As Integer = GetSetting(Application.ProductName, Me.Name, "GridSize", "0")
        ' The saved font is applied only when both name and size were stored; on a first run the
        ' defaults "" and "0" keep the designer font.
        If vGridFont <> "" And vGridSize <> 0 Then
            Grid.DefaultCellStyle.Font = New System.Drawing.Font(vGridFont, vGridSize)
        End If

        Dim Respuesta
        Respuesta = New Object

        cboTipoFiltro.Items.Clear()
        cboTipoFiltro.Items.Add("Código")
        cboTipoFiltro.Items.Add("Nombre")
        cboTipoFiltro.Items.Add("ID Fiscal")
        cboTipoFiltro.Items.Add("Dirección")
        cboTipoFiltro.Items.Add("Población")
        cboTipoFiltro.Items.Add("C.Postal")
        cboTipoFiltro.Items.Add("Provincia")
        cboTipoFiltro.Items.Add("Teléfono")
        cboTipoFiltro.Items.Add("Móvil")
        cboTipoFiltro.Items.Add(vvvCat1)
        cboTipoFiltro.Items.Add(vvvCat2)
        cboTipoFiltro.Items.Add(vvvCat3)
        cboTipoFiltro.Items.Add(vvvCat4)
        cboTipoFiltro.Items.Add(vvvContactC)
        cboTipoFiltro.Items.Add(vvvContactP)
        cboTipoFiltro.Items.Add(vvvContactS)
        ' The trailing blank entry follows the category captions, which come from global variables
        ' rather than fixed text.
        cboTipoFiltro.Items.Add("Alta Lista")
        cboTipoFiltro.items.add(" ")

        cboTodos.SelectedIndex = 0
        cboTipoFiltro.SelectedIndex = 0

        chkC.Tag = ""
        Puntero = 0

        Me.Tag = ""

        ' The grid loads only after the checkboxes, the combo selections, Puntero and Me.Tag have
        ' been reset.
        CargarGrid()
        CursorDefecto()
        Application.DoEvents()
        DAO.DAOCampanas.Campanas_GetAutoClicks()
        Me.WindowState = FormWindowState.Maximized
        Application.DoEvents()
    End Sub
    Private Sub frmLista_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form stays hidden during the whole setup, including combo loading, and is shown only
        ' at the end; Tag holds "." until ProcesoInicial clears it.
        hide()
        Tag = "."
        FlagMostrarVencidas = True
        Telefono = New Clases.clsPhoner
        ProcesoInicial()
        btnEditar.Visible = vvvAgenteEditor

        CargarCombos()
        show()
    End Sub
    Private Sub CargarCombos()
        BC.Base.CargarZonas(cboZona)
        BC.Base.CargarOrigenes(cboOrigen)
        BC.Base.CargarActividades(cboActividad)
        BC.Base.CargarTCltes(cboTipoClte)
        BC.Base.CargarPrioridades(cboPrioridad)
        BC.Base.CargarCategorias(cboCategoria)
        BC.Base.CargarEC(cboSituacion)
        BC.Base.CargarShop(cboTienda)
        Dim ToolTip As ToolTip
        ToolTip = New ToolTip

        ' The tooltips reuse the same category captions that appear as filter entries in
        ' cboTipoFiltro.
        ToolTip.SetToolTip(cboZona, vvvCat4)
        ToolTip.SetToolTip(cboOrigen, vvvCat2)
        ToolTip.SetToolTip(cboActividad, vvvCat1)
        ToolTip.SetToolTip(cboTipoClte, vvvCat3)

        ToolTip.SetToolTip(cboPrioridad, vvvContactP)
        ToolTip.SetToolTip(cboCategoria, vvvContactC)
        ToolTip.SetToolTip(cboSituacion, vvvContactS)
        ToolTip.SetToolTip(cboTienda, "Oficina/Tienda")

    End Sub

End Class

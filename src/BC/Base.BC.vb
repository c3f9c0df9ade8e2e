Imports System.Data.SqlClient

Namespace BC
''' <summary>
''' Shared helpers for the forms: reading Parametrica, filling combos from code tables, keeping grid
''' and form layouts in the user settings through GetSetting and SaveSetting, closing the program
''' and showing notices.
''' </summary>
Public Class Base

    Private Shared Function Tabla(sql As String, ParamArray valores() As Object) As DataTable
        Using cn As New SqlConnection(strConexion)
            Dim cmd As New SqlCommand(sql, cn)
            For i As Integer = 0 To valores.Length - 1
                ' A Nothing value is sent as DBNull, so the parameter reaches SQL Server as NULL.
                cmd.Parameters.AddWithValue("@p" & i, If(valores(i), DBNull.Value))
            Next
            Dim dt As New DataTable
            Call New SqlDataAdapter(cmd).Fill(dt)
            Return dt
        End Using
    End Function

    ''' <summary>Parametrica row by Clave: tipo "S" gives Valor, "B" VALORBOOL, "N" VALORNUM; a missing row gives "", False or 0.</summary>
    Public Shared Function LeeParametro(clave As String, tipo As String) As Object
        ' Any tipo other than "B" or "N" reads Valor, and the column name comes only from these
        ' three fixed names, never from the caller.
        Dim campo As String = If(tipo = "B", "VALORBOOL", If(tipo = "N", "VALORNUM", "Valor"))
        Dim dt As DataTable = Tabla("select " & campo & " from Parametrica where Clave=@p0", clave)
        ' Only the first row counts when Clave repeats, and the result comes back boxed in Object,
        ' so callers convert it, as GetLitPersonas does with NoNulos.
        If tipo = "B" Then Return If(dt.Rows.Count > 0, NoNulosBool(dt.Rows(0)(0)), False)
        If tipo = "N" Then Return If(dt.Rows.Count > 0, NoNulosN(dt.Rows(0)(0)), 0)
        Return If(dt.Rows.Count > 0, NoNulos(dt.Rows(0)(0)), "")
    End Function

    Public Shared Function LeeCampo(vWhere As String, vfTabla As String, vfCampo As String) As String
        Return modAccesoDatos.LeeCampo(vWhere, vfTabla, vfCampo)
    End Function

#Region "Combos"
    ''' <summary>
    ''' The DataTable must have a Codigo column for ValueMember and the column named by display;
    ''' DisplayMember is set before DataSource so the items show that column from the first binding.
    ''' </summary>
    Private Shared Sub Llenar(c As ComboBox, dt As DataTable, Optional display As String = "Descripcion")
        With c
            .DisplayMember = display : .ValueMember = "Codigo"
            .DataSource = dt
            ' On .NET ResetText leaves a combo that has its window with nothing chosen; Mono keeps item 0.
            If .IsHandleCreated Then .SelectedIndex = -1
            .ResetText() : .Tag = "."
        End With
    End Sub
    ''' <summary>
    ''' The table must have Codigo, Descripcion and orden columns; its name is joined into the SQL,
    ''' and every call here passes a fixed name.
    ''' </summary>
    Private Shared Function Codigos(tabla As String) As DataTable
        Return ObtenerDatos("Select Codigo,Descripcion from " & tabla & " order by orden")
    End Function

    ''' <summary>
    ''' Differs from CargarCampanasActivas only in the second argument to TablaCampana: True here,
    ''' False there.
    ''' </summary>
    Public Shared Sub CargarCampanas(c As ComboBox)
        Llenar(c, TablaCampana("", True))
    End Sub
    Public Shared Sub CargarCampanasActivas(c As ComboBox)
        Llenar(c, TablaCampana("", False))
    End Sub
    ''' <summary>
    ''' CargarListas and CargarListasCampana load the same lists and differ only in the order of
    ''' their arguments.
    ''' </summary>
    Public Shared Sub CargarListas(c As ComboBox, campana As String)
        Llenar(c, GetListasCampana(NoNulos(campana)))
    End Sub
    Public Shared Sub CargarListasCampana(campana As String, c As ComboBox)
        Llenar(c, GetListasCampana(NoNulos(campana)))
    End Sub
    ''' <summary>
    ''' Shows Nombre, so TablaColaboradores must return Nombre next to Codigo.
    ''' </summary>
    Public Shared Sub CargarColaboradores(c As ComboBox, perfil As String, colaborador As String, zona As String)
        Llenar(c, TablaColaboradores(perfil, colaborador, zona), "Nombre")
    End Sub
    Public Shared Sub CargarColaboradoresCampana(campana As String, c As ComboBox, todos As Boolean)
        Llenar(c, DAO.DAOColaboradores.GetColaboradoresCampana(NoNulos(campana), todos), "Nombre")
    End Sub
    Public Shared Sub CargarAccionesCampana(c As ComboBox, campana As String)
        Llenar(c, AccionesCampana(NoNulos(campana)))
    End Sub
    Public Shared Sub CargarTA(c As ComboBox, campana As String)
        Llenar(c, AccionesCampana(NoNulos(campana)))
    End Sub
    Public Shared Sub CargarShop(c As ComboBox)
        Llenar(c, TablaOficinas(), "Nombre")
    End Sub
    Public Shared Sub CargarOficinas(c As ComboBox)
        Llenar(c, TablaOficinas(), "Nombre")
    End Sub
    Public Shared Sub CargarZonas(c As ComboBox)
        Llenar(c, TablaZonas())
    End Sub
    Public Shared Sub CargarTCltes(c As ComboBox)
        Llenar(c, TablaTiposCltes())
    End Sub
    Public Shared Sub CargarTipoC(c As ComboBox)
        Llenar(c, TablaTiposC())
    End Sub
    Public Shared Sub CargarOrigenes(c As ComboBox)
        Llenar(c, TablaOrigenes())
    End Sub
    Public Shared Sub CargarPrioridades(c As ComboBox)
        Llenar(c, TablaPrioridades())
    End Sub
    Public Shared Sub CargarCategorias(c As ComboBox)
        Llenar(c, TablaCategorias())
    End Sub
    Public Shared Sub CargarActividades(c As ComboBox)
        Llenar(c, TablaActividades())
    End Sub
    Public Shared Sub CargarEtiquetas(c As ComboBox)
        Llenar(c, TablaEtiquetas())
    End Sub
    Public Shared Sub CargarTratamientos(c As ComboBox)
        Llenar(c, TablaTratamientos())
    End Sub
    Public Shared Sub CargarTiposVia(c As ComboBox)
        Llenar(c, TablaTiposVia("INE"), "Des")
    End Sub
    Public Shared Sub CargarFP(c As ComboBox)
        Llenar(c, TablaFP())
    End Sub
    Public Shared Sub CargarEC(c As ComboBox)
        Llenar(c, Codigos("TiposEC"))
    End Sub
    Public Shared Sub CargarRutas(c As ComboBox)
        Llenar(c, Codigos("Rutas"))
    End Sub
    Public Shared Sub CargarSectores(c As ComboBox)
        Llenar(c, Codigos("Sectores"))
    End Sub
    Public Shared Sub CargarTiposT(c As ComboBox)
        Llenar(c, Codigos("TiposT"))
    End Sub
    Public Shared Sub CargarCNAE(c As ComboBox)
        Llenar(c, Codigos("CNAE"))
    End Sub
    Public Shared Sub CargarSPS(c As ComboBox)
        Llenar(c, Codigos("SPS"))
    End Sub
    Public Shared Sub CargarMotivos(c As ComboBox)
        Llenar(c, Codigos("TiposBloqueos"))
    End Sub
    ''' <summary>
    ''' Ordered by Codigo, not by orden like the tables read through Codigos.
    ''' </summary>
    Public Shared Sub CargarTiposMandatos(c As ComboBox)
        Llenar(c, ObtenerDatos("Select Codigo,Descripcion from TiposCargo order by Codigo"))
    End Sub
    Public Shared Sub CargarCargos(c1 As ComboBox, c2 As ComboBox)
        ' Each combo gets its own DataTable from a separate query, so a choice in one does not
        ' move the other.
        Llenar(c1, Codigos("Cargos"))
        Llenar(c2, Codigos("Cargos"))
    End Sub
    ''' <summary>Worker positions are the Cargos whose code starts with T, as DAOPersonas lists them.</summary>
    Public Shared Sub CargarTiposTrabajadores(c As ComboBox)
        Llenar(c, ObtenerDatos("Select Codigo,Descripcion from Cargos where Codigo like 'T%' order by orden"))
    End Sub
    Public Shared Sub CargarTiposCarnet(cCoche As ComboBox, cMoto As ComboBox)
        ' vvvTrue is joined into the SQL as the value for true, and each combo gets only the
        ' licence types flagged in its own column.
        Llenar(cCoche, ObtenerDatos("Select Codigo,Descripcion from TiposCarne where Coche=" & vvvTrue & " order by orden"))
        Llenar(cMoto, ObtenerDatos("Select Codigo,Descripcion from TiposCarne where Moto=" & vvvTrue & " order by orden"))
    End Sub
    Public Shared Sub LoadRowsPage(c As ComboBox)
        ' Clearing first keeps a second call from adding the sizes twice; "Todas" is not a number,
        ' so callers cannot convert every item to one.
        c.Items.Clear()
        c.Items.AddRange(New Object() {"10", "25", "50", "100", "500", "1000", "Todas"})
    End Sub
#End Region

#Region "Grids y formularios"
    ' Stored like the forms' own ColumnWidthChanged handlers: SaveSetting(key, grid name, column name).
    Public Shared Sub SetWidthColumnsGrid(key As String, grid As DataGridView)
        ' Tag holds "." while the widths are set and gets its old value back after the loop,
        ' because each changed Width raises ColumnWidthChanged.
        Dim t = grid.Tag : grid.Tag = "."
        For Each col As DataGridViewColumn In grid.Columns
            ' The default is the current width, so a column never saved keeps it: a column 120
            ' wide with no setting gets "120" back.
            col.Width = CInt(GetSetting(key, grid.Name, col.Name, col.Width.ToString))
        Next
        grid.Tag = t
    End Sub
    ''' <summary>
    ''' Writes to the same section and name as SaveOrderColumnsGrid, so the two need different keys
    ''' to keep both values.
    ''' </summary>
    Public Shared Sub SaveWidthColumnsGrid(key As String, grid As DataGridView)
        For Each col As DataGridViewColumn In grid.Columns
            SaveSetting(key, grid.Name, col.Name, col.Width.ToString)
        Next
    End Sub
    Public Shared Sub OrderColumnsGrid(key As String, grid As DataGridView)
        ' A column never saved sorts by its current DisplayIndex, and OrderBy is stable, so ties
        ' keep the grid's column order: saved A=2 and B=0, plus an unsaved C now at 1, gives B, C,
        ' A.
        Dim cols = grid.Columns.Cast(Of DataGridViewColumn).OrderBy(Function(c) CInt(GetSetting(key, grid.Name, c.Name, c.DisplayIndex.ToString))).ToList()
        For i As Integer = 0 To cols.Count - 1
            ' Setting indexes from 0 upward in sorted order leaves the final order as sorted, with
            ' contiguous indexes even when the saved ones had gaps.
            cols(i).DisplayIndex = i
        Next
    End Sub
    Public Shared Sub SaveOrderColumnsGrid(key As String, grid As DataGridView)
        For Each col As DataGridViewColumn In grid.Columns
            SaveSetting(key, grid.Name, col.Name, col.DisplayIndex.ToString)
        Next
    End Sub
    Public Shared Sub SetWidthForm(f As Form)
        ' Only the size is kept, under the form's Name and section "frm", with the current size as
        ' the default; the position is left alone.
        f.Width = CInt(GetSetting(f.Name, "frm", "Width", f.Width.ToString))
        f.Height = CInt(GetSetting(f.Name, "frm", "Height", f.Height.ToString))
    End Sub
    Public Shared Sub SaveWidthForm(f As Form)
        SaveSetting(f.Name, "frm", "Width", f.Width.ToString)
        SaveSetting(f.Name, "frm", "Height", f.Height.ToString)
    End Sub
    Public Shared Sub LimpiarGrid(grid As DataGridView)
        ' The DataSource is dropped first because Rows.Clear throws on a data-bound grid.
        grid.DataSource = Nothing
        grid.Rows.Clear()
    End Sub
#End Region

    Public Shared Sub ShowMenuEmpresa()
        frmMenuEmpresa.Show()
        frmMenuEmpresa.BringToFront()
    End Sub
    ''' <summary>
    ''' Set on the first call and never reset, so every later call in the process returns at once.
    ''' </summary>
    Private Shared Cerrando As Boolean
    Public Shared Sub CerrarAplicacion(formulario As String)
        ' Mono's Application.Exit closes the calling form again (FormClosing calls back here): once is enough.
        If Cerrando Then Exit Sub
        Cerrando = True
        ' A logged-in user is logged out first, as the company menu does on closing.
        If vvvUsu <> "" Then BCColaboradores.Colaboradores_UpdateState(vvvUsuCampana, vvvUsuLista, False, "Logout", vvvUsu, False, False)
        Application.Exit()
    End Sub
    ''' <summary>Shows the notice in the company menu's status line when that form is open; with siempre, in a message box.</summary>
    Public Shared Sub ShowAdv(titulo As String, texto As String, siempre As Boolean)
        If siempre Then MsgBox(texto, MsgBoxStyle.Information, titulo) : Exit Sub
        ' Without siempre and with no company menu open, the notice shows nowhere; Refresh
        ' repaints at once, so the text appears even while the caller keeps the UI thread busy.
        For Each f As Form In Application.OpenForms
            If TypeOf f Is frmMenuEmpresa Then CType(f, frmMenuEmpresa).lblAyuda.Text = texto : f.Refresh()
        Next
    End Sub
    ''' <summary>Profile whose collaborators may inspect one of the given profile: "T" (supervisors and directors, as TablaColaboradores reads it) for operators and salesmen, else any.</summary>
    Public Shared Function GetTipoPerfil(perfil As String) As String
        If perfil = vvvPerfilOperador Or perfil = vvvPerfilComercial Then Return "T"
        Return ""
    End Function
    ''' <summary>Captions of the person fields D1-D5 and of the inactive check, from parameter LitPersonas ("c1|c2|c3|c4|c5|inactiva").</summary>
    Public Shared Function GetLitPersonas() As String()
        Dim lits() As String = {"Campo1", "Campo2", "Campo3", "Campo4", "Campo5", "Inactiva"}
        ' Split always returns at least one element, so an unset parameter keeps every default;
        ' "Zona||Ruta" sets the first and third captions and keeps Campo2, and parts past the
        ' sixth are ignored.
        Dim s() As String = NoNulos(LeeParametro("LitPersonas", "S")).Split("|"c)
        For i As Integer = 0 To Math.Min(s.Length, lits.Length) - 1
            If s(i) <> "" Then lits(i) = s(i)
        Next
        Return lits
    End Function
    ''' <summary>PathAccreditationsSale with &lt;NOMBRE&gt;, &lt;CIF&gt; and &lt;FECHA&gt; (yyyyMMdd) filled in.</summary>
    Public Shared Function GetPathAccreditationsSale(nombre As String, cif As String, fecha As String) As String
        ' A fecha that is not a date is inserted as given.
        If IsDate(fecha) Then fecha = CDate(fecha).ToString("yyyyMMdd")
        ' Replace matches case exactly and replaces every occurrence of each placeholder.
        Return NoNulos(vvvPathAccreditationsSale).Replace("<NOMBRE>", nombre).Replace("<CIF>", cif).Replace("<FECHA>", fecha)
    End Function
    Public Shared Function IsValidNumeroTelefono(numero As String, sector As String) As Boolean
        If NoNulos(numero).Trim = "" Then
            MsgBox("Número de teléfono no válido", MsgBoxStyle.Exclamation, "LLAMADA") : Return False
        End If
        ' Each refusal shows its own message, so callers need only the Boolean.
        If BCRobinson.IsTelefonoRobinson(numero, sector) Then
            MsgBox("Teléfono [" & numero & "] en lista Robinson", MsgBoxStyle.Exclamation, "LLAMADA") : Return False
        End If
        Return True
    End Function
    Public Shared Function ObtenerNombrePrimeraHoja(vPath As String) As String
        Try
            ' GetOleDbSchemaTable with Tables lists the workbook's tables, and the TABLE_NAME of
            ' the first row is returned.
            Using cn As New OleDb.OleDbConnection("provider=Microsoft.ACE.OLEDB.12.0; Data Source='" & vPath & "'; Extended Properties=Excel 12.0;")
                cn.Open()
                Dim dt As DataTable = cn.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, Nothing)
                If dt.Rows.Count > 0 Then Return NoNulos(dt.Rows(0)("TABLE_NAME"))
            End Using
        Catch ex As Exception
            ' An error is logged and the function falls through to return "", the same result as a
            ' workbook with no tables.
            GrabarLog("BC.Base", "ObtenerNombrePrimeraHoja", ex.Message)
        End Try
        Return ""
    End Function
    ''' <summary>Campaign and list that new actions use by default, from parameter CampaingListDefaultActions ("campaign|list").</summary>
    Public Shared Sub LoadCampaingListDefaultActions()
        ' Because Split yields at least one element, s(0) always exists; "A|B" sets campaign A and
        ' list B, and a value with no "|" leaves the list empty.
        Dim s() As String = NoNulos(LeeParametro("CampaingListDefaultActions", "S")).Split("|"c)
        vvvCampaingDefaultActions = s(0)
        vvvListDefaultActions = If(s.Length > 1, s(1), "")
    End Sub
End Class
End Namespace

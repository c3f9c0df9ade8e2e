Imports System.Data.SqlClient

' The campaign's tabs: lists, actions, results, articles, operators, payment methods and questionnaires
' hang from the campaign in txtCodigoC; the company tab and the form's own buttons.
Partial Public Class frmCampanas
    Inherits System.Windows.Forms.Form

    ''' <summary>Runs the SQL with @p0.. as parameters and returns the rows it reads.</summary>
    Friend Shared Function Datos(sql As String, ParamArray v() As Object) As DataTable
        ' Each call builds its own connection and command and disposes both at End Using. Fill
        ' opens and closes the connection itself, so no caller ever holds a connection open
        ' between queries.
        Dim dt As New DataTable
        Using cn As New SqlConnection(strConexion), cmd As New SqlCommand(sql, cn)
            ' Values bind by position: v(0) becomes @p0, v(1) becomes @p1, and so on, so the
            ' argument order must match the numbers in the SQL text. A Nothing value is sent as
            ' DBNull, which is SQL NULL.
            For i As Integer = 0 To v.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, If(v(i), DBNull.Value))
            Next
            ' Inserts, updates and deletes also go through Fill. They return no result set, so
            ' those callers get back an empty table and ignore it.
            Call New SqlDataAdapter(cmd).Fill(dt)
        End Using
        Return dt
    End Function

    Private Sub CargarCampanasActivas(c As ComboBox)
        BC.Base.CargarCampanasActivas(c)
    End Sub

    Private Function IdDe(g As DataGridView) As Object
        ' Returns Nothing when the grid is empty or has no current row, and the delete handlers
        ' then do nothing.
        If g.CurrentRow Is Nothing OrElse g.CurrentRow.DataBoundItem Is Nothing Then Return Nothing
        ' DataBoundItem is the row view of the bound DataTable, so the column is read by name
        ' through late binding. Every grid query below selects t0.Id so that this works.
        Return g.CurrentRow.DataBoundItem("Id")
    End Function

    Private Function CodigoDe(g As DataGridView, campo As String) As Object
        ' Same guard as IdDe, but for any column. The selection handlers use it to copy a row's
        ' codes back into the editing combos.
        If g.CurrentRow Is Nothing OrElse g.CurrentRow.DataBoundItem Is Nothing Then Return Nothing
        Return g.CurrentRow.DataBoundItem(campo)
    End Function

    Private Sub Pestanas_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Pestanas.SelectedIndexChanged
        MostrarPestanas()
    End Sub

#Region "Listas"
    Private Sub VerListasT()
        ' The left join keeps a campaign list whose code has no match in ListasT; such a row shows
        ' empty Descripcion and Orden.
        GridL.DataSource = Datos("select t0.Id, t0.Campana, t0.ListaT, t1.Descripcion, t1.Orden, t0.Nota from CampanasLT as t0 left join ListasT as t1 on t0.ListaT=t1.Codigo where t0.Campana=@p0 order by t1.Orden", txtCodigoC.Text)
    End Sub
    Private Sub btnVerLT_Click(sender As Object, e As EventArgs) Handles btnVerLT.Click
        VerListasT()
    End Sub
    Private Sub GridL_SelectionChanged(sender As Object, e As EventArgs) Handles GridL.SelectionChanged
        ' Stops when the grid is empty or a rebind leaves no current row, so the entry fields keep
        ' what they hold.
        If IsNothing(GridL.CurrentRow) OrElse IsNothing(GridL.CurrentRow.DataBoundItem) Then Exit Sub
        cboLT.SelectedValue = NoNulos(CodigoDe(GridL, "ListaT"))
        txtNota.Text = NoNulos(CodigoDe(GridL, "Nota"))
        ' Orden comes from ListasT through the join. btnGrabarLT never writes it, so editing this
        ' box changes nothing stored.
        txtListaOrden.Text = NoNulos(CodigoDe(GridL, "Orden"))
    End Sub
    Private Sub btnOtraLT_Click(sender As Object, e As EventArgs) Handles btnOtraLT.Click
        ' Only clears the entry fields so a new list can be picked. Nothing is written until
        ' btnGrabarLT runs.
        cboLT.SelectedIndex = -1 : txtNota.Clear() : txtListaOrden.Clear()
        cboLT.Focus()
    End Sub
    ''' <summary>Adds the chosen list to the campaign, or saves its note when it is there already.</summary>
    Private Sub btnGrabarLT_Click(sender As Object, e As EventArgs) Handles btnGrabarLT.Click
        ' Both a chosen list and a campaign code are required before anything is saved.
        If cboLT.SelectedIndex < 0 Or txtCodigoC.Text = "" Then Exit Sub
        ' The lookup on the campaign and list pair stops this button from inserting a second row
        ' for the same pair. For a pair that already exists, only Nota changes.
        If Datos("select Id from CampanasLT where Campana=@p0 and ListaT=@p1", txtCodigoC.Text, cboLT.SelectedValue).Rows.Count = 0 Then
            Datos("insert into CampanasLT (Campana, ListaT, Nota) values (@p0, @p1, @p2)", txtCodigoC.Text, cboLT.SelectedValue, txtNota.Text)
        Else
            Datos("update CampanasLT set Nota=@p2 where Campana=@p0 and ListaT=@p1", txtCodigoC.Text, cboLT.SelectedValue, txtNota.Text)
        End If
        ' Rebinding refreshes GridL and, through GridL_DataBindingComplete, the tab caption.
        VerListasT()
    End Sub
    Private Sub btnBorrarLT_Click(sender As Object, e As EventArgs) Handles btnBorrarLT.Click
        If IsNothing(IdDe(GridL)) Then Exit Sub
        ' Deletes by the row's Id rather than by code, so only the selected row goes.
        Datos("delete from CampanasLT where Id=@p0", IdDe(GridL))
        VerListasT()
    End Sub
    Private Sub GridL_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles GridL.DataBindingComplete
        ' The tab caption carries the row count; for example, three lists give "Listas (3)".
        Listas.Text = "Listas (" & GridL.RowCount & ")"
    End Sub
#End Region

#Region "Acciones"
    Private Sub btnVerA_Click(sender As Object, e As EventArgs) Handles btnVerA.Click
        ' Rows are ordered by AccionesTipo.Orden. An action type missing from that table still
        ' appears through the left join, with no description.
        GridA.DataSource = Datos("select t0.Id, t0.AccionT, t1.Descripcion from CampanasAC as t0 left join AccionesTipo as t1 on t0.AccionT=t1.Codigo where t0.Campana=@p0 order by t1.Orden", txtCodigoC.Text)
    End Sub
    Private Sub GridA_SelectionChanged(sender As Object, e As EventArgs) Handles GridA.SelectionChanged
        ' Only a row with an AccionT value moves the combo. An empty grid leaves the current
        ' choice alone.
        If Not IsNothing(CodigoDe(GridA, "AccionT")) Then cboAcciones.SelectedValue = NoNulos(CodigoDe(GridA, "AccionT"))
    End Sub
    Private Sub btnGrabaA_Click(sender As Object, e As EventArgs) Handles btnGrabaA.Click
        If cboAcciones.SelectedIndex < 0 Or txtCodigoC.Text = "" Then Exit Sub
        ' This button adds each action type at most once per campaign. An existing pair is left as
        ' it is, because the row holds nothing else to update.
        If Datos("select Id from CampanasAC where Campana=@p0 and AccionT=@p1", txtCodigoC.Text, cboAcciones.SelectedValue).Rows.Count = 0 Then
            Datos("insert into CampanasAC (Campana, AccionT) values (@p0, @p1)", txtCodigoC.Text, cboAcciones.SelectedValue)
        End If
        ' PerformClick runs btnVerA_Click, which reloads GridA and its tab caption.
        btnVerA.PerformClick()
    End Sub
    Private Sub btnBorraA_Click(sender As Object, e As EventArgs) Handles btnBorraA.Click
        If IsNothing(IdDe(GridA)) Then Exit Sub
        Datos("delete from CampanasAC where Id=@p0", IdDe(GridA))
        btnVerA.PerformClick()
    End Sub
    Private Sub GridA_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles GridA.DataBindingComplete
        Acciones.Text = "Acciones (" & GridA.RowCount & ")"
    End Sub
#End Region

#Region "Resultados"
    Private Sub btnVerR_Click(sender As Object, e As EventArgs) Handles btnVerR.Click
        ' Nueva from Resultados is shown next to the description; nothing in this form reads it.
        GridR.DataSource = Datos("select t0.Id, t0.ResultadoT, t1.Descripcion, t1.Nueva from CampanasRE as t0 left join Resultados as t1 on t0.ResultadoT=t1.Codigo where t0.Campana=@p0 order by t1.Orden", txtCodigoC.Text)
    End Sub
    Private Sub GridR_SelectionChanged(sender As Object, e As EventArgs) Handles GridR.SelectionChanged
        If Not IsNothing(CodigoDe(GridR, "ResultadoT")) Then cboResultados.SelectedValue = NoNulos(CodigoDe(GridR, "ResultadoT"))
    End Sub
    Private Sub btnOtroResultado_Click(sender As Object, e As EventArgs) Handles btnOtroResultado.Click
        ' Index -1 clears the choice, so btnGrabarRe exits until a result is picked again.
        cboResultados.SelectedIndex = -1
        cboResultados.Focus()
    End Sub
    Private Sub btnGrabarRe_Click(sender As Object, e As EventArgs) Handles btnGrabarRe.Click
        If cboResultados.SelectedIndex < 0 Or txtCodigoC.Text = "" Then Exit Sub
        ' Inserts only when the campaign and result pair is absent, so saving the same result
        ' again adds nothing.
        If Datos("select Id from CampanasRE where Campana=@p0 and ResultadoT=@p1", txtCodigoC.Text, cboResultados.SelectedValue).Rows.Count = 0 Then
            Datos("insert into CampanasRE (Campana, ResultadoT) values (@p0, @p1)", txtCodigoC.Text, cboResultados.SelectedValue)
        End If
        btnVerR.PerformClick()
    End Sub
    Private Sub btnBorrarR_Click(sender As Object, e As EventArgs) Handles btnBorrarR.Click
        If IsNothing(IdDe(GridR)) Then Exit Sub
        Datos("delete from CampanasRE where Id=@p0", IdDe(GridR))
        btnVerR.PerformClick()
    End Sub
    Private Sub GridR_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles GridR.DataBindingComplete
        ' A caption such as "Resultados (5)" is updated after each reload.
        Resultados.Text = "Resultados (" & GridR.RowCount & ")"
    End Sub
#End Region

#Region "Artículos"
    Private Sub btnVerArt_Click(sender As Object, e As EventArgs) Handles btnVerArt.Click
        ' Price and the four commissions are stored per campaign in CampanasAr, so they can differ
        ' from the article's own values in Articulos.
        GridO.DataSource = Datos("select t0.Id, t0.Articulo, t1.Descripcion, t0.Precio, t0.COpeV, t0.COpeL, t0.CSupV, t0.CSupL, t0.Porcien from CampanasAr as t0 left join Articulos as t1 on t0.Articulo=t1.Codigo where t0.Campana=@p0 order by t1.Orden", txtCodigoC.Text)
    End Sub
    Private Sub GridO_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles GridO.DataBindingComplete
        ' Tag holds "." only while the Id column is hidden and SetWidthColumnsGrid applies this
        ' form's widths; it then goes back to "".
        GridO.Tag = "."
        If GridO.Columns.Contains("Id") Then GridO.Columns("Id").Visible = False
        BC.Base.SetWidthColumnsGrid(Me.Name, GridO)
        GridO.Tag = ""
        ' The articles tab is the control named Oportunidades. Its caption gets the count, for
        ' example "Artículos (4)".
        Oportunidades.Text = "Artículos (" & GridO.RowCount & ")"
    End Sub
    Private Sub GridO_SelectionChanged(sender As Object, e As EventArgs) Handles GridO.SelectionChanged
        ' An empty grid, or a row with no article, leaves the entry fields untouched.
        If IsNothing(CodigoDe(GridO, "Articulo")) Then Exit Sub
        cboArticulo.SelectedValue = NoNulos(CodigoDe(GridO, "Articulo"))
        ' These are the values stored for the campaign, not the defaults kept in Articulos.
        PrecioArticulo.Text = NoNulosN(CodigoDe(GridO, "Precio"))
        numComOV.Text = NoNulosN(CodigoDe(GridO, "COpeV"))
        numComOL.Text = NoNulosN(CodigoDe(GridO, "COpeL"))
        numComSV.Text = NoNulosN(CodigoDe(GridO, "CSupV"))
        numComSL.Text = NoNulosN(CodigoDe(GridO, "CSupL"))
        chkPorcien.Checked = NoNulosBool(CodigoDe(GridO, "Porcien"))
    End Sub
    ''' <summary>A newly chosen article brings its sale price and commissions from Articulos.</summary>
    Private Sub cboArticulo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboArticulo.SelectedIndexChanged
        ' The Focused test lets only a user's pick in the combo load defaults. When
        ' GridO_SelectionChanged sets SelectedValue, the combo normally lacks focus, so the stored
        ' campaign price and commissions shown from the grid are not overwritten.
        If cboArticulo.SelectedIndex < 0 OrElse Not cboArticulo.Focused Then Exit Sub
        Dim t As DataTable = Datos("select Venta, COpeV, COpeL, CSupV, CSupL, Porcien from Articulos where Codigo=@p0", NoNulos(cboArticulo.SelectedValue))
        ' An article code missing from Articulos leaves the fields as they are.
        If t.Rows.Count = 0 Then Exit Sub
        ' Venta becomes the campaign price, and the user can still change it before saving.
        PrecioArticulo.Text = NoNulosN(t.Rows(0)("Venta"))
        numComOV.Text = NoNulosN(t.Rows(0)("COpeV"))
        numComOL.Text = NoNulosN(t.Rows(0)("COpeL"))
        numComSV.Text = NoNulosN(t.Rows(0)("CSupV"))
        numComSL.Text = NoNulosN(t.Rows(0)("CSupL"))
        chkPorcien.Checked = NoNulosBool(t.Rows(0)("Porcien"))
    End Sub
    Private Sub btnOtroArticulo_Click(sender As Object, e As EventArgs) Handles btnOtroArticulo.Click
        ' Index -1 also stops cboArticulo_SelectedIndexChanged from loading anything, since that
        ' handler exits on a negative index.
        cboArticulo.SelectedIndex = -1
        PrecioArticulo.Clear() : numComOV.Clear() : numComOL.Clear() : numComSV.Clear() : numComSL.Clear()
        chkPorcien.Checked = False
        cboArticulo.Focus()
    End Sub
    ''' <summary>Adds the chosen article with its price and commissions, or saves them when it is there already.</summary>
    Private Sub btnGrabarArt_Click(sender As Object, e As EventArgs) Handles btnGrabarArt.Click
        If cboArticulo.SelectedIndex < 0 Or txtCodigoC.Text = "" Then Exit Sub
        ' One array serves both the insert and the update below. Positions 0 to 7 are campaign,
        ' article, price, COpeV, COpeL, CSupV, CSupL and Porcien, matching @p0 to @p7 in both
        ' statements.
        Dim v() As Object = {txtCodigoC.Text, cboArticulo.SelectedValue, NoNulosN(PrecioArticulo.Text), NoNulosN(numComOV.Text), NoNulosN(numComOL.Text), NoNulosN(numComSV.Text), NoNulosN(numComSL.Text), chkPorcien.Checked}
        ' Only the first two values are needed to find an existing row for this campaign and
        ' article.
        If Datos("select Id from CampanasAr where Campana=@p0 and Articulo=@p1", txtCodigoC.Text, cboArticulo.SelectedValue).Rows.Count = 0 Then
            ' Passing v to the ParamArray hands over the array itself, so its eight values become
            ' @p0 to @p7.
            Datos("insert into CampanasAr (Campana, Articulo, Precio, COpeV, COpeL, CSupV, CSupL, Porcien) values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7)", v)
        Else
            ' An existing pair keeps its row and Id; only price, commissions and Porcien change.
            Datos("update CampanasAr set Precio=@p2, COpeV=@p3, COpeL=@p4, CSupV=@p5, CSupL=@p6, Porcien=@p7 where Campana=@p0 and Articulo=@p1", v)
        End If
        btnVerArt.PerformClick()
    End Sub
    Private Sub btnBorrarArt_Click(sender As Object, e As EventArgs) Handles btnBorrarArt.Click
        If IsNothing(IdDe(GridO)) Then Exit Sub
        Datos("delete from CampanasAr where Id=@p0", IdDe(GridO))
        btnVerArt.PerformClick()
    End Sub
    Private Sub cboArticulo_GotFocus(sender As Object, e As EventArgs) Handles cboArticulo.GotFocus, PrecioArticulo.GotFocus, numComOV.GotFocus, numComOL.GotFocus, numComSV.GotFocus, numComSL.GotFocus,
                                                                                txtIBAN.GotFocus, txtCCCE.GotFocus, txtCCCO.GotFocus, txtCCCD.GotFocus, txtCCCC.GotFocus
        ' sender is typed as Object, so BackColor is set through late binding. Each control this
        ' handler covers gets vvvColorF while it has focus.
        sender.BackColor = vvvColorF
    End Sub
    Private Sub cboArticulo_LostFocus(sender As Object, e As EventArgs) Handles cboArticulo.LostFocus, PrecioArticulo.LostFocus, numComOV.LostFocus, numComOL.LostFocus, numComSV.LostFocus, numComSL.LostFocus
        ' The article fields get vvvColorE back here. The four account boxes get it back in
        ' txtCCCC_LostFocus.
        sender.BackColor = vvvColorE
    End Sub
    ''' <summary>Enter moves on to the next field.</summary>
    Private Sub PrecioArticulo_KeyDown(sender As Object, e As KeyEventArgs) Handles PrecioArticulo.KeyDown, numComOV.KeyDown, numComOL.KeyDown, numComSV.KeyDown, numComSL.KeyDown,
                                                                                   txtIBAN.KeyDown, txtCCCE.KeyDown, txtCCCO.KeyDown, txtCCCD.KeyDown, txtCCCC.KeyDown
        ' SelectNextControl moves forward among tab stops, enters nested containers, and wraps to
        ' the first control after the last one.
        If e.KeyCode = Keys.Enter Then SelectNextControl(sender, True, True, True, True)
    End Sub
#End Region

#Region "Operadores"
    Private Sub btnVerOpe_Click(sender As Object, e As EventArgs) Handles btnVerOpe.Click
        ' Perfil comes from Colaboradores, and the list is sorted by operator name.
        GridOpe.DataSource = Datos("select t0.Id, t0.Operador, t1.Nombre, t1.Perfil from CampanasOpe as t0 left join Colaboradores as t1 on t0.Operador=t1.Codigo where t0.Campana=@p0 order by t1.Nombre", txtCodigoC.Text)
    End Sub
    Private Sub GridOpe_SelectionChanged(sender As Object, e As EventArgs) Handles GridOpe.SelectionChanged
        ' Setting cboOpe here also fires cboOpe_SelectedValueChanged, so the profile combo follows
        ' the grid row.
        If Not IsNothing(CodigoDe(GridOpe, "Operador")) Then cboOpe.SelectedValue = NoNulos(CodigoDe(GridOpe, "Operador"))
    End Sub
    ''' <summary>Shows the chosen operator's profile.</summary>
    Private Sub cboOpe_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboOpe.SelectedValueChanged
        If cboOpe.SelectedIndex < 0 Then Exit Sub
        ' The profile is read fresh from Colaboradores each time. btnGrabarOpe stores only the
        ' campaign and operator, so cboPerfiles is shown but never saved.
        Dim t As DataTable = Datos("select Perfil from Colaboradores where Codigo=@p0", NoNulos(cboOpe.SelectedValue))
        ' An operator missing from Colaboradores leaves cboPerfiles on its previous value.
        If t.Rows.Count > 0 Then cboPerfiles.SelectedValue = NoNulos(t.Rows(0)(0))
    End Sub
    Private Sub btnGrabarOpe_Click(sender As Object, e As EventArgs) Handles btnGrabarOpe.Click
        If cboOpe.SelectedIndex < 0 Or txtCodigoC.Text = "" Then Exit Sub
        ' This button adds at most one row per campaign and operator; an existing pair is left
        ' alone.
        If Datos("select Id from CampanasOpe where Campana=@p0 and Operador=@p1", txtCodigoC.Text, cboOpe.SelectedValue).Rows.Count = 0 Then
            Datos("insert into CampanasOpe (Campana, Operador) values (@p0, @p1)", txtCodigoC.Text, cboOpe.SelectedValue)
        End If
        btnVerOpe.PerformClick()
    End Sub
    Private Sub btnBorrarOpe_Click(sender As Object, e As EventArgs) Handles btnBorrarOpe.Click
        If IsNothing(IdDe(GridOpe)) Then Exit Sub
        Datos("delete from CampanasOpe where Id=@p0", IdDe(GridOpe))
        btnVerOpe.PerformClick()
    End Sub
    Private Sub GridOpe_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles GridOpe.DataBindingComplete
        Operadores.Text = "Operadores (" & GridOpe.RowCount & ")"
    End Sub
#End Region

#Region "Formas de pago y cuestionarios"
    Private Sub btnVerFP_Click(sender As Object, e As EventArgs) Handles btnVerFP.Click
        ' Payment methods are shown with their TiposFP description, in TiposFP order.
        GridFP.DataSource = Datos("select t0.Id, t0.FP, t1.Descripcion from CampanasFP as t0 left join TiposFP as t1 on t0.FP=t1.Codigo where t0.Campana=@p0 order by t1.Orden", txtCodigoC.Text)
    End Sub
    Private Sub GridFP_SelectionChanged(sender As Object, e As EventArgs) Handles GridFP.SelectionChanged
        If Not IsNothing(CodigoDe(GridFP, "FP")) Then cboFpC.SelectedValue = NoNulos(CodigoDe(GridFP, "FP"))
    End Sub
    Private Sub btnOtraFP_Click(sender As Object, e As EventArgs) Handles btnOtraFP.Click
        ' This button saves: it adds the chosen payment method when the campaign does not have it
        ' yet.
        If cboFpC.SelectedIndex < 0 Or txtCodigoC.Text = "" Then Exit Sub
        If Datos("select Id from CampanasFP where Campana=@p0 and FP=@p1", txtCodigoC.Text, cboFpC.SelectedValue).Rows.Count = 0 Then
            Datos("insert into CampanasFP (Campana, FP) values (@p0, @p1)", txtCodigoC.Text, cboFpC.SelectedValue)
        End If
        btnVerFP.PerformClick()
    End Sub
    Private Sub btnBorrarFP_Click(sender As Object, e As EventArgs) Handles btnBorrarFP.Click
        If IsNothing(IdDe(GridFP)) Then Exit Sub
        Datos("delete from CampanasFP where Id=@p0", IdDe(GridFP))
        btnVerFP.PerformClick()
    End Sub
    Private Sub btnVerC_Click(sender As Object, e As EventArgs) Handles btnVerC.Click
        ' Questionnaires follow the same pattern, with descriptions and order taken from
        ' Cuestionarios.
        GridCue.DataSource = Datos("select t0.Id, t0.Cuestionario, t1.Descripcion from CampanasCu as t0 left join Cuestionarios as t1 on t0.Cuestionario=t1.Codigo where t0.Campana=@p0 order by t1.Orden", txtCodigoC.Text)
    End Sub
    Private Sub btnOtroCue_Click(sender As Object, e As EventArgs) Handles btnOtroCue.Click
        If cboCuestionario.SelectedIndex < 0 Or txtCodigoC.Text = "" Then Exit Sub
        ' Adds the questionnaire only when the campaign does not have it yet.
        If Datos("select Id from CampanasCu where Campana=@p0 and Cuestionario=@p1", txtCodigoC.Text, cboCuestionario.SelectedValue).Rows.Count = 0 Then
            Datos("insert into CampanasCu (Campana, Cuestionario) values (@p0, @p1)", txtCodigoC.Text, cboCuestionario.SelectedValue)
        End If
        btnVerC.PerformClick()
    End Sub
    Private Sub btnBorrarCue_Click(sender As Object, e As EventArgs) Handles btnBorrarCue.Click
        If IsNothing(IdDe(GridCue)) Then Exit Sub
        Datos("delete from CampanasCu where Id=@p0", IdDe(GridCue))
        btnVerC.PerformClick()
    End Sub
#End Region

#Region "Empresa y cuentas"
    ''' <summary>Shows the company whose code is in txtEmpresa.</summary>
    Private Sub LeerEmpresa()
        ' select * still returns the column schema when no row matches, so every column name read
        ' below exists.
        Dim t As DataTable = Datos("select * from Empresas where Codigo=@p0", txtEmpresa.Text)
        ' With no matching company, NewRow gives a detached row whose columns hold their defaults.
        ' Every field below is then refilled instead of the code failing on Rows(0).
        Dim r As DataRow = If(t.Rows.Count > 0, t.Rows(0), t.NewRow)
        txt_Nombre.Text = NoNulos(r("Nombre")) : txt_CIF.Text = NoNulos(r("CIF"))
        lblTipoVia.Text = NoNulos(r("TipoVia")) : txt_Direccion.Text = NoNulos(r("DireccionL1")) : txt_Direccion1.Text = NoNulos(r("DireccionL2"))
        txt_CPostal.Text = NoNulos(r("CPostal")) : txt_Poblacion.Text = NoNulos(r("Poblacion")) : txt_Provincia.Text = NoNulos(r("Provincia"))
        txt_Telefono.Text = NoNulos(r("Telefono1")) : txt_Telefono1.Text = NoNulos(r("Telefono2")) : txtFax.Text = NoNulos(r("Fax"))
        txt_Email.Text = NoNulos(r("Email")) : txtWeb.Text = NoNulos(r("Web")) : txtFacebook.Text = NoNulos(r("Facebook"))
        txttwitter.Text = NoNulos(r("Twitter")) : txtSkype.Text = NoNulos(r("Skype")) : txtGoogle.Text = NoNulos(r("Google"))
        chkLOPD.Checked = NoNulosBool(r("LOPD"))
        ' The company's ID column lands in lblTipoID, which btnEmpresa_Click reads to open that
        ' company.
        lblTipoID.Text = NoNulos(r("ID"))
    End Sub
    Private Sub txtEmpresa_TextChanged(sender As Object, e As EventArgs) Handles txtEmpresa.TextChanged
        ' Runs one query for every change of the text, including each keystroke while a code is
        ' typed.
        LeerEmpresa()
    End Sub
    Private Sub btnEmpresa_Click(sender As Object, e As EventArgs) Handles btnEmpresa.Click
        ' Val reads the leading number of the label text; for example, "27" gives 27. CLng then
        ' turns it into the Long passed to AbreEmpresas.
        Empresas.clsEmpresas.AbreEmpresas(CLng(Val(lblTipoID.Text)), vvvAplicacion)
    End Sub
    Private Sub VerWeb(url As String)
        ' An empty address opens nothing.
        If url = "" Then Exit Sub
        If Not url.Contains("://") Then url = "http://" & url
        Dim w As New Mantenimientos.clsCallaRiaWeb
        w.Mostrar(url, False, False, Me.Name)
    End Sub
    Private Sub btnWeb_Click(sender As Object, e As EventArgs) Handles btnWeb.Click
        VerWeb(txtWeb.Text)
    End Sub
    Private Sub btnFacebook_Click(sender As Object, e As EventArgs) Handles btnFacebook.Click
        VerWeb(txtFacebook.Text)
    End Sub
    Private Sub btnTwitter_Click(sender As Object, e As EventArgs) Handles btnTwitter.Click
        VerWeb(txttwitter.Text)
    End Sub
    Private Sub txtIBAN_LostFocus(sender As Object, e As EventArgs) Handles txtIBAN.LostFocus
        ' Exactly one of the two labels shows, depending on CompruebaIBAN's result for the box.
        Dim ok As Boolean = CompruebaIBAN(txtIBAN)
        lblIBANsi.Visible = ok : lblIBANno.Visible = Not ok
    End Sub
    Private Sub txtCCCC_LostFocus(sender As Object, e As EventArgs) Handles txtCCCE.LostFocus, txtCCCO.LostFocus, txtCCCD.LostFocus, txtCCCC.LostFocus
        ' Also restores the colour set by the shared GotFocus handler.
        sender.BackColor = vvvColorE
        ' The four boxes are joined in the order E, O, D, C and checked as one account number,
        ' whichever of them lost focus.
        Dim ok As Boolean = ValidateCuentaBancaria(txtCCCE.Text & txtCCCO.Text & txtCCCD.Text & txtCCCC.Text)
        lblCtaSI.Visible = ok : lblCtaNO.Visible = Not ok
    End Sub
#End Region

#Region "Campaña"
    Private Sub btnBorrarC_Click(sender As Object, e As EventArgs) Handles btnBorrarC.Click
        ' The test compares text rather than numbers, so "0" stops here and "12" goes on.
        If numIDCampana.Text <= "0" Then Exit Sub
        ' Answering No leaves the campaign untouched.
        If MsgBox("¿Borrar la campaña " & txtCodigoC.Text & "?", vbQuestion + vbYesNo, "BORRAR CAMPAÑA") = vbNo Then Exit Sub
        Datos("delete from Campanas where Id=@p0", CInt(Val(numIDCampana.Text)))
        ' PerformClick runs btnActualizarC's handler, so the form reloads after the delete.
        btnActualizarC.PerformClick()
    End Sub
    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        ' With NoCerrar set, the form ends by returning DialogResult.OK, which closes a form shown
        ' through ShowDialog. Otherwise the form closes directly.
        If NoCerrar Then DialogResult = DialogResult.OK Else Close()
    End Sub
    Private Sub btnAyuda_Click(sender As Object, e As EventArgs) Handles btnAyuda.Click
        MostrarManual("Campanas", "-")
    End Sub
    Private Sub btnYouTubeP_Click(sender As Object, e As EventArgs) Handles btnYouTubeP.Click
        MostrarVideo("Campanas", "-")
    End Sub
    Private Sub Label38_Click(sender As Object, e As EventArgs) Handles Label38.Click
        ' Clicking the label fills the budget date with today's date as dd/MM/yyyy.
        FePresupuesto.Text = Format(Now, "dd/MM/yyyy")
    End Sub
    ''' <summary>Numbers and dates the budget of the campaign, then saves it with its amount.</summary>
    Private Sub btnPresupuesto_Click(sender As Object, e As EventArgs) Handles btnPresupuesto.Click
        If numIDCampana.Text <= "0" Then Exit Sub
        ' A budget is numbered only once: an existing series and number are kept on later saves.
        If NrPresupuesto.Text = "" Then
            ' The series is the current year, written with four digits.
            SrPresupuesto.Text = Format(Now, "yyyy")
            ' The next number is one above the highest in that series. Existing numbers 1, 2 and 3
            ' give 4, and a series with no budgets yet gives isnull(null,0)+1 = 1.
            NrPresupuesto.Text = NoNulos(Datos("select isnull(max(NrPresupuesto),0)+1 from Campanas where SrPresupuesto=@p0", SrPresupuesto.Text).Rows(0)(0))
        End If
        ' An empty or unreadable date is replaced with today's date before CDate converts it.
        If Not IsDate(FePresupuesto.Text) Then FePresupuesto.Text = Format(Now, "dd/MM/yyyy")
        ' @p0 is the campaign Id, and the amount saved as ImPresupuesto is the value in ITotal.
        Datos("update Campanas set SrPresupuesto=@p1, NrPresupuesto=@p2, FePresupuesto=@p3, ImPresupuesto=@p4 where Id=@p0", CInt(Val(numIDCampana.Text)), SrPresupuesto.Text, CInt(Val(NrPresupuesto.Text)), CDate(FePresupuesto.Text), NoNulosN(ITotal.Text))
    End Sub
    ''' <summary>The campaign's budget row, printed through the grid printout.</summary>
    Private Sub btnImprimirP_Click(sender As Object, e As EventArgs) Handles btnImprimirP.Click
        If numIDCampana.Text <= "0" Then Exit Sub
        ' The bracketed aliases become the printed column headers for Codigo and Descripcion.
        Dim dt As DataTable = Datos("select Codigo as [Código], Descripcion as [Campaña], Desde, Hasta, SrPresupuesto, NrPresupuesto, FePresupuesto, ImPresupuesto, Empresa from Campanas where Id=@p0", CInt(Val(numIDCampana.Text)))
        ' The title joins series and number; for example, series S and number 4 give "Presupuesto
        ' S/4".
        Call New Impresion.Imprimir().ImprimirGrid(vvvAplicacion, "Presupuesto " & SrPresupuesto.Text & "/" & NrPresupuesto.Text, txtNombreC.Text, dt, GridC)
    End Sub
    Private Sub btnEnviarEmail_Click(sender As Object, e As EventArgs) Handles btnEnviarEmail.Click
        ' Passes the campaign code, the company name and email filled in by LeerEmpresa, and a
        ' subject of "Campaña " followed by the campaign name.
        MailSMS.EMAIL.EnviarEmail(vvvAplicacion, txtCodigoC.Text, "", "", "", 0, "", txt_Nombre.Text, txt_Email.Text, vAsunto:="Campaña " & txtNombreC.Text)
    End Sub
#End Region

End Class

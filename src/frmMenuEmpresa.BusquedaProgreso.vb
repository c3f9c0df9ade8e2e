' Handles the form's contact search and its campaign progress panel. BuscaTelefono builds a UNION
' query that looks for a phone number across several entity tables and passes it to CargarGrid.
' When CargarGrid gets no query, it builds its search from the combo boxes and calls FindMulti
' instead; it then binds the result to the Lista grid and restores the saved column order and
' widths. FormClosed saves the combo choices and that grid layout under the same keys, records a
' logout and closes the other open forms. EstadoLista fills the campaign progress bars, labels and
' tooltips from count queries run through ObtieneDato, and does nothing while the form is hidden
' or no campaign or list is selected.
Imports System.Windows.Forms.DataGridView
Imports System.Data.SqlClient

Imports AsterNET
Imports AsterNET.Manager
Imports AsterNET.Manager.Action
Imports AsterNET.Manager.Response
Imports AsterNET.Manager.Event

Partial Public Class frmMenuEmpresa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Finds every row whose Telefono1, Telefono2 or Movil equals vTelefono in Clientes,
    ''' Potenciales, Contactos, Colaboradores, Empresas, Campanas and ListaTrabajo. The rows are
    ''' shown through CargarGrid, and any exception raised while the SQL is built is discarded
    ''' without a message.
    ''' </summary>
    Public Sub BuscaTelefono(ByVal vTelefono As String)
        Try
            Dim vsq As String
            Dim sqlCamposTelefonos As String
            Dim sqlFiltroTelefonos1 As String
            Dim sqlFiltroTelefonos2 As String


            ' Every branch of the UNION must return the same columns in the same order, so the
            ' entity branches share this list. The Campañas branch writes the same five columns
            ' out from the joined company and uses '-' for Email.
            sqlCamposTelefonos = " Telefono1 as [Teléfono 1],Telefono2 as [Teléfono 2], Movil as [Móvil], CIF as [CIF-NIF-NIE], Email "

            sqlFiltroTelefonos1 = " where Telefono =" & modFunciones.preTexto(vTelefono) &
                                  " order by Nombre "

            ' A record matches when the number appears in any one of the three phone fields, not
            ' only in the first.
            sqlFiltroTelefonos2 = " where "
            sqlFiltroTelefonos2 &= " Telefono1 = " & modFunciones.preTexto(vTelefono)
            sqlFiltroTelefonos2 &= " or Telefono2 = " & modFunciones.preTexto(vTelefono)
            sqlFiltroTelefonos2 &= " or Movil = " & modFunciones.preTexto(vTelefono)

            ' Same condition, used for the Campañas branch, which takes its phone fields from the
            ' Empresas row joined as t1.
            Dim sqlcli As String = " where "
            sqlcli = sqlcli & " Telefono1 = " & modFunciones.preTexto(vTelefono)
            sqlcli = sqlcli & " or Telefono2 = " & modFunciones.preTexto(vTelefono)
            sqlcli = sqlcli & " or Movil = " & modFunciones.preTexto(vTelefono)

            vsq = ""
            ' The literal Tipo column tells the source table apart. UNION drops duplicate rows,
            ' but because of this column the same person held in two tables stays as two rows.
            vsq = " SELECT ID,'Cliente'  as Tipo,Nombre," & sqlCamposTelefonos & " from Clientes "
            vsq = vsq & sqlFiltroTelefonos2
            vsq = vsq & " UNION "
            vsq = vsq & " SELECT ID,'Potenciales'  as Tipo,Nombre, " & sqlCamposTelefonos & " from Potenciales "
            vsq = vsq & sqlFiltroTelefonos2
            vsq = vsq & " UNION "
            vsq = vsq & " SELECT ID,'Contactos'  as Tipo,Nombre, " & sqlCamposTelefonos & " from Contactos "
            vsq = vsq & sqlFiltroTelefonos2
            vsq = vsq & " UNION "
            vsq = vsq & " SELECT ID,'Colaboradores'  as Tipo,Nombre, " & sqlCamposTelefonos & " from Colaboradores "
            vsq = vsq & sqlFiltroTelefonos2
            vsq = vsq & " UNION "
            vsq = vsq & " SELECT ID,'Empresas'  as Tipo,Nombre, " & sqlCamposTelefonos & " from Empresas as t1 "
            vsq = vsq & sqlFiltroTelefonos2
            vsq = vsq & " UNION "
            vsq = vsq & " SELECT Campanas.ID,'Campañas'  as Tipo,Descripcion as Nombre, t1.Telefono1 as [Teléfono 1],t1.Telefono2 as [Teléfono 2],t1.Movil as [Móvil], t1.CIF as [CIF-NIF-NIE],'-' as Email from Campanas left join Empresas as t1 On Campanas.Empresa=t1.codigo "
            vsq = vsq & sqlcli
            vsq = vsq & " UNION "
            vsq = vsq & " SELECT ID,'Lista'  as Tipo,nombre, " & sqlCamposTelefonos & " from ListaTrabajo "
            vsq = vsq & sqlFiltroTelefonos2
            ' This ORDER BY applies to the whole combined result, so all entity types are mixed
            ' and sorted together by name.
            vsq = vsq & " order by Nombre "

            ' A non-empty query makes CargarGrid skip the combo-based FindMulti search.
            CargarGrid(vsq)

        Catch
        End Try
    End Sub


    ''' <summary>
    ''' Rebuilds the grid from the given query, or from the search controls when it is empty. The button is disabled for the duration and
    ''' re-enabled in Finally.
    ''' </summary>
    Private Sub CargarGrid(ByVal vsq As String)
        ' Declared outside the Try so that Finally can dispose it on every exit path, including
        ' the early Return.
        Dim dt As System.Data.DataTable = Nothing
        Try

            btnBuscarN.Enabled = False

            Dim vtipobus As String
            Dim vfecha As String
            Dim vBusca As String
            Dim vResultado As String
            Dim vNivel As String
            Dim Res As String

            OcultarBotones()
            CursorEspera()

            Lista.Visible = False
            If Lista.RowCount > 0 Then
                Lista.DataSource = Nothing
                Lista.Refresh()
            End If


            vtipobus = "1"
            vNivel = ""
            vResultado = ""
            Res = ""


            vResultado = cboREsultados.Text
            If vResultado = "TODO" Then
                vResultado = ""
            End If

            ' Any entity text other than the four listed leaves vNivel empty.
            Select Case cboEntidad.Text
                Case "TODO"
                    vNivel = "A"
                Case "CLIENTES"
                    vNivel = "C"
                Case "POTENCIALES"
                    vNivel = "P"
                Case "CONTACTOS"
                    vNivel = "T"
            End Select

            vBusca = txtBuscar.Text

            Select Case cboNivel.Text
                Case "TODO", ""
                    If IsNumeric(txtBuscar.Text) Then
                    Else
                        vtipobus = "2"

                        vBusca = modFunciones.NormalizaTexto(vBusca)
                    End If
                Case "TELÉFONO"
                    vtipobus = "1"
                Case "ID"
                    vtipobus = "3"
                    ' An ID search with non-numeric text searches for "0" instead.
                    If Not IsNumeric(vBusca) Then
                        vBusca = "0"
                    End If
                Case "NEMÓNICO"
                    vtipobus = "4"
                Case "CIF/NIF"
                    vtipobus = "5"
                Case "NOMBRE"
                    vtipobus = "6"
                    vBusca = modFunciones.NormalizaTexto(vBusca)
                Case "COLABORADOR"
                    vtipobus = "7"
                    vBusca = modFunciones.NormalizaTexto(vBusca)

                Case "EMAIL"
                    vtipobus = "8"
                    vBusca = modFunciones.NormalizaTexto(vBusca)
                Case "Altas (hoy)"
                    vtipobus = "A0"
                    vBusca = modFunciones.NormalizaTexto(vBusca)
                Case "Altas (ayer)"
                    vtipobus = "A1"
                    vBusca = modFunciones.NormalizaTexto(vBusca)
                Case "Altas (anteayer)"
                    vtipobus = "A2"
                    vBusca = modFunciones.NormalizaTexto(vBusca)
                Case "Altas (día)"
                    vtipobus = "AD"
                    vBusca = modFunciones.NormalizaTexto(vBusca)
            End Select


            ToolTip.SetToolTip(txtBuscar, "")


            Lista.DataSource = Nothing
            Lista.Visible = False

            ' A commercial-profile user who may not see all contacts has the search restricted to
            ' their own user code. This applies only on the FindMulti path.
            Dim UsuForzado = ""
            If modFunciones.vvvTipoUsuario = modFunciones.vvvPerfilComercial And modFunciones.vvvFindAllContacts = False Then
                UsuForzado = modFunciones.vvvUsu
            End If
            If String.IsNullOrEmpty(vsq) Then
                dt = NorviNor.CRM.BC.BCContactos.FindMulti(vtipobus, vNivel, vBusca, vResultado, UsuForzado)
            Else
                dt = modFunciones.ObtenerDatos(vsq)
            End If

            If dt.Rows.Count > 0 Then

                ' Above 5000 rows the user may choose to refine the search. Choosing Yes returns
                ' with the grid still hidden, and Finally still disposes dt, re-enables the button
                ' and restores the cursor.
                If dt.Rows.Count > 5000 Then
                    If MsgBox("La presentación de los datos puede tardar" + vbNewLine + "Se recomienda afinar la búsqueda" + vbNewLine + "¿ Afinar búsqueda ? ", vbYesNo + vbQuestion, String.Format("ENCONTRADOS ({0}) REGISTROS", dt.Rows.Count)) = MsgBoxResult.Yes Then
                        txtBuscar.Focus()
                        Return
                    End If
                End If

                lblAyuda.Text = String.Format("({0}) registros encontrados", dt.Rows.Count)

                modFunciones.AvisoEspera(String.Format("Cargando ({0}) registros encontrados", dt.Rows.Count))

                Lista.DataSource = dt
                ' The "-O" and "-W" keys are the ones FormClosed saves to, so the user's column
                ' order and widths carry over between sessions.
                NorviNor.CRM.BC.Base.OrderColumnsGrid(Name & "-O", Lista)
                NorviNor.CRM.BC.Base.SetWidthColumnsGrid(Name & "-W", Lista)

                ToolTip.SetToolTip(txtBuscar, String.Format("Encontrados ({0}) registros", dt.Rows.Count))

                Lista.Columns("ID").Visible = False


                ' A missing ContactoTipo column makes the lookup return Nothing, so the column is
                ' hidden only when the result includes it.
                If Lista.Columns.Contains(Lista.Columns("ContactoTipo")) Then
                    Lista.Columns("ContactoTipo").Visible = False
                End If

                ' These formats assume that the query returned "Día Pago" and "Saldo" columns.
                If cboNivel.Text = "Clientes" Then
                    Lista.Columns("Día Pago").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    Lista.Columns("Día Pago").DefaultCellStyle.Format = "n0"
                    Lista.Columns("Saldo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    Lista.Columns("Saldo").DefaultCellStyle.Format = "c"
                End If

                Lista.Top = Panel1.Top
                Lista.Location = Panel1.Location
                Lista.Height = Panel1.Height
                Lista.Width = Panel1.Width
                ' At least one row exists here, but the result must contain a Nombre column. Both
                ' the phone query and the grid focus rely on that name.
                Lista.CurrentCell = Lista.Rows(0).Cells("Nombre")
                Lista.Visible = True
                Lista.BringToFront()

                ' Clears the loading notice shown before binding.
                modFunciones.AvisoEspera("")


            Else
                lblAyuda.Text = "No hay datos con el filtro actual"

                Lista.DataSource = Nothing
                Lista.Visible = False


            End If
            Me.Show()
            Me.BringToFront()

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            If Not IsNothing(dt) Then dt.Dispose()
            btnBuscarN.Enabled = True
            CursorDefecto()
        End Try
    End Sub

    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim SaveFileDialog As New SaveFileDialog
        SaveFileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        SaveFileDialog.Filter =
            "Archivos de texto (*.txt)|*.txt|" &
            "Todos los archivos (*.*)|*.*"
        ' Cancelling the dialog leaves without doing anything.
        If SaveFileDialog.ShowDialog(Me) <> DialogResult.OK Then Exit Sub

        Dim Archivo As String
        Archivo = SaveFileDialog.FileName


    End Sub

    ''' <summary>
    ''' Stops the timer first so that no further tick runs while the session state is saved and the
    ''' other forms close.
    ''' </summary>
    Private Sub CTMenuE_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Stop()

        NorviNor.CRM.BC.BCColaboradores.Colaboradores_UpdateState(modFunciones.vvvUsuCampana, modFunciones.vvvUsuLista, False, "Logout", modFunciones.vvvUsu, False, False)

        ' Stores the three combo choices per form name, keyed by product name.
        SaveSetting(Application.ProductName, Name, "cboNivel", cboNivel.Text)
        SaveSetting(Application.ProductName, Name, "cboEntidad", cboEntidad.Text)
        SaveSetting(Application.ProductName, Name, "cboResultados", cboREsultados.Text)

        ' Saves under the same keys that CargarGrid reads back after each search.
        NorviNor.CRM.BC.Base.SaveOrderColumnsGrid(Name & "-O", Lista)
        NorviNor.CRM.BC.Base.SaveWidthColumnsGrid(Name & "-W", Lista)

        ' Walks backwards because closing a form removes it from OpenForms, which would shift the
        ' later indices during a forward loop.
        For i As Integer = My.Application.OpenForms.Count - 1 To 0 Step -1

            If My.Application.OpenForms(i).Name <> Name Then _
                My.Application.OpenForms(i).Close()
        Next

    End Sub

#Region "CAMPAÑA PROGRESO"

    ''' <summary>
    ''' Runs a query that returns a single count and gives back the "n" column of its first row, or
    ''' 0 when there is no row. DataTable column lookup ignores case, so queries that alias the
    ''' count as "N" also work.
    ''' </summary>
    Private Function ObtieneDato(ByRef _sq As String) As Long

        Dim dtA As System.Data.DataTable
        dtA = modFunciones.ObtenerDatos(_sq)
        If dtA.Rows.Count > 0 Then
            ObtieneDato = modFunciones.NoNulosN(dtA.Rows(0)("n"))
        Else
            ObtieneDato = 0
        End If
        dtA.Dispose()

    End Function

    ''' <summary>
    ''' Recomputes the progress figures for the selected campaign. It issues several separate
    ''' queries and sets the bars, labels and tooltips from them.
    ''' </summary>
    Private Sub EstadoLista()

        If Not Me.Visible Then
            Exit Sub
        End If

        ' Either combo can be unbound or have no selection while the form is loading, so the
        ' method stops before building any SQL.
        If IsNothing(cboCampana) Then Exit Sub
        If IsNothing(cboCampana.SelectedValue) Then Exit Sub
        If IsNothing(cboLista) Then Exit Sub
        If IsNothing(cboLista.SelectedValue) Then Exit Sub


        CursorEspera()

        Dim SqlA As String
        Dim sqlB As String

        Dim LlamadasR As Long    ' Contactos con Resultado
        Dim LlamadasT As Long    ' Contactos Totales a tratar en el interface
        Dim LlamadasPendientes As Long    ' Llamadas con resultado en blanco pendientes de tratar

        Dim SqlW As String
        Dim TotalContactos As Long
        Dim Contactados As Long
        Dim DiasCampana As Long
        Dim Colaboradores As Long
        Dim LlamadasPR As Long
        Dim LlamadasL As Long
        Dim LlamadasLP As Long
        Dim mpendientes As Long

        Dim pendientes As Long
        Dim pendientesLD As Long
        Dim pendientesLP As Long
        Dim pendientesMC As Long
        Dim pendientesMP As Long

        Dim ProductividadC As Long
        Dim ProductividadP As Long

        Dim dtCampana As System.Data.DataTable

        SqlW = " WHERE isnull(robinson,0)<>1 and Campana=" & modFunciones.preTexto(cboCampana.SelectedValue.ToString)
        If lblLista.Tag = "." Then
            SqlW = SqlW & " and lista=" & modFunciones.preTexto(cboLista.SelectedValue)
        End If

        If lblTodaslasFechas.Tag <> "." Then
            SqlW = SqlW & " and Fecha between " & FecSqlDesde(Fecha.Value) & " and " & FecSqlHasta(Fecha.Value)
        End If

        ' LlamadasT counts every work-list row of the campaign, and Contactados counts only the
        ' rows flagged as contacted. Both ignore the date and list filters.
        SqlA = "select count(id) AS N from ListaTrabajo where campana='" & Replace(cboCampana.SelectedValue.ToString, "'", "''") & "'"
        LlamadasT = ObtieneDato(SqlA)

        SqlA = "select count(id) AS N from ListaTrabajo where campana='" & Replace(cboCampana.SelectedValue.ToString, "'", "''") & "' and isnull(Contactado,0)=1"
        Contactados = ObtieneDato(SqlA)

        ' Style 103 reduces each action's timestamp to its date text, so two actions at 09:00 and
        ' 17:00 on the same day count as one campaign day.
        SqlA = "select cOunt(distinct( CONVERT(varchar(10), dbo.Acciones.Fecha, 103) )) as n from acciones where campana=" & modFunciones.preTexto(cboCampana.SelectedValue.ToString)
        DiasCampana = ObtieneDato(SqlA)
        If DiasCampana > 0 Then
            ' The Tag holds the base caption, so the count is appended to it fresh each time
            ' instead of piling up on the old text.
            lblDiasC.Text = lblDiasC.Tag + " (" & DiasCampana.ToString & ")"
        Else
            lblDiasC.Text = ""
        End If

        pbCam.Minimum = 0
        pbCam.Maximum = 100
        ' The division is floating-point and is rounded into a Long. For example, 37 contacted of
        ' 120 gives 30.83, which becomes 31. The cap keeps the bar inside 0–100.
        If LlamadasT <> 0 And Contactados <> 0 Then
            LlamadasPR = (Contactados / LlamadasT) * 100
            If LlamadasPR <= pbCam.Maximum Then
                pbCam.Value = LlamadasPR
            Else
                pbCam.Value = pbCam.Maximum
            End If
            ToolTip.SetToolTip(pbCam, "Contactados de la campaña (" & Contactados.ToString & ") " & pbCam.Value.ToString & "%")
        Else
            pbCam.Value = 0
            ToolTip.SetToolTip(pbCam, "")
        End If

        Dim LP As Long
        ' Counts the active collaborators other than the current user and shows "(No)" when there
        ' are none.
        SqlA = "select count(id) as N from Colaboradores where isnull(Activo,0)=1  and codigo<>'" & Replace(vvvUsu, "'", "''") & "' "
        LP = ObtieneDato(SqlA)
        If LP > 0 Then
            lblPa.Text = lblPa.Tag + " (" & LP.ToString & ")"
        Else
            lblPa.Text = lblPa.Tag + " (No)"
        End If

        SqlA = "select count(distinct(Operador)) as N from acciones " & SqlW & " and isnull(Resultado,'')<>'' and operador<>'*' "

        ' Counts the actions on the chosen date that have an empty result, excluding Email and SMS
        ' action types. COUNT(tu.id) skips rows whose operator matches no collaborator, because
        ' the left join leaves tu.id null for them.
        SqlA = "select  count(tu.id) as [N] "
        SqlA = SqlA & " From (((Acciones as t0 left join ListasT as tl ON t0.Lista=tl.Codigo)"
        SqlA = SqlA & " left join Campanas as t1 on t0.Campana=t1.codigo)"
        SqlA = SqlA & " left join AccionesTipo as ta on t0.Accion=ta.codigo)"
        SqlA = SqlA & " left join colaboradores as tu on t0.operador=tu.codigo"

        ' This count always uses the selected date, even when "all dates" is active.
        SqlA = SqlA & " WHERE T0.Fecha between " & FecSqlDesde(Fecha.Value) & " and " & FecSqlHasta(Fecha.Value)
        SqlA = SqlA & " and isnull(t0.resultado,'')='' "
        ' Email=0 and sms=0 ... porque en estos casos, se entiende que no es una llamada la que se queda sin resultado
        SqlA = SqlA & " and isnull(ta.Email,0)=0 "
        SqlA = SqlA & " and isnull(ta.SMS,0)=0 "

        LlamadasPendientes = ObtieneDato(SqlA)
        If LlamadasPendientes > 0 Then
            lblPF.Text = lblPF.Tag + " (" & LlamadasPendientes.ToString & ")"
        Else
            lblPF.Text = lblPF.Tag + " (No)"
        End If

        ' NULLIF turns a zero posiciones into NULL, so llp becomes NULL instead of raising a
        ' division-by-zero error.
        SqlA = "select lld,lld/nullif(posiciones,0) as llp, md,posiciones from campanas where codigo='" & Replace(cboCampana.SelectedValue.ToString, "'", "''") & "'"
        dtCampana = modFunciones.ObtenerDatos(SqlA)

        If dtCampana.Rows.Count > 0 Then
            TotalContactos = modFunciones.NoNulosN(dtCampana.Rows(0)("posiciones"))
            LlamadasL = modFunciones.NoNulosN(dtCampana.Rows(0)("lld"))
            LlamadasLP = modFunciones.NoNulosN(dtCampana.Rows(0)("llp"))
            Colaboradores = modFunciones.NoNulosN(dtCampana.Rows(0)("md"))
            ' The ratio is rounded into a Long, so md 3 over posiciones 4 gives 0.75, which
            ' becomes 1. When the campaign row is missing, all these values stay 0.
            If TotalContactos <> 0 Then mpendientes = Colaboradores / TotalContactos
        End If

        ' With all dates selected, the per-day figures are scaled by the campaign's days. For
        ' example, lld 40 over 5 days shows 200.
        If lblTodaslasFechas.Tag = "." Then  'Todas las fechas
            LlamadasL = LlamadasL * DiasCampana
            LlamadasLP = LlamadasLP * DiasCampana
        End If

        lblOLLD.Text = "(" & LlamadasL.ToString & ")"
        lblOLLP.Text = "(" & LlamadasLP.ToString & ")"

        pbMiC.Minimum = 0
        ' The bar's maximum is campaign days times md. When either value is 0, the maximum is 0
        ' and no productivity is computed.
        pbMiC.Maximum = DiasCampana * Colaboradores
        pbMiP.Minimum = 0
        pbMiP.Maximum = DiasCampana * mpendientes

        ' Total Duracion of all the campaign's actions, regardless of date or list.
        SqlA = "select sum(Duracion) as N from acciones where campana='" & Replace(cboCampana.SelectedValue.ToString, "'", "''") & "'"
        pendientesMC = ObtieneDato(SqlA)

        ' For example, 30 against a maximum of 40 gives 75%. Without both values the figure stays
        ' at 0.
        If pendientesMC <> 0 And pbMiC.Maximum <> 0 Then
            ProductividadC = (pendientesMC / pbMiC.Maximum) * 100
        End If

        ' The bar is capped at its maximum, but the tooltip still reports the real total and
        ' percentage, which may be above 100%.
        If pendientesMC > 0 Then
            If pendientesMC <= pbMiC.Maximum Then
                pbMiC.Value = pendientesMC
            Else
                pbMiC.Value = pbMiC.Maximum
            End If
            ToolTip.SetToolTip(pbMiC, "Productividad [" & ProductividadC.ToString & "%] Minutos en acciones " & pendientesMC.ToString & " de " & pbMiC.Maximum.ToString)
        Else
            pbMiC.Value = 0
            ToolTip.SetToolTip(pbMiC, "")
        End If

        MuestraDatosCampana()

        CursorDefecto()

    End Sub

#End Region


End Class

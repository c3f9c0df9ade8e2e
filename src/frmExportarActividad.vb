Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Globalization
Imports System.IO
Imports System.Threading
Imports Microsoft.Office.Interop
Imports NorviNor.CRM.BC

''' <summary>
''' Form whose export buttons write filtered database data into one .xlsx file whose path joins
''' lblRuta.Text and txtFichero.Text. Most exports open an ACE OLE DB connection to the workbook and
''' run a SELECT ... INTO [sheet] whose source is the SQL Server database named in an IN
''' ''[ODBC;...] clause, so each statement creates and fills one sheet. The tabulated questionnaire
''' export instead reads rows into a DataTable and writes them through Excel automation. Every
''' export reads the same filter state: the campaign, list, operator, action, result, situation and
''' expediente combos and the Desde/Hasta text boxes.
''' </summary>
Public Class frmExportarActividad

    ''' <summary>
    ''' Load puts the product version in the title. When vvvModoDemo is set, it shows lblDemo and
    ''' disables both export buttons.
    ''' </summary>
    Private Sub frmExportarActividad_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "Exportación Actividad [" & Application.ProductVersion & "]"
        ' Demo mode disables only the two export buttons, so the filters below still load and can
        ' be browsed.
        If vvvModoDemo Then
            lblDemo.Visible = True
            btnExportar.Enabled = False
            btnExportarNC.Enabled = False
        Else
            lblDemo.Visible = False
            btnExportar.Enabled = True
            btnExportarNC.Enabled = True
        End If
        ' Campaigns must load first, because lists, operators, actions and results all read
        ' cboCampana.SelectedValue when they bind.
        CargarCampanas()
        CargarListas()
        CargarOperadores()
        CargarAcciones()
        CargarResultados()
        CargarSituaciones()
        ' CargarSituacionesPL rebinds the same cboSituaciones that CargarSituaciones just filled.
        ' After load, the combo therefore holds only situations whose grupo is '1', until an
        ' expediente is picked and rebinds it again.
        CargarSituacionesPL()
        CargarExpedientes()
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs every checked export in this fixed order, each one in turn against the same file path.
    ''' Each export after the first finds the file the previous one wrote, and SobreescribirFichero
    ''' asks whether to replace it. Answering Yes deletes it, so only the latest export's sheets
    ''' remain; answering No skips only that export.
    ''' </summary>
    Private Sub btnExportar_Click(sender As Object, e As EventArgs) Handles btnExportar.Click
        If chkClientes.Checked Then ExportarContactos("Clientes")
        If chkPotenciales.Checked Then ExportarContactos("Potenciales")
        If chkContactos.Checked Then ExportarContactos("Contactos")
        If chkListaT.Checked Then ExportaListaT()
        If chkAcciones.Checked Then ExportaAcciones()
        If chkResultados.Checked Then ExportaResultados()
        If chkPedidos.Checked Then ExportaPedidos()
        If chkSituaciones.Checked Then ExportaCuestionariosC()
        If chkVencimientos.Checked Then ExportaCuestionariosVencimientos()
        If chkCuestionarios.Checked Then ExportaCuestionariosTabulados()
    End Sub

    ''' <summary>
    ''' Copies a whole server table into a sheet of the same name. With sTabla = "Clientes" the
    ''' statement is SELECT * INTO [Clientes] FROM [Clientes] IN ''[ODBC;...], so no filter applies.
    ''' </summary>
    Private Sub ExportarContactos(sTabla As String)
        ' The folder label and file name are joined with nothing between them, so lblRuta.Text has
        ' to end with a path separator for the file to land inside that folder.
        Dim sRuta = lblRuta.Text & txtFichero.Text & ".xlsx"
        'Borrarlo si ya existe y la respuesta es afirmativa
        If Not SobreescribirFichero(sRuta) Then Return
        ' The trailing semicolon separates Data Source from Extended Properties in the connection
        ' string below. HDR=Yes makes the first sheet row hold the column names.
        sRuta = sRuta & ";"
        'Conexión con el fichero excel
        Using cn As New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & sRuta & "Extended Properties='Excel 12.0 Xml;HDR=Yes'")
            ' ACE runs this statement against the workbook. The IN clause reads from SQL Server
            ' over ODBC with the vvvServidor, vvvBD, vvvBDUsuario and vvvBDPwd values, and INTO
            ' creates the target sheet.
            Dim sSelect As String = "SELECT * INTO [" & sTabla & "] FROM [" & sTabla & "] IN ''[ODBC;Driver={SQL Server};Server=" & vvvServidor & ";Database=" & vvvBD & ";UID=" & vvvBDUsuario & ";PWD=" & vvvBDPwd & "]"
            sSelect = sSelect & " "
            Dim cmd As New OleDbCommand(sSelect, cn)
            Try
                CursorEspera()
                cn.Open()
                ' For a SELECT INTO, ExecuteNonQuery returns the number of rows copied, which is
                ' the count the message reports.
                Dim nfilas As Integer = cmd.ExecuteNonQuery
                CursorNormal()
                MessageBox.Show("Nº de registros de (" & sTabla & ")  Exportados : " & CStr(nfilas) & vbCrLf & vbCrLf & " En " & lblRuta.Text & txtFichero.Text)
            Catch ex As Exception
                CursorNormal()
                MessageBox.Show(Err.Description)
                MessageBox.Show(ex.Message)
            End Try
            ' Runs after success and failure alike, so btnAbrir reflects whether a file now exists
            ' at the path.
            ComprobarFichero()
        End Using
    End Sub

    ''' <summary>
    ''' Shows the wait cursor and locks btnExportar while a statement runs. Refresh repaints the
    ''' button at once, because the export runs synchronously on the UI thread and nothing else
    ''' repaints until it returns.
    ''' </summary>
    Private Sub CursorEspera()
        Cursor.Current = Cursors.WaitCursor
        btnExportar.Enabled = False
        btnExportar.Text = "Exportando..."
        btnExportar.Refresh()
    End Sub

    ''' <summary>
    ''' Restores the default cursor, re-enables btnExportar and resets its caption. Each export
    ''' calls it after its work, whether or not the statement threw.
    ''' </summary>
    Private Sub CursorNormal()
        Cursor.Current = Cursors.Default
        btnExportar.Enabled = True
        btnExportar.Text = "Exportar"
        btnExportar.Refresh()
    End Sub

    ''' <summary>
    ''' Exports the selected work list into three sheets, one per contact kind. Campaign and list
    ''' are required; operator, date range, action and result narrow the rows further.
    ''' </summary>
    Private Sub ExportaListaT()
        ' An unselected combo has a Nothing value, and VB's = treats Nothing as equal to an empty
        ' string. The check therefore also stops the export when nothing is picked.
        If cboCampana.SelectedValue = "" Then
            MsgBox("Es necesario seleccionar una campaña", MsgBoxStyle.OkOnly, "ERROR DE VALIDACIÓN")
            Exit Sub
        End If
        If cboLista.SelectedValue = "" Then
            MsgBox("Es necesario seleccionar una lista", MsgBoxStyle.OkOnly, "ERROR DE VALIDACIÓN")
            Exit Sub
        End If

        Dim sRuta = lblRuta.Text & txtFichero.Text & ".xlsx"
        'Borrarlo si ya existe y la respuesta es afirmativa
        If Not SobreescribirFichero(sRuta) Then Return
        sRuta = sRuta & ";"
        'Conexión con el fichero excel

        Dim sTabla As String = ""
        ' Running total of the rows copied by the three SELECT INTO statements below.
        Dim iTotal As Integer
        Using cn As New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & sRuta & "Extended Properties='Excel 12.0 Xml;HDR=Yes'")
            ' Sacar clientes
            Dim sSelect As String = "SELECT "
            ' Work-list columns come first, some renamed for the sheet header (Fecha becomes
            ' [Fecha Ultima Acción]), followed by the contact columns. The Clientes prefix is
            ' later rewritten to run the same column list against CONTACTOS and POTENCIALES, so
            ' every contact column named here must exist in those tables too.
            sSelect = sSelect & "ListaTrabajo.ID AS [IDLista]"
            sSelect = sSelect & ",ListaTrabajo.[Campana]"
            sSelect = sSelect & ",ListaTrabajo.[Lista]"
            sSelect = sSelect & ",ListaTrabajo.[Operador]"
            sSelect = sSelect & ",ListaTrabajo.[Fecha] as [Fecha Ultima Acción]"
            sSelect = sSelect & ",ListaTrabajo.[TA] as [C Acción]"
            sSelect = sSelect & ",AccionesTipo.Descripcion as [Última Acción]"
            sSelect = sSelect & ",ListaTrabajo.[Resultado] as [C Resultado]"
            sSelect = sSelect & ",Resultados.Descripcion as [Último Resultado]"
            sSelect = sSelect & ",ListaTrabajo.[ProximaA] as [Próxima Acción]"
            sSelect = sSelect & ",ListaTrabajo.[Proxima] as [F Próxima Acción]"
            sSelect = sSelect & ",ListaTrabajo.[ContactoID]"
            sSelect = sSelect & ",ListaTrabajo.[ContactoTipo]"
            sSelect = sSelect & ",ListaTrabajo.[Articulo] as [Motivo]"
            sSelect = sSelect & ",ListaTrabajo.[Contactado]"
            sSelect = sSelect & ",ListaTrabajo.[NoInteresa]"
            sSelect = sSelect & ",ListaTrabajo.[SinRespuesta]"
            sSelect = sSelect & ",ListaTrabajo.[Robinson] as [Robinson Lista]"
            sSelect = sSelect & ",ListaTrabajo.[Agenda]"
            sSelect = sSelect & ",ListaTrabajo.[Venta]"
            sSelect = sSelect & ",ListaTrabajo.[Led]"
            sSelect = sSelect & ",ListaTrabajo.[ErrorFax]"
            sSelect = sSelect & ",ListaTrabajo.[ErrorNumero]"
            sSelect = sSelect & ",ListaTrabajo.[Cerrado]"
            sSelect = sSelect & ",ListaTrabajo.[Intentos]"
            sSelect = sSelect & ",ListaTrabajo.[Duracion]"
            sSelect = sSelect & ",ListaTrabajo.[Nota]"
            sSelect = sSelect & ",ListaTrabajo.[PedidoSr]"
            sSelect = sSelect & ",ListaTrabajo.[PedidoNr]"
            sSelect = sSelect & ",ListaTrabajo.[Asignado]"
            sSelect = sSelect & ",Clientes.[id] AS IDContacto"
            sSelect = sSelect & ",Clientes.[Tipo]"
            sSelect = sSelect & ",Clientes.[TipoID]"
            sSelect = sSelect & ",Clientes.[CIF]"
            sSelect = sSelect & ",Clientes.[Nombre]"
            sSelect = sSelect & ",Clientes.[Alias]"
            sSelect = sSelect & ",Clientes.[Telefono1]"
            sSelect = sSelect & ",Clientes.[Telefono2]"
            sSelect = sSelect & ",Clientes.[Movil]"
            sSelect = sSelect & ",Clientes.[Fax]"
            sSelect = sSelect & ",Clientes.[TipoVia]"
            sSelect = sSelect & ",Clientes.[Direccion]"
            sSelect = sSelect & ",Clientes.[DireccionL1]"
            sSelect = sSelect & ",Clientes.[Poblacion]"
            sSelect = sSelect & ",Clientes.[CP]"
            sSelect = sSelect & ",Clientes.[Provincia]"
            sSelect = sSelect & ",Clientes.[Actividad]"
            sSelect = sSelect & ",Clientes.[Origen]"
            sSelect = sSelect & ",Clientes.[TipoClte]"
            sSelect = sSelect & ",Clientes.[Zona]"
            sSelect = sSelect & ",Clientes.[Email]"
            sSelect = sSelect & ",Clientes.[Web]"
            sSelect = sSelect & ",Clientes.[Nota] as [Nota Lista]"
            sSelect = sSelect & ",Clientes.[Alta]"
            sSelect = sSelect & ",Clientes.[ENIF]"
            sSelect = sSelect & ",Clientes.[Colaborador]"
            sSelect = sSelect & ",Clientes.[Contacto] as [Contacto Principal]"
            sSelect = sSelect & ",Clientes.[ContactoCargo] as [C Cargo]"
            sSelect = sSelect & ",Cargos.Descripcion as [Cargo]"
            sSelect = sSelect & ",Clientes.[ContactoTel1]"
            sSelect = sSelect & ",Clientes.[ContactoTel2]"
            sSelect = sSelect & ",Clientes.[ContactoMovil]"
            sSelect = sSelect & ",Clientes.[ContactoExt]"
            sSelect = sSelect & ",Clientes.[ContactoEmail]"
            sSelect = sSelect & ",Clientes.[CarneC]"
            sSelect = sSelect & ",Clientes.[CarneM]"
            sSelect = sSelect & ",Clientes.[FechaC]"
            sSelect = sSelect & ",Clientes.[FechaM]"
            sSelect = sSelect & ",Clientes.[Sexo]"
            sSelect = sSelect & ",Clientes.[ECivil]"
            sSelect = sSelect & ",Clientes.[Pais]"
            sSelect = sSelect & ",Clientes.[EdadA]"
            sSelect = sSelect & ",Clientes.[Codigo]"
            sSelect = sSelect & ",Clientes.[Descripcion]"
            sSelect = sSelect & ",Clientes.[Orden]"
            sSelect = sSelect & ",Clientes.[Oficina]"
            sSelect = sSelect & ",Clientes.[Tarjeta]"
            sSelect = sSelect & ",Clientes.[Validez]"
            sSelect = sSelect & ",Clientes.[FP]"
            sSelect = sSelect & ",Clientes.[Saldo]"
            sSelect = sSelect & ",Clientes.[DatosAno]"
            sSelect = sSelect & ",Clientes.[Facturacion]"
            sSelect = sSelect & ",Clientes.[Empleados]"
            sSelect = sSelect & ",Clientes.[Capital]"
            sSelect = sSelect & ",Clientes.[Ebitda]"
            sSelect = sSelect & ",Clientes.[Resultado]"
            sSelect = sSelect & ",Clientes.[PatrimonioNeto]"
            sSelect = sSelect & ",Clientes.[VA]"
            sSelect = sSelect & ",Clientes.[SPS]"
            sSelect = sSelect & ",Clientes.[CNAE]"
            sSelect = sSelect & ",Clientes.[IBAN1]"
            sSelect = sSelect & ",Clientes.[IBAN2]"
            sSelect = sSelect & ",Clientes.[IBAN3]"
            sSelect = sSelect & ",Clientes.[IBAN4]"
            sSelect = sSelect & ",Clientes.[IBAN5]"
            sSelect = sSelect & ",Clientes.[IBAN6]"
            sSelect = sSelect & ",Clientes.[Nacimiento]"
            sSelect = sSelect & ",Clientes.[Edad]"
            sSelect = sSelect & ",Clientes.[Robinson]"
            sSelect = sSelect & ",Clientes.[Facebook]"
            sSelect = sSelect & ",Clientes.[Twitter]"
            sSelect = sSelect & ",Clientes.[Skype]"
            sSelect = sSelect & ",Clientes.[Talk]"
            sSelect = sSelect & ",Clientes.[LOPD]"
            sSelect = sSelect & ",Clientes.[Correspondencia]"
            sSelect = sSelect & ",Clientes.[SMS]"
            sSelect = sSelect & ",Clientes.[Emails]"
            sSelect = sSelect & ",Clientes.[Desde]"
            sSelect = sSelect & ",Clientes.[Hasta]"
            sSelect = sSelect & ",Clientes.[AceptaFax]"
            sSelect = sSelect & ",Clientes.[Tratamiento]"
            sSelect = sSelect & ",Clientes.[NombrePropio]"
            sSelect = sSelect & ",Clientes.[FecUFra]"
            sSelect = sSelect & ",Clientes.[Adeudo]"
            sSelect = sSelect & ",Clientes.[FecMandato]"
            sSelect = sSelect & ",Clientes.[Deudor]"
            sSelect = sSelect & ",Clientes.[FMandato]"
            sSelect = sSelect & ",Clientes.[DiaP]"
            sSelect = sSelect & ",Clientes.[UltimaA]"
            sSelect = sSelect & ",Clientes.[UltimoR]"
            sSelect = sSelect & ",Clientes.[UltimaC]"
            sSelect = sSelect & ",Clientes.[UltimaL]"
            sSelect = sSelect & ",Clientes.[UltimaF]"
            sSelect = sSelect & ",Clientes.[UltimaN]"
            sSelect = sSelect & ",Clientes.[Bloqueo]"
            sSelect = sSelect & ",Clientes.[BloqueoM]"
            sSelect = sSelect & ",Clientes.[BloqueoF]"
            sSelect = sSelect & ",Clientes.[Latitud]"
            sSelect = sSelect & ",Clientes.[Longitud]"
            sSelect = sSelect & ",Clientes.[UltimaFR]"
            sSelect = sSelect & ",Clientes.[Desde2]"
            sSelect = sSelect & ",Clientes.[Hasta2]"
            sSelect = sSelect & ",Clientes.[BloqueoU]"
            sSelect = sSelect & ",Clientes.[IDRelacion]"
            sSelect = sSelect & ",Clientes.[TipoRelacion]"
            sSelect = sSelect & ",Clientes.[TipoRE]"
            sSelect = sSelect & ",Clientes.[pDto1]"
            sSelect = sSelect & ",Clientes.[pDto2]"
            sSelect = sSelect & ",Clientes.[Portes]"
            sSelect = sSelect & ",Clientes.[ccc]"
            sSelect = sSelect & ",Clientes.[Categoria]"
            sSelect = sSelect & ",Clientes.[Prioridad]"
            sSelect = sSelect & ",Clientes.[CampoLibre]"
            sSelect = sSelect & ",Clientes.[Periodicidad]"
            sSelect = sSelect & ",Clientes.[ContactoDia]"
            sSelect = sSelect & ",Clientes.[ContactoOrden]"
            sSelect = sSelect & ",Clientes.[EnvioDia]"
            sSelect = sSelect & ",Clientes.[UltimoO]"
            sSelect = sSelect & ",Clientes.[ruta]"
            sSelect = sSelect & ",Clientes.[fecvacdesde]"
            sSelect = sSelect & ",Clientes.[fecvachasta]"

            ' The sheet name carries the list code: list L7 gives Lista_Trabajo_L7_CLIENTES.
            ' Writing CLIENTES in capitals lets the later Replace calls turn it into _CONTACTOS
            ' and then _POTENCIALES.
            sSelect = sSelect & "INTO [Lista_Trabajo_" & cboLista.SelectedValue.ToString & "_CLIENTES] "

            ' Access SQL needs each extra join wrapped in parentheses, hence the nesting. The IN
            ' clause after the last join points this FROM at the SQL Server database.
            sSelect = sSelect & " FROM ((([ListaTrabajo] "
            sSelect = sSelect & " left join Resultados on ListaTrabajo.Resultado=Resultados.Codigo) "
            sSelect = sSelect & " left join AccionesTipo on ListaTrabajo.Ta=AccionesTipo.Codigo)"
            sSelect = sSelect & " left JOIN CLIENTES ON LISTATRABAJO.CONTACTOID=CLIENTES.ID )"
            sSelect = sSelect & " left join Cargos on Clientes.ContactoCargo=Cargos.Codigo IN ''[ODBC;Driver={SQL Server};Server=" & vvvServidor & ";Database=" & vvvBD & ";UID=" & vvvBDUsuario & ";PWD=" & vvvBDPwd & "]"

            ' ContactoTipo 'C' limits this first pass to client rows. The later passes swap the
            ' literal for 'T' and then 'P'.
            sSelect = sSelect & " WHERE listatrabajo.ContactoTipo='C' "
            If cboCampana.SelectedValue <> "" Then sSelect = sSelect & " and ListaTrabajo.Campana='" & cboCampana.SelectedValue & "' "
            If cboLista.SelectedValue <> "" Then sSelect = sSelect & " and ListaTrabajo.Lista='" & cboLista.SelectedValue & "' "
            If cboOperador.SelectedValue <> "" Then sSelect = sSelect & " and ListaTrabajo.Operador='" & cboOperador.SelectedValue & "' "

            ' Both Desde and Hasta valid gives a BETWEEN; only one valid gives an open bound on
            ' that side; neither gives no date filter. The other exports repeat this pattern.
            If IsDate(Desde.Text) And IsDate(Hasta.Text) Then
                sSelect = sSelect & " and ListaTrabajo.Fecha between " & FecSqlDesdeExport(Desde.Text) & " and " & FecSqlHastaExport(Hasta.Text)
            ElseIf IsDate(Desde.Text) Then
                sSelect = sSelect & " and ListaTrabajo.Fecha >= " & FecSqlDesdeExport(Desde.Text)
            ElseIf IsDate(Hasta.Text) Then
                sSelect = sSelect & " and ListaTrabajo.Fecha <= " & FecSqlHastaExport(Hasta.Text)
            End If

            If cboAcciones.SelectedValue <> "" Then sSelect = sSelect & " and ListaTrabajo.TA='" & cboAcciones.SelectedValue & "'"
            If cboResultados.SelectedValue <> "" Then sSelect = sSelect & " and ListaTrabajo.Resultado='" & cboResultados.SelectedValue & "'"

            Dim cmd As New OleDbCommand(sSelect, cn)
            Try
                CursorEspera()
                cn.Open()
                iTotal = iTotal + cmd.ExecuteNonQuery
                ' String.Replace is case-sensitive, so mixed-case Clientes is first raised to
                ' CLIENTES. Every CLIENTES, including the join condition and the sheet name, then
                ' becomes CONTACTOS, and ContactoTipo switches to 'T'. The second statement thus
                ' reads the same list from the contacts table into Lista_Trabajo_<list>_CONTACTOS.
                sSelect = sSelect.Replace("Clientes", "CLIENTES")
                sSelect = sSelect.Replace("CLIENTES", "CONTACTOS")
                sSelect = sSelect.Replace(".ContactoTipo='C'", ".ContactoTipo='T'")
                Dim cmd2 As New OleDbCommand(sSelect, cn)
                iTotal = iTotal + cmd2.ExecuteNonQuery
                ' The third pass turns CONTACTOS into POTENCIALES and 'T' into 'P'. If any pass
                ' throws, the Catch skips the remaining passes and the total message, while sheets
                ' from earlier passes stay in the workbook.
                sSelect = sSelect.Replace("CONTACTOS", "POTENCIALES")
                sSelect = sSelect.Replace(".ContactoTipo='T'", ".ContactoTipo='P'")
                Dim cmd3 As New OleDbCommand(sSelect, cn)
                iTotal = iTotal + cmd3.ExecuteNonQuery

                MessageBox.Show("Nº de registros de Lista de Trabajo Exportados : " & CStr(iTotal) & vbCrLf & vbCrLf & " En " & lblRuta.Text & txtFichero.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
            ComprobarFichero()
            CursorNormal()
        End Using
    End Sub

    ''' <summary>
    ''' Exports rows of sqAcciones into one sheet named from the result combo's display text. The
    ''' rows are filtered by the shared campaign/list/operator clause, the date range, and the
    ''' chosen action and result.
    ''' </summary>
    Private Sub ExportaResultados()
        Dim sRuta = lblRuta.Text & txtFichero.Text & ".xlsx"
        'Borrarlo si ya existe y la respuesta es afirmativa
        If Not SobreescribirFichero(sRuta) Then Return
        sRuta = sRuta & ";"
        'Conexión con el fichero excel
        Using cn As New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & sRuta & "Extended Properties='Excel 12.0 Xml;HDR=Yes'")
            Dim sSelect As String = "SELECT * INTO [Resultados_" & cboResultados.Text & "] FROM sqAcciones IN ''[ODBC;Driver={SQL Server};Server=" & vvvServidor & ";Database=" & vvvBD & ";UID=" & vvvBDUsuario & ";PWD=" & vvvBDPwd & "]"
            sSelect = sSelect & " WHERE 1=1 "
            ' miWhere("A") yields bare column names (Campaña, Lista, Operador), matching how this
            ' source is filtered here without table prefixes.
            sSelect = sSelect & miWhere("A")
            If IsDate(Desde.Text) And IsDate(Hasta.Text) Then
                sSelect = sSelect & " and Fecha between " & FecSqlDesdeExport(Desde.Text) & " and " & FecSqlHastaExport(Hasta.Text)
            ElseIf IsDate(Desde.Text) Then
                sSelect = sSelect & " and Fecha >= " & FecSqlDesdeExport(Desde.Text)
            ElseIf IsDate(Hasta.Text) Then
                sSelect = sSelect & " and Fecha <= " & FecSqlHastaExport(Hasta.Text)
            End If
            If cboAcciones.SelectedValue <> "" Then sSelect = sSelect & " and Acción='" & cboAcciones.SelectedValue & "'"
            If cboResultados.SelectedValue <> "" Then sSelect = sSelect & " and Resultado='" & cboResultados.SelectedValue & "'"
            ' Format(FECHA,'yyyymmdd') turns each date into year, month and day digits run
            ' together. As text this sorts in date order and ignores the time within a day.
            sSelect = sSelect & " ORDER BY FORMAT(FECHA,'yyyymmdd') "
            Dim cmd As New OleDbCommand(sSelect, cn)
            Try
                CursorEspera()
                cn.Open()
                Dim nfilas As Integer = cmd.ExecuteNonQuery
                ' Runs only when the statement succeeded; failures go to the Catch and show the
                ' exception text instead.
                MessageBox.Show("Nº de registros de Resultados Exportados : " & CStr(nfilas) & vbCrLf & vbCrLf & " En " & lblRuta.Text & txtFichero.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
            ComprobarFichero()
            CursorNormal()
        End Using
    End Sub

    ''' <summary>
    ''' Exports order lines from RESERVAS, with client, article, sale, payment-type and wholesaler
    ''' details, into a sheet named Pedidos. Only rows with a nonzero order number and a nonempty
    ''' series are included.
    ''' </summary>
    Private Sub ExportaPedidos()
        Dim sRuta = lblRuta.Text & txtFichero.Text & ".xlsx"
        'Borrarlo si ya existe y la respuesta es afirmativa
        If Not SobreescribirFichero(sRuta) Then Return
        sRuta = sRuta & ";"
        'Conexión con el fichero excel
        Using cn As New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & sRuta & "Extended Properties='Excel 12.0 Xml;HDR=Yes'")
            Dim iniSelect, finSelect As String
            ' iniSelect holds the output columns with their Spanish headers, and finSelect holds
            ' the joins, so the INTO clause can sit between them.
            iniSelect = "select T0.fecha AS [FECHA],t1.codigo as [CLIENTE],"
            iniSelect = iniSelect & "T1.NOMBRE AS [NOMBRE],"
            iniSelect = iniSelect & "T0.ARTICULO AS [ARTÍCULO],"
            iniSelect = iniSelect & "T2.DESCRIPCION AS [DESCRIPCIÓN],"
            iniSelect = iniSelect & "T0.CANTIDADV AS [CANTIDAD],"
            iniSelect = iniSelect & "T0.CANTIDADB AS [BONIFICACIÓN],"
            iniSelect = iniSelect & "T0.VENTA AS [PVL],"
            iniSelect = iniSelect & "T0.PDTO AS [%DTO],"
            iniSelect = iniSelect & "T0.BASE AS [TOTAL],"
            iniSelect = iniSelect & "T0.PEDIDOSR AS [SERIE PEDIDO],"
            iniSelect = iniSelect & "T0.PEDIDONR AS [Nº PEDIDO],"
            iniSelect = iniSelect & "T0.COLABORADOR AS [COMERCIAL],"
            iniSelect = iniSelect & "T0.CAMPANA AS [CAMPAÑA],"
            iniSelect = iniSelect & "T1.PROVINCIA AS [PROVINCIA],"
            iniSelect = iniSelect & "T3.DESCRIPCION AS [TIPO PEDIDO],"
            iniSelect = iniSelect & "T4.NOMBRE AS [MAYORISTA],"
            iniSelect = iniSelect & "TV.CodMay AS [CODIGO MAYORISTA],"
            iniSelect = iniSelect & "T1.Campolibre AS [CAMPO LIBRE] "

            Dim sSelect As String = iniSelect & " INTO [Pedidos] "

            finSelect = " FROM ((((RESERVAS T0"
            finSelect = finSelect & " LEFT JOIN CLIENTES T1 ON T0.CONTACTOID=T1.ID) "
            finSelect = finSelect & " LEFT JOIN ARTICULOS T2 ON T0.ARTICULO=T2.CODIGO) "
            ' A reservation line is matched to its sale by date, order number, series and tax type
            ' together. Payment type and wholesaler come through that sale, so lines with no
            ' matching sale get empty values in those columns.
            finSelect = finSelect & " LEFT JOIN VENTAS tv on t0.fecha=tv.PedidoFe and t0.pedidonr=tv.pedidonr and t0.pedidosr=tv.pedidosr and t0.tiva=tv.tipoiva)"
            finSelect = finSelect & " left join TiposFP t3 on tv.fp=t3.codigo)"
            finSelect = finSelect & " Left join Colaboradores t4 on tv.mayorista=t4.codigo "

            sSelect = sSelect & " " & finSelect

            Dim FDesde As Date
            If IsDate(Desde.Text) Then FDesde = DateValue(Desde.Text)
            Dim FHasta As Date
            If IsDate(Hasta.Text) Then FHasta = DateValue(Hasta.Text)

            sSelect = sSelect & "IN ''[ODBC;Driver={SQL Server};Server=" & vvvServidor & ";Database=" & vvvBD & ";UID=" & vvvBDUsuario & ";PWD=" & vvvBDPwd & "]"
            sSelect = sSelect & " WHERE t0.PedidoNr<>0 and t0.PedidoSr<>'' "
            ' miWhere("C") prefixes fields with t0, and it filters the operator combo against
            ' t0.Colaborador rather than an operator column.
            sSelect = sSelect & miWhere("C")
            If IsDate(Desde.Text) And IsDate(Hasta.Text) Then
                sSelect = sSelect & " and Fecha between " & FecSqlDesdeExport(Desde.Text) & " and " & FecSqlHastaExport(Hasta.Text)
            ElseIf IsDate(Desde.Text) Then
                sSelect = sSelect & " and Fecha >= " & FecSqlDesdeExport(Desde.Text)
            ElseIf IsDate(Hasta.Text) Then
                sSelect = sSelect & " and Fecha <= " & FecSqlHastaExport(Hasta.Text)
            End If
            ' Sorted by day, then series, then order number, so the lines of each order stay
            ' together.
            sSelect = sSelect & " ORDER BY FORMAT(t0.FECHA,'yyyymmdd'), t0.PEDIDOSR,t0.PEDIDONR"
            Dim cmd As New OleDbCommand(sSelect, cn)
            Try
                CursorEspera()
                cn.Open()
                Dim nfilas As Integer = cmd.ExecuteNonQuery
                MessageBox.Show("Nº de registros de Resultados Exportados : " & CStr(nfilas) & vbCrLf & vbCrLf & " En " & lblRuta.Text & txtFichero.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
            ComprobarFichero()
            CursorNormal()
        End Using
    End Sub

    ''' <summary>
    ''' Returns True when an export may go ahead: the file is absent, or the user answered Yes and
    ''' it was deleted. Returns False on No, or when the existence check or delete throws after
    ''' showing its message. Every export calls it before opening its connection, so each export
    ''' starts from a new workbook.
    ''' </summary>
    Private Function SobreescribirFichero(_fichero As String) As Boolean
        Try
            Dim respuesta As MsgBoxResult
            If File.Exists(_fichero) Then
                respuesta = MsgBox("¿ Borrar fichero existente " & vbCrLf & "y crearlo con los datos nuevos ?",
                                    MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "EL FICHERO YA EXISTE")
                ' Si se responde que NO no se hace nada más, se cancela la exportación
                If respuesta = MsgBoxResult.No Then
                    Return False
                Else
                    File.Delete(_fichero)
                End If
            End If
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes three sheets, one each from sqAccionesCli, sqAccionesCon and sqAccionesPot. They are
    ''' named Acciones CLIENTES, CONTACTOS or POTENCIALES followed by the action combo's display
    ''' text. All three use identical filters and sort by name, then day.
    ''' </summary>
    Private Sub ExportaAcciones()
        Dim sRuta = lblRuta.Text & txtFichero.Text & ".xlsx"
        'Borrarlo si ya existe y la respuesta es afirmativa
        If Not SobreescribirFichero(sRuta) Then Return
        sRuta = sRuta & ";"
        'Conexión con el fichero excel
        Using cn As New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & sRuta & "Extended Properties='Excel 12.0 Xml;HDR=Yes'")
            Dim sSelect As String = "SELECT * INTO [Acciones CLIENTES " & cboAcciones.Text & "] FROM sqAccionesCli IN ''[ODBC;Driver={SQL Server};Server=" & vvvServidor & ";Database=" & vvvBD & ";UID=" & vvvBDUsuario & ";PWD=" & vvvBDPwd & "]"
            sSelect = sSelect & " WHERE 1=1 "
            sSelect = sSelect & miWhere("A")
            If IsDate(Desde.Text) And IsDate(Hasta.Text) Then
                sSelect = sSelect & " and Fecha between " & FecSqlDesdeExport(Desde.Text) & " and " & FecSqlHastaExport(Hasta.Text)
            ElseIf IsDate(Desde.Text) Then
                sSelect = sSelect & " and Fecha >= " & FecSqlDesdeExport(Desde.Text)
            ElseIf IsDate(Hasta.Text) Then
                sSelect = sSelect & " and Fecha <= " & FecSqlHastaExport(Hasta.Text)
            End If
            If cboAcciones.SelectedValue <> "" Then sSelect = sSelect & " and Acción='" & cboAcciones.SelectedValue & "'"
            If cboResultados.SelectedValue <> "" Then sSelect = sSelect & " and Resultado='" & cboResultados.SelectedValue & "'"
            sSelect = sSelect & " ORDER BY Nombre,format(Fecha,'yyyymmdd')"
            Dim cmd As New OleDbCommand(sSelect, cn)
            ' Long counter summed across the three statements; the message shows the combined
            ' total.
            Dim nfilas As Long
            Try
                CursorEspera()
                cn.Open()
                nfilas = nfilas + cmd.ExecuteNonQuery

                ' The second and third statements are rebuilt from scratch rather than derived
                ' from the first. A change to the filters has to be made in all three blocks.
                sSelect = "SELECT * INTO [Acciones CONTACTOS " & cboAcciones.Text & "] FROM sqAccionesCon IN ''[ODBC;Driver={SQL Server};Server=" & vvvServidor & ";Database=" & vvvBD & ";UID=" & vvvBDUsuario & ";PWD=" & vvvBDPwd & "]"
                sSelect = sSelect & " WHERE 1=1 "
                sSelect = sSelect & miWhere("A")
                If IsDate(Desde.Text) And IsDate(Hasta.Text) Then
                    sSelect = sSelect & " and Fecha between " & FecSqlDesdeExport(Desde.Text) & " and " & FecSqlHastaExport(Hasta.Text)
                ElseIf IsDate(Desde.Text) Then
                    sSelect = sSelect & " and Fecha >= " & FecSqlDesdeExport(Desde.Text)
                ElseIf IsDate(Hasta.Text) Then
                    sSelect = sSelect & " and Fecha <= " & FecSqlHastaExport(Hasta.Text)
                End If
                If cboAcciones.SelectedValue <> "" Then sSelect = sSelect & " and Acción='" & cboAcciones.SelectedValue & "'"
                If cboResultados.SelectedValue <> "" Then sSelect = sSelect & " and Resultado='" & cboResultados.SelectedValue & "'"
                sSelect = sSelect & " ORDER BY Nombre,format(Fecha,'yyyymmdd')"

                ' A new command runs on the already open connection, and each ExecuteNonQuery
                ' creates its own sheet in the same workbook.
                cmd = New OleDbCommand(sSelect, cn)
                nfilas = nfilas + cmd.ExecuteNonQuery

                sSelect = "SELECT * INTO [Acciones POTENCIALES " & cboAcciones.Text & "] FROM sqAccionesPot IN ''[ODBC;Driver={SQL Server};Server=" & vvvServidor & ";Database=" & vvvBD & ";UID=" & vvvBDUsuario & ";PWD=" & vvvBDPwd & "]"
                sSelect = sSelect & " WHERE 1=1 "
                sSelect = sSelect & miWhere("A")
                If IsDate(Desde.Text) And IsDate(Hasta.Text) Then
                    sSelect = sSelect & " and Fecha between " & FecSqlDesdeExport(Desde.Text) & " and " & FecSqlHastaExport(Hasta.Text)
                ElseIf IsDate(Desde.Text) Then
                    sSelect = sSelect & " and Fecha >= " & FecSqlDesdeExport(Desde.Text)
                ElseIf IsDate(Hasta.Text) Then
                    sSelect = sSelect & " and Fecha <= " & FecSqlHastaExport(Hasta.Text)
                End If
                If cboAcciones.SelectedValue <> "" Then sSelect = sSelect & " and Acción='" & cboAcciones.SelectedValue & "'"
                If cboResultados.SelectedValue <> "" Then sSelect = sSelect & " and Resultado='" & cboResultados.SelectedValue & "'"
                sSelect = sSelect & " ORDER BY Nombre,format(Fecha,'yyyymmdd')"

                cmd = New OleDbCommand(sSelect, cn)
                nfilas = nfilas + cmd.ExecuteNonQuery
                MessageBox.Show("Nº de registros de Acciones Exportados: " & CStr(nfilas) & vbCrLf & vbCrLf & " En " & lblRuta.Text & txtFichero.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
            ComprobarFichero()
            CursorNormal()
        End Using
    End Sub

    ''' <summary>
    ''' Exports expediente headers from sqCuestionariosC into sheet Expedientes_Cabeceras. Rows are
    ''' filtered on campaign, list, operator, the Fecha range, situation and expediente.
    ''' </summary>
    Private Sub ExportaCuestionariosC()
        Dim sRuta = lblRuta.Text & txtFichero.Text & ".xlsx"
        'Borrarlo si ya existe y la respuesta es afirmativa
        If Not SobreescribirFichero(sRuta) Then Return
        sRuta = sRuta & ";"
        'Conexión con el fichero excel
        Using cn As New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & sRuta & "Extended Properties='Excel 12.0 Xml;HDR=Yes'")
            Dim sSelect As String = "SELECT * INTO [Expedientes_Cabeceras] FROM sqCuestionariosC IN ''[ODBC;Driver={SQL Server};Server=" & vvvServidor & ";Database=" & vvvBD & ";UID=" & vvvBDUsuario & ";PWD=" & vvvBDPwd & "]"
            sSelect = sSelect & " WHERE 1=1 "
            If cboCampana.SelectedValue <> "" Then sSelect = sSelect & " and Campana='" & cboCampana.SelectedValue & "' "
            If cboLista.SelectedValue <> "" Then sSelect = sSelect & " and Lista='" & cboLista.SelectedValue & "' "
            If cboOperador.SelectedValue <> "" Then sSelect = sSelect & " and Operador='" & cboOperador.SelectedValue & "' "
            If IsDate(Desde.Text) And IsDate(Hasta.Text) Then
                sSelect = sSelect & " and Fecha between " & FecSqlDesdeExport(Desde.Text) & " and " & FecSqlHastaExport(Hasta.Text)
            ElseIf IsDate(Desde.Text) Then
                sSelect = sSelect & " and Fecha >= " & FecSqlDesdeExport(Desde.Text)
            ElseIf IsDate(Hasta.Text) Then
                sSelect = sSelect & " and Fecha <= " & FecSqlHastaExport(Hasta.Text)
            End If
            If cboSituaciones.SelectedValue <> "" Then sSelect = sSelect & " and Situacion='" & cboSituaciones.SelectedValue & "'"
            If cboExpediente.SelectedValue <> "" Then sSelect = sSelect & " and Expediente='" & cboExpediente.SelectedValue & "'"
            Dim cmd As New OleDbCommand(sSelect, cn)
            Try
                CursorEspera()
                cn.Open()
                Dim nfilas As Integer = cmd.ExecuteNonQuery
                MessageBox.Show("Nº de Expedientes Exportados : " & CStr(nfilas) & vbCrLf & vbCrLf & " En " & lblRuta.Text & txtFichero.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
            ComprobarFichero()
            CursorNormal()
        End Using
    End Sub

    ''' <summary>
    ''' Uses the same source and filters as ExportaCuestionariosC but writes to sheet Vencimientos
    ''' Expedientes. The date range applies to the Hasta column instead of Fecha, so the sheet lists
    ''' expedientes whose Hasta falls in the period.
    ''' </summary>
    Private Sub ExportaCuestionariosVencimientos()
        Dim sRuta = lblRuta.Text & txtFichero.Text & ".xlsx"
        'Borrarlo si ya existe y la respuesta es afirmativa
        If Not SobreescribirFichero(sRuta) Then Return
        sRuta = sRuta & ";"
        'Conexión con el fichero excel
        Using cn As New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & sRuta & "Extended Properties='Excel 12.0 Xml;HDR=Yes'")
            Dim sSelect As String = "SELECT * INTO [Vencimientos Expedientes] FROM sqCuestionariosC IN ''[ODBC;Driver={SQL Server};Server=" & vvvServidor & ";Database=" & vvvBD & ";UID=" & vvvBDUsuario & ";PWD=" & vvvBDPwd & "]"
            sSelect = sSelect & " WHERE 1=1 "
            If cboCampana.SelectedValue <> "" Then sSelect = sSelect & " and Campana='" & cboCampana.SelectedValue & "' "
            If cboLista.SelectedValue <> "" Then sSelect = sSelect & " and Lista='" & cboLista.SelectedValue & "' "
            If cboOperador.SelectedValue <> "" Then sSelect = sSelect & " and Operador='" & cboOperador.SelectedValue & "' "
            If IsDate(Desde.Text) And IsDate(Hasta.Text) Then
                sSelect = sSelect & " and Hasta between " & FecSqlDesdeExport(Desde.Text) & " and " & FecSqlHastaExport(Hasta.Text)
            ElseIf IsDate(Desde.Text) Then
                sSelect = sSelect & " and Hasta >= " & FecSqlDesdeExport(Desde.Text)
            ElseIf IsDate(Hasta.Text) Then
                sSelect = sSelect & " and Hasta <= " & FecSqlHastaExport(Hasta.Text)
            End If
            If cboSituaciones.SelectedValue <> "" Then sSelect = sSelect & " and Situacion='" & cboSituaciones.SelectedValue & "'"
            If cboExpediente.SelectedValue <> "" Then sSelect = sSelect & " and Expediente='" & cboExpediente.SelectedValue & "'"
            Dim cmd As New OleDbCommand(sSelect, cn)
            Try
                CursorEspera()
                cn.Open()
                Dim nfilas As Integer = cmd.ExecuteNonQuery
                MessageBox.Show("Nº de Expedientes Exportados : " & CStr(nfilas) & vbCrLf & vbCrLf & " En " & lblRuta.Text & txtFichero.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
            ComprobarFichero()
            CursorNormal()
        End Using
    End Sub

    ''' <summary>
    ''' True only when cuestionariosR has at least one row for the selected expediente. An empty
    ''' result table or a zero count gives False; NoNulos is applied to the count before the
    ''' comparison.
    ''' </summary>
    Private Function HayCuestionarios() As Boolean
        Dim strSelect As String = "select count(id) as n from cuestionariosR WHERE Cuestionario='" & cboExpediente.SelectedValue & "'"
        Dim tbl As DataTable = ObtenerDatos(strSelect)
        HayCuestionarios = False
        If tbl.Rows.Count > 0 Then
            Dim cuenta As Long = NoNulos(tbl.Rows(0)("n"))
            If cuenta > 0 Then HayCuestionarios = True
        End If
    End Function

    Private Sub ExportaCuestionariosTabulados()
        Try
            ' Stops before any file or view work when the expediente has no answers, so an
            ' existing file is left alone.
            If Not HayCuestionarios() Then MsgBox("No hay Registros para exportar") : Exit Sub
            ' This export never calls CursorEspera, so the button is disabled by hand here, and
            ' the early return below has to re-enable it.
            btnExportar.Enabled = False
            Dim sRuta = lblRuta.Text & txtFichero.Text & ".xlsx"
            'Borrarlo si ya existe y la respuesta es afirmativa
            If Not SobreescribirFichero(sRuta) Then
                btnExportar.Enabled = True
                Return
            End If
            sRuta = sRuta & ";"
            'Conexión con el fichero excel
            Using cn As New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & sRuta & "Extended Properties='Excel 12.0 Xml;HDR=Yes'")
                ' Creacion de la vista 
                Dim strVista As String = ""
                ' The view name ends with vvvUsu, so each user gets a separate temporary view. It
                ' is dropped first because CREATE VIEW fails when the name already exists.
                strVista = strVista & "IF OBJECT_ID ('[dbo].[sqtmpCue" & vvvUsu & "]' , 'V') IS NOT NULL  BEGIN "
                strVista = strVista & " DROP VIEW [dbo].[sqtmpCue" & vvvUsu & "]"
                strVista = strVista & " END"
                EjecutaBD(strVista, False)

                ' Builds a SQL Server PIVOT that turns each question into a column holding
                ' max(contenido). The column list comes from the Campo values in Grid, which
                ' cboExpediente_SelectedIndexChanged loads. Rows Edad and Ciudad give pivot
                ' (max(contenido) for campo in ([Edad],[Ciudad])); contenido for any campo not in
                ' the grid does not appear as a column.
                strVista = "CREATE VIEW [dbo].[sqtmpCue" & vvvUsu & "] " & " AS " & " select * from sqcuestionarios " & " pivot (max(contenido) for campo in ("
                For i = 0 To Grid.RowCount - 1
                    If Not i = 0 Then
                        strVista = strVista & ","
                    End If
                    strVista = strVista & "[" & NoNulos(Grid.Rows(i).DataBoundItem("Campo")) & "]"
                Next
                strVista = strVista & ")) as Resul "
                ' The view itself is limited to the selected expediente, which the export query
                ' below also repeats as a filter.
                strVista = strVista & " where C_Cuestionario='" & cboExpediente.SelectedValue & "' "
                EjecutaBD(strVista, False)
                Dim tbl As DataTable = ObtenerDatos("select * from [dbo].[sqtmpCue" & vvvUsu & "] ")
                Dim sCols As String = ""
                If tbl.Rows.Count > 0 Then
                    For i = 0 To tbl.Columns.Count - 1
                        If Not i = 0 Then
                            sCols = sCols & ","
                        End If
                        sCols = sCols & "[" & tbl.Columns(i).ColumnName & "]"
                    Next
                End If

                ' The export query reads the per-user view and applies the same campaign, list,
                ' operator, date, situation and expediente filters as the other questionnaire
                ' exports.
                Dim strSelect = "select * FROM [sqtmpCue" & vvvUsu & "]"
                strSelect = strSelect & " WHERE 1=1 "
                If cboCampana.SelectedValue <> "" Then strSelect = strSelect & " and Campana='" & cboCampana.SelectedValue & "' "
                If cboLista.SelectedValue <> "" Then strSelect = strSelect & " and Lista='" & cboLista.SelectedValue & "' "
                If cboOperador.SelectedValue <> "" Then strSelect = strSelect & " and Operador='" & cboOperador.SelectedValue & "' "
                If IsDate(Desde.Text) And IsDate(Hasta.Text) Then
                    ' With both dates, Fecha is compared against yyyyMMdd text, and the upper
                    ' bound is the day after Hasta with <. A Hasta day D becomes Fecha < D+1, so
                    ' every time on day D is included. With only one date, the single bound goes
                    ' through preTexto instead.
                    strSelect = strSelect & " and Fecha >= '" & CDate(Desde.Text).ToString("yyyyMMdd", CultureInfo.InvariantCulture) & "' and Fecha < '" & CDate(Hasta.Text).AddDays(1).ToString("yyyyMMdd", CultureInfo.InvariantCulture) & "'"
                ElseIf IsDate(Desde.Text) Then
                    strSelect = strSelect & " and Fecha >= " & preTexto(Desde.Text)
                ElseIf IsDate(Hasta.Text) Then
                    strSelect = strSelect & " and Fecha <= " & preTexto(Hasta.Text)
                End If
                If cboSituaciones.SelectedValue <> "" Then strSelect = strSelect & " and Situacion='" & cboSituaciones.SelectedValue & "'"
                If cboExpediente.SelectedValue <> "" Then strSelect = strSelect & " and C_Cuestionario='" & cboExpediente.SelectedValue & "'"

                ' Style 102 renders dates as yyyy.mm.dd, so sorting that text follows date order
                ' by day.
                strSelect = strSelect & " order by convert(nvarchar(10),fecha,102) "
                tbl = ObtenerDatos(strSelect)

                ' Sets the UI thread's culture to Spanish (Spain), and it stays set after this
                ' method ends. Later IsDate, CDate and ToShortDateString calls on this thread,
                ' including those in btnExportarNC_Click, use that culture.
                Thread.CurrentThread.CurrentCulture = CultureInfo.CreateSpecificCulture("es-ES")

                ' create an instance of the Excel application. Then create a workbook with a single worksheet.
                Dim xlsApp As Excel.Application = CreateObject("Excel.Application")
                Dim xlsWB As Excel.Workbook = Nothing
                Dim xlsWS As Excel.Worksheet = Nothing
                Try
                    xlsWB = xlsApp.Workbooks.Add()
                    xlsWS = xlsWB.Worksheets(1)

                    '/ init counters
                    Dim numCol As Integer = 0
                    Dim numRow As Integer = 0

                    '/ relleno las cabeceras de Columna
                    If System.IO.File.Exists(lblRuta.Text & txtFichero.Text & ".xlsx") = True Then
                        System.IO.File.Delete(lblRuta.Text & txtFichero.Text & ".xlsx")
                    End If
                    ' When the query returned no rows, nothing is written or saved and no message
                    ' is shown.
                    If tbl.Rows.Count > 0 Then
                        For Each column As DataColumn In tbl.Columns
                            numCol += 1
                            ' Row 1 holds the column names and data starts at row 2, so the nth
                            ' DataRow lands on sheet row n+1. Excel cells are 1-based, which is
                            ' why numCol is incremented before use.
                            xlsWS.Cells(1, numCol) = column.ColumnName
                        Next
                        ' The sheet takes the expediente's display name. Excel refuses names over
                        ' 31 characters or containing characters such as : / ? * [ ], and that
                        ' error reaches the outer Catch.
                        xlsWS.Name = cboExpediente.Text
                        For Each row As DataRow In tbl.Rows
                            numRow += 1
                            numCol = 0
                            For Each column As DataColumn In tbl.Columns
                                numCol += 1
                                xlsWS.Cells(numRow + 1, numCol) = row(column.ColumnName)
                            Next
                        Next

                        xlsWS.Columns.AutoFit()
                        ' xlOpenXMLWorkbook saves in .xlsx format, matching the extension in the
                        ' path.
                        xlsWB.SaveAs(lblRuta.Text & txtFichero.Text & ".xlsx", Excel.XlFileFormat.xlOpenXMLWorkbook)
                        MessageBox.Show("Nº de Expedientes Exportados : " & CStr(tbl.Rows.Count) & vbCrLf & vbCrLf & " En " & lblRuta.Text & txtFichero.Text)
                        tbl.Dispose()
                    End If
                Finally
                    ' Runs whether or not writing succeeded. The sheet wrapper is released, the
                    ' workbook closed without saving (any save already happened above) and
                    ' released, Excel quit, and GC.Collect run to finalize leftover runtime
                    ' wrappers.
                    If xlsWS IsNot Nothing Then ReleaseObject(xlsWS)

                    If xlsWB IsNot Nothing Then
                        xlsWB.Close(SaveChanges:=False)
                        ReleaseObject(xlsWB)
                    End If

                    ' Quit closes this Excel instance before its application wrapper is released.
                    xlsApp.Quit()
                    ReleaseObject(xlsApp)
                    GC.Collect()
                End Try
                ComprobarFichero()
                CursorNormal()
            End Using

            btnExportar.Enabled = True
        Catch ex As Exception
            CursorNormal()
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Calls ReleaseComObject until the wrapper's reference count reaches zero, and ignores any
    ''' exception. The parameter is ByVal, so setting o to Nothing clears only this local copy, not
    ''' the caller's variable.
    ''' </summary>
    Private Sub ReleaseObject(ByVal o As Object)
        Try
            Do While System.Runtime.InteropServices.Marshal.ReleaseComObject(o) > 0
            Loop
        Catch
        Finally
            o = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Builds an " and ..." clause from the campaign, list and operator combos; an empty value adds
    ''' nothing. "A" gives bare names with Campaña; any other value prefixes t0. and uses Campana.
    ''' For the operator, "C" targets t0.Colaborador, "A" targets Operador, and anything else
    ''' targets t0.Operador. Example: miWhere("C") with campaign 01 and operator OP1 gives " and
    ''' t0.Campana='01'  and t0.Colaborador='OP1' ".
    ''' </summary>
    Private Function miWhere(ByVal nombreOperador As String) As String
        Dim strSelect As String = ""
        If cboCampana.SelectedValue <> "" Then
            If nombreOperador = "A" Then
                strSelect = strSelect & " and Campaña='" & cboCampana.SelectedValue & "' "
            Else
                strSelect = strSelect & " and t0.Campana='" & cboCampana.SelectedValue & "' "
            End If
        End If
        If cboLista.SelectedValue <> "" Then
            If nombreOperador = "A" Then
                strSelect = strSelect & " and Lista='" & cboLista.SelectedValue & "' "
            Else
                strSelect = strSelect & " and t0.Lista='" & cboLista.SelectedValue & "' "
            End If
        End If
        If cboOperador.SelectedValue <> "" Then
            If nombreOperador = "C" Then
                strSelect += " and t0.Colaborador='" & cboOperador.SelectedValue & "' "
            ElseIf nombreOperador = "A" Then
                strSelect += " and Operador='" & cboOperador.SelectedValue & "' "
            Else
                strSelect += " and t0.Operador='" & cboOperador.SelectedValue & "' "
            End If
        End If
        miWhere = strSelect
    End Function

    ''' <summary>
    ''' Clears the date boxes and sets the action, result and situation filters to an empty value.
    ''' Campaign, list and operator stay as they are.
    ''' </summary>
    Private Sub btnLimpiar_Click(sender As Object, e As EventArgs) Handles btnLimpiar.Click
        Desde.Text = ""
        Hasta.Text = ""
        cboAcciones.SelectedValue = ""
        cboResultados.SelectedValue = ""
        cboSituaciones.SelectedValue = ""
        Desde.Focus()
    End Sub

    ''' <summary>
    ''' Fills the origin (cboCampana) and destination (cboCampanaE) campaign combos, each from its
    ''' own CampanasconN call. The origin is cleared by setting its value to "", the destination by
    ''' setting its index to -1.
    ''' </summary>
    Private Sub CargarCampanas()
        With cboCampana
            .DataSource = CampanasconN(False, False)
            .DisplayMember = "Descripcion"
            .ValueMember = "Codigo"
            .ResetText()
            .SelectedValue = ""
        End With
        With cboCampanaE
            .DataSource = CampanasconN(False, False)
            .DisplayMember = "Descripcion"
            .ValueMember = "Codigo"
            .ResetText()
            .SelectedIndex = -1
        End With
    End Sub

    ''' <summary>
    ''' Binds cboLista to the lists of the selected campaign. With no campaign selected, it sets
    ''' cboCampana's value to the literal "&gt;&lt;" and leaves cboLista's DataSource as it was. It
    ''' then clears the list selection and reloads the operators.
    ''' </summary>
    Private Sub CargarListas()
        With cboLista
            If Not IsNothing(cboCampana.SelectedValue) Then
                If cboCampana.SelectedIndex >= 0 Then
                    .DataSource = ListasconN(cboCampana.SelectedValue.ToString, False)
                Else
                    cboCampana.SelectedValue = "><"
                End If
            Else
                cboCampana.SelectedValue = "><"
            End If
            .DisplayMember = "Descripcion"
            .ValueMember = "Codigo"
            .ResetText()
            .SelectedIndex = -1 'para que no muestre nada seleccionado
        End With
        CargarOperadores()
    End Sub

    ''' <summary>
    ''' Mirrors CargarListas for the destination side, working on cboCampanaE, cboListaE and then
    ''' CargarOperadoresE.
    ''' </summary>
    Private Sub CargarListasE()
        With cboListaE
            If Not IsNothing(cboCampanaE.SelectedValue) Then
                If cboCampanaE.SelectedIndex >= 0 Then
                    .DataSource = ListasconN(cboCampanaE.SelectedValue.ToString, False)
                Else
                    cboCampanaE.SelectedValue = "><"
                End If
            Else
                cboCampanaE.SelectedValue = "><"
            End If
            .DisplayMember = "Descripcion"
            .ValueMember = "Codigo"
            .ResetText()
            .SelectedIndex = -1 'para que no muestre nada seleccionado
        End With
        CargarOperadoresE()
    End Sub

    ''' <summary>
    ''' Binds the operators of the selected campaign. It returns early, leaving the combo as it was,
    ''' when there is no campaign value. It runs from Load, from CargarListas and on every list
    ''' change.
    ''' </summary>
    Private Sub CargarOperadores()
        If IsNothing(cboCampana) Then Exit Sub
        If IsNothing(cboCampana.SelectedValue) Then Exit Sub
        With cboOperador
            .DataSource = OperadoresconN(cboCampana.SelectedValue.ToString, True)
            .DisplayMember = "Nombre"
            .ValueMember = "Codigo"
            .ResetText()
            .SelectedIndex = -1
        End With
    End Sub

    ''' <summary>
    ''' Destination counterpart of CargarOperadores, driven by cboCampanaE.
    ''' </summary>
    Private Sub CargarOperadoresE()
        If IsNothing(cboCampanaE) Then Exit Sub
        If IsNothing(cboCampanaE.SelectedValue) Then Exit Sub
        With cboOperadorE
            .DataSource = OperadoresconN(cboCampanaE.SelectedValue.ToString, True)
            .DisplayMember = "Nombre"
            .ValueMember = "Codigo"
            .ResetText()
            .SelectedIndex = -1
        End With
    End Sub

    ''' <summary>
    ''' Binds the actions for the selected campaign, or AccionesCampana("") when no campaign value
    ''' is set, and clears the selection.
    ''' </summary>
    Private Sub CargarAcciones()
        With cboAcciones
            .DisplayMember = "NDescripcion"
            .ValueMember = "Codigo"
            If IsNothing(cboCampana.SelectedValue) Then
                .DataSource = AccionesCampana("")
            Else
                .DataSource = AccionesCampana(cboCampana.SelectedValue.ToString)
            End If
            .ResetText()
            .SelectedIndex = -1
        End With
    End Sub

    ''' <summary>
    ''' Same pattern as CargarAcciones for results, always passing "*" as the second argument to
    ''' ResultadosCampana.
    ''' </summary>
    Private Sub CargarResultados()
        With cboResultados
            .DisplayMember = "NDescripcion"
            .ValueMember = "Codigo"
            If IsNothing(cboCampana.SelectedValue) Then
                .DataSource = ResultadosCampana("", "*")
            Else
                .DataSource = ResultadosCampana(cboCampana.SelectedValue.ToString, "*")
            End If
            .ResetText()
            .SelectedIndex = -1
        End With
    End Sub

    ''' <summary>
    ''' Binds the questionnaires ordered by their orden column. The selection is cleared so no
    ''' expediente, and so no question grid, is active until the user picks one.
    ''' </summary>
    Private Sub CargarExpedientes()
        With cboExpediente
            .DisplayMember = "Descripcion"
            .ValueMember = "Codigo"
            .DataSource = ObtenerDatos("select Codigo, Descripcion from Cuestionarios order by orden ")
            .ResetText()
            .SelectedIndex = -1
        End With
    End Sub

    Private Sub CargarSituaciones()
        With cboSituaciones
            .DisplayMember = "Descripcion"
            .ValueMember = "Codigo"
            .DataSource = ObtenerDatos("select Codigo, Descripcion from Situaciones order by orden ")
            .ResetText()
            .SelectedIndex = -1
        End With
    End Sub

    ''' <summary>
    ''' Rebinds cboSituaciones, the same combo CargarSituaciones fills, to situations whose grupo is
    ''' '1' only.
    ''' </summary>
    Private Sub CargarSituacionesPL()
        With cboSituaciones
            .DisplayMember = "Descripcion"
            .ValueMember = "Codigo"
            .DataSource = ObtenerDatos("select Codigo, Descripcion from Situaciones where grupo='1' order by orden ")
            .ResetText()
            .SelectedIndex = -1
        End With
    End Sub

    ''' <summary>
    ''' Limits situations to those whose grupo equals the given expediente code. Picking an
    ''' expediente calls it.
    ''' </summary>
    Private Sub CargarSituacionesExpediente(expediente As String)
        With cboSituaciones
            .DisplayMember = "Descripcion"
            .ValueMember = "Codigo"
            .DataSource = ObtenerDatos(String.Format("select Codigo, Descripcion from Situaciones where grupo='{0}' order by orden ", expediente))
            .ResetText()
            .SelectedIndex = -1
        End With
    End Sub

    ''' <summary>
    ''' A new origin campaign reloads lists (and, through CargarListas, operators), actions and
    ''' results, since all of them depend on the campaign.
    ''' </summary>
    Private Sub cboCampana_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCampana.SelectedIndexChanged
        CargarListas()
        CargarAcciones()
        CargarResultados()
    End Sub

    ''' <summary>
    ''' CargarOperadores reads only the campaign, so a list change rebinds the same campaign
    ''' operators and clears the operator selection.
    ''' </summary>
    Private Sub cboLista_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLista.SelectedIndexChanged
        CargarOperadores()
    End Sub

    ''' <summary>
    ''' Sets both ends of the date range to today, in fmtFecha's format.
    ''' </summary>
    Private Sub btnFecha_Click(sender As Object, e As EventArgs) Handles btnFecha.Click
        Desde.Text = fmtFecha(Now)
        Hasta.Text = fmtFecha(Now)
    End Sub

    ''' <summary>
    ''' Shared by the month shortcut labels, told apart by comparing sender's Name. Desde defaults
    ''' to today when it is not a date, then Hasta becomes Desde plus N months. DateAdd clamps to
    ''' the month's last day, so a Desde on the 31st plus one month into a 30-day month gives the
    ''' 30th.
    ''' </summary>
    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles lbl1m.Click, lbl2m.Click, lbl3m.Click, lbl4m.Click, lbl6m.Click
        If Not IsDate(Desde.Text) Then Desde.Text = fmtFecha(Now)
        Select Case sender.name
            Case lbl1m.Name
                If IsDate(Desde.Text) Then
                    Hasta.Text = DateAdd(DateInterval.Month, 1, CDate(Desde.Text))
                End If
            Case lbl2m.Name
                If IsDate(Desde.Text) Then
                    Hasta.Text = DateAdd(DateInterval.Month, 2, CDate(Desde.Text))
                End If
            Case lbl3m.Name
                If IsDate(Desde.Text) Then
                    Hasta.Text = DateAdd(DateInterval.Month, 3, CDate(Desde.Text))
                End If
            Case lbl4m.Name
                If IsDate(Desde.Text) Then
                    Hasta.Text = DateAdd(DateInterval.Month, 4, CDate(Desde.Text))
                End If
            Case lbl6m.Name
                If IsDate(Desde.Text) Then
                    Hasta.Text = DateAdd(DateInterval.Month, 6, CDate(Desde.Text))
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Proposes a file name of the form ddMMyyyy_HHmmss_&lt;user&gt;_&lt;kind&gt; whenever one of
    ''' these boxes is checked or unchecked. A later toggle overwrites the name, so the last box
    ''' touched decides it.
    ''' </summary>
    Private Sub chkClientes_CheckedChanged(sender As Object, e As EventArgs) Handles chkClientes.CheckedChanged, chkPotenciales.CheckedChanged, chkContactos.CheckedChanged
        Select Case sender.name
            Case chkClientes.Name
                txtFichero.Text = Format(Now, "ddMMyyyy_HHmmss") & "_" & vvvUsu & "_Clientes "
            Case chkPotenciales.Name
                txtFichero.Text = Format(Now, "ddMMyyyy_HHmmss") & "_" & vvvUsu & "_Potenciales"
            Case chkContactos.Name
                txtFichero.Text = Format(Now, "ddMMyyyy_HHmmss") & "_" & vvvUsu & "_Contactos"
        End Select
    End Sub

    ''' <summary>
    ''' True when compruebaFichero accepts the current path; btnAbrir is shown or hidden to match.
    ''' </summary>
    Private Function ComprobarFichero() As Boolean
        Dim sFichero As String = lblRuta.Text & txtFichero.Text & ".xlsx"
        If compruebaFichero(sFichero) Then
            btnAbrir.Visible = True
            Return True
        Else
            btnAbrir.Visible = False
            Return False
        End If
    End Function

    ''' <summary>
    ''' Each edit of the name re-checks the path, so btnAbrir appears only for a path
    ''' compruebaFichero accepts.
    ''' </summary>
    Private Sub txtFichero_TextChanged(sender As Object, e As EventArgs) Handles txtFichero.TextChanged
        ComprobarFichero()
    End Sub

    ''' <summary>
    ''' Re-checks the path before passing it to Process.Start, so a file removed since the last
    ''' check is not opened.
    ''' </summary>
    Private Sub btnAbrir_Click(sender As Object, e As EventArgs) Handles btnAbrir.Click
        If ComprobarFichero() Then Process.Start(lblRuta.Text & txtFichero.Text & ".xlsx")
    End Sub

    ''' <summary>
    ''' Only checking, not unchecking, one of these boxes proposes an _Actividad name.
    ''' </summary>
    Private Sub chkListaT_CheckedChanged(sender As Object, e As EventArgs) Handles chkListaT.CheckedChanged, chkResultados.CheckedChanged, chkAcciones.CheckedChanged
        If sender.CheckState = CheckState.Checked Then
            txtFichero.Text = Format(Now, "ddMMyyyy_HHmmss") & "_" & vvvUsu & "_Actividad"
        End If
    End Sub

    ''' <summary>
    ''' Only checking one of the expediente boxes proposes an _Expedientes name.
    ''' </summary>
    Private Sub chkExpedientes_CheckedChanged(sender As Object, e As EventArgs) Handles chkVencimientos.CheckedChanged, chkSituaciones.CheckedChanged, chkCuestionarios.CheckedChanged
        If sender.CheckState = CheckState.Checked Then
            txtFichero.Text = Format(Now, "ddMMyyyy_HHmmss") & "_" & vvvUsu & "_Expedientes"
        End If
    End Sub

    ''' <summary>
    ''' Clears the origin campaign, list, operator and expediente values and empties Grid, which the
    ''' tabulated export reads for its pivot columns.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        cboCampana.SelectedValue = ""
        cboLista.SelectedValue = ""
        cboOperador.SelectedValue = ""
        cboExpediente.SelectedValue = ""
        Grid.DataSource = Nothing
        Grid.Refresh()
    End Sub

    ''' <summary>
    ''' Grid stays hidden unless the chosen expediente has questions. Picking one rebinds situations
    ''' to that expediente's group and loads its questions (Pregunta as Campo, in Orden order) into
    ''' Grid; ExportaCuestionariosTabulados turns each Campo into a pivot column.
    ''' </summary>
    Private Sub cboExpediente_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboExpediente.SelectedIndexChanged
        Grid.Visible = False
        If IsNothing(cboExpediente) Then Exit Sub
        If IsNothing(cboExpediente.SelectedValue) Then Exit Sub
        If cboExpediente.SelectedIndex < 0 Then Exit Sub
        CargarSituacionesExpediente(cboExpediente.SelectedValue)
        Dim strSelect As String = "select Pregunta as [Campo] from CuestionariosLineas where Codigo='" & cboExpediente.SelectedValue & "' order by Orden "
        Grid.DataSource = Nothing
        Grid.Refresh()
        Grid.DataSource = ObtenerDatos(strSelect)
        If Grid.RowCount > 0 Then
            Grid.Visible = True
        Else
            Grid.Visible = False
        End If
    End Sub

    Private Sub lblDemo_Click(sender As Object, e As EventArgs) Handles lblDemo.Click

    End Sub

    Private Sub cboSituaciones_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSituaciones.SelectedIndexChanged

    End Sub

    Private Sub chkCuestionarios_CheckedChanged(sender As Object, e As EventArgs) Handles chkCuestionarios.CheckedChanged

    End Sub

    ''' <summary>
    ''' Copies the text into Desde, which every export reads as the start of the range.
    ''' </summary>
    Private Sub D_ValueChanged(sender As Object, e As EventArgs) Handles D.ValueChanged
        Desde.Text = D.Text
    End Sub

    ''' <summary>
    ''' Copies the text into Hasta, which every export reads as the end of the range.
    ''' </summary>
    Private Sub H_ValueChanged(sender As Object, e As EventArgs) Handles H.ValueChanged
        Hasta.Text = H.Text
    End Sub

    ''' <summary>
    ''' Proposes a _Pedidos file name on every toggle of the box, checked or not.
    ''' </summary>
    Private Sub chkPedidos_CheckedChanged(sender As Object, e As EventArgs) Handles chkPedidos.CheckedChanged
        txtFichero.Text = Format(Now, "ddMMyyyy_HHmmss") & "_" & vvvUsu & "_Pedidos"
    End Sub

    ''' <summary>
    ''' A destination campaign change reloads the destination lists, and through them the
    ''' destination operators.
    ''' </summary>
    Private Sub cboCampanaE_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCampanaE.SelectedIndexChanged
        CargarListasE()
    End Sub

    Private Sub cboListaE_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboListaE.SelectedIndexChanged
        CargarOperadoresE()
    End Sub

    ''' <summary>
    ''' Validates the origin and destination selections and turns the option boxes into
    ''' single-letter codes. It then passes all six combos, the dates and those codes to
    ''' BCAcciones.Acciones_ArchivaryBorrarPdtes.
    ''' </summary>
    Private Sub btnExportarNC_Click(sender As Object, e As EventArgs) Handles btnExportarNC.Click
        Dim IDCampana, IDLista, IDOperador As String
        IDCampana = ""
        IDLista = ""
        IDOperador = ""
        Dim Estado As String = "C"

        ' control de campaña, lista, operdor de Origen
        If cboCampana.SelectedIndex < 0 Then
            MsgBox("Es necesario seleccionar una Campaña de Origen")
            Exit Sub
        End If

        ' Control de Campaña de Destino
        If cboCampanaE.SelectedIndex < 0 Then
            MsgBox("Es necesario seleccionar una Campaña para recibir los datos de exportación")
            Exit Sub
        End If

        ' control de Lista de Destino
        If cboListaE.SelectedIndex < 0 Then
            MsgBox("Es necesario seleccionar una Lista para recibir los datos de exportación")
            Exit Sub
        End If

        ' Control de Operador(a) de Destino
        If cboOperadorE.SelectedIndex < 0 Then
            MsgBox("Es necesario seleccionar un Operador para recibir los datos de exportación")
            Exit Sub
        End If
        ' Compares list values only, so the destination cannot reuse the origin list's code even
        ' under a different campaign.
        If cboListaE.SelectedValue = cboLista.SelectedValue Then
            MsgBox("Es necesario seleccionar una Lista diferente de la de Origen")
            Exit Sub
        End If

        ' The delete confirmation comes before any other work; answering No cancels the whole
        ' transfer.
        If chkBorrarAccExportadas.Checked Then
            If MsgBox("Va a BORRAR las Acciones Exportadas," & vbCrLf & "No se podrán recuperar" & vbCrLf & "¿ Seguro ?", MsgBoxStyle.YesNo, "IMPORTANTE:") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        Dim CAT, BorrarAcc As String
        ' CAT is always S here.
        CAT = "S"
        Dim tipoAcc As String
        ' tipoAcc is T when Todas is checked, regardless of the others; A for both Vencidas and
        ' Pdtes; S for Vencidas alone; P for Pdtes alone; X for none.
        If chkAccTodas.Checked Then
            tipoAcc = "T"
        ElseIf chkAccVencidas.Checked And chkAccPdtes.Checked Then
            tipoAcc = "A"
        ElseIf chkAccVencidas.Checked Then
            tipoAcc = "S"
        ElseIf chkAccPdtes.Checked Then
            tipoAcc = "P"
        Else
            tipoAcc = "X"
        End If

        If chkBorrarAccExportadas.Checked Then
            BorrarAcc = "S"
        Else
            BorrarAcc = "N"
        End If

        Dim FDesde As String
        ' Dates are sent as short date text in the thread's current culture, or as an empty string
        ' when the box is not a valid date. After the tabulated export has set es-ES, that text is
        ' day/month/year.
        If IsDate(Desde.Text) Then FDesde = CDate(Desde.Text).ToShortDateString Else FDesde = ""
        Dim FHasta As String
        If IsDate(Hasta.Text) Then FHasta = CDate(Hasta.Text).ToShortDateString Else FHasta = ""

        ' The combo controls themselves are passed, not their selected values.
        BCAcciones.Acciones_ArchivaryBorrarPdtes(cboCampana, cboLista, cboOperador, cboCampanaE, cboListaE, cboOperadorE, FDesde, FHasta, tipoAcc, CAT, BorrarAcc)
    End Sub

    ''' <summary>
    ''' Sets the origin filters to the current user's campaign, list and operator. Campaign goes
    ''' first because changing it rebinds cboLista through cboCampana_SelectedIndexChanged, which
    ''' would discard a list value set earlier.
    ''' </summary>
    Private Sub btnActuales_Click(sender As Object, e As EventArgs) Handles btnActuales.Click
        cboCampana.SelectedValue = vvvUsuCampana
        cboLista.SelectedValue = vvvUsuLista
        cboOperador.SelectedValue = vvvUsu
    End Sub

    ''' <summary>
    ''' Todas excludes the other action choices. It unchecks Vencidas, Pdtes and the delete option,
    ''' unticks the Acciones export and clears the action filter.
    ''' </summary>
    Private Sub chkAccTodas_CheckedChanged(sender As Object, e As EventArgs) Handles chkAccTodas.CheckedChanged
        If chkAccTodas.CheckState = CheckState.Checked Then
            chkAccVencidas.Checked = False
            chkAccPdtes.Checked = False
            chkBorrarAccExportadas.Checked = False
            chkAcciones.Checked = False
            cboAcciones.SelectedIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' Checking Vencidas clears the result filter, unticks the Resultados export and unchecks
    ''' Todas. Vencidas and Pdtes may both stay checked, which btnExportarNC_Click maps to A.
    ''' </summary>
    Private Sub chkAccVencidas_CheckedChanged(sender As Object, e As EventArgs) Handles chkAccVencidas.CheckedChanged
        If chkAccVencidas.CheckState = CheckState.Checked Then

            cboResultados.SelectedIndex = -1
            chkResultados.Checked = False
            chkAccTodas.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Applies the same rules as Vencidas: checking Pdtes clears the result filter, unticks
    ''' Resultados and unchecks Todas.
    ''' </summary>
    Private Sub chkAccPdtes_CheckedChanged(sender As Object, e As EventArgs) Handles chkAccPdtes.CheckedChanged
        If chkAccPdtes.CheckState = CheckState.Checked Then

            cboResultados.SelectedIndex = -1
            chkResultados.Checked = False
            chkAccTodas.Checked = False
        End If
    End Sub
End Class

' Part of the frmInformes form that launches reports and lead PDFs. A start button checks fixed
' groups of check boxes and, for each one that is ticked, calls CargaInforme with a report group
' number and a variant number; one lead option instead builds a single PDF for all selected
' criteria. The campaign, list and operator combos and the Desde/Hasta date fields act as filters.
' The lead routines use them to query lead rows through the actions DAO. They pass report
' parameters as "name;value," strings to the Imprimir class, which writes PDFs under
' MiRutaGD\LEADS. Desde and Hasta must hold valid dates before any lead PDF is produced.
Imports CallaRiaLibrary = NorviNor.CRM.DAO.DbCallariaCRM

Imports System.Data.SqlClient

Imports mdsCallaria = NorviNor.CRM.DAO.DAOAcciones
Imports mdsEstadisticas = NorviNor.CRM.DAO.DAOEstadisticas
Imports mdsOperadores = NorviNor.CRM.DAO.DAOOperadores

Imports CallaRiaDatosConstantes = NorviNor.CRM.DAO.DAOConstantes


Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class frmInformes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs every ticked report in sequence on the UI thread, calling CargaInforme(group, variant).
    ''' The button stays disabled while the reports run, so a second click cannot start another pass
    ''' before this one ends.
    ''' </summary>
    Private Sub btnInicio_Click(sender As Object, e As EventArgs) Handles btnInicio.Click
        btnInicio.Enabled = False
        'primero habilitar filtros
        'y opciones de informes

        If chkActividad.Checked Then CargaInforme(1, 0) 'INFORME LLAMADAS
        If chkI1V1.Checked Then CargaInforme(1, 1)
        If chkI1V2.Checked Then CargaInforme(1, 2)
        If chkI1V3.Checked Then CargaInforme(1, 3)
        If chkI1V4.Checked Then CargaInforme(1, 4)
        If chkI1V5.Checked Then CargaInforme(1, 5)

        'informe de contactos con teléfono inválido
        If chkV.Checked Then CargaInforme(2, 0) 'INFORME CONTACTOS INVÁLIDOS
        If chkVV1.Checked Then CargaInforme(2, 1)
        If chkVV2.Checked Then CargaInforme(2, 2)
        If chkVV3.Checked Then CargaInforme(2, 3)
        If chkVV4.Checked Then CargaInforme(2, 4)
        If chkVV5.Checked Then CargaInforme(2, 5)

        'informe de LEADS
        If chkLeads.Checked Then CargaInforme(3, 0) 'INFORME LEADS
        If chkI3V1.Checked Then CargaInforme(3, 1)
        If chkI3V2.Checked Then CargaInforme(3, 2)
        If chkI3V3.Checked Then CargaInforme(3, 3)
        If chkI3V4.Checked Then CargaInforme(3, 4)
        ' This variant does not go through CargaInforme. It produces one lead PDF covering the
        ' current filters.
        If chkI3V5.Checked Then GenerarPDFDeLeads()

        'informe de Oportunidades
        If chkOportunidades.Checked Then CargaInforme(4, 1) 'INFORME OPORTUNIDADES


        'informe Productividad
        If chkProductividad.Checked Then CargaInforme(5, 0) 'INFORME PRODUCTIVIDAD
        If chkI5V1.Checked Then CargaInforme(5, 1)
        If chkI5V2.Checked Then CargaInforme(5, 2)
        If chkI5V3.Checked Then CargaInforme(5, 3)
        If chkI5V4.Checked Then CargaInforme(5, 4)
        If chkI5V5.Checked Then CargaInforme(5, 5)

        'Introducción Manual de Resultados
        If CheckBox6.Checked Then CargaInforme(6, 1) 'INTRODUCCION MANUALMENTE DE RESULTADOS

        'informe Consolidado VC
        If CheckBox7.Checked Then CargaInforme(7, 1) 'INFORME CONSOLIDADO VC+VD+VA

        'informe Consolidado CITAS SIN VENTA
        If chkIP1.Checked Then CargaInforme(8, 1)
        ' chkIP1 and chkIP1v1 both pass (8, 1), so ticking both requests that report twice. The
        ' same pairing applies to the IP2, IP3, IP4 and IP5 groups below.
        If chkIP1v1.Checked Then CargaInforme(8, 1)
        If chkIP1v2.Checked Then CargaInforme(8, 2)
        If chkIP1v3.Checked Then CargaInforme(8, 3)
        If chkIP1v4.Checked Then CargaInforme(8, 4)

        'informe Resumen Semana
        If chkIP2.Checked Then CargaInforme(9, 1)
        If chkIP2v1.Checked Then CargaInforme(9, 1)
        If chkIP2v2.Checked Then CargaInforme(9, 2)
        If chkIP2v3.Checked Then CargaInforme(9, 3)
        If chkIP2v4.Checked Then CargaInforme(9, 4)

        'informe Resumen Mes
        If chkIP3.Checked Then CargaInforme(10, 1)
        If chkIP3v1.Checked Then CargaInforme(10, 1)
        If chkIP3v2.Checked Then CargaInforme(10, 2)
        If chkIP3v3.Checked Then CargaInforme(10, 3)
        If chkIP3v4.Checked Then CargaInforme(10, 4)

        'informe Resumen MesHistórico
        If chkIP4.Checked Then CargaInforme(11, 1)
        If chkIP4v1.Checked Then CargaInforme(11, 1)
        If chkIP4v2.Checked Then CargaInforme(11, 2)
        If chkIP4v3.Checked Then CargaInforme(11, 3)
        If chkIP4v4.Checked Then CargaInforme(11, 4)

        'informe Productividad Por Contrato
        If chkIP5.Checked Then CargaInforme(12, 1)
        If chkIP5v1.Checked Then CargaInforme(12, 1)
        If chkIP5v2.Checked Then CargaInforme(12, 2)
        If chkIP5v3.Checked Then CargaInforme(12, 3)
        If chkIP5v4.Checked Then CargaInforme(12, 4)

        ' Reached only after every ticked report has returned.
        btnInicio.Enabled = True
    End Sub

    ''' <summary>
    ''' Clears every filter selection and both date fields first, then calls CargarCombos, so the
    ''' combos are reloaded from a blank selection.
    ''' </summary>
    Private Sub btnBorrarParametros_Click(sender As Object, e As EventArgs) Handles btnBorrarParametros.Click

        cboCampana.SelectedIndex = -1
        cboLista.SelectedIndex = -1
        cboOperador.SelectedIndex = -1
        cboAccion.SelectedIndex = -1
        cboMotivo.SelectedIndex = -1
        cboResultado.SelectedIndex = -1
        cboSituacion.SelectedIndex = -1
        Desde.Text = ""
        Hasta.Text = ""
        CargarCombos()
    End Sub

    ''' <summary>
    ''' Shared by all seven group check boxes, but only the state of chkOportunidades decides the
    ''' outcome. The situation filter is loaded and shown only while that box is checked. In both
    ''' branches the situation selection is reset so that no stale situation carries over.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles chkActividad.CheckedChanged, chkProductividad.CheckedChanged, chkOportunidades.CheckedChanged, chkLeads.CheckedChanged, chkV.CheckedChanged, CheckBox7.CheckedChanged, CheckBox6.CheckedChanged
        If chkOportunidades.CheckState = CheckState.Checked Then
            'cargar situaciones
            CargarSituaciones()
            cboSituacion.SelectedValue = ""
            frameSit.Visible = True
        Else
            'vista normal
            frameSit.Visible = False
            cboSituacion.SelectedValue = ""
        End If
    End Sub

    ''' <summary>
    ''' Start and End are cut to their short-date text, turned back into Date by CDate, and
    ''' implicitly converted to text again. The fields therefore hold only the date, without a time
    ''' part, in the current culture's short format.
    ''' </summary>
    Private Sub Fecha_DateSelected(sender As Object, e As DateRangeEventArgs) Handles Fecha.DateSelected
        Desde.Text = CDate(e.Start.ToShortDateString)
        Hasta.Text = CDate(e.End.ToShortDateString)
    End Sub

    ''' <summary>
    ''' Each toggle of the closed-campaigns box reloads the campaign list through CargarCampanas.
    ''' </summary>
    Private Sub chkCerradas_CheckedChanged(sender As Object, e As EventArgs) Handles chkCerradas.CheckedChanged
        CargarCampanas()
    End Sub

    Private Sub ChkI3V1_CheckedChanged(sender As Object, e As EventArgs) Handles chkI3V1.CheckedChanged
    End Sub

    ''' <summary>
    ''' Reloads the operator combo through CargarAllOperadores.
    ''' </summary>
    Private Sub BtnOperador_Click(sender As Object, e As EventArgs) Handles btnOperador.Click
        CargarAllOperadores()
    End Sub

    ''' <summary>
    ''' Generates one PDF per lead row returned for the date range and the optional campaign, list
    ''' and operator filters. Each file goes into a year/month subfolder based on the lead's own
    ''' date.
    ''' </summary>
    Private Sub GenerarPDFsLeads()
        Dim dtLeads As DataTable

        ' Or evaluates both checks; if either field is not a valid date, nothing is queried.
        If Not IsDate(Desde.Text) Or Not IsDate(Hasta.Text) Then
            MessageBox.Show("Indique fechas Desde y Hasta para generar los PDFs", "SE REQUIEREN FECHAS")
            Exit Sub
        Else
            ' IIf evaluates both branches and returns Object. A combo with no selection
            ' contributes an empty string, and the DAO receives the dates as text.
            dtLeads = mdsCallaria.GetLeadsByFechaCampanaListaOperador(Desde.Text, Hasta.Text, IIf(Not IsNothing(cboCampana.SelectedValue), cboCampana.SelectedValue, ""), IIf(Not IsNothing(cboLista.SelectedValue), cboLista.SelectedValue, ""), IIf(Not IsNothing(cboOperador.SelectedValue), cboOperador.SelectedValue, ""))
        End If
        ' Only a Nothing table is caught here. An empty table passes through, the loop does no
        ' work, and the LEADS folder is still opened if it exists.
        If IsNothing(dtLeads) Then
            MessageBox.Show("Sin datos con los parámetros indicados", "AJUSTE PARÁMETROS")
            Exit Sub
        End If
        Try
            Progreso.Minimum = 0
            ' Maximum equals the row count and Value is set to i + 1 after each row, so the bar is
            ' full exactly at the last row.
            Progreso.Maximum = dtLeads.Rows.Count

            Dim vvvParModulo As String
            Dim VVVAccionId As Long
            Dim vvvFechaInforme As DateTime
            Dim vvvContactoId As Long

            For i As Long = 0 To dtLeads.Rows.Count - 1
                ' NoNulosN is applied to ID and ContactoID before they feed the file name, while
                ' Fecha is assigned directly to a DateTime.
                VVVAccionId = NoNulosN(dtLeads.Rows(i)("ID"))
                vvvContactoId = NoNulosN(dtLeads.Rows(i)("ContactoID"))

                vvvFechaInforme = dtLeads.Rows(i)("Fecha")
                ' The parameter string is a series of comma-terminated "name;value" pairs. Here it
                ' carries only the action id, and the report then filters to that action.
                vvvParModulo = "IDAccion" & ";" & "" & fsqEntero(VVVAccionId) & ","
                'Agregamos Fecha de Hoy
                If vvvNemonico = "PRE" Or vvvNemonico = "TLV" Then
                    ' Only for the PRE or TLV mnemonic, a "Hoy" pair with today's date in
                    ' dd/MM/yyyy is appended.
                    vvvParModulo = vvvParModulo & "Hoy" & ";" & "" & Format(Now, "dd/MM/yyyy") & ","
                End If
                'agregar solo parámetro accionID;    
                'luego en el RPT() filtrar la accion

                Dim VVVFICHERO As String = MiRutaGD + "LEADS" & "\" & vvvFechaInforme.ToString("yyyy") & "\" & vvvFechaInforme.ToString("MM") & "\"
                ' The year/month folder is created the first time a lead from that month is met.
                ' MkDir creates only the last folder level, so MiRutaGD\LEADS\yyyy has to exist
                ' already.
                If Not compruebaDirectorio(VVVFICHERO) Then
                    MkDir(VVVFICHERO)
                End If

                ' Name pattern: lead timestamp as yyyyMMddHHmm, contact id and action id each
                ' padded to seven digits, then a space before vvvPDFext. For example, contact 42
                ' and action 1234 give "...-0000042-0001234 ". Two actions with the same
                ' timestamp, contact and id would share one file name.
                VVVFICHERO = VVVFICHERO & vvvFechaInforme.ToString("yyyyMMddHHmm") & "-" & vvvContactoId.ToString("0000000") & "-" & VVVAccionId.ToString("0000000") & " "
                VVVFICHERO = VVVFICHERO & vvvPDFext

                Dim vvvFichInf As String = "rptLEADsArchivo.rpt"
                ' A new Imprimir object is created for every row.
                Dim miimpresion As New NorviNor.CRM.Impresion.Imprimir
                Ayuda.Text = String.Format("Generando [LEAD]...{0}/{1}", i + 1, dtLeads.Rows.Count)
                miimpresion.GenerarPDF(vvvAplicacion, "Generando PDF " & cboResultado.Text, vvvFichInf, "", vvvParModulo, True, VVVFICHERO)
                'Ruta, titulo, NombreReport, filtrosunusados, parametrosDisponibles, previewON, fichgenerado

                Progreso.Value = i + 1
                ' The loop runs on the UI thread, so the status strip is repainted explicitly to
                ' show the counter and the bar while it runs.
                stStatus.Refresh()
            Next
            dtLeads.Dispose()
            ' Rows.Count is still read after Dispose for the summary text.
            Ayuda.Text = String.Format("Generandos {0} [LEADS] en {1}\LEADS", dtLeads.Rows.Count, MiRutaGD)
            Progreso.Value = 0
            stStatus.Refresh()
            If compruebaDirectorio(MiRutaGD + "LEADS" & "\") Then
                ' Process.Start on a folder path opens it in the shell once all files are written.
                Process.Start(MiRutaGD + "LEADS" & "\")
            End If
        Catch ex As Exception
            ' Any exception ends the loop at that row. PDFs already written for earlier rows stay
            ' on disk.
            MessageBox.Show(ex.Message, "Generar PDFs", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same query, parameter string, folder layout and file naming as GenerarPDFsLeads: one PDF per
    ''' lead row with its own IDAccion parameter.
    ''' </summary>
    Private Sub GenerarPDFsUnoAUnoDeLeads()
        Dim dtLeads As DataTable

        If Not IsDate(Desde.Text) Or Not IsDate(Hasta.Text) Then
            MessageBox.Show("Indique fechas Desde y Hasta para generar los PDFs", "SE REQUIEREN FECHAS")
            Exit Sub
        Else
            dtLeads = mdsCallaria.GetLeadsByFechaCampanaListaOperador(Desde.Text, Hasta.Text, IIf(Not IsNothing(cboCampana.SelectedValue), cboCampana.SelectedValue, ""), IIf(Not IsNothing(cboLista.SelectedValue), cboLista.SelectedValue, ""), IIf(Not IsNothing(cboOperador.SelectedValue), cboOperador.SelectedValue, ""))
        End If
        ' A Nothing result stops here, while an empty table produces no files.
        If IsNothing(dtLeads) Then
            MessageBox.Show("Sin datos con los parámetros indicados", "AJUSTE PARÁMETROS")
            Exit Sub
        End If
        Try
            Progreso.Minimum = 0
            Progreso.Maximum = dtLeads.Rows.Count

            Dim vvvParModulo As String
            Dim VVVAccionId As Long
            Dim vvvFechaInforme As DateTime
            Dim vvvContactoId As Long

            ' Each pass builds the parameter string, makes sure the year/month folder exists, and
            ' writes that row's PDF before advancing the progress bar.
            For i As Long = 0 To dtLeads.Rows.Count - 1
                VVVAccionId = NoNulosN(dtLeads.Rows(i)("ID"))
                vvvContactoId = NoNulosN(dtLeads.Rows(i)("ContactoID"))

                vvvFechaInforme = dtLeads.Rows(i)("Fecha")
                vvvParModulo = "IDAccion" & ";" & "" & fsqEntero(VVVAccionId) & ","
                'Agregamos Fecha de Hoy
                If vvvNemonico = "PRE" Or vvvNemonico = "TLV" Then
                    vvvParModulo = vvvParModulo & "Hoy" & ";" & "" & Format(Now, "dd/MM/yyyy") & ","
                End If
                'agregar solo parámetro accionID;    
                'luego en el RPT() filtrar la accion

                Dim VVVFICHERO As String = MiRutaGD + "LEADS" & "\" & vvvFechaInforme.ToString("yyyy") & "\" & vvvFechaInforme.ToString("MM") & "\"
                If Not compruebaDirectorio(VVVFICHERO) Then
                    MkDir(VVVFICHERO)
                End If

                ' Same pattern as in GenerarPDFsLeads: timestamp, then contact and action ids
                ' padded to seven digits, then a space before the extension.
                VVVFICHERO = VVVFICHERO & vvvFechaInforme.ToString("yyyyMMddHHmm") & "-" & vvvContactoId.ToString("0000000") & "-" & VVVAccionId.ToString("0000000") & " "
                VVVFICHERO = VVVFICHERO & vvvPDFext

                Dim vvvFichInf As String = "rptLEADsArchivo.rpt"
                Dim miimpresion As New NorviNor.CRM.Impresion.Imprimir
                Ayuda.Text = String.Format("Generando [LEAD]...{0}/{1}", i + 1, dtLeads.Rows.Count)
                miimpresion.GenerarPDF(vvvAplicacion, "Generando PDF " & cboResultado.Text, vvvFichInf, "", vvvParModulo, True, VVVFICHERO)
                'Ruta, titulo, NombreReport, filtrosunusados, parametrosDisponibles, previewON, fichgenerado

                Progreso.Value = i + 1
                stStatus.Refresh()
            Next
            dtLeads.Dispose()
            Ayuda.Text = String.Format("Generandos {0} [LEADS] en {1}\LEADS", dtLeads.Rows.Count, MiRutaGD)
            Progreso.Value = 0
            stStatus.Refresh()
            If compruebaDirectorio(MiRutaGD + "LEADS" & "\") Then
                Process.Start(MiRutaGD + "LEADS" & "\")
            End If
        Catch ex As Exception
            ' A failure on one row stops the remaining rows; files already generated are kept.
            MessageBox.Show(ex.Message, "Generar PDFs", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Generates a single PDF for the whole filter set instead of one per lead. The report receives
    ''' the ranges and filters as parameters rather than an action id.
    ''' </summary>
    Private Sub GenerarPDFDeLeads()
        'por criterios
        If Not IsDate(Desde.Text) Or Not IsDate(Hasta.Text) Then
            MessageBox.Show("Indique fechas Desde y Hasta para generar los PDFs", "SE REQUIEREN FECHAS")
            Exit Sub
        End If

        Dim vvvCampana As String = ""
        Dim vvvLista As String = ""
        Dim vvvOperador As String = ""
        Dim vvvParModulo As String = ""

        'repasar filtros: aqui filtramos por campana

        vvvCampana = IIf(Not IsNothing(cboCampana.SelectedValue), cboCampana.SelectedValue, "")
        vvvLista = IIf(Not IsNothing(cboLista.SelectedValue), cboLista.SelectedValue, "")
        vvvOperador = IIf(Not IsNothing(cboOperador.SelectedValue), cboOperador.SelectedValue, "")

        Try
            ' The dates are passed exactly as typed, and empty filters are passed as empty values.
            ' For example, with no campaign the string contains "Campana;,".
            vvvParModulo = String.Format("Desde;{0},Hasta;{1},Campana;{2},Lista;{3},Operador;{4},", Desde.Text, Hasta.Text, vvvCampana, vvvLista, vvvOperador)

            'Agregamos Fecha de Hoy
            If vvvNemonico = "PRE" Or vvvNemonico = "TLV" Then
                ' Same PRE/TLV rule as in the per-lead routines: a "Hoy" pair with today's date is
                ' appended.
                vvvParModulo = vvvParModulo & "Hoy" & ";" & "" & Format(Now, "dd/MM/yyyy") & ","
            End If

            ' All criteria PDFs go into the LEADS root rather than into year/month subfolders.
            Dim VVVFICHERO As String = MiRutaGD + "LEADS" & "\"
            If Not compruebaDirectorio(VVVFICHERO) Then
                MkDir(VVVFICHERO)
            End If

            ' Converting the text to Date relies on the IsDate check above and on the current
            ' culture.
            Dim vvvDesde As Date = Desde.Text
            Dim vvvHasta As Date = Hasta.Text

            VVVFICHERO = String.Format("{0}({1})-({2})-c({3})-l({4})-o({5})", VVVFICHERO, vvvDesde.ToString("yyyy-MM-dd"), vvvHasta.ToString("yyyy-MM-dd"), IIf(vvvCampana.Length > 0, vvvCampana, "todas"), IIf(vvvLista.Length > 0, vvvLista, "todas"), IIf(vvvOperador.Length > 0, vvvOperador, "todos"))
            VVVFICHERO = VVVFICHERO & vvvPDFext

            Dim vvvFichInf As String = "rptLEADsArchivo.rpt"
            Dim miimpresion As New NorviNor.CRM.Impresion.Imprimir
            Ayuda.Text = String.Format("Generando informe de [LEADs]...")
            miimpresion.GenerarPDF(vvvAplicacion, "Generando PDF " & cboResultado.Text, vvvFichInf, "", vvvParModulo, True, VVVFICHERO)
            'Ruta, titulo, NombreReport, filtrosunusados, parametrosDisponibles, previewON, fichgenerado

            stStatus.Refresh()
            Ayuda.Text = String.Format("Generando informe de [LEADS] en {0}\LEADS", MiRutaGD)
            ' The bar is only reset here, since this routine never advances it.
            Progreso.Value = 0
            stStatus.Refresh()
            If compruebaDirectorio(MiRutaGD + "LEADS" & "\") Then
                Process.Start(MiRutaGD + "LEADS" & "\")
            End If
        Catch ex As Exception
            ' Errors from the folder creation, the date conversion or the report call are all
            ' shown in this single message box.
            MessageBox.Show(ex.Message, "Generar PDFs LEADS", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


End Class

Imports System.Data.SqlClient
Imports ActiveUp.Net.Mail
Imports System.Net.Mime
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmMailMasivo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the current mailing as one Emailings row keyed by the text in txtLocalizador. The
    ''' first save inserts a bare row with just that key, and every save then rewrites all the other
    ''' columns with one UPDATE built from the controls. The counters read here are also copied into
    ''' the form fields vCLista to vCError.
    ''' </summary>
    Private Sub btnGrabar_Click(sender As Object, e As EventArgs) Handles btnGrabar.Click
        Dim vSQL As String, vPrioridad As String = "N"
        Dim vLimite As Long

        ' Nothing is saved without a key, because both the insert and the UPDATE's where clause
        ' use it.
        If Trim(txtLocalizador.Text) = "" Then MsgBox("Debe indicar un localizador") : txtLocalizador.Focus() : Exit Sub

        ' Priority defaults to N. B is tested last, so B wins if both A and B are checked.
        If PrioridadA.Checked = True Then vPrioridad = "A"
        If PrioridadB.Checked = True Then vPrioridad = "B"

        ' An empty Tag means this mailing has no row yet. After the insert, the Tag holds the key,
        ' so later saves skip the insert. Limpiar clears the Tag again, so the next save starts a
        ' new row.
        If btnGrabar.Tag = "" Then
            vSQL = "insert into Emailings (LOcalizador) values (" & preTexto(txtLocalizador.Text) & ")"
            InsertaBD(vSQL)
            btnGrabar.Tag = txtLocalizador.Text
        End If

        vSQL = "UPDATE Emailings SET "
        vSQL = vSQL & "Fecha=" & FecSql(Fecha.Value)
        If IsDate(FHInicio.Text) Then vSQL = vSQL & ",Inicio=" & FecHoraSql(FHInicio.Text)
        If IsDate(FHFinal.Text) Then vSQL = vSQL & ",Final=" & FecHoraSql(FHFinal.Text)
        ' The schedule time is written only when the scheduler box is checked and the text parses
        ' as a date. Otherwise the column keeps its stored value.
        If chkPlanificador.Checked Then If IsDate(FHPlanificador.Text) Then vSQL = vSQL & ",FHPlanificador=" & FecHoraSql(FHPlanificador.Text)
        Dim vCEnviados As Long = 0

        If IsNumeric(lblEnviados.Text) Then vCEnviados = CLng(lblEnviados.Text)
        Dim SegEmail As Long = 0
        ' Tiempo is the run length in seconds, and SegEmail is that length divided by the sent
        ' count, rounded by CLng. For example, 10:00:00 to 10:05:00 is 300 seconds, and 120 sent
        ' gives 2.5, which CLng rounds to 2. Without both dates, both columns are written as 0.
        If IsDate(FHInicio.Text) And IsDate(FHFinal.Text) Then
            Dim vTiempoT As Long = DateDiff(DateInterval.Second, CDate(FHInicio.Text), CDate(FHFinal.Text))
            If vCEnviados > 0 AndAlso vTiempoT <> 0 Then SegEmail = CLng(vTiempoT / vCEnviados)
            vSQL = vSQL & ",Tiempo=" & vTiempoT.ToString
            vSQL = vSQL & ",SegEmail=" & SegEmail.ToString
        Else
            vSQL = vSQL & ",Tiempo=0"
            vSQL = vSQL & ",SegEmail=0"
        End If

        ' A counter label whose text isn't numeric counts as zero.
        If IsNumeric(lblListaC.Text) Then vCLista = CLng(lblListaC.Text) Else vCLista = 0
        If IsNumeric(lblCabecera.Text) Then vCEnviar = CLng(lblCabecera.Text) Else vCEnviar = 0
        If IsNumeric(lblEnviados.Text) Then vEnviados = CLng(lblEnviados.Text) Else vEnviados = 0
        If IsNumeric(lblRepetidos.Text) Then vDuplicados = CLng(lblRepetidos.Text) Else vDuplicados = 0
        If IsNumeric(lblEnviadosOK.Text) Then vSError = CLng(lblEnviadosOK.Text) Else vSError = 0
        If IsNumeric(lblEnviadosKO.Text) Then vCError = CLng(lblEnviadosKO.Text) Else vCError = 0
        ' TryParse leaves vLimite at 0 when the field is empty or not numeric.
        Long.TryParse(txtEnvios.Text, vLimite)

        vSQL = vSQL & ",Limite=" & vLimite.ToString

        vSQL = vSQL & ",Campana=" & preTexto(cboCampana.SelectedValue)
        vSQL = vSQL & ",Lista=" & preTexto(cboLista.SelectedValue)
        vSQL = vSQL & ",Motivo=" & preTexto(cboMotivo.SelectedValue)
        vSQL = vSQL & ",Colaborador=" & preTexto(vvvUsu)

        vSQL = vSQL & ",Descripcion=" & preTexto(txtDescripcion.Text)
        vSQL = vSQL & ",Asunto=" & preTexto(Asunto.Text)
        vSQL = vSQL & ",CCO=" & preTexto(CCO.Text)
        vSQL = vSQL & ",Plantilla=" & preTexto(cboPlantilla.Text)
        vSQL = vSQL & ",Prioridad=" & preTexto(vPrioridad)
        ' Each CheckState goes into the SQL as its number: 0 for unchecked, 1 for checked and 2
        ' for indeterminate.
        vSQL = vSQL & ",HTML=" & HTML.CheckState
        vSQL = vSQL & ",Entrega=" & chkEntrega.CheckState
        vSQL = vSQL & ",Lectura=" & chkCLectura.CheckState
        vSQL = vSQL & ",Adjuntos=" & preTexto(Adjuntos.Text)

        vSQL = vSQL & ",CLista=" & vCLista.ToString
        vSQL = vSQL & ",CEnviar=" & vCEnviar.ToString
        vSQL = vSQL & ",CEnviados=" & vEnviados.ToString
        vSQL = vSQL & ",Duplicados=" & vDuplicados.ToString
        vSQL = vSQL & ",SinError=" & vSError.ToString
        vSQL = vSQL & ",ConError=" & vCError.ToString

        vSQL = vSQL & ",PLanificador=" & chkPlanificador.CheckState
        vSQL = vSQL & ",Remitente=" & preTexto(EmailUsu.Text)
        vSQL = vSQL & ",Email=" & preTexto(EmailDireccion.Text)
        vSQL = vSQL & ",Cuenta=" & preTexto(EmailCta.Text)
        vSQL = vSQL & ",PWD=" & preTexto(EmailPwd.Text)
        vSQL = vSQL & ",Puerto=" & preTexto(EmailPuerto.Text)
        vSQL = vSQL & ",PuertoImap=" & preTexto(PuertoIMAP.Text)
        vSQL = vSQL & ",Servidor=" & preTexto(EmailServidor.Text)
        vSQL = vSQL & ",ServidorIMAP=" & preTexto(ServidorIMAP.Text)
        vSQL = vSQL & ",SSL=" & EmailSSL.CheckState
        vSQL = vSQL & ",SSLIMAP=" & SSLImap.CheckState

        ' R1 to R9 store the result chosen for each outcome. UpdateMsg reads cbo2Dev, cbo3Rob and
        ' cbo6Res directly from the form for bounced, opted-out and answered messages.
        vSQL = vSQL & ",R1=" & preTexto(cbo1NoEnv.SelectedValue)
        vSQL = vSQL & ",R2=" & preTexto(cbo2Dev.SelectedValue)
        vSQL = vSQL & ",R3=" & preTexto(cbo3Rob.SelectedValue)
        vSQL = vSQL & ",R4=" & preTexto(cbo4Entregado.SelectedValue)
        vSQL = vSQL & ",R5=" & preTexto(cbo5Leido.SelectedValue)
        vSQL = vSQL & ",R6=" & preTexto(cbo6Res.SelectedValue)
        vSQL = vSQL & ",R7=" & preTexto(cbo7No.SelectedValue)
        vSQL = vSQL & ",R8=" & preTexto(cbo8Lead.SelectedValue)
        vSQL = vSQL & ",R9=" & preTexto(cbo9Venta.SelectedValue)
        vSQL = vSQL & " where localizador=" & preTexto(txtLocalizador.Text)
        EjecutaBD(vSQL, False)
    End Sub

    ''' <summary>
    ''' Resets the form for a new mailing. The txtLocalizador text itself is not cleared. All three
    ''' priority buttons are unchecked, which saves as N because btnGrabar_Click defaults to it.
    ''' </summary>
    Private Sub Limpiar()

        btnGrabar.Tag = ""
        FHPlanificador.Text = ""
        Fecha.Value = Now
        FHInicio.Text = ""
        FHFinal.Text = ""
        vTiempo = 0
        vSegEmail = 0
        cboCampana.SelectedValue = ""
        cboLista.SelectedValue = ""
        cboMotivo.SelectedValue = ""
        txtDescripcion.Text = ""
        Asunto.Text = ""
        CCO.Text = ""
        cboPlantilla.Text = ""
        PrioridadA.Checked = False
        PrioridadB.Checked = False
        PrioridadN.Checked = False
        HTML.CheckState = CheckState.Unchecked
        chkEntrega.CheckState = CheckState.Unchecked
        chkCLectura.CheckState = CheckState.Unchecked
        chkPlanificador.CheckState = CheckState.Unchecked
        EmailSSL.CheckState = CheckState.Unchecked
        SSLImap.CheckState = CheckState.Unchecked
        Adjuntos.Text = ""
        ' These form fields mirror the counters that btnGrabar_Click copies from the labels. The
        ' labels themselves keep their text.
        vCLista = 0
        vCEnviar = 0
        vEnviados = 0
        vDuplicados = 0
        vSError = 0
        vCError = 0
        EmailUsu.Text = ""
        EmailDireccion.Text = ""
        EmailCta.Text = ""
        EmailPwd.Text = ""
        EmailPuerto.Text = ""
        EmailServidor.Text = ""
        PuertoIMAP.Text = ""
        ServidorIMAP.Text = ""

        cbo1NoEnv.SelectedValue = ""
        cbo2Dev.SelectedValue = ""
        cbo3Rob.SelectedValue = ""
        cbo4Entregado.SelectedValue = ""
        cbo5Leido.SelectedValue = ""
        cbo6Res.SelectedValue = ""
        cbo7No.SelectedValue = ""
        cbo8Lead.SelectedValue = ""
        cbo9Venta.SelectedValue = ""
    End Sub

End Class

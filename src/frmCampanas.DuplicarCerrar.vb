' Duplicates a campaign together with its child rows under a new code, closes or reopens a
' campaign, deletes or archives its pending actions, and keeps the list order and grid column
' widths. Duplication, closing and reopening build SQL text from the form's text boxes and send it
' through InsertaBD or EjecutaBD. Each of these acts on the campaign whose code is in txtCodigoC,
' and then reloads the form by simulating a click on btnActualizarC. The pending-action deletion
' validates the selections, asks for a confirmation and a password, and hands the combo boxes and
' option codes to BCAcciones. The origin and destination campaign combos each refill their own
' list and operator combos when the selection changes.
Imports NorviNor.CRM.BC
Imports NorviNor.CRM.DAO

Partial Public Class frmCampanas
    Inherits System.Windows.Forms.Form


#Region "Nuevo Nombre"

    ''' <summary>
    ''' Copies the campaign in txtCodigoC to the code in txtNuevaCampana, with the description in
    ''' txtNuevoNombre. Both boxes must be filled, and focus goes to the first empty one with
    ''' nothing written. The copy is made by seven separate statements: one for the Campanas row and
    ''' one for each child table. In every child table, only rows whose Campana equals the source
    ''' code are copied.
    ''' </summary>
    Private Sub btnCrear_Click(sender As Object, e As EventArgs) Handles btnCrear.Click
        ' Only a truly empty box is rejected, so a code made only of spaces gets past this check.
        If (txtNuevaCampana.Text = "") Then
            txtNuevaCampana.Focus()
            Exit Sub
        End If

        If (txtNuevoNombre.Text = "") Then
            txtNuevoNombre.Focus()
            Exit Sub
        End If

        '''INSERTA REGISTRO CAMPANA con el Nuevo Nombre

        Dim strsql As String
        ' INSERT ... SELECT matches columns by position, so the column list here and the SELECT
        ' list below must keep the same order and count. Only Codigo and Descripcion get new
        ' values. Every other column is copied from the source row, including Cerrada, so copying
        ' a closed campaign gives a closed copy.
        strsql = "INSERT INTO Campanas ("

        strsql = strsql & "[Codigo]"
        strsql = strsql & ",[IDClte]"
        strsql = strsql & ",[Empresa]"
        strsql = strsql & ",[Sucursal]"
        strsql = strsql & ",[Cerrada]"
        strsql = strsql & ",[Descripcion]"
        strsql = strsql & ",[Orden]"
        strsql = strsql & ",[Desde]"
        strsql = strsql & ",[Hasta]"
        strsql = strsql & ",[DiasS]"
        strsql = strsql & ",[Dias]"
        strsql = strsql & ",[Posiciones]"
        strsql = strsql & ",[Intentos]"
        strsql = strsql & ",[MLL]"
        strsql = strsql & ",[HorasDia]"
        strsql = strsql & ",[PrecioM]"
        strsql = strsql & ",[PrecioH]"
        strsql = strsql & ",[TipoPrecio]"
        strsql = strsql & ",[LI1]"
        strsql = strsql & ",[LI2]"
        strsql = strsql & ",[LF1]"
        strsql = strsql & ",[LF2]"
        strsql = strsql & ",[LH]"
        strsql = strsql & ",[MI1]"
        strsql = strsql & ",[MI2]"
        strsql = strsql & ",[MF1]"
        strsql = strsql & ",[MF2]"
        strsql = strsql & ",[MH]"
        strsql = strsql & ",[XI1]"
        strsql = strsql & ",[XI2]"
        strsql = strsql & ",[XF1]"
        strsql = strsql & ",[XF2]"
        strsql = strsql & ",[XH]"
        strsql = strsql & ",[JI1]"
        strsql = strsql & ",[JI2]"
        strsql = strsql & ",[JF1]"
        strsql = strsql & ",[JF2]"
        strsql = strsql & ",[JH]"
        strsql = strsql & ",[VI1]"
        strsql = strsql & ",[VI2]"
        strsql = strsql & ",[VF1]"
        strsql = strsql & ",[VF2]"
        strsql = strsql & ",[VH]"
        strsql = strsql & ",[SI1]"
        strsql = strsql & ",[SI2]"
        strsql = strsql & ",[SF1]"
        strsql = strsql & ",[SF2]"
        strsql = strsql & ",[SH]"
        strsql = strsql & ",[DI1]"
        strsql = strsql & ",[DI2]"
        strsql = strsql & ",[DF1]"
        strsql = strsql & ",[DF2]"
        strsql = strsql & ",[DH]"
        strsql = strsql & ",[LLMin]"
        strsql = strsql & ",[MD]"
        strsql = strsql & ",[MS]"
        strsql = strsql & ",[MM]"
        strsql = strsql & ",[MC]"

        strsql = strsql & ",[LLH]"
        strsql = strsql & ",[LLD]"

        strsql = strsql & ",[LLS]"
        strsql = strsql & ",[LLM]"
        strsql = strsql & ",[LLC]"
        strsql = strsql & ",[HD]"
        strsql = strsql & ",[HS]"
        strsql = strsql & ",[HM]"
        strsql = strsql & ",[HC]"

        strsql = strsql & ",[SCampana]"
        strsql = strsql & ",[MCampana]"
        strsql = strsql & ",[SrPresupuesto]"
        strsql = strsql & ",[NrPresupuesto]"
        strsql = strsql & ",[FePresupuesto]"
        strsql = strsql & ",[ImPresupuesto]"
        strsql = strsql & ",[SrFactura]"
        strsql = strsql & ",[NrFactura]"
        strsql = strsql & ",[FeFactura]"
        strsql = strsql & ",[ImFactura]"
        strsql = strsql & ",[Aceptada]"
        strsql = strsql & ",[Facturada]"
        strsql = strsql & ",[Pagada]"
        strsql = strsql & ",[FP]"
        strsql = strsql & ",[Iban]"
        strsql = strsql & ",[Entidad]"
        strsql = strsql & ",[Oficina]"
        strsql = strsql & ",[DC]"
        strsql = strsql & ",[Cuenta]) "
        strsql = strsql & " SELECT "
        ' The first select item fills Codigo, and the fifth item, on the Descripcion line below,
        ' fills the new description.
        strsql = strsql & preTexto(txtNuevaCampana.Text)
        strsql = strsql & ",[IDClte]"
        strsql = strsql & ",[Empresa]"
        strsql = strsql & ",[Sucursal]"
        strsql = strsql & ",[Cerrada]"
        strsql = strsql & "," & preTexto(txtNuevoNombre.Text)
        strsql = strsql & ",[Orden]"
        strsql = strsql & ",[Desde]"
        strsql = strsql & ",[Hasta]"
        strsql = strsql & ",[DiasS]"
        strsql = strsql & ",[Dias]"
        strsql = strsql & ",[Posiciones]"
        strsql = strsql & ",[Intentos]"
        strsql = strsql & ",[MLL]"
        strsql = strsql & ",[HorasDia]"
        strsql = strsql & ",[PrecioM]"
        strsql = strsql & ",[PrecioH]"
        strsql = strsql & ",[TipoPrecio]"
        strsql = strsql & ",[LI1]"
        strsql = strsql & ",[LI2]"
        strsql = strsql & ",[LF1]"
        strsql = strsql & ",[LF2]"
        strsql = strsql & ",[LH]"
        strsql = strsql & ",[MI1]"
        strsql = strsql & ",[MI2]"
        strsql = strsql & ",[MF1]"
        strsql = strsql & ",[MF2]"
        strsql = strsql & ",[MH]"
        strsql = strsql & ",[XI1]"
        strsql = strsql & ",[XI2]"
        strsql = strsql & ",[XF1]"
        strsql = strsql & ",[XF2]"
        strsql = strsql & ",[XH]"
        strsql = strsql & ",[JI1]"
        strsql = strsql & ",[JI2]"
        strsql = strsql & ",[JF1]"
        strsql = strsql & ",[JF2]"
        strsql = strsql & ",[JH]"
        strsql = strsql & ",[VI1]"
        strsql = strsql & ",[VI2]"
        strsql = strsql & ",[VF1]"
        strsql = strsql & ",[VF2]"
        strsql = strsql & ",[VH]"
        strsql = strsql & ",[SI1]"
        strsql = strsql & ",[SI2]"
        strsql = strsql & ",[SF1]"
        strsql = strsql & ",[SF2]"
        strsql = strsql & ",[SH]"
        strsql = strsql & ",[DI1]"
        strsql = strsql & ",[DI2]"
        strsql = strsql & ",[DF1]"
        strsql = strsql & ",[DF2]"
        strsql = strsql & ",[DH]"
        strsql = strsql & ",[LLMin]"
        strsql = strsql & ",[MD]"
        strsql = strsql & ",[MS]"
        strsql = strsql & ",[MM]"
        strsql = strsql & ",[MC]"

        strsql = strsql & ",[LLH]"
        strsql = strsql & ",[LLD]"

        strsql = strsql & ",[LLS]"
        strsql = strsql & ",[LLM]"
        strsql = strsql & ",[LLC]"
        strsql = strsql & ",[HD]"
        strsql = strsql & ",[HS]"
        strsql = strsql & ",[HM]"
        strsql = strsql & ",[HC]"

        strsql = strsql & ",[SCampana]"
        strsql = strsql & ",[MCampana]"
        strsql = strsql & ",[SrPresupuesto]"
        strsql = strsql & ",[NrPresupuesto]"
        strsql = strsql & ",[FePresupuesto]"
        strsql = strsql & ",[ImPresupuesto]"
        strsql = strsql & ",[SrFactura]"
        strsql = strsql & ",[NrFactura]"
        strsql = strsql & ",[FeFactura]"
        strsql = strsql & ",[ImFactura]"
        strsql = strsql & ",[Aceptada]"
        strsql = strsql & ",[Facturada]"
        strsql = strsql & ",[Pagada]"
        strsql = strsql & ",[FP]"
        strsql = strsql & ",[Iban]"
        strsql = strsql & ",[Entidad]"
        strsql = strsql & ",[Oficina]"
        strsql = strsql & ",[DC]"
        strsql = strsql & ",[Cuenta] "

        strsql = strsql & " FROM [Campanas] "

        ' If no Campanas row has this code, zero rows are inserted, and the child copies that
        ' follow also find nothing to copy.
        strsql = strsql & " WHERE CODIGO=" & preTexto(txtCodigoC.Text)

        ' The main row is written first. Each block below repeats the same INSERT ... SELECT
        ' pattern for one child table and changes only the Campana value to the new code.
        InsertaBD(strsql)

        ''INSERTA en CAMPANAS-ACCIONES
        strsql = ""
        ' Copies the action types linked to the source campaign.
        strsql = strsql & "INSERT INTO [CampanasAC] ("

        strsql = strsql & "[Campana]"
        strsql = strsql & ",[AccionT]"
        strsql = strsql & ") "

        strsql = strsql & " SELECT "
        strsql = strsql & preTexto(txtNuevaCampana.Text) & " as [Campana]"
        strsql = strsql & ",[AccionT]"


        strsql = strsql & " FROM [CampanasAC] "

        strsql = strsql & " WHERE "
        strsql = strsql & " Campana=" & preTexto(txtCodigoC.Text)

        InsertaBD(strsql)

        ''INSERTA en CAMPANAS-Articulos
        strsql = ""
        ' Copies the campaign's articles with all their price, commission, VAT group, discount,
        ' cost and order columns unchanged.
        strsql = strsql & "INSERT INTO [CampanasAr] ("

        strsql = strsql & "[Campana]"
        strsql = strsql & ",[Articulo]"
        strsql = strsql & ",[Precio]"
        strsql = strsql & ",[COpeV]"
        strsql = strsql & ",[COpeL]"
        strsql = strsql & ",[CSupV]"
        strsql = strsql & ",[CSupL]"
        strsql = strsql & ",[Porcien]"
        strsql = strsql & ",[GrupoIVA]"
        strsql = strsql & ",[VentaMinima]"
        strsql = strsql & ",[Descuento]"
        strsql = strsql & ",[Coste]"
        strsql = strsql & ",[Orden]"
        strsql = strsql & ") "

        strsql = strsql & " SELECT "
        strsql = strsql & preTexto(txtNuevaCampana.Text) & " as [Campana]"
        strsql = strsql & ",[Articulo]"
        strsql = strsql & ",[Precio]"
        strsql = strsql & ",[COpeV]"
        strsql = strsql & ",[COpeL]"
        strsql = strsql & ",[CSupV]"
        strsql = strsql & ",[CSupL]"
        strsql = strsql & ",[Porcien]"
        strsql = strsql & ",[GrupoIVA]"
        strsql = strsql & ",[VentaMinima]"
        strsql = strsql & ",[Descuento]"
        strsql = strsql & ",[Coste]"
        strsql = strsql & ",[Orden]"

        strsql = strsql & " FROM [CampanasAr] "

        strsql = strsql & " WHERE "
        strsql = strsql & " Campana=" & preTexto(txtCodigoC.Text)

        InsertaBD(strsql)

        ''INSERTA en CAMPANAS-FP
        strsql = ""
        ' Copies the FP values linked to the source campaign.
        strsql = strsql & "INSERT INTO [CampanasFP] ("

        strsql = strsql & "[Campana]"
        strsql = strsql & ",[FP]"

        strsql = strsql & ") "

        strsql = strsql & " SELECT "
        strsql = strsql & preTexto(txtNuevaCampana.Text) & " as [Campana]"
        strsql = strsql & ",[FP]"

        strsql = strsql & " FROM [CampanasFP] "

        strsql = strsql & " WHERE "
        strsql = strsql & " Campana=" & preTexto(txtCodigoC.Text)

        InsertaBD(strsql)

        ''INSERTA en CAMPANAS-Listas
        strsql = ""
        ' Copies the linked lists together with their notes.
        strsql = strsql & "INSERT INTO [CampanasLT] ("

        strsql = strsql & "[Campana]"
        strsql = strsql & ",[ListaT]"
        strsql = strsql & ",[Nota]"
        strsql = strsql & ") "

        strsql = strsql & " SELECT "
        strsql = strsql & preTexto(txtNuevaCampana.Text) & " as [Campana]"
        strsql = strsql & ",[ListaT]"
        strsql = strsql & ",[Nota]"

        strsql = strsql & " FROM [CampanasLT] "

        strsql = strsql & " WHERE "
        strsql = strsql & " Campana=" & preTexto(txtCodigoC.Text)

        InsertaBD(strsql)

        ''INSERTA en CAMPANAS-Opreadores
        strsql = ""
        ' Copies the operators assigned to the source campaign.
        strsql = strsql & "INSERT INTO [CampanasOpe] ("

        strsql = strsql & "[Campana]"
        strsql = strsql & ",[Operador]"
        strsql = strsql & ") "

        strsql = strsql & " SELECT "
        strsql = strsql & preTexto(txtNuevaCampana.Text) & " as [Campana]"
        strsql = strsql & ",[Operador]"

        strsql = strsql & " FROM [CampanasOpe] "

        strsql = strsql & " WHERE "
        strsql = strsql & " Campana=" & preTexto(txtCodigoC.Text)

        InsertaBD(strsql)

        ''INSERTA en CAMPANAS-Resultados
        strsql = ""
        ' Copies the result types with their COpe and CSup values.
        strsql = strsql & "INSERT INTO [CampanasRE] ("

        strsql = strsql & "[Campana]"
        strsql = strsql & ",[ResultadoT]"
        strsql = strsql & ",[COpe]"
        strsql = strsql & ",[CSup]"


        strsql = strsql & ") "

        strsql = strsql & " SELECT "
        strsql = strsql & preTexto(txtNuevaCampana.Text) & " as [Campana]"
        strsql = strsql & ",[ResultadoT]"
        strsql = strsql & ",[COpe]"
        strsql = strsql & ",[CSup]"

        strsql = strsql & " FROM [CampanasRE] "

        strsql = strsql & " WHERE "
        strsql = strsql & " Campana=" & preTexto(txtCodigoC.Text)

        InsertaBD(strsql)

        ''Regrescar datos con los Nuevos Nombres
        btnActualizarC.PerformClick()

    End Sub
#End Region


#Region "Cerrar Campaña"
    ''' <summary>
    ''' Used by both date checks. It always moves focus to InicioC, even when FinalC is the date
    ''' that failed.
    ''' </summary>
    Private Sub AvisoFechas()
        MessageBox.Show("Indique un rango de fechas de la campaña válido")
        InicioC.Focus()
    End Sub

    ''' <summary>
    ''' If chkBorrarAcFueraC is checked, asks for a critical confirmation and validates the date
    ''' range first. A general confirmation follows, then the optional deletion of out-of-range
    ''' pending actions, and finally the campaign is marked Cerrada=1. Answering No to either
    ''' prompt, or entering a bad range, stops the method before anything is written.
    ''' </summary>
    Private Sub btnCerrarCampana_Click(sender As Object, e As EventArgs) Handles btnCerrarCampana.Click
        'Borrar Acciones agendadas fuera de las fechas de la Campaña
        If (chkBorrarAcFueraC.Checked) Then

            ' The default answer is not relied on: only an explicit No exits here, and any other
            ' result goes on to the date checks.
            If (MsgBox("Va a borrar las acciones agendadas pendientes " & vbNewLine _
                   & "fuera de las fechas de la Campaña" & vbNewLine _
                   & "Esto no tiene vuelta atrás, ASEGURESE de que es lo que quiere hacer," & vbNewLine _
                   & "¿ Seguro que quiere borrar las acciones agendadas", vbCritical + MsgBoxStyle.YesNo, "BORRADO DE ACCIONES AGENDADAS") = MsgBoxResult.No) Then
                Exit Sub
            End If
            ''Confirma FEc Inicial
            If (Not IsDate(InicioC.Text)) Or (Not IsDate(FinalC.Text)) Then
                AvisoFechas()
                Exit Sub
            End If

            ' A start after the end is rejected, for example start 10/05 with end 01/05. Equal
            ' dates are allowed.
            If (CDate(InicioC.Text) > CDate(FinalC.Text)) Then
                AvisoFechas()
                Exit Sub
            End If

        End If

        ''cERRAR CAMPAÑA
        If (MsgBox("Seguro", vbQuestion + vbYesNo, "CERRAR CAMPAÑA")) = vbNo Then Exit Sub

        ''Primero Borrar ACCIONES agendadas Fuera de las Fechas

        Dim strSQL As String

        ' The deletion runs before the close update, so the actions are removed even though the
        ' campaign is not yet closed.
        If (chkBorrarAcFueraC.Checked) Then
            ' Deletes only pending actions, meaning those whose resultado is null or empty, in
            ' this campaign. Both date comparisons are strict. For a 01/03–31/03 range, a pending
            ' action on 15/04 is deleted, one on 31/03 is kept, and one on 15/04 that has a result
            ' is kept.
            strSQL = "DELETE ACCIONES WHERE "
            strSQL = strSQL & " isnull(resultado,'')='' "
            strSQL = strSQL & "AND Campana=" & preTexto(txtCodigoC.Text)
            strSQL = strSQL & "AND (Fecha<" & FecSqlDesde(InicioC.Text)
            strSQL = strSQL & " or Fecha >" & FecSqlDesde(FinalC.Text)
            strSQL = strSQL & ") "

            InsertaBD(strSQL)

        End If

        '' CERRAR
        strSQL = "UPDATE CAMPANAS SET Cerrada=1 WHERE "
        ' Only Cerrada changes. The actions deleted above are not restored if the campaign is
        ' reopened later.
        strSQL = strSQL & "Codigo=" & preTexto(txtCodigoC.Text)

        EjecutaBD(strSQL, False)

        'Cargar de nuevo 
        btnActualizarC.PerformClick()



    End Sub

    ''' <summary>
    ''' Handles btnActivar. It reopens the campaign by setting Cerrada=0, with no confirmation, and
    ''' then reloads the form.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnActivar.Click
        '' activar
        Dim strsql As String


        strsql = "UPDATE CAMPANAS SET Cerrada=0 WHERE "
        strsql = strsql & "Codigo=" & preTexto(txtCodigoC.Text)

        EjecutaBD(strsql, False)

        'Cargar de nuevo 
        btnActualizarC.PerformClick()


    End Sub


#End Region

#Region "Borrar Acciones Pendientes"

    ''' <summary>
    ''' Checks the selections, asks for a confirmation, and then requires the password tied to
    ''' parameter PWD_CONF_1. Only after that does it turn the option controls into single-letter
    ''' codes and pass them to BCAcciones.Acciones_ArchivaryBorrarPdtes.
    ''' </summary>
    Private Sub btnBorrarAcciones_Click(sender As Object, e As EventArgs) Handles btnBorrarAcciones.Click
        Dim Tipocierre, sustituye, Archivar As String

        If (cboCampanaO.SelectedIndex < 0) Then
            MsgBox("Es necesario seleccionar una Campaña de Origen")
            Exit Sub
        End If

        ''Verificar datos acciones
        If (chkAccionesLista.Checked) Then
            ' The destination campaign, list and operator are required only when archiving to a
            ' list is requested.
            If (cboCampanaE.SelectedIndex < 0) Then
                MsgBox("Es necesario seleccionar una Campaña para recibir los datos de exportación")
                Exit Sub
            End If

            If (CboListaE.SelectedIndex < 0) Then
                MsgBox("Es necesario seleccionar una Lista para recibir los datos de exportación")
                Exit Sub
            End If

            If (cboOperadorE.SelectedIndex < 0) Then
                MsgBox("Es necesario seleccionar un Operador para recibir los datos de exportación")
                Exit Sub
            End If

            ' The destination list is compared to the origin list by SelectedValue, so choosing
            ' the same list value is rejected.
            If (CboListaE.SelectedValue = cboListaO.SelectedValue) Then
                MsgBox("Es necesario seleccionar una Lista diferente de la de Origen")
                Exit Sub
            End If

        End If
        If (MsgBox("ATENCIÓN: Va a borrar acciones que están pendientes de completar" & vbNewLine & vbNewLine &
                   " No va a poder recuperarlas después ¿ Seguro que quiere hacerlo ?",
        vbYesNo + vbExclamation + vbDefaultButton2, "ANTENCIÓN: VA A BORRAR DATOS") = MsgBoxResult.No) Then Exit Sub

        ' If Confirmar returns False, the method stops with a warning and no data changes.
        Dim miF As New frmPWD
        miF.claveParametro = "PWD_CONF_1"
        miF.texto = "Para poder borrar las acciones debe facilitar la contraseña de confirmación "
        Dim respuesta As Boolean = miF.Confirmar
        If respuesta = False Then
            Avisos.Exclamacion("Confirmación incorrecta", "CLAVE INVÁLIDA")
            Exit Sub
        End If


        ' sustituye is set to S again further down, so it reaches the call as S on every path.
        sustituye = "S"

        ' Maps the radio buttons to a code: OpcTodas gives T, opcVencidas gives S and
        ' opcPendientes gives P. With none checked, the code falls back to S, the same as
        ' opcVencidas.
        If (OpcTodas.Checked = True) Then
            Tipocierre = "T"
        ElseIf (opcVencidas.Checked) Then
            Tipocierre = "S"
        ElseIf (opcPendientes.Checked) Then
            Tipocierre = "P"
        Else
            Tipocierre = "S"   ''no presentarán
        End If

        ' Archivar is S when chkAccionesLista is checked and N otherwise.
        If (chkAccionesLista.Checked = True) Then
            Archivar = "S"
        Else
            Archivar = "N"
        End If


        sustituye = "S"


        Dim desdeA, hastaA As String
        ' Each date is sent as a short date string only when its picker's checkbox is ticked. An
        ' unticked FDesde sends an empty desdeA.
        If FDesde.Checked Then
            desdeA = FDesde.Value.ToShortDateString
        Else
            desdeA = ""
        End If

        If fHasta.Checked Then
            hastaA = fHasta.Value.ToShortDateString
        Else
            hastaA = ""
        End If


        ' The combo boxes themselves are passed, not their values. When Archivar is N, the
        ' destination combos are passed without having been validated.
        BCAcciones.Acciones_ArchivaryBorrarPdtes(cboCampanaO, cboListaO, cboOperadorO, cboCampanaE, CboListaE, cboOperadorE,
                                      desdeA, hastaA, Tipocierre, Archivar, sustituye)



    End Sub


#End Region

    Private Sub GridC_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridC.CellContentClick

    End Sub

    ''' <summary>
    ''' Refills the origin list and operator combos for the selected campaign. It exits while
    ''' SelectedValue is Nothing, for example after the selection is cleared, so the dependent
    ''' combos keep their current items.
    ''' </summary>
    Private Sub cboCampanaO_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCampanaO.SelectedIndexChanged
        If (IsNothing(cboCampanaO)) Then Exit Sub
        If (IsNothing(cboCampanaO.SelectedValue)) Then Exit Sub

        Dim vcampanaO As String = CStr(cboCampanaO.SelectedValue)

        Base.CargarListasCampana(vcampanaO, cboListaO)

        ' The value is read again after CargarListasCampana and before CargarColaboradoresCampana
        ' uses it.
        vcampanaO = CStr(cboCampanaO.SelectedValue)

        Base.CargarColaboradoresCampana(vcampanaO, cboOperadorO, False)
    End Sub

    ''' <summary>
    ''' Mirrors the origin handler for the destination combos.
    ''' </summary>
    Private Sub cboCampanaE_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCampanaE.SelectedIndexChanged
        If (IsNothing(cboCampanaE)) Then Exit Sub
        If (IsNothing(cboCampanaE.SelectedValue)) Then Exit Sub

        Dim vcampanaE As String = CStr(cboCampanaE.SelectedValue)

        Base.CargarListasCampana(vcampanaE, CboListaE)

        vcampanaE = CStr(cboCampanaE.SelectedValue)

        Base.CargarColaboradoresCampana(vcampanaE, cboOperadorE, False)
    End Sub

    ''' <summary>
    ''' Setting SelectedIndex to -1 fires the campaign handlers, which exit because SelectedValue is
    ''' Nothing. That is why the list and operator combos are cleared explicitly below. Only
    ''' opcPendientes is unchecked, so if no other option is checked afterwards, the deletion code
    ''' falls back to S.
    ''' </summary>
    Private Sub btnQuitarSelecciones_Click(sender As Object, e As EventArgs) Handles btnQuitarSelecciones.Click
        cboCampanaO.SelectedIndex = -1
        cboCampanaE.SelectedIndex = -1

        cboListaO.SelectedIndex = -1
        CboListaE.SelectedIndex = -1

        cboOperadorO.SelectedIndex = -1
        cboOperadorE.SelectedIndex = -1

        chkAccionesLista.Checked = False

        opcPendientes.Checked = False

        FDesde.Checked = False
        fHasta.Checked = False

    End Sub

    ''' <summary>
    ''' When the form closes, calls DAOCampanas.Campanas_GetAutoClicks and then
    ''' Base.ShowMenuEmpresa.
    ''' </summary>
    Private Sub frmCampanas_Closed(sender As System.Object, e As System.EventArgs) Handles Me.Closed
        DAOCampanas.Campanas_GetAutoClicks()
        Base.ShowMenuEmpresa()
    End Sub


    ''' <summary>
    ''' Column widths are saved under the form name only when the grid's Tag compares equal to an
    ''' empty string. A non-empty Tag skips saving.
    ''' </summary>
    Private Sub GridO_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles GridO.ColumnWidthChanged
        If sender.Tag <> "" Then Exit Sub
        Utils.GuardarAnchoColumnasGrid(Me.Name, CType(sender, DataGridView))
    End Sub

    Private Sub GridL_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridL.CellContentClick

    End Sub

    ''' <summary>
    ''' Writes the text of txtListaOrden as the order of the list in the current row, then reloads
    ''' the lists. If there is no current row, nothing happens.
    ''' </summary>
    Private Sub btnGrabarOrden_Click(sender As Object, e As EventArgs) Handles btnGrabarOrden.Click
        If IsNothing(GridL.CurrentRow) Then Exit Sub
        DAOListasT.UpdateOrden(GridL.CurrentRow.DataBoundItem("ListaT").ToString, txtListaOrden.Text)
        VerListasT()
    End Sub

    ''' <summary>
    ''' After confirmation, sets the order value zzzzz on every selected row of GridL, which the
    ''' prompt describes as deprioritizing. It reloads the lists even when no row is selected.
    ''' </summary>
    Private Sub btnGrabarOrdenLTZA_Click(sender As Object, e As EventArgs) Handles btnGrabarOrdenLTZA.Click
        If (MsgBox("Se va a marcar el Orden de las listas seleccionadas a zzzzz (despriorizarse)", vbQuestion + vbYesNo, "CAMBIO DE ORDEN")) = vbNo Then Exit Sub
        For i = 0 To GridL.Rows.Count - 1
            If GridL.Rows(i).Selected Then
                DAOListasT.UpdateOrden(GridL.Rows(i).Cells("ListaT").Value, "zzzzz")
            End If
        Next
        VerListasT()
    End Sub


End Class

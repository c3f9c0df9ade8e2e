' Keeps the program's settings screen in sync with two stores. Per-machine options go to the
' registry through SaveSetting. The rest are joined into one UPDATE on row ID=1 of the
' Configuracion table by GrabarConfiguracion, which runs when the save button is clicked and also
' each time one of the listed text boxes loses focus, so edits are written field by field as the
' user moves around. Shared focus handlers recolour and select the active box, and Enter walks
' focus through a fixed chain of fields. Other handlers fill province and town from the postal
' code, pick the reports folder, and check or create the configured folders.
Partial Public Class frmConfiguracion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one UPDATE covering every column of the settings row from the current control values
    ''' and runs it. Nothing is read back or compared first, so whatever is on screen, blank boxes
    ''' included, overwrites the stored row. A new setting needs both a fragment here and the right
    ''' separator, since the statement is plain string concatenation.
    ''' </summary>
    Private Sub GrabarConfiguracion()
        Dim SQL As String

        SQL = "UPDATE Configuracion SET "

        ' Text values are wrapped in single quotes with each embedded quote doubled, so the value
        ' stays one SQL literal: d'Or becomes 'd''Or'. The same pattern repeats for every text
        ' column below.
        SQL += "FichaContactos='" & Replace(txtFicha.Text, "'", "''") & "',"

        SQL += "usCIF='" & Replace(usCIF.Text, "'", "''") & "',"
        SQL += "Logo=" & preTexto(txtRutaLogo.Text) & vCo 'Comando contiene la coma necesaria
        SQL += "usNombreCial='" & Replace(usNombreCial.Text, "'", "''") & "',"
        SQL += "usRazonSocial='" & Replace(usRazonSocial.Text, "'", "''") & "',"
        SQL += "usDireccion1='" & Replace(usDireccion1.Text, "'", "''") & "',"
        SQL += "usDireccion2='" & Replace(usDireccion2.Text, "'", "''") & "',"
        SQL += "usCPostal='" & Replace(usCPostal.Text, "'", "''") & "',"
        SQL += "usPoblacion='" & Replace(usPoblacion.Text, "'", "''") & "',"
        SQL += "usProvincia='" & Replace(usProvincia.Text, "'", "''") & "',"
        SQL += "usTelefono1='" & Replace(usTelefono1.Text, "'", "''") & "',"
        SQL += "usTelefono2='" & Replace(usTelefono2.Text, "'", "''") & "',"
        SQL += "usFax='" & Replace(usFax.Text, "'", "''") & "',"
        SQL += "usMail='" & Replace(usMail.Text, "'", "''") & "',"
        SQL += "usWeb='" & Replace(usWeb.Text, "'", "''") & "',"

        ' Column and control names differ here: usNSerie is filled from usClave and usIDSerie from
        ' usLicencia. Renaming either side must keep this pairing.
        SQL += "usNSerie='" & Replace(usClave.Text, "'", "''") & "',"
        SQL += "usIDSerie='" & Replace(usLicencia.Text, "'", "''") & "',"

        SQL += "ArgImport='" & Replace(txtArgServiceImport.Text, "'", "''") & "',"

        SQL += "VisorPdf='" & Replace(VisorPDF.Text, "'", "''") & "',"

        SQL += "EmailUsu='" & Replace(EmailUsu.Text, "'", "''") & "',"
        SQL += "EmailDireccion='" & Replace(EmailDireccion.Text, "'", "''") & "',"
        ' The mail account and password go through CriptoUtil.Encriptar instead of quote doubling,
        ' so these two columns hold the encrypted form and whatever reads them must reverse it.
        SQL += "EmailCta='" & NorviNor.CRM.Utils.CriptoUtil.Encriptar(EmailCta.Text) & "',"
        SQL += "EmailPwd='" & NorviNor.CRM.Utils.CriptoUtil.Encriptar(EmailPwd.Text) & "',"
        SQL += "EmailServidor='" & Replace(EmailServidor.Text, "'", "''") & "',"
        SQL += "EmailPuerto='" & Replace(EmailPuerto.Text, "'", "''") & "',"

        ' Numeric columns go through fsqEntero and are written without quotes, so the fragment is
        ' a bare value followed by its comma.
        SQL += "usEmpresas=" & fsqEntero(usEmpresas.Text) & ","
        SQL += "usSupervisores=" & fsqEntero(usSupervisores.Text) & ","
        SQL += "usUsuarios=" & fsqEntero(usUsuarios.Text) & ","

        SQL += "cfColorFondo=" & fsqEntero(txtFondoCampo.Text) & ","
        SQL += "cfColorFoco=" & fsqEntero(txtFocoCampo.Text) & ","
        SQL += "cfComodin='" & Replace(txtComodin.Text, "'", "''") & "',"

        'Marzo 2012
        SQL += "CarroCompra='" & Replace(txtCarroCompra.Text, "'", "''") & "',"
        ' A date column gets a value only when IsDate accepts the text. Anything else, including
        ' an empty box or free text, stores SQL null instead of breaking the statement. The same
        ' rule applies to the two dates below.
        If IsDate(usFecCompra.Text) Then
            SQL += "usFecCompra=" & FecSql(usFecCompra.Text) & ","
        Else
            SQL += "usFecCompra=null,"
        End If
        If IsDate(usFecContrato.Text) Then
            SQL += "usFecContrato=" & FecSql(usFecContrato.Text) & ","
        Else
            SQL += "usFecContrato=null,"
        End If
        If IsDate(usFecValido.Text) Then
            SQL += "usFecValido=" & FecSql(usFecValido.Text) & ","
        Else
            SQL += "usFecValido=null,"
        End If

        ' usVersionCompra is filled from the usFecValidacionL box, not from a control with a
        ' matching name.
        SQL += "usVersionCompra='" & Replace(usFecValidacionL.Text, "'", "''") & "',"
        ' Only the first character of the contract type is stored. Mid with start 1 and length 1
        ' turns "Mensual" into "M" and an empty box into an empty string.
        SQL += "usContratoTipo='" & Replace(Mid(usContratoTipo.Text, 1, 1), "'", "''") & "', "

        ' Appending "" turns the Object SelectedValue into a String, with no selection giving an
        ' empty value, so the column then receives ''. The account combos below use the same
        ' conversion.
        SQL += "stPerfilSup='" & Replace(cboPerfilSup.SelectedValue & "", "'", "''") & "', "

        SQL += "MinutosSR=" & fsqEntero(numMinutosSR.Text) & ", "
        SQL += "DecPrecio=" & fsqEntero(txtDecimales.Text) & ", "
        SQL += "DecCant=" & fsqEntero(txtDecCant.Text) & ", "

        SQL += "CueOp1='" & Replace(cboCue1.SelectedValue & "", "'", "''") & "', "
        SQL += "CueOp2='" & Replace(cboCue2.SelectedValue & "", "'", "''") & "', "
        SQL += "CueOp3='" & Replace(cboCue3.SelectedValue & "", "'", "''") & "', "
        SQL += "CueOp4='" & Replace(cboCue4.SelectedValue & "", "'", "''") & "', "
        SQL += "TextoOp1='" & Replace(txtOpc1.Text, "'", "''") & "', "
        SQL += "TextoOp2='" & Replace(txtOpc2.Text, "'", "''") & "', "
        SQL += "TextoOp3='" & Replace(txtOpc3.Text, "'", "''") & "', "
        SQL += "TextoOp4='" & Replace(txtOpc4.Text, "'", "''") & "', "

        SQL += "VistaDefectoArt='" & Replace(txtVistaArticulos.Text, "'", "''") & "', "

        SQL += "UMR1='" & Replace(UMR1.Text, "'", "''") & "', "
        SQL += "UMR2='" & Replace(UMR2.Text, "'", "''") & "', "
        SQL += "msgid1='" & Replace(MSGID1.Text, "'", "''") & "', "
        SQL += "msgid2='" & Replace(MSGID2.Text, "'", "''") & "', "
        SQL += "Entidad='" & Replace(cboEntidades.SelectedValue & "", "'", "''") & "', "
        SQL += "BIC='" & Replace(BIC.Text, "'", "''") & "', "
        SQL += "IBAN1='" & Replace(IBAN1.Text, "'", "''") & "', "
        SQL += "IBAN2='" & Replace(IBAN2.Text, "'", "''") & "', "
        SQL += "IBAN3='" & Replace(IBAN3.Text, "'", "''") & "', "
        SQL += "IBAN4='" & Replace(IBAN4.Text, "'", "''") & "', "
        SQL += "IBAN5='" & Replace(IBAN5.Text, "'", "''") & "', "
        SQL += "IBAN6='" & Replace(IBAN6.Text, "'", "''") & "', "
        SQL += "Ordenante='" & Replace(Ordenante.Text, "'", "''") & "', "

        SQL += "Categoria1='" & Replace(txtC1.Text, "'", "''") & "', "
        SQL += "Categoria2='" & Replace(txtC2.Text, "'", "''") & "', "
        SQL += "Categoria3='" & Replace(txtC3.Text, "'", "''") & "', "
        SQL += "Categoria4='" & Replace(txtC4.Text, "'", "''") & "', "

        ' Checkbox columns receive the numeric CheckState without quotes: unchecked writes 0,
        ' checked 1, indeterminate 2.
        SQL += "AgendarSR=" & chkAgenarSR.CheckState & ", "
        SQL += "AgendarLead=" & chkAgendarLead.CheckState & ", "

        SQL += "AdminLlamadas=" & chkAdminLlamadas.CheckState & ", "

        SQL += "MostrarVencidas=" & chkVencidas.CheckState & ", "

        SQL += "AgenteEditor=" & chkAgenteEditor.CheckState & ", "

        SQL += "bdRutaAplicacion='" & Replace(bdRutaAplicacion.Text, "'", "''") & "', "

        '10/10/2018
        SQL += "bdRutaBD='" & Replace(txtRutaBD.Text, "'", "''") & "', "

        SQL += "bdRutaInformes='" & Replace(bdRutaInformes.Text, "'", "''") & "', "

        '01/11/2016
        SQL += "bdRutaFotos='" & Replace(bdRutaFotos.Text, "'", "''") & "', "

        SQL += "bdRutaDNI='" & Replace(bdRutaDNI.Text, "'", "''") & "', "
        SQL += "bdRutaLOPD='" & Replace(bdRutaLOPD.Text, "'", "''") & "', "
        SQL += "bdRutaContratosRH='" & Replace(bdRutaContratosRH.Text, "'", "''") & "', "
        SQL += "bdRutaCuestionarios='" & Replace(bdRutaCuestionarios.Text, "'", "''") & "', "
        SQL += "bdRutaFacturas='" & Replace(bdRutaFacturas.Text, "'", "''") & "', "
        SQL += "bdRutaGD='" & Replace(bdRutaGD.Text, "'", "''") & "', "
        SQL += "EmailsCC='" & Replace(txtCC.Text, "'", "''") & "', "

        '08/03/2013
        SQL += "bdExtDNI='" & Replace(bdExtDNI.Text, "'", "''") & "', "
        SQL += "bdExtCuestionarios='" & Replace(bdExtCuestionarios.Text, "'", "''") & "', "
        SQL += "bdExtFotos='" & Replace(bdExtFotos.Text, "'", "''") & "', "

        '21/12/2014
        SQL += "bdRutaGrabaciones='" & Replace(bdRutaGrabaciones.Text, "'", "''") & "', "
        SQL += "bdDNIAmbasCaras=" & bdDNIAmbasCaras.CheckState & ", "
        SQL += "ExploradorDefecto=" & chkExplorador.CheckState & ", "
        SQL += "EmailSSL=" & EmailSSL.CheckState & ", "
        SQL += "URLAvisos='" & Replace(txtURLAvisos.Text, "'", "''") & "', "
        ' From here the separator convention flips. Avisos ends with a space, and each following
        ' fragment starts with its own comma, so the last one, IPedido, leaves no trailing comma
        ' before WHERE.
        SQL += "Avisos=" & chkAvisos.CheckState & " "
        ' preTexto's result is placed directly as the SQL value with no quotes added here, so it
        ' must yield a complete value expression.
        SQL += ",IClave=" & preTexto(txtIClave.Text)
        SQL += ",IUsuario=" & preTexto(txtIUsuario.Text)
        SQL += ",IToken=" & preTexto(txtIToken.Text)
        SQL += ",IStock=" & preTexto(txtIEPStock.Text)
        SQL += ",IClte=" & preTexto(txtIClte.Text)
        SQL += ",IHistorico =" & preTexto(txtIHistorico.Text)
        SQL += ",IHistorico2 =" & preTexto(txtIHistorico2.Text)
        SQL += ",IPedido =" & preTexto(txtIPedido.Text)


        ' The table is used as a single-row store: only the row with ID 1 is touched, and if that
        ' row is absent the statement changes nothing.
        SQL += " WHERE ID=1"

        EjecutaBD(SQL, False)

    End Sub


    ''' <summary>
    ''' In demo mode a typed key must match before anything is saved. A wrong entry or a cancelled
    ''' InputBox, which returns an empty string, shows the message and leaves both stores untouched.
    ''' </summary>
    Private Sub btnGrabar_Click(sender As Object, e As EventArgs) Handles btnGrabar.Click

        If vvvModoDemo Then
            'Seguridad de modificación
            If InputBox("Clave para modificar Configuración") <> "<CLAVE_CONFIGURACION>" Then
                MsgBox("Errónea")
                Exit Sub
            End If
        End If

        ' These options are written with SaveSetting into the user's registry section as the text
        ' of the Boolean ("True" or "False"). They never reach the database row.
        SaveSetting("NorviNor", "Configuracion", "Marcar", chkMarcar.Checked)
        SaveSetting("NorviNor", "Configuracion", "Imprimir", chkImprimir.Checked)
        SaveSetting("NorviNor", "Configuracion", "Archivar", chkPDF.Checked)
        SaveSetting("NorviNor", "Configuracion", "Emails", chkEnviar.Checked)
        SaveSetting("NorviNor", "Configuracion", "SMS", chkEnviarSMS.Checked)

        SaveSetting("NorviNor", "Configuracion", "EmailCT", chkEmailCT.Checked)
        SaveSetting("NorviNor", "Configuracion", "SMSCT", chkSMSCT.Checked)
        SaveSetting("NorviNor", "Configuracion", "CalendarCT", chkCalendarCT.Checked)
        SaveSetting("NorviNor", "Configuracion", "OutLookCT", chkOutLookCT.Checked)

        SaveSetting("NorviNor", "Configuracion", "ImprimirLead", chkImprimirL.Checked)
        SaveSetting("NorviNor", "Configuracion", "ArchivarLead", chkPDFL.Checked)
        SaveSetting("NorviNor", "Configuracion", "EmailsLeadC", chkEnviarLC.Checked)
        SaveSetting("NorviNor", "Configuracion", "EmailsLeadCl", chkEnviarLCl.Checked)
        SaveSetting("NorviNor", "Configuracion", "SMSLeadC", chkEnviarSMSLC.Checked)
        SaveSetting("NorviNor", "Configuracion", "SMSLeadCl", chkEnviarSMSCL.Checked)
        SaveSetting("NorviNor", "Configuracion", "Calendar", chkCalendar.Checked)
        SaveSetting("NorviNor", "Configuracion", "OutLook", chkOutLook.Checked)

        SaveSetting("NorviNor", "Configuracion", "RutaLogLlamadas", txtRutaLog.Text)
        SaveSetting("NorviNor", "Configuracion", "FicheroLogLlamadas", txtFicheroLog.Text)

        SaveSetting("NorviNor", "Configuracion", "RutaLocalGrabaciones", txtRutaLocalGrabaciones.Text)
        SaveSetting("NorviNor", "Configuracion", "ExtensionGrabaciones", txtExtension.Text)

        ' Runs after the registry writes, so those values are already stored even if the database
        ' update fails.
        GrabarConfiguracion()

    End Sub

    ''' <summary>
    ''' Shared by many boxes. sender is late bound, so every control in the list must expose
    ''' BackColor and SelectAll, which text boxes do. The box is highlighted with vvvColorF and its
    ''' contents selected, so typing replaces them.
    ''' </summary>
    Private Sub usCIF_GotFocus(sender As Object, e As EventArgs) Handles _
        usCIF.GotFocus, usNombreCial.GotFocus, usRazonSocial.GotFocus,
        usDireccion1.GotFocus, usDireccion2.GotFocus, usPoblacion.GotFocus, usProvincia.GotFocus, usTelefono1.GotFocus,
        usTelefono2.GotFocus, usFax.GotFocus, usMail.GotFocus, usWeb.GotFocus, usFecCompra.GotFocus, usFecContrato.GotFocus,
        usFecValido.GotFocus, usLicencia.GotFocus, usFecValidacionL.GotFocus, usClave.GotFocus, VisorPDF.GotFocus,
        bdRutaInformes.GotFocus, bdRutaFotos.GotFocus, bdRutaDNI.GotFocus, bdRutaLOPD.GotFocus, bdRutaGD.GotFocus,
        bdRutaContratosRH.GotFocus, bdRutaCuestionarios.GotFocus, bdRutaFacturas.GotFocus, bdExtDNI.GotFocus, bdExtCuestionarios.GotFocus, bdExtFotos.GotFocus

        sender.BackColor = vvvColorF
        sender.SelectAll()

    End Sub

    ''' <summary>
    ''' Refreshes the logo preview from the path box, or clears it when compruebaFichero rejects the
    ''' path. Image.FromFile keeps its file open until the image is disposed. The old image is
    ''' captured first and disposed only after the PictureBox holds the new one, so the control
    ''' never shows a disposed image.
    ''' </summary>
    Private Sub LeerLogo()

        Dim Anterior As Image = Logo.Image
        If compruebaFichero(txtRutaLogo.Text) Then
            Logo.Image = Image.FromFile(txtRutaLogo.Text)
        Else
            Logo.Image = Nothing
        End If
        If Anterior IsNot Nothing Then Anterior.Dispose()

    End Sub

    ''' <summary>
    ''' Enter moves focus to the next field of a fixed sequence, matched by the sender's Name. Other
    ''' keys are ignored, and a box with no Case arm, such as bdRutaFotos, keeps focus on Enter.
    ''' </summary>
    Private Sub usCIF_KeyDown(sender As Object, e As KeyEventArgs) Handles _
        usCIF.KeyDown, usNombreCial.KeyDown, usRazonSocial.KeyDown,
        usDireccion1.KeyDown, usDireccion2.KeyDown, usPoblacion.KeyDown, usProvincia.KeyDown, usTelefono1.KeyDown, usCPostal.KeyDown,
        usTelefono2.KeyDown, usFax.KeyDown, usMail.KeyDown, usWeb.KeyDown, usFecCompra.KeyDown, usFecContrato.KeyDown,
        usFecValido.KeyDown, usLicencia.KeyDown, usFecValidacionL.KeyDown, usClave.KeyDown, VisorPDF.KeyDown,
        bdRutaInformes.KeyDown, bdRutaFotos.KeyDown, bdRutaDNI.KeyDown, bdRutaLOPD.KeyDown, bdRutaGD.KeyDown,
        bdRutaContratosRH.KeyDown, bdRutaCuestionarios.KeyDown, bdRutaFacturas.KeyDown, bdExtDNI.KeyDown, bdExtCuestionarios.KeyDown, bdExtFotos.KeyDown

        Select Case e.KeyCode

            Case Keys.Enter

                Select Case sender.name

                    Case usCIF.Name
                        usNombreCial.Focus()

                    Case usNombreCial.Name
                        usRazonSocial.Focus()

                    Case usRazonSocial.Name
                        usDireccion1.Focus()

                    Case usDireccion1.Name
                        usDireccion2.Focus()

                    Case usDireccion2.Name
                        usCPostal.Focus()

                    Case usCPostal.Name
                        usPoblacion.Focus()

                    Case usPoblacion.Name
                        usProvincia.Focus()

                    Case usProvincia.Name
                        usTelefono1.Focus()

                    Case usTelefono1.Name
                        usTelefono2.Focus()

                    Case usTelefono2.Name
                        usFax.Focus()

                    Case usFax.Name
                        usMail.Focus()

                    Case usMail.Name
                        usWeb.Focus()

                    Case usWeb.Name
                        usClave.Focus()

                    Case usClave.Name
                        usUsuarios.Focus()

                    Case usUsuarios.Name
                        usFecCompra.Focus()

                    Case usFecCompra.Name
                        usFecContrato.Focus()

                    Case usFecContrato.Name
                        usFecValido.Focus()

                    Case usFecValido.Name
                        usLicencia.Focus()

                    Case usLicencia.Name
                        usFecValidacionL.Focus()

                    Case usFecValidacionL.Name
                        usContratoTipo.Focus()

                    ' Focus ends on bdRutaInformes, the second call. The brief focus on usCIF
                    ' still raises its GotFocus and LostFocus, and the latter runs a full save.
                    Case usContratoTipo.Name
                        usCIF.Focus()
                        bdRutaInformes.Focus()

                    Case bdRutaInformes.Name
                        bdRutaDNI.Focus()

                    Case bdRutaDNI.Name
                        bdRutaLOPD.Focus()

                    Case bdRutaGD.Name
                        bdRutaContratosRH.Focus()

                    Case bdRutaFacturas.Name
                        bdRutaCuestionarios.Focus()

                    Case bdRutaCuestionarios.Name
                        bdExtDNI.Focus()

                    Case bdRutaGD.Name
                        bdExtDNI.Focus()

                    Case bdExtDNI.Name
                        bdExtCuestionarios.Focus()

                    Case bdExtCuestionarios.Name
                        bdExtFotos.Focus()

                    Case bdExtFotos.Name
                        VisorPDF.Focus()

                    ' VisorPDF leads back to bdRutaInformes, so pressing Enter keeps cycling
                    ' through the folder fields.
                    Case VisorPDF.Name
                        bdRutaInformes.Focus()

                End Select

        End Select

    End Sub

    ''' <summary>
    ''' Restores the base colour vvvColorE and saves the whole configuration, so leaving any listed
    ''' box runs a full UPDATE. usCPostal and usFecValidacionL are not in this list, so leaving them
    ''' does not save by itself.
    ''' </summary>
    Private Sub usCIF_LostFocus(sender As Object, e As EventArgs) Handles _
        usCIF.LostFocus, usNombreCial.LostFocus, usRazonSocial.LostFocus,
        usDireccion1.LostFocus, usDireccion2.LostFocus, usPoblacion.LostFocus, usProvincia.LostFocus, usTelefono1.LostFocus,
        usTelefono2.LostFocus, usFax.LostFocus, usMail.LostFocus, usWeb.LostFocus, usFecCompra.LostFocus, usFecContrato.LostFocus,
        usFecValido.LostFocus, usLicencia.LostFocus, usClave.LostFocus, VisorPDF.LostFocus,
        bdRutaInformes.LostFocus, bdRutaFotos.LostFocus, bdRutaDNI.LostFocus, bdRutaLOPD.LostFocus, bdRutaGD.LostFocus,
        bdRutaContratosRH.LostFocus, bdRutaCuestionarios.LostFocus, bdRutaFacturas.LostFocus, bdExtDNI.LostFocus, bdExtCuestionarios.LostFocus, bdExtFotos.LostFocus

        sender.BackColor = vvvColorE

        GrabarConfiguracion()

    End Sub

    ''' <summary>
    ''' When the executable path passes compruebaFichero, a new process of the same program is
    ''' started before this form closes. Otherwise, or when starting it throws, the form just
    ''' closes.
    ''' </summary>
    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click

        Try

            If compruebaFichero(Application.ExecutablePath) Then
                System.Diagnostics.Process.Start(Application.ExecutablePath)
                Close()
            Else
                Close()
            End If

        Catch ex As Exception
            Close()

        End Try

    End Sub

    ''' <summary>
    ''' Runs on every change to the postal code. The first two characters are looked up as a
    ''' province and the whole text as a town: typing "08001" looks up "08" and "08001". An empty
    ''' lookup result clears the matching box, so a partial code wipes values set earlier.
    ''' </summary>
    Private Sub usCPostal_TextChanged(sender As Object, e As EventArgs) Handles usCPostal.TextChanged

        Dim Provincia, Poblacion As String

        Provincia = LocalizaProvincia(Mid(usCPostal.Text, 1, 2))
        Poblacion = LocalizaPoblacion(usCPostal.Text)

        If Provincia <> "" Then
            usProvincia.Text = Provincia
        Else
            usProvincia.Text = ""
        End If

        If Poblacion <> "" Then
            usPoblacion.Text = Poblacion
        Else
            usPoblacion.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' The dialog is used only to locate a folder. The chosen file's directory is stored, so
    ''' C:\Informes\ventas.rpt yields C:\Informes, and Cancel leaves the box as it was.
    ''' </summary>
    Private Sub btnInformes_Click(sender As Object, e As EventArgs) Handles btnInformes.Click
        ofd.DefaultExt = ".rpt"
        ofd.CheckFileExists = True
        ofd.CheckPathExists = True
        ofd.FileName = ""
        ofd.InitialDirectory = bdRutaInformes.Text

        If ofd.ShowDialog() = DialogResult.OK AndAlso ofd.FileName <> "" Then
            bdRutaInformes.Text = System.IO.Path.GetDirectoryName(ofd.FileName)
        End If
        ' Returning focus to the box means its LostFocus save fires when the user moves on.
        bdRutaInformes.Focus()

    End Sub

    ''' <summary>
    ''' Only reports: each checkbox is ticked when compruebaDirectorio accepts the matching path,
    ''' and nothing is created or saved.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles btnProbarR.Click

        chkAplicacion.Checked = compruebaDirectorio(bdRutaAplicacion.Text)
        chkDatos.Checked = compruebaDirectorio(txtRutaBD.Text)
        chkInformes.Checked = compruebaDirectorio(bdRutaInformes.Text)
        chkColaboradores.Checked = compruebaDirectorio(bdRutaFotos.Text)
        chkDni.Checked = compruebaDirectorio(bdRutaDNI.Text)
        chkLopd.Checked = compruebaDirectorio(bdRutaLOPD.Text)
        chkRRHH.Checked = compruebaDirectorio(bdRutaContratosRH.Text)
        chkCuestionarios.Checked = compruebaDirectorio(bdRutaCuestionarios.Text)
        chkFacturas.Checked = compruebaDirectorio(bdRutaFacturas.Text)
        chkOtros.Checked = compruebaDirectorio(bdRutaGD.Text)
        chkGrabaciones.Checked = compruebaDirectorio(bdRutaGrabaciones.Text)

    End Sub

    ''' <summary>
    ''' The button is disabled while working, and Finally re-enables it even when CreateDirectory
    ''' throws. With no Catch, an exception goes to the caller, the remaining folders are skipped
    ''' and the check refresh at the end does not run.
    ''' </summary>
    Private Sub btnCrearR_Click(sender As Object, e As EventArgs) Handles btnCrearR.Click
        btnCrearR.Enabled = False
        Try

        If Not compruebaDirectorio(bdRutaAplicacion.Text) Then
            ' AyudaY shows which path is being created. The same check-then-create pattern repeats
            ' for each folder below.
            AyudaY.Text = "Creando directorio " & bdRutaAplicacion.Text
            ' My.Computer.FileSystem.CreateDirectory also creates any missing parent folders, so a
            ' deep path needs no earlier steps.
            My.Computer.FileSystem.CreateDirectory(bdRutaAplicacion.Text)
        End If

        If Not compruebaDirectorio(txtRutaBD.Text) Then
            AyudaY.Text = "Creando directorio " & txtRutaBD.Text
            My.Computer.FileSystem.CreateDirectory(txtRutaBD.Text)
        End If

        If Not compruebaDirectorio(bdRutaInformes.Text) Then
            AyudaY.Text = "Creando directorio " & bdRutaInformes.Text
            My.Computer.FileSystem.CreateDirectory(bdRutaInformes.Text)
        End If

        If Not compruebaDirectorio(bdRutaFotos.Text) Then
            AyudaY.Text = "Creando directorio " & bdRutaFotos.Text
            My.Computer.FileSystem.CreateDirectory(bdRutaFotos.Text)
        End If

        If Not compruebaDirectorio(bdRutaDNI.Text) Then
            AyudaY.Text = "Creando directorio " & bdRutaDNI.Text
            My.Computer.FileSystem.CreateDirectory(bdRutaDNI.Text)
        End If

        If Not compruebaDirectorio(bdRutaLOPD.Text) Then
            AyudaY.Text = "Creando directorio " & bdRutaLOPD.Text
            My.Computer.FileSystem.CreateDirectory(bdRutaLOPD.Text)
        End If

        If Not compruebaDirectorio(bdRutaContratosRH.Text) Then
            AyudaY.Text = "Creando directorio " & bdRutaContratosRH.Text
            My.Computer.FileSystem.CreateDirectory(bdRutaContratosRH.Text)
        End If

        If Not compruebaDirectorio(bdRutaCuestionarios.Text) Then
            AyudaY.Text = "Creando directorio " & bdRutaCuestionarios.Text
            My.Computer.FileSystem.CreateDirectory(bdRutaCuestionarios.Text)
        End If

        If Not compruebaDirectorio(bdRutaFacturas.Text) Then
            AyudaY.Text = "Creando directorio " & bdRutaFacturas.Text
            My.Computer.FileSystem.CreateDirectory(bdRutaFacturas.Text)
        End If

        If Not compruebaDirectorio(bdRutaGD.Text) Then
            AyudaY.Text = "Creando directorio " & bdRutaGD.Text
            My.Computer.FileSystem.CreateDirectory(bdRutaGD.Text)
        End If

        If Not compruebaDirectorio(bdRutaGrabaciones.Text) Then
            AyudaY.Text = "Creando directorio " & bdRutaGrabaciones.Text
            My.Computer.FileSystem.CreateDirectory(bdRutaGrabaciones.Text)
        End If

        ' Reruns the existence check so the checkboxes reflect the folders just created.
        btnProbarR.PerformClick()

        Finally
        btnCrearR.Enabled = True
        End Try
    End Sub

End Class

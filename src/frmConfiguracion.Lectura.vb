' Fills the configuration form's controls from two stores: per-user settings read through VB's
' GetSetting under the NorviNor/Configuracion section, and the row with id 1 of the Configuracion
' table. LeerConfiguracion reads both stores, then calls LeerDetalleLicencia to show a pair of
' counts for each profile. The first number comes from module-level vvvLic values and the second
' from active collaborator counts returned by BCColaboradores. CargarPerfiles and CargarEntidades
' bind the supervisor-profile and bank-entity combos. LeerConfiguracion selects items in those
' combos by stored code, so they need to be bound before it runs. The read also sets the shared
' vClaveMigracion value, which lives outside any control.
Imports System.Net.Mail
Imports System.Data.SqlClient

Imports NorviNor.CRM.Utils
Imports NorviNor.CRM.BC
Imports NorviNor.CRM.Entities
Imports NorviNor.CRM.COM
Imports NorviNor.CTI.COM
Imports NorviNor.CTI.Entities

Partial Public Class frmConfiguracion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads workstation options from the registry first, and does so whether or not the database
    ''' row exists. It then copies the shared database row into the controls and finally refreshes
    ''' the licence labels.
    ''' </summary>
    Private Sub LeerConfiguracion()
        ' GetSetting returns the supplied default when a key is absent, so a new user profile
        ' shows these boxes unchecked. The default False is passed as a string. Assigning the
        ' returned text to Checked relies on VB's implicit conversion of strings such as "True" or
        ' "False".
        chkMarcar.Checked = GetSetting("NorviNor", "Configuracion", "Marcar", False)
        chkImprimir.Checked = GetSetting("NorviNor", "Configuracion", "Imprimir", False)
        chkPDF.Checked = GetSetting("NorviNor", "Configuracion", "Archivar", False)
        chkEnviar.Checked = GetSetting("NorviNor", "Configuracion", "Emails", False)
        chkEnviarSMS.Checked = GetSetting("NorviNor", "Configuracion", "SMS", False)
        chkCalendar.Checked = GetSetting("NorviNor", "Configuracion", "Calendar", False)
        chkEmailCT.Checked = GetSetting("NorviNor", "Configuracion", "EmailCT", False)
        chkSMSCT.Checked = GetSetting("NorviNor", "Configuracion", "SMSCT", False)
        chkCalendarCT.Checked = GetSetting("NorviNor", "Configuracion", "CalendarCT", False)
        chkOutLookCT.Checked = GetSetting("NorviNor", "Configuracion", "OutlookCT", False)

        chkImprimirL.Checked = GetSetting("NorviNor", "Configuracion", "ImprimirLead", False)
        chkPDFL.Checked = GetSetting("NorviNor", "Configuracion", "ArchivarLead", False)
        chkEnviarLC.Checked = GetSetting("NorviNor", "Configuracion", "EmailsLeadC", False)
        chkEnviarLCl.Checked = GetSetting("NorviNor", "Configuracion", "EmailsLeadCl", False)
        chkEnviarSMSLC.Checked = GetSetting("NorviNor", "Configuracion", "SMSLeadC", False)
        chkEnviarSMSCL.Checked = GetSetting("NorviNor", "Configuracion", "SMSLeadCl", False)
        chkCalendar.Checked = GetSetting("NorviNor", "Configuracion", "Calendar", False)
        chkOutLook.Checked = GetSetting("NorviNor", "Configuracion", "OutLook", False)

        ' Path and file settings default to an empty string, so a missing key leaves the box blank
        ' rather than raising an error.
        txtRutaLog.Text = GetSetting("NorviNor", "Configuracion", "RutaLogLlamadas", "")
        txtFicheroLog.Text = GetSetting("NorviNor", "Configuracion", "FicheroLogLlamadas", "")
        txtRutaLocalGrabaciones.Text = GetSetting("NorviNor", "Configuracion", "RutaLocalGrabaciones", "")
        txtExtension.Text = GetSetting("NorviNor", "Configuracion", "ExtensionGrabaciones", "")


        ' Company, licence, e-mail, path and integration settings all sit in a single row keyed by
        ' id 1. Any other rows in the table are never read here.
        Dim cSQL As String = "select * from Configuracion where id=1"
        Dim RsT As New DataTable
        RsT = LeeTabla(cSQL)
        ' When that row is missing, the Else branch blanks the main controls instead of filling
        ' them.
        If RsT.Rows.Count > 0 Then
            ' Kept in a variable rather than a control, so code outside this form can read the
            ' migration key once configuration has been loaded.
            vClaveMigracion = NoNulos(RsT.Rows(0)("CMigracion"))

            usCIF.Text = NoNulos(RsT.Rows(0)("usCIF").ToString)
            txtRutaLogo.Text = NoNulos(RsT.Rows(0)("Logo").ToString)
            usNombreCial.Text = NoNulos(RsT.Rows(0)("usNombreCial").ToString)
            usRazonSocial.Text = NoNulos(RsT.Rows(0)("usRazonSocial").ToString)
            usDireccion1.Text = NoNulos(RsT.Rows(0)("usDireccion1").ToString)
            usDireccion2.Text = NoNulos(RsT.Rows(0)("usDireccion2").ToString)
            usCPostal.Text = NoNulos(RsT.Rows(0)("usCPostal").ToString)
            usPoblacion.Text = NoNulos(RsT.Rows(0)("usPoblacion").ToString)
            usProvincia.Text = NoNulos(RsT.Rows(0)("usProvincia").ToString)
            usTelefono1.Text = NoNulos(RsT.Rows(0)("usTelefono1").ToString)
            usTelefono2.Text = NoNulos(RsT.Rows(0)("usTelefono2").ToString)
            usFax.Text = NoNulos(RsT.Rows(0)("usFax").ToString)
            usMail.Text = NoNulos(RsT.Rows(0)("usMail").ToString)
            usWeb.Text = NoNulos(RsT.Rows(0)("usWeb").ToString)
            txtFicha.Text = NoNulos(RsT.Rows(0)("FichaContactos"))
            txtArgServiceImport.Text = NoNulos(RsT.Rows(0)("ArgImport"))
            numMinutosSR.Text = fsqEntero(NoNulosN(RsT.Rows(0)("MinutosSR")))
            txtDecimales.Text = fsqEntero(NoNulosN(RsT.Rows(0)("DecPrecio")))
            txtDecCant.Text = fsqEntero(NoNulosN(RsT.Rows(0)("DecCant")))
            txtVistaArticulos.Text = NoNulos(RsT.Rows(0)("VistaDefectoArt").ToString)

            '----------------------------------------------------------------
            ' Tabla para licencias
            '----------------------------------------------------------------
            usClave.Text = NoNulos(RsT.Rows(0)("usNSerie").ToString)
            usLicencia.Text = NoNulos(RsT.Rows(0)("usIDSerie").ToString)
            usEmpresas.Value = NoNulosN(RsT.Rows(0)("usEmpresas"))
            usSupervisores.Value = NoNulosN(RsT.Rows(0)("usSupervisores"))
            usUsuarios.Value = NoNulosN(RsT.Rows(0)("usUsuarios"))
            usFecCompra.Text = NoNulos(RsT.Rows(0)("usFecActivacion").ToString)
            usFecValidacionL.Text = NoNulos(RsT.Rows(0)("usFecCompra").ToString)
            usFecContrato.Text = NoNulos(RsT.Rows(0)("usFecContrato").ToString)
            usFecValido.Text = NoNulos(RsT.Rows(0)("usFecValido").ToString)
            ' SelectedValue is matched against the combo's ValueMember. It only selects an item if
            ' the combo was already bound to a list containing that code.
            cboCue1.SelectedValue = NoNulos(RsT.Rows(0)("CueOp1"))
            cboCue2.SelectedValue = NoNulos(RsT.Rows(0)("CueOp2"))
            cboCue3.SelectedValue = NoNulos(RsT.Rows(0)("CueOp3"))
            cboCue4.SelectedValue = NoNulos(RsT.Rows(0)("CueOp4"))
            txtOpc1.Text = NoNulos(RsT.Rows(0)("TextoOp1"))
            txtOpc2.Text = NoNulos(RsT.Rows(0)("TextoOp2"))
            txtOpc3.Text = NoNulos(RsT.Rows(0)("TextoOp3"))
            txtOpc4.Text = NoNulos(RsT.Rows(0)("TextoOp4"))
            txtC1.Text = NoNulos(RsT.Rows(0)("Categoria1"))
            txtC2.Text = NoNulos(RsT.Rows(0)("Categoria2"))
            txtC3.Text = NoNulos(RsT.Rows(0)("Categoria3"))
            txtC4.Text = NoNulos(RsT.Rows(0)("Categoria4"))
            UMR1.Text = NoNulos(RsT.Rows(0)("UMR1"))
            UMR2.Text = NoNulos(RsT.Rows(0)("UMR2"))
            MSGID1.Text = NoNulos(RsT.Rows(0)("MSGID1"))
            MSGID2.Text = NoNulos(RsT.Rows(0)("MSGID2"))

            ' Depends on CargarEntidades having bound cboEntidades first; otherwise the stored
            ' entity code has nothing to match.
            cboEntidades.SelectedValue = NoNulos(RsT.Rows(0)("Entidad"))
            BIC.Text = NoNulos(RsT.Rows(0)("BIC"))
            IBAN1.Text = NoNulos(RsT.Rows(0)("IBAN1"))
            IBAN2.Text = NoNulos(RsT.Rows(0)("IBAN2"))
            IBAN3.Text = NoNulos(RsT.Rows(0)("IBAN3"))
            IBAN4.Text = NoNulos(RsT.Rows(0)("IBAN4"))
            IBAN5.Text = NoNulos(RsT.Rows(0)("IBAN5"))
            IBAN6.Text = NoNulos(RsT.Rows(0)("IBAN6"))
            Ordenante.Text = NoNulos(RsT.Rows(0)("Ordenante"))

            txtCarroCompra.Text = NoNulos(RsT.Rows(0)("CarroCompra"))
            txtCC.Text = NoNulos(RsT.Rows(0)("EmailsCC"))

            chkAgenarSR.Checked = NoNulosBool(RsT.Rows(0)("AgendarSR"))
            chkAgendarLead.Checked = NoNulosBool(RsT.Rows(0)("AgendarLead"))
            chkAdminLlamadas.Checked = NoNulosBool(RsT.Rows(0)("AdminLlamadas"))
            chkVencidas.Checked = NoNulosBool(RsT.Rows(0)("MostrarVencidas"))

            chkAgenteEditor.Checked = NoNulosBool(RsT.Rows(0)("AgenteEditor"))

            ' Rutas de la Base de Datos
            bdRutaAplicacion.Text = NoNulos(RsT.Rows(0)("bdRutaAplicacion").ToString)
            txtRutaBD.Text = NoNulos(RsT.Rows(0)("bdRutaBD").ToString)
            bdRutaInformes.Text = NoNulos(RsT.Rows(0)("bdRutaInformes").ToString)
            bdRutaFotos.Text = NoNulos(RsT.Rows(0)("bdRutaFotos").ToString)
            bdRutaDNI.Text = NoNulos(RsT.Rows(0)("bdRutaDNI").ToString)
            bdRutaLOPD.Text = NoNulos(RsT.Rows(0)("bdRutaLOPD").ToString)
            bdRutaContratosRH.Text = NoNulos(RsT.Rows(0)("bdRutaContratosRH").ToString)
            bdRutaCuestionarios.Text = NoNulos(RsT.Rows(0)("bdRutaCuestionarios").ToString)
            bdRutaFacturas.Text = NoNulos(RsT.Rows(0)("bdRutaFacturas").ToString)
            bdRutaGD.Text = NoNulos(RsT.Rows(0)("bdRutaGD").ToString)
            bdRutaGrabaciones.Text = NoNulos(RsT.Rows(0)("bdRutaGrabaciones").ToString)
            VisorPDF.Text = NoNulos(RsT.Rows(0)("VisorPDF").ToString)

            EmailUsu.Text = NoNulos(RsT.Rows(0)("EmailUsu"))
            EmailDireccion.Text = NoNulos(RsT.Rows(0)("EmailDireccion"))
            ' The account name and password are stored encrypted and shown in clear after
            ' CriptoUtil.Desencriptar. Whatever writes these columns has to store them in the form
            ' Desencriptar reverses.
            Dim c As String = NoNulos(RsT.Rows(0)("EmailCta"))
            c = CriptoUtil.Desencriptar(c)
            EmailCta.Text = c

            Dim p As String = NoNulos(RsT.Rows(0)("EmailPwd"))
            p = CriptoUtil.Desencriptar(p)

            EmailPwd.Text = p

            EmailPuerto.Text = NoNulos(RsT.Rows(0)("EmailPuerto"))
            EmailServidor.Text = NoNulos(RsT.Rows(0)("EmailServidor"))
            EmailSSL.Checked = RsT.Rows(0)("EmailSSL")

            chkExplorador.Checked = RsT.Rows(0)("ExploradorDefecto")

            bdExtDNI.Text = NoNulos(RsT.Rows(0)("bdExtDNI").ToString)
            bdExtCuestionarios.Text = NoNulos(RsT.Rows(0)("bdExtCuestionarios").ToString)
            bdExtFotos.Text = NoNulos(RsT.Rows(0)("bdExtFotos").ToString)

            bdDNIAmbasCaras.Checked = NoNulosBool(RsT.Rows(0)("bdDNIAmbasCaras").ToString)

            txtFondoCampo.Text = NoNulos(RsT.Rows(0)("cfColorFondo").ToString)
            txtFocoCampo.Text = NoNulos(RsT.Rows(0)("cfColorFoco").ToString)
            txtComodin.Text = NoNulos(RsT.Rows(0)("cfComodin").ToString)

            txtURLAvisos.Text = NoNulos(RsT.Rows(0)("URLAvisos").ToString)
            chkAvisos.Checked = NoNulosBool(RsT.Rows(0)("Avisos").ToString)

            ' Depends on CargarPerfiles having bound cboPerfilSup, so the stored profile code can
            ' match one of its Codigo values.
            cboPerfilSup.SelectedValue = NoNulos(RsT.Rows(0)("stPerfilSup").ToString)

            txtIClave.Text = NoNulos(RsT.Rows(0)("IClave").ToString)
            txtIUsuario.Text = NoNulos(RsT.Rows(0)("IUsuario").ToString)
            txtIToken.Text = NoNulos(RsT.Rows(0)("IToken").ToString)
            txtIEPStock.Text = NoNulos(RsT.Rows(0)("IStock").ToString)
            txtIClte.Text = NoNulos(RsT.Rows(0)("IClte").ToString)
            txtIHistorico.Text = NoNulos(RsT.Rows(0)("IHistorico").ToString)
            txtIHistorico2.Text = NoNulos(RsT.Rows(0)("IHistorico2").ToString)
            txtIPedido.Text = NoNulos(RsT.Rows(0)("IPedido").ToString)

        Else

            ' Only the controls listed in this branch are reset. Others, such as the IBAN,
            ' category, entity and e-mail server fields, keep whatever they already held.
            ' usContratoTipo is cleared through its Tag, not its text.
            usCIF.Text = ""
            txtRutaLogo.Clear()
            usNombreCial.Text = ""
            usRazonSocial.Text = ""
            usDireccion1.Text = ""
            usDireccion2.Text = ""
            usPoblacion.Text = ""
            usProvincia.Text = ""
            usTelefono1.Text = ""
            usTelefono2.Text = ""
            usFax.Text = ""
            usMail.Text = ""
            usWeb.Text = ""

            EmailUsu.Clear()
            EmailDireccion.Clear()
            EmailCta.Clear()
            EmailPwd.Clear()
            EmailPuerto.Clear()
            EmailSSL.Checked = False

            bdRutaFotos.Text = ""
            bdRutaFacturas.Text = ""

            usClave.Text = ""
            usEmpresas.Value = 0
            usSupervisores.Value = 0
            usUsuarios.Value = 0
            usFecCompra.Text = ""
            usFecContrato.Text = ""
            usFecValido.Text = ""
            usLicencia.Text = ""
            usFecValidacionL.Text = ""
            usContratoTipo.Tag = ""

            VisorPDF.Text = ""

            txtFocoCampo.Text = ""
            txtFondoCampo.Text = ""
            txtComodin.Text = ""

            cboPerfilSup.SelectedValue = ""

            cboCue1.SelectedValue = ""
            cboCue2.SelectedValue = ""
            cboCue3.SelectedValue = ""
            cboCue4.SelectedValue = ""
            txtOpc1.Text = ""
            txtOpc2.Text = ""
            txtOpc3.Text = ""
            txtOpc4.Text = ""
            ' Cleared so that code reading the shared migration key does not see a value from an
            ' earlier load.
            vClaveMigracion = ""

            txtIClave.Text = ""
            txtIUsuario.Text = ""
            txtIToken.Text = ""
            txtIEPStock.Text = ""
            txtIClte.Text = ""
            txtIHistorico.Text = ""
            txtIHistorico2.Text = ""
            txtIPedido.Text = ""

        End If

        ' The table is disposed only after every value has been copied into the controls.
        ' LeerDetalleLicencia then runs whether or not the row existed.
        RsT.Dispose()
        LeerDetalleLicencia()
    End Sub

    ''' <summary>
    ''' Builds each label as "first/second". The first number is a module-level vvvLic value and the
    ''' second is the matching count from the UsuariosActivos returned by
    ''' CargarColaboradoresActivosPorPerfilesCount. All twelve labels come from that one call.
    ''' </summary>
    Private Sub LeerDetalleLicencia()
        Dim us As New UsuariosActivos
        us = BCColaboradores.CargarColaboradoresActivosPorPerfilesCount
        ' N0 formatting groups thousands using the current culture and drops decimals. For
        ' example, vvvLicEmpresas of 1500 and us.Empresas of 3 display as "1,500/3" under an
        ' English culture.
        lblE.Text = $"{vvvLicEmpresas:N0}/{us.Empresas:N0}"
        lblS.Text = $"{vvvLicSupervisores:N0}/{us.Supervisores:N0}"
        lblP.Text = $"{vvvLicOperadores:N0}/{us.Posiciones:N0}"
        lblR.Text = $"{vvvLicRecepcion:N0}/{us.Recepcion:N0}"
        lblDC.Text = $"{vvvLicDirComerciales:N0}/{us.DirComercial:N0}"
        lblCV.Text = $"{vvvLicComerciales:N0}/{us.Comerciales:N0}"
        lblDT.Text = $"{vvvLicDirTecnicos:N0}/{us.DirTecnico:N0}"
        lblTC.Text = $"{vvvLicTecnicos:N0}/{us.Tecnicos:N0}"
        lblCF.Text = $"{vvvLicCallariaFac:N0}/{us.AdministrativosFacturacion:N0}"
        lblCS.Text = $"{vvvLicCallariaSat:N0}/{us.AdministrativosTecnicos:N0}"
        lblPS.Text = $"{vvvLicPreAdmin:N0}/{us.PredictivaAdmin:N0}"
        lblPA.Text = $"{vvvLicPreAgent:N0}/{us.PredictivaAgente:N0}"
    End Sub
    ''' <summary>
    ''' DisplayMember and ValueMember are set before DataSource so the binding uses them as soon as
    ''' it is attached. ResetText then resets the displayed text until LeerConfiguracion sets
    ''' SelectedValue.
    ''' </summary>
    Private Sub CargarPerfiles()
        With cboPerfilSup
            .DisplayMember = "Descripcion"
            .ValueMember = "Codigo"
            .DataSource = TablaPerfiles()
            .ResetText()
        End With
    End Sub

    Private Sub CargarEntidades()
        With cboEntidades
            .DisplayMember = "Descripcion"
            .ValueMember = "Codigo"
            ' Nombre is aliased as Descripcion so the column matches DisplayMember. Lower-case
            ' codigo still matches ValueMember "Codigo" because DataTable column lookup ignores
            ' case when only one column matches.
            .DataSource = ObtenerDatos("select codigo,Nombre as Descripcion from Entidades order by Descripcion")
            .ResetText()
        End With
    End Sub


End Class

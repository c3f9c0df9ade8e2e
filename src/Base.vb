' Starts the application session and provides shared helpers around it. Conectar is the entry
' point: after a network check it records machine and user details, and it sends the user to the
' first-registration form when there is no application name or the configuration-file check fails.
' It then builds the connection string and reads row 1 of the Configuracion table, the shipping
' IVA row and many named parameters into shared fields, copying the main ones into a Mi structure
' whose Ok flag reports success. Any exception during that load goes through MostrarError, which
' logs it and shows the error form. The other methods open history, configuration and registration
' forms, or split serial-number strings to test which modules are enabled.
Imports System.IO

Public Class Base
    Inherits BC.Base

    ''' <summary>
    ''' Instance property; none of the shared methods below read it, since each one takes the
    ''' application name as a parameter.
    ''' </summary>
    Public Property Aplicacion As String

    ''' <summary>
    ''' Logs the error, then shows it modally in frmError with the SQL text, process name and code
    ''' filled in. Returns True only when the dialog closes with OK and the retry button's Tag holds
    ''' ".", so a caller can repeat the failed step. With no network it returns False at once,
    ''' without logging or showing anything. The ByRef arguments are only read.
    ''' </summary>
    Public Shared Function MostrarError(ByRef vError As String, ByRef vSq As String, ByRef vProceso As String, ByRef VCodigo As String) As Boolean
        If HayConexion() = False Then Return False

        GrabarLog("CallaRiaBASE:MostrarError", VCodigo.ToString + ":" + vError, vSq)
        Dim myError As New frmError
        myError.Comando.Text = vSq
        myError.Descripcion.Text = vError
        myError.Punto.Text = vProceso
        myError.Codigo.Text = VCodigo
        ' Default result; every other dialog outcome keeps False.
        MostrarError = False
        If myError.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If myError.btnReintentar.Tag = "." Then
                MostrarError = True
            End If
        End If
        ' Disposed explicitly because ShowDialog does not dispose the form when it closes.
        myError.Dispose()
    End Function

    ''' <summary>
    ''' Loads the session from the shared connection settings and the Configuracion table. The
    ''' result is a Mi structure, so callers get a copy. Ok is True only when the whole load
    ''' completes without an exception, including every parameter read after the main copy. inbound
    ''' is passed only to CompruebaFicheroConfiguracion.
    ''' </summary>
    Public Shared Function Conectar(ByVal vAplicacion As String, inbound As Boolean) As Mi
        If HayConexion() = False Then
            GrabarLog("CallaRiaBASE:Conectar", "CompruebaConexion", "NO HAY RED")
            ' Assigning Nothing to a structure result gives a default Mi with Ok False, so callers
            ' can test Ok on this path too.
            Conectar = Nothing
            Exit Function
        End If

        ' Machine name, OS version, OS user, application name and public IP are stored in shared
        ' fields before any database work.
        vvvDispositivo = Environment.MachineName
        vvvVerSO = Environment.OSVersion.ToString
        vvvUserSO = Environment.UserName
        vvvAplicacion = vAplicacion
        vvvIPPublica = ObtieneIpPublica()

        Dim vError As String
        Dim vSq As String
        Dim vProceso As String

        Dim MiRetorno As Mi

        ' The wait cursor is set back to Default after the configuration load, on the missing-row
        ' path and in the Catch block.
        Cursor.Current = Cursors.WaitCursor

        MiRetorno.Ok = False

        vvvPantalla = SystemInformation.PrimaryMonitorSize
        Dim dt As New DataTable

        Try
            ' Keeps the first two characters of the culture name, e.g. "es-ES" gives "es".
            MiIdioma = Mid(System.Globalization.CultureInfo.CurrentCulture.ToString(), 1, 2)

            vvvPantalla = SystemInformation.PrimaryMonitorSize

            'Si no hay Aplicación ni BBDD salimos
            If vAplicacion = "" Then
                ' An empty application name sends the user to the first-registration form and ends
                ' with Ok False; the Finally block still disposes dt.
                Dim f As New frmPrimerRegistro
                f.ShowDialog()
                f.Dispose()

                MiRetorno.Ok = False
                Return MiRetorno
            End If
            ' Same outcome when the configuration-file check fails. After this point,
            ' ComponeConexion builds strConexion from the shared environment, server, database,
            ' user, password and port fields, none of which is assigned in this method.
            If CompruebaFicheroConfiguracion(inbound) = False Then
                Dim f As New frmPrimerRegistro
                f.ShowDialog()
                f.Dispose()

                MiRetorno.Ok = False
                Return MiRetorno
            End If
            'Conectamos con la base de datos
            'Carga parametros de Conexión
            strConexion = ComponeConexion(vvvEntorno, vvvServidor, vvvBD, vvvBDUsuario, vvvBDPwd, vvvPuerto)

            ' Directorio defaults to c:\<application>\bd\, e.g. "Crm" gives c:\Crm\bd\; a
            ' non-empty value is kept.
            If Directorio = "" Then
                Directorio = "c:\" + vAplicacion + "\bd\"
            End If

            ' SQL tokens are chosen from the environment code: "0" uses -1 as the true literal and
            ' & to join strings, and any other value uses 1 and +.
            If vvvEntorno = "0" Then
                vvvTrue = "-1"
                vAnd = "&"
            Else
                vvvTrue = "1"
                vAnd = "+"
            End If

            vvvTipoCliente = TipoCliente()
            vvvTipoPotencial = TipoPotencial()
            vvvTipoContacto = TipoContacto()

            vSq = "select codigo, nombre from Oficinas order by nombre "
            ' Office codes and names, ordered by name, are kept in rcShops.
            rcShops = ObtenerDatos(vSq)


            ' Only the row with id 1 is read. When it is missing, the method shows an exclamation
            ' and returns Ok False.
            vSq = "select * from Configuracion where id=1"
            Dim DR As DataTable = ObtenerDatos(vSq)
            ' Every read in this branch addresses row 0 by column name, so a column missing from
            ' the table raises an exception and the whole load ends in the Catch block with Ok
            ' False.
            If DR.Rows.Count > 0 Then
                MiNIF = NoNulos(DR.Rows(0).Item("usCIF").ToString)
                MiNombreCial = NoNulos(DR.Rows(0).Item("usNombreCial").ToString)
                MiRazonSocial = NoNulos(DR.Rows(0).Item("usRazonSocial").ToString)

                MiDireccion1 = NoNulos(DR.Rows(0).Item("usDireccion1").ToString)
                MiDireccion2 = NoNulos(DR.Rows(0).Item("usDireccion2").ToString)
                MiCPostal = NoNulos(DR.Rows(0).Item("usCPostal").ToString)
                MiPoblacion = NoNulos(DR.Rows(0).Item("usPoblacion").ToString)
                MiProvincia = NoNulos(DR.Rows(0).Item("usProvincia").ToString)

                MiTel1 = NoNulos(DR.Rows(0).Item("usTelefono1").ToString)
                MiTel2 = NoNulos(DR.Rows(0).Item("usTelefono2").ToString)
                MiFax = NoNulos(DR.Rows(0).Item("usFax").ToString)
                MiEmail = NoNulos(DR.Rows(0).Item("usMail").ToString)
                MiWeb = NoNulos(DR.Rows(0).Item("usWeb").ToString)

                MiLogo = NoNulos(DR.Rows(0).Item("Logo").ToString)

                MiLicencia = NoNulos(DR.Rows(0).Item("usNSerie").ToString)
                MiMD5 = NoNulos(DR.Rows(0).Item("usIDSerie").ToString)

                vvvArgServiceImport = NoNulos(DR.Rows(0).Item("ArgImport").ToString)

                Dim hw As String
                ' Licence check: a hash of the licence number, NIF, commercial name and company
                ' name, joined in that order, is compared with the stored usIDSerie value. A match
                ' turns demo mode off; otherwise vvvModoDemo keeps whatever value it already had.
                hw = GenerarHash(MiLicencia & MiNIF & MiNombreCial & MiRazonSocial)

                If MiMD5 = hw Then
                    vvvModoDemo = False
                End If

                ' Licence counts are read as numbers through NoNulosN; the A columns are converted
                ' from their text form first.
                MiEmpresas = NoNulosN(DR.Rows(0).Item("usEmpresas"))
                MiSupervisores = NoNulosN(DR.Rows(0).Item("usSupervisores"))
                MiUsuarios = NoNulosN(DR.Rows(0).Item("usUsuarios"))

                MiEmpresasA = NoNulosN(DR.Rows(0).Item("usEmpresasA").ToString)
                MiSupervisoresA = NoNulosN(DR.Rows(0).Item("usSupervisoresA").ToString)
                MiUsuariosA = NoNulosN(DR.Rows(0).Item("usUsuariosA").ToString)

                vvvOpc1 = NoNulos(DR.Rows(0).Item("TextoOp1"))
                vvvOpc2 = NoNulos(DR.Rows(0).Item("TextoOp2"))
                vvvOpc3 = NoNulos(DR.Rows(0).Item("TextoOp3"))
                vvvOpc4 = NoNulos(DR.Rows(0).Item("TextoOp4"))

                vvvCue1 = NoNulos(DR.Rows(0).Item("CueOp1"))
                vvvCue2 = NoNulos(DR.Rows(0).Item("CueOp2"))
                vvvCue3 = NoNulos(DR.Rows(0).Item("CueOp3"))
                vvvCue4 = NoNulos(DR.Rows(0).Item("CueOp4"))

                vvvCat1 = NoNulos(DR.Rows(0).Item("Categoria1"))
                vvvCat2 = NoNulos(DR.Rows(0).Item("Categoria2"))
                vvvCat3 = NoNulos(DR.Rows(0).Item("Categoria3"))
                vvvCat4 = NoNulos(DR.Rows(0).Item("Categoria4"))

                ' Empty category captions fall back to fixed Spanish labels, e.g. an empty
                ' Categoria1 becomes "Actividad".
                vvvCat1 = IIf(vvvCat1.Length = 0, "Actividad", vvvCat1)
                vvvCat2 = IIf(vvvCat2.Length = 0, "Origen", vvvCat2)
                vvvCat3 = IIf(vvvCat3.Length = 0, "Tipo Clte", vvvCat3)
                vvvCat4 = IIf(vvvCat4.Length = 0, "Zona", vvvCat4)

                MiFechaCompra = NoNulos(DR.Rows(0).Item("usFecCompra").ToString)
                MiFechaContrato = NoNulos(DR.Rows(0).Item("usFecContrato").ToString)
                MiTipoContrato = NoNulos(DR.Rows(0).Item("usContratoTipo").ToString)
                MiValidezContrato = NoNulos(DR.Rows(0).Item("usFecValido").ToString)

                vvvMostrarFRMVencidas = NoNulosBool(DR.Rows(0).Item("MostrarVencidas"))
                vvvMostrarVencidas = vvvMostrarFRMVencidas

                vvvTipoVenta = NoNulos(DR.Rows(0).Item("TipoVenta"))
                vvvTipoCarroCompra = NoNulos(DR.Rows(0).Item("CarroCompra"))
                MiEmailUsu = NoNulos(DR.Rows(0).Item("EmailUsu"))
                MiEmailDireccion = NoNulos(DR.Rows(0).Item("EmailDireccion"))
                MiEmailCta = NoNulos(DR.Rows(0).Item("EmailCta"))
                MiEmailPwd = NoNulos(DR.Rows(0).Item("EmailPwd"))
                ' The account and password columns pass through Desencriptar, so MiEmailCta,
                ' MiEmailPwd and the returned Mi hold the decrypted values.
                MiEmailCta = Utils.CriptoUtil.Desencriptar(MiEmailCta)
                MiEmailPwd = Utils.CriptoUtil.Desencriptar(MiEmailPwd)
                MiEmailPuerto = NoNulos(DR.Rows(0).Item("EmailPuerto"))

                ' A null EmailSSL means False; any other value is converted with CBool.
                If Not IsDBNull(DR.Rows(0).Item("EmailSSL")) Then
                    MiEmailSSL = CBool(DR.Rows(0).Item("EmailSSL"))
                Else
                    MiEmailSSL = False
                End If

                MiEmailServidor = NoNulos(DR.Rows(0).Item("EmailServidor"))

                MiRutaGD = "F:\CallariaTelemarketing\GD\"

                ' The application, database, report, photo, document, invoice, recording and
                ' document-management folders come straight from the bd columns.
                MiRutaAplicacion = NoNulos(DR.Rows(0).Item("bdRutaAplicacion").ToString)
                MiRutaBD = NoNulos(DR.Rows(0).Item("bdRutaBD").ToString)
                MiRutaInformes = NoNulos(DR.Rows(0).Item("bdRutaInformes").ToString)
                MiRutaFotos = NoNulos(DR.Rows(0).Item("bdRutaFotos").ToString)
                MiRutaDNI = NoNulos(DR.Rows(0).Item("bdRutaDNI").ToString)
                MiRutaLOPD = NoNulos(DR.Rows(0).Item("bdRutaLOPD").ToString)
                MiRutaContratosRH = NoNulos(DR.Rows(0).Item("bdRutaContratosRH").ToString)
                MiRutaCuestionarios = NoNulos(DR.Rows(0).Item("bdRutaCuestionarios").ToString)
                MiRutaFacturas = NoNulos(DR.Rows(0).Item("bdRutaFacturas").ToString)
                MiRutaGD = NoNulos(DR.Rows(0).Item("bdRutaGD").ToString)
                MiRutaGrabaciones = NoNulos(DR.Rows(0).Item("bdRutaGrabaciones").ToString)
                miVisorPDF = NoNulos(DR.Rows(0).Item("visorPDF").ToString)

                vvvstPerfilSup = NoNulos(DR.Rows(0).Item("stPerfilSup").ToString)

                vvvstPerfilSup = "SD"

                vvvMinutosSR = NoNulosN(DR.Rows(0).Item("MinutosSR"))
                vvvDecimales = NoNulosN(DR.Rows(0).Item("Decprecio"))
                vvvDecimalesC = NoNulosN(DR.Rows(0).Item("DecCant"))
                vvvVistaArticulos = NoNulos(DR.Rows(0).Item("VistaDefectoArt"))

                vvvInf1 = NoNulos(DR.Rows(0).Item("litInfP1"))
                vvvInf2 = NoNulos(DR.Rows(0).Item("litInfP2"))
                vvvInf3 = NoNulos(DR.Rows(0).Item("litInfP3"))
                vvvInf4 = NoNulos(DR.Rows(0).Item("litInfP4"))
                vvvInf5 = NoNulos(DR.Rows(0).Item("litInfP5"))

                ' The DNI, questionnaire and photo extension columns fill both the mi and the vvv
                ' fields, and both sets are returned in Mi.
                miExtDNI = NoNulos(DR.Rows(0).Item("bdExtDNI").ToString)
                miExtCuestionarios = NoNulos(DR.Rows(0).Item("bdExtCuestionarios").ToString)
                miExtFotos = NoNulos(DR.Rows(0).Item("bdExtFotos").ToString)
                miDNIAmbasCaras = NoNulos(DR.Rows(0).Item("bdDNIAmbasCaras"))

                vvvDNIext = NoNulos(DR.Rows(0).Item("bdExtDNI").ToString)
                vvvPDFext = NoNulos(DR.Rows(0).Item("bdExtCuestionarios").ToString)
                vvvExtFotos = NoNulos(DR.Rows(0).Item("bdExtFotos").ToString)

                vcSq = NoNulos(DR.Rows(0).Item("cfComodin").ToString)

                vvvPIRPF = NoNulosN(DR.Rows(0).Item("cfIRPF").ToString)

                Dim b As String
                ' Colours are stored as text and converted to an ARGB integer for Color.FromArgb.
                ' An empty or blank value leaves vvvColorE, or vvvColorF below, unchanged.
                b = NoNulos(DR.Rows(0).Item("cfColorFondo").ToString)
                If Trim(b) <> "" Then
                    vvvColorE = Color.FromArgb(b)
                End If

                b = NoNulos(DR.Rows(0).Item("cfColorFoco").ToString)
                If Trim(b) <> "" Then
                    vvvColorF = Color.FromArgb(b)
                End If

                vvvAgenteEditor = NoNulosBool(DR.Rows(0).Item("AgenteEditor"))
                ' These three columns are assigned only when they are not null, so a null keeps
                ' the field's earlier value.
                If Not IsDBNull(DR.Rows(0).Item("AgendarSR")) Then
                    vvvAgendarSR = CBool(DR.Rows(0).Item("AgendarSR"))
                End If
                If Not IsDBNull(DR.Rows(0).Item("AgendarLEAD")) Then
                    vvvAgendarLEAD = CBool(DR.Rows(0).Item("AgendarLEAD"))
                End If

                If Not IsDBNull(DR.Rows(0).Item("NuevaAccion")) Then
                    vvvInsertaNA = NoNulos(DR.Rows(0).Item("NuevaAccion"))
                End If

                vvvlitSaldo = NoNulos(DR.Rows(0).Item("litSaldo"))

                ' litSaldo may hold a caption and a format joined by |, e.g. "Pending|N2" gives
                ' caption "Pending" and format "N2". The split is applied only when it yields
                ' exactly two parts; with three parts the whole text stays as the caption and
                ' vvvfmtSaldo is not set here. With no | after the first character, the format
                ' becomes "C" plus the price decimals, e.g. 2 gives "C2".
                If vvvlitSaldo <> "" And vvvlitSaldo.IndexOf("|") > 0 Then
                    Dim oStrings() As String = vvvlitSaldo.Split(New Char() {"|"c})
                    If oStrings.Length = 2 Then
                        vvvlitSaldo = oStrings(0)
                        vvvfmtSaldo = oStrings(1)
                    End If
                Else
                    vvvfmtSaldo = "C" + vvvDecimales.ToString
                End If


                ' Checked after the split, so an empty caption from either path falls back to
                ' "Saldo Actual".
                If vvvlitSaldo = "" Then vvvlitSaldo = "Saldo Actual"
                vvvNotaAccion = NoNulos(DR.Rows(0).Item("NotaAccion"))
                vvvAdminLlamadas = NoNulosBool(DR.Rows(0).Item("AdminLlamadas"))

                vvvTipoVenta = NoNulos(DR.Rows(0).Item("TipoVenta"))

                vvvMostrarVencidas = NoNulosBool(DR.Rows(0).Item("MostrarVencidas"))
                vvvMostrarHVencidas = NoNulosBool(DR.Rows(0).Item("MostrarHVencidas"))

                ' Avisos
                vvvMostrarAvisos = NoNulosBool(DR.Rows(0).Item("Avisos"))
                vvvURLAvisos = NoNulos(DR.Rows(0).Item("URLAvisos").ToString)
                vvvMailAvisos = NoNulos(DR.Rows(0).Item("EMailAvisos"))

                vvvEmailsCC = NoNulos(DR.Rows(0).Item("EmailsCC"))

                'Account del Tlecom
                vvvWSemp = NoNulos(DR.Rows(0).Item("IClave").ToString)
                vvvWSusu = NoNulos(DR.Rows(0).Item("IUsuario").ToString)
                vvvWSpwd = NoNulos(DR.Rows(0).Item("IToken").ToString)

                ' endpoints de parametros
                vvvURIWSCS = NoNulos(DR.Rows(0).Item("IStock").ToString)
                vvvURIWSCC = NoNulos(DR.Rows(0).Item("IClte").ToString)
                vvvURIWSCH = NoNulos(DR.Rows(0).Item("IHistorico").ToString)
                vvvURIWSCH2 = NoNulos(DR.Rows(0).Item("IHistorico2").ToString)
                vvvURIWSPE = NoNulos(DR.Rows(0).Item("IPedido").ToString)

                miTipoIvaPortes = NoNulos(DR.Rows(0).Item("TipoIvaPortes"))

                ' Copies the connection settings and configuration into the returned structure.
                ' The shared fields stay set as well, and later changes to them do not reach this
                ' copy.
                MiRetorno.Entorno = vvvEntorno
                MiRetorno.Servidor = vvvServidor
                MiRetorno.BD = vvvBD
                MiRetorno.Usuario = vvvBDUsuario
                MiRetorno.PWD = vvvBDPwd
                MiRetorno.Conexion = strConexion
                MiRetorno.Puerto = vvvPuerto

                MiRetorno.Oficina = MiOficina
                MiRetorno.Directorio = Directorio
                MiRetorno.TipoCliente = vvvTipoCliente
                MiRetorno.TipoPotencial = vvvTipoPotencial
                MiRetorno.TipoContacto = vvvTipoContacto

                MiRetorno.Nif = MiNIF
                MiRetorno.NombreCial = MiNombreCial
                MiRetorno.RazonSocial = MiRazonSocial
                MiRetorno.Direccion1 = MiDireccion1
                MiRetorno.Direccion2 = MiDireccion2
                MiRetorno.CPostal = MiCPostal
                MiRetorno.Poblacion = MiPoblacion
                MiRetorno.Provincia = MiProvincia
                MiRetorno.Tel1 = MiTel1
                MiRetorno.Tel2 = MiTel2
                MiRetorno.Fax = MiFax
                MiRetorno.Email = MiEmail
                MiRetorno.Web = MiWeb
                MiRetorno.Logo = MiLogo
                MiRetorno.Licencia = MiLicencia
                MiRetorno.MD5 = MiMD5

                MiRetorno.Demo = vvvModoDemo

                MiRetorno.Empresas = MiEmpresas
                MiRetorno.Supervisores = MiSupervisores
                MiRetorno.Usuarios = MiUsuarios

                MiRetorno.EmpresasA = MiEmpresasA
                MiRetorno.SupervisoresA = MiSupervisoresA
                MiRetorno.UsuariosA = MiUsuariosA

                MiRetorno.vvvOpc1 = vvvOpc1
                MiRetorno.vvvOpc2 = vvvOpc2
                MiRetorno.vvvOpc3 = vvvOpc3
                MiRetorno.vvvOpc4 = vvvOpc4

                MiRetorno.vvvCue1 = vvvCue1
                MiRetorno.vvvCue2 = vvvCue2
                MiRetorno.vvvCue3 = vvvCue3
                MiRetorno.vvvCue4 = vvvCue4

                MiRetorno.FechaCompra = MiFechaCompra
                MiRetorno.FechaContrato = MiFechaContrato
                MiRetorno.TipoContrato = MiTipoContrato
                MiRetorno.ValidezContrato = MiValidezContrato

                MiRetorno.vvvTipoVenta = vvvTipoVenta

                MiRetorno.EmailUsu = MiEmailUsu
                MiRetorno.EmailDireccion = MiEmailDireccion
                MiRetorno.EmailCta = MiEmailCta
                MiRetorno.EmailPWD = MiEmailPwd
                MiRetorno.EmailPuerto = MiEmailPuerto
                MiRetorno.EmailSSL = MiEmailSSL
                MiRetorno.EmailServidor = MiEmailServidor

                MiRetorno.RutaGD = MiRutaGD
                MiRetorno.RutaAplicacion = MiRutaAplicacion
                MiRetorno.RutaBD = MiRutaBD
                MiRetorno.RutaInformes = MiRutaInformes
                MiRetorno.RutaFotos = MiRutaFotos
                MiRetorno.RutaDNI = MiRutaDNI
                MiRetorno.RutaLOPD = MiRutaLOPD
                MiRetorno.RutaContratosRH = MiRutaContratosRH
                MiRetorno.RutaCuestionarios = MiRutaCuestionarios
                MiRetorno.RutaFacturas = MiRutaFacturas
                MiRetorno.RutaGrabaciones = MiRutaGrabaciones

                MiRetorno.VisorPDF = miVisorPDF

                MiRetorno.vvvstPerfilSup = vvvstPerfilSup

                MiRetorno.vvvMinutosSR = vvvMinutosSR

                MiRetorno.ExtDNI = miExtDNI
                MiRetorno.ExtCuestionarios = miExtCuestionarios
                MiRetorno.ExtFotos = miExtFotos
                MiRetorno.DNIAmbasCaras = miDNIAmbasCaras

                MiRetorno.vvvDNIext = vvvDNIext
                MiRetorno.vvvPDFext = vvvPDFext
                MiRetorno.vvvExtFotos = vvvExtFotos
                MiRetorno.vcSq = vcSq
                MiRetorno.vvvPIRPF = vvvPIRPF
                MiRetorno.vvvColorE = vvvColorE
                MiRetorno.vvvColorF = vvvColorF

                ' User, campaign and list come from shared fields that this method does not
                ' assign, so they hold whatever an earlier step left there.
                MiRetorno.vvvUsu = vvvUsu
                MiRetorno.vvvCampana = vvvUsuCampana
                MiRetorno.vvvLista = vvvUsuLista

                MiRetorno.TipoIVAPortes = miTipoIvaPortes

                vvvCentralitaActiva = LeerCentralitaActiva()

                ' Ok is set before the IVA lookup and the parameter reads. An exception in any of
                ' them still reaches the Catch block, which sets it back to False.
                MiRetorno.Ok = True
                Cursor.Current = Cursors.Default


                ' Single quotes in the shipping IVA code are doubled so the value stays inside the
                ' SQL string literal. An unknown code sets both IVA and surcharge to "0".
                vSq = String.Format("Select IVA,Recargo from TiposIVA where codigo='{0}'", miTipoIvaPortes.Replace("'", "''"))
                dt = ObtenerDatos(vSq)

                If dt.Rows.Count > 0 Then

                    vvvIVAPortes = NoNulos(dt.Rows(0).Item("Iva"))
                    vvvREQPortes = NoNulos(dt.Rows(0).Item("Recargo"))
                Else
                    vvvIVAPortes = "0"
                    vvvREQPortes = "0"
                End If


                ' The named parameters that follow are read with a second argument S, B or N,
                ' which matches how each value is used below: text, flag or number. A missing
                ' order-file path defaults to the document-management folder plus Ventas\, e.g.
                ' F:\Data\GD\ gives F:\Data\GD\Ventas\.
                MiRutaArchivoPedidos = BC.Base.LeeParametro("RutaArchivoPedidos", "S")
                If IsNothing(MiRutaArchivoPedidos) Or MiRutaArchivoPedidos = "" Then MiRutaArchivoPedidos = MiRutaGD + "Ventas\"


                vvvAccionesVerifyCIF = BC.Base.LeeParametro("AccionesVerifyCIF", "B")
                ' A missing flag defaults to False.
                If IsNothing(vvvAccionesVerifyCIF) Then vvvAccionesVerifyCIF = False


                vvvBDTimeOut = BC.Base.LeeParametro("BDTimeOut", "N")
                ' A missing, zero or negative database timeout becomes 300.
                If IsNothing(vvvBDTimeOut) Or vvvBDTimeOut <= 0 Then vvvBDTimeOut = 300


                vvvShowStockShopingCart = BC.Base.LeeParametro("ShowStockShoppingCart", "B")
                ' Shopping-cart stock display and module display default to True when the
                ' parameter is missing.
                If IsNothing(vvvShowStockShopingCart) Then vvvShowStockShopingCart = True

                vvvShowModulosShoppingCart = BC.Base.LeeParametro("ShowModulosShoppingCart", "B")
                If IsNothing(vvvShowModulosShoppingCart) Then vvvShowModulosShoppingCart = True

                vvvShowBaseIVAinActions = NoNulosBool(BC.Base.LeeParametro("ShowBaseIVAinActions", "B"))

                vvvOcultarBotonNewContactinAction = NoNulosBool(BC.Base.LeeParametro("OcultarBotonNewContactinAction", "B"))
                vvvOcultarBotonContactinAction = NoNulosBool(BC.Base.LeeParametro("OcultarBotonContactinAction", "B"))
                vvvOcultarBotonEnviartoERPinAction = NoNulosBool(BC.Base.LeeParametro("OcultarBotonEnviartoERPinAction", "B"))
                vvvOcultarBotonPersonasinAction = NoNulosBool(BC.Base.LeeParametro("OcultarBotonPersonasinAction", "B"))
                vvvOcultarBotonColgarinAction = NoNulosBool(BC.Base.LeeParametro("OcultarBotonColgarinAction", "B"))

                vvvSeparadorCaracteristicas = NoNulos(BC.Base.LeeParametro("SeparadorCaracteristicas", "S"))
                ' An empty characteristics separator falls back to |.
                If vvvSeparadorCaracteristicas = "" Then vvvSeparadorCaracteristicas = "|"

                vvvOpcImport = NoNulos(BC.Base.LeeParametro("OPCIMPORT", "S"))

                ' Stored upper-cased.
                vvvFieldsLeadRequired = NoNulos(BC.Base.LeeParametro("FieldsLeadRequired", "S")).ToUpper
                vvvMostrarBotonContactosAV = NoNulos(BC.Base.LeeParametro("ShowButtonContactosAV", "S"))

                vvvOrderCallsRamdom = NoNulosBool(BC.Base.LeeParametro("OrderCallsRamdom", "B"))

                vvvFieldsRequiredInVenta = NoNulos(BC.Base.LeeParametro("FieldsRequiredInVenta", "S"))
                vvvHideAskIdTributario = NoNulosBool(BC.Base.LeeParametro("HideAskIdTributario", "B"))
                vvvBlockTypeWhenContactChanged = NoNulos(BC.Base.LeeParametro("BlockTypeWhenContactChanged", "S"))
                vvvTeleoperadorFindType = NoNulos(BC.Base.LeeParametro("TeleoperadorFindType", "S"))

                vvvShowAllsContacsInBuscador = NoNulosBool(BC.Base.LeeParametro("ShowAllsContacsInBuscador", "B"))
                vvvShowOpcP = NoNulosBool(BC.Base.LeeParametro("ShowOpcP", "B"))

                If IsNothing(vvvShowBaseIVAinActions) Then vvvShowBaseIVAinActions = False

                vvvUseMailColaborador = BC.Base.LeeParametro("UseMailColaborador", "B")
                vvvSendEmailToShopIfSale = NoNulos(BC.Base.LeeParametro("SENDEMAILTOSHOPIFSALE", "S"))

                vvvURIWSEF = NoNulos(BC.Base.LeeParametro("WSESTADOSFRAS", "S"))

                vvvAlertaDeuda = NoNulos(BC.Base.LeeParametro("LitAlertaDeuda", "S"))

                vvvShowAdvRecordingInSale = NoNulos(BC.Base.LeeParametro("ShowAdvRecordingInSale", "S"))
                vvvChecksInSale = NoNulos(BC.Base.LeeParametro("ChecksInSale", "S"))
                vvvEmailAccreditationsSale = NoNulos(BC.Base.LeeParametro("EmailAccreditationsSale", "S"))
                vvvPathAccreditationsSale = NoNulos(BC.Base.LeeParametro("PathAccreditationsSale", "S"))
                vvvFicheroGrabacionVenta = NoNulos(BC.Base.LeeParametro("FicheroGrabacionVenta", "S"))
                vvvShowAliasWihtName = NoNulosBool(BC.Base.LeeParametro("ShowAliasWihtName", "B"))
                vvvHideFieldShoppingCart = NoNulos(BC.Base.LeeParametro("HideFieldShoppingCart", "S"))
                vvvPanelEnergia = NoNulos(BC.Base.LeeParametro("PanelEnergia", "S"))
                vvvInteropEmails = NoNulos(BC.Base.LeeParametro("InteropEmails", "S"))
                vvvShowByDefaultInBuscador = NoNulos(BC.Base.LeeParametro("ShowByDefaultInBuscador", "S"))
                vvvNombreFicheroPedido = NoNulos(BC.Base.LeeParametro("NombreFicheroPedido", "S"))
                vvvSalesFTPConfig = NoNulos(BC.Base.LeeParametro("SalesFTPConfig", "S"))
                vvvHideOpc = NoNulos(BC.Base.LeeParametro("HideOpc", "S"))

                If vvvShowByDefaultInBuscador = "" Then vvvShowByDefaultInBuscador = "Todo"

                ' These two calls run only after the connection string and configuration above
                ' have been loaded.
                BC.Base.LoadCampaingListDefaultActions()

                'Calcular los tamaños de los campos libres
                DAO.DAOContactos.GetAnchoCampoLibre()

                Dim s As String = ""
                ' TextContactsCPS holds up to four |-separated captions for category, priority,
                ' situation and free field, in that order. For example, "Cat|Prio" sets only the
                ' first two, and the rest keep their previous values; parts after the fourth are
                ' ignored.
                s = NoNulos(BC.Base.LeeParametro("TextContactsCPS", "S"))
                If s.Length > 0 Then
                    Dim words() As String
                    words = s.Split("|")
                    If words.Length > 0 Then vvvContactC = words(0)
                    If words.Length > 1 Then vvvContactP = words(1)
                    If words.Length > 2 Then vvvContactS = words(2)
                    If words.Length > 3 Then vvvContactCL = words(3)

                End If

                ' Any caption still empty gets its Spanish default.
                vvvContactC = IIf(vvvContactC.Length = 0, "Categoría", vvvContactC)
                vvvContactP = IIf(vvvContactP.Length = 0, "Prioridad", vvvContactP)
                vvvContactS = IIf(vvvContactS.Length = 0, "Situación", vvvContactS)
                vvvContactCL = IIf(vvvContactCL.Length = 0, "Campo Libre", vvvContactCL)

                Dim ss As String
                ' With no dialer parameter, four standard install paths of the default dialer are
                ' probed in order and the first one that exists is kept; when none exists, the
                ' last path is kept anyway. The dial, hang-up and show commands and the type code
                ' PHN are then fixed.
                ss = NoNulos(BC.Base.LeeParametro("Dialer|*", "S"))
                If ss = "" Then
                    vvvDialerRuta = "C:\Program Files (x86)\Phoner\phoner.exe"
                    If File.Exists(vvvDialerRuta) Then
                    Else
                        vvvDialerRuta = "C:\Program Files\Phoner\phoner.exe"
                        If File.Exists(vvvDialerRuta) Then
                        Else
                            vvvDialerRuta = "C:\Archivos de Programa\Phoner\phoner.exe"
                            If File.Exists(vvvDialerRuta) Then
                            Else
                                vvvDialerRuta = "C:\Archivos de Programa (x86)\Phoner\phoner.exe"
                            End If
                        End If
                    End If

                    vvvDialerDial = "CONNECT"
                    vvvDialerHang = "DISCONNECT"
                    vvvDialerShow = ""
                    vvvDialerTipo = "PHN"
                Else
                    ' A configured value needs at least five |-separated parts in the order type,
                    ' path, dial command, hang-up command, show command, e.g.
                    ' "T|C:\d.exe|CALL|HANG|SHOW". Fewer parts raise an index error, which the
                    ' Catch block handles by returning Ok False.
                    Dim oStrings() As String = ss.Split(New Char() {"|"c})

                    vvvDialerTipo = oStrings(0)
                    vvvDialerRuta = oStrings(1)
                    vvvDialerDial = oStrings(2)
                    vvvDialerHang = oStrings(3)
                    vvvDialerShow = oStrings(4)

                End If


                ' Four checkbox defaults come from the per-user Visual Basic registry settings
                ' rather than the database, defaulting to False.
                vvvChkEmailCT = NoNulosBool(GetSetting("NorviNor", "Configuracion", "EmailCT", False))
                vvvChkSMSCT = NoNulosBool(GetSetting("NorviNor", "Configuracion", "SMSCT", False))
                vvvChkCalendarCT = NoNulosBool(GetSetting("NorviNor", "Configuracion", "CalendarCT", False))
                vvvChkOutLookCT = NoNulosBool(GetSetting("NorviNor", "Configuracion", "OutlookCT", False))

                Return MiRetorno
            End If

            ' Reached only when the Configuracion row with id 1 is missing.
            MiRetorno.Ok = False
            Cursor.Current = Cursors.Default
            BC.Avisos.Exclamacion("Falta tabla de [Configuracion]", "IMPOSIBLE EL ARRANQUE")
            Return MiRetorno
        Catch ex As Exception
            ' Err still describes the caught exception here, so its text and number go to
            ' MostrarError. The retry answer is not used; the method just returns Ok False.
            vError = Err.Description
            vSq = "no en acceso a datos"
            vProceso = "CallariaBase.Conectar"
            Call MostrarError(vError, vSq, vProceso, Err.Number)
            Cursor.Current = Cursors.Default
            MiRetorno.Ok = False
            Return MiRetorno
        Finally
            ' Runs on every exit from the Try, including the early returns, so dt is always
            ' disposed.
            dt.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Opens the history form modelessly for a contact; a zero ID or an empty type returns without
    ''' doing anything. The form is not disposed here because Show returns immediately.
    ''' </summary>
    Public Shared Sub VerHistorico(ByRef _Aplicacion As String, ByRef _ContactoID As Long, ByRef _ContactoTipo As String)
        If _ContactoID = 0 Then Exit Sub
        If _ContactoTipo = "" Then Exit Sub
        Dim myF As New frmHistorico
        myF.ContactoID = _ContactoID
        myF.ContactoTipo = _ContactoTipo
        myF.Show()
    End Sub
    ''' <summary>
    ''' Same guards as VerHistorico, but it returns Nothing instead of a table, so callers must
    ''' check for Nothing before using the result.
    ''' </summary>
    Public Shared Function TablaHistorico(ByRef _Aplicacion As String, ByRef _ContactoID As Long, ByRef _ContactoTipo As String) As DataTable
        If _ContactoID = 0 Then Return Nothing

        If _ContactoTipo = "" Then Return Nothing

        Return ObtenerHistoricoContactosFicha(_ContactoID, _ContactoTipo, True)

    End Function

    ''' <summary>
    ''' Modal configuration form, disposed once it closes. PrimerAcceso and PrimerRegistro below
    ''' follow the same pattern with the database-change and first-registration forms.
    ''' </summary>
    Public Shared Sub Configuracion(vA As String)
        Dim myF As New frmConfiguracion
        myF.ShowDialog()
        myF.Dispose()
    End Sub

    Public Shared Sub PrimerAcceso(vA As String)
        Dim myF As New frmCambiarBD
        myF.ShowDialog()
        myF.Dispose()
    End Sub

    Public Shared Sub PrimerRegistro(vA As String)
        Dim myF As New frmPrimerRegistro
        myF.ShowDialog()
        myF.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the videos form modelessly; it is not disposed here.
    ''' </summary>
    Public Shared Sub VerVideos()
        Dim myF As New frmVideos
        myF.Show()
    End Sub

    ''' <summary>
    ''' Splits a serial on dashes. With two or more parts, the first goes to the ByRef vvvAplicacion
    ''' and the second is returned, e.g. "CRM-SF" sets "CRM" and returns "SF". With one part, that
    ''' part is returned and vvvAplicacion is untouched. Parts after the second are ignored, and the
    ''' parameter shadows the shared field of the same name.
    ''' </summary>
    Public Shared Function GetNemonicoAndAplicacionFromNumSerie(numserie As String, ByRef vvvAplicacion As String) As String
        If numserie = "" Then Return ""
        Dim Nemonico As String = ""
        Dim oStrings() As String = numserie.Split(New Char() {"-"c})
        If oStrings.Length > 1 Then
            vvvAplicacion = oStrings(0)
            Nemonico = oStrings(1)
        ElseIf oStrings.Length > 0 Then
            Nemonico = oStrings(0)
        End If
        Return Nemonico
    End Function

    ''' <summary>
    ''' Here the first dash part is the mnemonic and the second is written to the shared
    ''' vvvAplicacion, so calling this changes application state. Returns True when the mnemonic
    ''' contains the letter S anywhere, e.g. "SF-CRM" is True; IndexOfAny treats the string "S" as a
    ''' one-character set.
    ''' </summary>
    Public Shared Function IsActiveCallaRiaSAT(numserie As String) As Boolean
        If numserie = "" Then Return False
        Dim Nemonico As String = ""
        Dim oStrings() As String = numserie.Split(New Char() {"-"c})
        If oStrings.Length > 1 Then
            vvvAplicacion = oStrings(1)
            Nemonico = oStrings(0)
        ElseIf oStrings.Length > 0 Then
            Nemonico = oStrings(0)
        End If

        If Nemonico = "" Then Return False

        If Nemonico.IndexOfAny("S") >= 0 Then Return True

        Return False
    End Function

    ''' <summary>
    ''' Same parsing and side effect as IsActiveCallaRiaSAT, but it tests for the letter F, e.g.
    ''' "SF-CRM" is True and "S-CRM" is False.
    ''' </summary>
    Public Shared Function IsActiveCallaRiaFAC(numserie As String) As Boolean

        If numserie = "" Then Return False
        Dim Nemonico As String = ""
        Dim oStrings() As String = numserie.Split(New Char() {"-"c})
        If oStrings.Length > 1 Then
            vvvAplicacion = oStrings(1)
            Nemonico = oStrings(0)
        ElseIf oStrings.Length > 0 Then
            Nemonico = oStrings(0)
        End If

        If Nemonico = "" Then Return False

        If Nemonico.IndexOfAny("F") >= 0 Then Return True

        Return False

    End Function

    ''' <summary>
    ''' Reads the part after the first slash and looks for PS followed later by PA. The number
    ''' between them and the number after PA must both parse as positive Short values. For example,
    ''' "X/PS3PA2" gives 3 and 2 and returns True, while "X/PS0PA2", "X/PA2PS3" and a serial without
    ''' a slash return False. A failed TryParse leaves 0, which also gives False.
    ''' </summary>
    Public Shared Function IsActivePredictiva(numserie As String) As Boolean
        If numserie = "" Then Return False

        Dim Nemonico As String = ""
        Dim oStrings() As String = numserie.Split(New Char() {"/"c})
        If oStrings.Length > 1 Then
            Nemonico = oStrings(1)
        Else
            Return False
        End If

        If Nemonico = "" Then Return False

        Dim k As Integer = Nemonico.IndexOf("PS")
        Dim kk As Integer = Nemonico.IndexOf("PA")
        ' kk > 0 also rules out PA at the very start. The PS digits run from k+2 up to kk, e.g.
        ' k=0 and kk=3 read one character at position 2.
        If k >= 0 And kk > 0 Then
            If kk > k Then
                Dim PS As Short
                Short.TryParse(Nemonico.Substring(k + 2, kk - (k + 2)), PS)

                Dim PA As Short
                Short.TryParse(Nemonico.Substring(kk + 2), PA)

                If PS > 0 And PA > 0 Then Return True
            End If
        End If

        Return False

    End Function

    ''' <summary>
    ''' Value type returned by Conectar, holding a snapshot of connection settings, company data,
    ''' licence limits, mail settings, folders and display options. Assigning it copies every field.
    ''' Ok is the only field that says whether the rest were filled; when Ok is False the others may
    ''' be empty or partly set.
    ''' </summary>
    Public Structure Mi

        Public Entorno As String
        Public Servidor As String
        Public BD As String
        Public Usuario As String
        Public PWD As String
        ''' <summary>
        ''' Connection string built by ComponeConexion.
        ''' </summary>
        Public Conexion As String
        Public Puerto As Long

        Public Oficina As String
        Public Directorio As String
        Public TipoCliente As String
        Public TipoPotencial As String
        Public TipoContacto As String


        Public Nif As String
        Public NombreCial As String
        Public RazonSocial As String
        Public Direccion1 As String
        Public Direccion2 As String
        Public CPostal As String
        Public Poblacion As String
        Public Provincia As String
        Public Tel1 As String
        Public Tel2 As String
        Public Fax As String
        Public Email As String
        Public Web As String

        Public Logo As String

        Public Licencia As String
        Public MD5 As String
        ''' <summary>
        ''' False when the licence hash matched; otherwise it carries the earlier vvvModoDemo value.
        ''' </summary>
        Public Demo As Boolean

        Public Empresas As Int32
        Public Supervisores As Int32
        Public Usuarios As Int32

        Public EmpresasA As Int32
        Public SupervisoresA As Int32
        Public UsuariosA As Int32

        Public vvvOpc1 As String
        Public vvvOpc2 As String
        Public vvvOpc3 As String
        Public vvvOpc4 As String

        Public vvvCue1 As String
        Public vvvCue2 As String
        Public vvvCue3 As String
        Public vvvCue4 As String

        Public FechaCompra As String
        Public FechaContrato As String
        Public TipoContrato As String
        Public ValidezContrato As String

        Public vvvTipoVenta As String

        Public EmailUsu As String
        Public EmailDireccion As String
        Public EmailCta As String
        ''' <summary>
        ''' Decrypted mail password.
        ''' </summary>
        Public EmailPWD As String
        Public EmailPuerto As String
        Public EmailSSL As Boolean
        Public EmailServidor As String

        ''' <summary>
        ''' Holds the bdRutaGD column value.
        ''' </summary>
        Public RutaGD As String
        Public RutaAplicacion As String
        Public RutaBD As String
        Public RutaInformes As String
        Public RutaFotos As String
        Public RutaDNI As String
        Public RutaLOPD As String
        Public RutaContratosRH As String
        Public RutaCuestionarios As String
        Public RutaFacturas As String
        Public RutaGrabaciones As String

        Public VisorPDF As String

        Public vvvstPerfilSup As String

        Public vvvMinutosSR As Long
        Public ExtDNI As String
        Public ExtCuestionarios As String
        Public ExtFotos As String
        Public DNIAmbasCaras As Boolean

        Public vvvDNIext As String
        Public vvvPDFext As String
        Public vvvExtFotos As String
        Public vcSq As String
        Public vvvPIRPF As Single
        Public vvvColorE As Drawing.Color
        Public vvvColorF As Drawing.Color

        ''' <summary>
        ''' True only when Conectar finished the whole load; check it before reading the other
        ''' fields.
        ''' </summary>
        Public Ok As Boolean

        Public vvvUsu As String
        ''' <summary>
        ''' Filled from vvvUsuCampana and vvvUsuLista.
        ''' </summary>
        Public vvvCampana As String
        Public vvvLista As String
        Public TipoIVAPortes As String

    End Structure

End Class

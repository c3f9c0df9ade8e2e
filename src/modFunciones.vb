Imports System.IO
Imports System.Data.OleDb
Imports System.Text
Imports NorviNor.CRM.Utils
Imports System.Security.Cryptography
Imports System.Text.RegularExpressions
Imports System.Globalization

Partial Module modFunciones


    ' SysVolatil
    Public vvvAccionesVerifyCIF As Boolean
    ' Variables de Aplicación (Globales para todo el programa)
    Public vArticuloSeleccionado As String
    ''' <summary>
    ''' vvvlitSaldo, vvvfmtSaldo and the Mi* company fields below are plain holders; the company,
    ''' licence, path and contact ones are filled in one pass by CompruebaRegistro from its
    ''' registration result.
    ''' </summary>
    Public vvvlitSaldo As String
    Public vvvfmtSaldo As String
    ''' <summary>
    ''' Set by CompruebaRegistro to the first two letters of the current culture name, so es-ES
    ''' gives es.
    ''' </summary>
    Public MiIdioma As String
    Public MiRutaGrabaciones As String
    Public MiNIF As String
    Public MiNombreCial As String
    Public MiRazonSocial As String
    Public MiDireccion1 As String
    Public MiDireccion2 As String
    Public MiCPostal As String
    Public MiPoblacion As String
    Public MiProvincia As String
    Public MiEmail As String
    Public MiWeb As String
    Public MiTel1 As String
    Public MiTel2 As String
    Public MiFax As String
    Public vvvTrue As String
    Public vAnd As String
    Public MiID As String
    Public MiOficina As String
    Public MiIDMediador As String
    Public MiLicencia As String
    Public vvvNemonico As String
    Public MiTipoMediador As String
    Public MiOrganismo As String
    Public MiRegistro As String
    Public MiTexto1 As String
    Public MiTexto2 As String
    ''' <summary>
    ''' MiUsuarios, MiSupervisores and MiEmpresas and their A-suffixed twins are copied one-to-one
    ''' from the registration result in CompruebaRegistro.
    ''' </summary>
    Public MiUsuarios As Integer
    Public MiSupervisores As Integer
    Public MiEmpresas As Integer
    Public MiUsuariosA As Integer
    Public MiSupervisoresA As Integer
    Public MiEmpresasA As Integer
    Public MiLogo As String
    Public MiVersionCompra As String
    Public MiFechaActivacion As String
    Public MiFechaCompra As String
    Public MiFechaContrato As String
    Public MiTipoContrato As String
    Public MiValidezContrato As String
    Public MiMD5 As String
    ''' <summary>
    ''' Size of the primary monitor, captured once in CompruebaRegistro.
    ''' </summary>
    Public vvvPantalla As Size
    Public vvvInf1 As String
    Public vvvInf2 As String
    Public vvvInf3 As String
    Public vvvInf4 As String
    Public vvvInf5 As String
    Public vvvRedDisponible As Boolean
    Public vvvAgendarSR As Boolean
    Public vvvAgendarLEAD As Boolean
    Public vvvNotaAccion As String
    Public vvvInsertaNA As Boolean
    Public vvvAgenteEditor As Boolean
    Public vvvNombreColaborador As String
    Public vvvNombreCampana As String
    Public vvvNombreLista As String
    Public vvvTelefonoColaborador As String
    Public vvvMailColaborador As String
    Public vvvMailAvisos As String
    ''' <summary>
    ''' Attempt ceiling for work-list rows. The parameterless SiguienteLlamada replaces a value of
    ''' zero or less with 4 before use and keeps only rows whose Intentos is below it, while
    ''' SiguienteLlamadaAsignada also accepts rows equal to it.
    ''' </summary>
    Public vvvIntentos As Long
    Public vvvTipoUsuario As String
    Public vvvMostrarHVencidas As Boolean
    ''' <summary>
    ''' When above zero and vvvAgendarSR is False, SiguienteLlamada first asks the work-list data
    ''' layer for a no-answer row before running its own selection.
    ''' </summary>
    Public vvvMinutosSR As Long
    ''' <summary>
    ''' Number of decimals FmtMoneda passes to FormatCurrency.
    ''' </summary>
    Public vvvDecimales As Integer
    Public vvvDecimalesC As Integer
    Public vvvVistaArticulos As String
    Public vvvServidor As String
    Public vvvBD As String
    Public vvvBDUsuario As String
    Public vvvBDPwd As String
    Public vListaSigue As Boolean
    Public MiEmailUsu As String
    Public MiEmailDireccion As String
    Public MiEmailCta As String
    Public MiEmailPwd As String
    Public MiEmailPuerto As String
    Public MiEmailSSL As Boolean
    Public MiEmailServidor As String
    Public MiRutaArchivoPedidos As String
    Public vvvArgParametro As String
    Public vvvArgFunction As String
    Public MiRutaAplicacion As String
    Public MiRutaBD As String
    Public MiRutaInformes As String
    Public MiRutaFotos As String
    Public MiRutaDNI As String
    Public MiRutaLOPD As String
    Public MiRutaContratosRH As String
    Public MiRutaCuestionarios As String
    Public MiRutaFacturas As String
    Public miRutaOtrosDoc As String
    Public miVisorPDF As String
    Public MiCat1 As String
    Public MiCat2 As String
    Public MiCat3 As String
    Public MiCat4 As String
    Public miExtDNI As String
    Public miExtCuestionarios As String
    Public miExtFotos As String
    Public miDNIAmbasCaras As Boolean
    Public miTipoIvaPortes As String
    ''' <summary>
    ''' Connection string set by the registration step; CargarConfiguracion does nothing while it is
    ''' empty. InsertaBD, ActualizaBD and ObtenerDatosBD open it with SqlClient, while ConexionBD,
    ''' LeeTipoVia and the Localiza* lookups open it with OLE DB, so the one string feeds both kinds
    ''' of consumer.
    ''' </summary>
    Public strConexion As String
    Public vvvUsu As String
    Public vvvUsuSupervisor As String
    Public vvvPIN As String
    Public vvvPwd As String
    Public vvvUsuNombre As String
    Public vvvUsuPerfil As String
    Public vvvUsuDispositivo As String
    Public vvvUsuIp As String
    Public vvvTipoPerfil As String
    Public vvvUsuExt As String
    Public vvvUsuCampana As String
    Public vvvUsuLista As String
    Public vvvCentralitaActiva As String
    Public vvvPerfilEmpresa As String
    Public vvvPerfilDirectorComercial As String
    Public vvvPerfilOperador As String
    Public vvvPerfilSupervisor As String
    Public vvvPerfilComercial As String
    Public vvvPerfilCliente As String
    Public vvvPerfilPotencial As String
    Public vvvPerfilContacto As String
    Public vvvPerfilCentralita As String
    Public vvvURIWSCC As String
    Public vvvURIWSCS As String
    Public vvvURIWSCH As String
    Public vvvURIWSCH2 As String
    Public vvvURIWSEF As String
    Public vvvURIWSPE As String
    Public vvvWSemp As String
    Public vvvWSusu As String
    Public vvvWSpwd As String
    Public vvvArgServiceImport As String
    ''' <summary>
    ''' Database kind code from entry [0] of the configuration file. ComponeConexion builds an
    ''' Access OLE DB string for 0, a server string for 1 and 2 and an encrypted tcp string for 3,
    ''' and every Fec* helper picks its literal form from it: #MM/dd/yyyy# for 0, 'dd/MM/yyyy' for 1
    ''' and 2, 'MM/dd/yyyy' otherwise.
    ''' </summary>
    Public vvvEntorno As String
    ''' <summary>
    ''' Port from entry [5] of the configuration file; CompruebaFicheroConfiguracion stores 0 when
    ''' the decrypted value is not numeric.
    ''' </summary>
    Public vvvPuerto As Long
    Public Directorio As String
    Public RutaInformes As String
    Public vvvIVAPortes As Single
    Public vvvREQPortes As Single
    Public DirectorioGD As String
    Public vvvDNIext As String
    Public vvvPDFext As String
    Public vvvExtFotos As String
    Public vvvstPerfilSup As String
    Public vvvstPReclamada As String
    Public vvvstPAnulada As String
    Public vvvstPEstimada As String
    Public vvvstRImpagado As String
    Public vvvstRReclamado As String
    Public vvvstRAnulado As String
    Public vvvstREstimado As String
    ''' <summary>
    ''' The three type codes TablaContactos compares against to choose the Contactos, Potenciales or
    ''' Clientes table; all are set from the registration result.
    ''' </summary>
    Public vvvTipoCliente As String
    Public vvvTipoPotencial As String
    Public vvvTipoContacto As String
    Public vvvTipoCarroCompra As String
    Public vvvFindAllContacts As Boolean
    Public vvvShowAllsContacsInBuscador As Boolean
    Public vvvOpc1 As String
    Public vvvOpc2 As String
    Public vvvOpc3 As String
    Public vvvOpc4 As String
    Public vvvCue1 As String
    Public vvvCue2 As String
    Public vvvCue3 As String
    Public vvvCue4 As String
    Public vvvCat1 As String
    Public vvvCat2 As String
    Public vvvCat3 As String
    Public vvvCat4 As String
    ''' <summary>
    ''' Holds the downloaded public address, or four dots when AveriguaIp fails.
    ''' </summary>
    Public vvvIPPublica As String
    Public vvvMostrarAvisos As Boolean
    Public vvvURLAvisos As String
    ' VARIABLES UTILIZADAS PARA CONEXION CON BD
    Public vvvBDTimeOut As Long = 300
    Public vvvIsInbound As Boolean = False
    Public vlFP As String = "F.P."
    Public vlP As String = "...)"
    ''' <summary>
    ''' vlNograba is the message body and vlInsert, vlUpdate and vlDelete are the window titles used
    ''' by errInsert, errUpdate and errDelete, which append the caller's point label in brackets.
    ''' </summary>
    Public vlNograba As String = "NO se grabaron los datos"
    Public vlInsert As String = "Error al intentar crear Registro"
    Public vlUpdate As String = "Error al intentar actualizar datos"
    Public vlDelete As String = "Error al intentar Borrar Registro"
    Public vlSeguro As String = " No hay vuelta atrás. ¿ Está Ud. seguro(a) ?"
    Public vlBorrar As String = "Confirma que quiere BORRAR datos"
    Public vvvAplicacion As String = "CallariaTelemarketing"
    Public vConexionEstablecida As Boolean = False
    Public vvvAdminLlamadas As Boolean = False
    ''' <summary>
    ''' Starts True and is overwritten with the Demo flag of the registration result, so it keeps
    ''' True only while CompruebaRegistro has not succeeded.
    ''' </summary>
    Public vvvModoDemo As Boolean = True
    Public vvvTipoVenta As String = ""
    Public vvvPromosMultiplosExactos As String = "N"
    Public vvvMostrarVencidas As Boolean = True
    ''' <summary>
    ''' Default document-management root that CompruebaRegistro overwrites. ObtieneRutaGD appends
    ''' per-type folder names straight onto it, so it must end with a separator.
    ''' </summary>
    Public MiRutaGD As String = "F:\CallariaTelemarketing\GD\"
    Public vvvLicenciaPredictiva As Boolean = False
    ''' <summary>
    ''' Single quote, comma, dot and SQL wildcard kept as shared characters. vCo joins server and
    ''' port in ComponeConexion, and vcSq is replaced by the cfComodin setting in
    ''' CargarConfiguracion and by the registration result.
    ''' </summary>
    Public vC As String = "'"
    Public vCo As String = ","
    Public vPu As String = "."
    Public vcSq As String = "%"
    ''' <summary>
    ''' Default colours; CompruebaRegistro replaces both with the values of the registration result.
    ''' </summary>
    Public vvvColorF As Color = Color.Aquamarine
    Public vvvColorE As Color = Color.White
    Public vvvShowStockShopingCart As Boolean = False
    Public vvvShowModulosShoppingCart As Boolean = False
    Public vvvShowBaseIVAinActions As Boolean = False
    Public vvvAlertaDeuda As String = "Cliente moroso"
    Public vvvWeb As Boolean = False
    ''' <summary>
    ''' Default of 15, replaced in CompruebaRegistro.
    ''' </summary>
    Public vvvPIRPF As Integer = 15
    Public vvvAAutomatica As Boolean = False
    Public vvvShowOpcP As Boolean = False
    Public vvvIDLLamada As Integer = 0
    Public SqC As OleDbCommand
    ''' <summary>
    ''' Shared OLE DB connection that ConexionBD creates and opens from strConexion.
    ''' </summary>
    Public bdMibase As OleDbConnection
    ''' <summary>
    ''' Groups connection, company, licence, mail, path, extension and colour settings whose field
    ''' names mirror the module-level globals above, with a Boolean Ok alongside them.
    ''' </summary>
    Public Structure Mi
        Dim Entorno As String
        Dim Servidor As String
        Dim BD As String
        Dim Usuario As String
        Dim PWD As String
        Dim Conexion As String
        Dim Puerto As Long
        Dim Oficina As String
        Dim Directorio As String
        Dim TipoCliente As String
        Dim TipoPotencial As String
        Dim TipoContacto As String
        '
        Dim Nif As String
        Dim NombreCial As String
        Dim RazonSocial As String
        Dim Direccion1 As String
        Dim Direccion2 As String
        Dim CPostal As String
        Dim Poblacion As String
        Dim Provincia As String
        Dim Tel1 As String
        Dim Tel2 As String
        Dim Fax As String
        Dim Email As String
        Dim Web As String
        '
        Dim Logo As String
        Dim Licencia As String
        Dim MD5 As String
        Dim Demo As Boolean
        '
        Dim Empresas As Integer
        Dim Supervisores As Integer
        Dim Usuarios As Integer
        '
        Dim EmpresasA As Integer
        Dim SupervisoresA As Integer
        Dim UsuariosA As Integer
        '
        Dim vvvOpc1 As String
        Dim vvvOpc2 As String
        Dim vvvOpc3 As String
        Dim vvvOpc4 As String
        Dim vvvCue1 As String
        Dim vvvCue2 As String
        Dim vvvCue3 As String
        Dim vvvCue4 As String
        Dim vvvCat1 As String
        Dim vvvCat2 As String
        Dim vvvCat3 As String
        Dim vvvCat4 As String
        '
        Dim FechaCompra As String
        Dim FechaContrato As String
        Dim TipoContrato As String
        Dim ValidezContrato As String
        Dim vvvTipoVenta As String

        Dim EmailUsu As String
        Dim EmailDireccion As String
        Dim EmailCta As String
        Dim EmailPuerto As String
        Dim EmailSSL As Boolean
        Dim EmailServidor As String
        Dim RutaGD As String

        Dim RutaAplicacion As String
        Dim RutaBD As String
        Dim RutaInformes As String
        Dim RutaFotos As String
        Dim RutaDNI As String
        Dim RutaLOPD As String
        Dim RutaContratosRH As String
        Dim RutaCuestionarios As String

        Dim RutaFacturas As String

        Dim VisorPDF As String
        '
        Dim vvvstPerfilSup As String
        Dim vvvMinutosSR As Long
        '
        Dim ExtDNI As String
        Dim ExtCuestionarios As String
        Dim ExtFotos As String
        Dim DNIAmbasCaras As Boolean
        '
        Dim vvvDNIext As String
        Dim vvvPDFext As String
        Dim vvvExtFotos As String
        Dim vcSq As String
        Dim vvvPIRPF As Single
        '
        Dim vvvColorE As Color
        Dim vvvColorF As Color
        '
        Dim Ok As Boolean
    End Structure


    ' ***************************************************
    Public Structure FichaColaborador
        Dim Codigo As String
        Dim CEmailCta As String
        Dim CEmailPwd As String
        Dim CEmailCalendario As String
        Dim Email As String
        Dim Nombre As String
    End Structure


    ''' <summary>
    ''' Result of BuscaCliente: the record ID and name, left at 0 and empty text when no phone
    ''' matches.
    ''' </summary>
    Public Structure IDContacto
        Dim ID As Long
        Dim Nombre As String
    End Structure

    ''' <summary>
    ''' Returns the whole text of a file, read with the default code page, or empty text when the
    ''' path is empty or compruebaFichero finds no such file. Read errors such as a locked file are
    ''' not caught and reach the caller.
    ''' </summary>
    Public Function LeerFichero(vFi As String) As String
        If vFi = "" Then Return ""
        If Not compruebaFichero(vFi) Then
            Return ""
        End If
        Dim vstreamRLOPD As New System.IO.StreamReader(vFi, System.Text.Encoding.Default)
        Dim Todo = vstreamRLOPD.ReadToEnd
        vstreamRLOPD.Close()
        vstreamRLOPD.Dispose()
        Return Todo
    End Function

    ''' <summary>
    ''' Shows an information box whose title carries the product name and version.
    ''' </summary>
    Public Sub Aviso(ByVal _s As String)

        MsgBox(_s, MsgBoxStyle.Information, Application.ProductName + " Versión " + Application.ProductVersion)

    End Sub

    ''' <summary>
    ''' Reads one numeric column from the first row matching the WHERE text. vWhere and vfTabla go
    ''' into the SQL verbatim, so callers quote literals themselves, for example with preTexto. No
    ''' rows, NULL or non-numeric text return 0 through NoNulosN.
    ''' </summary>
    Public Function LeeCampoN(ByVal vWhere As String, ByVal vfTabla As String, ByVal vfCampo As String) As Double
        Dim results As New DataTable ' tabla temporal que recibe los datos
        Dim vfsqc As String = "select " + vfCampo + "  from " + vfTabla + _
                        " where " + vWhere + " "
        results = ObtenerDatos(vfsqc)
        If results.Rows.Count > 0 Then
            LeeCampoN = NoNulosN(results.Rows(0).Item(vfCampo).ToString)
        Else
            LeeCampoN = 0
        End If
        results.Dispose()
    End Function


    ''' <summary>
    ''' Finds the first record in the given table whose Telefono1, Telefono2, Movil or Fax equals
    ''' the number exactly, so a stored value with spaces or a prefix does not match. Both
    ''' parameters are ByRef, but neither is changed.
    ''' </summary>
    Public Function BuscaCliente(ByRef vTelefono As String, ByRef VTabla As String) As IDContacto
        BuscaCliente.ID = 0
        BuscaCliente.Nombre = ""
        Dim vfsqc As String = "select id,NOmbre from " & VTabla & " where telefono1=" & preTexto(vTelefono) & " or  telefono2 = " & preTexto(vTelefono) & " Or Movil=" & preTexto(vTelefono) & " or fax=" & preTexto(vTelefono)
        Dim results = ObtenerDatos(vfsqc)
        If results.Rows.Count > 0 Then
            BuscaCliente.Nombre = NoNulos(results.Rows(0).Item("Nombre"))
            BuscaCliente.ID = NoNulosN(results.Rows(0).Item("ID"))
        End If
        results.Dispose()
    End Function
    ''' <summary>
    ''' Searches every contact-like table for an exact phone match and returns one combined table
    ''' whose Tipo column names the source: Cliente, Potenciales, Contactos, Colaboradores,
    ''' Empresas, Campañas or Lista. Each branch must project the same seven columns in the same
    ''' order for the UNION to run, and UNION also drops rows identical in every column. Returns
    ''' Nothing if building or running the query throws.
    ''' </summary>
    Public Function BuscaTelefono(ByVal vTelefono As String) As DataTable
        BuscaTelefono = Nothing
        Try
            Dim vsqC As String
            Dim staticCamps As String

            ' Shared column list carrying the display aliases the result grid shows; the Campañas
            ' branch repeats the same aliases by hand from its joined Empresas row and returns '-'
            ' for Email, so a change here must be made there too.
            staticCamps = " Telefono1 as [Teléfono 1],Telefono2 as [Teléfono 2], Movil as [Móvil], CIF as [CIF-NIF-NIE], Email "

            Dim where1 As String = " where Telefono =" & preTexto(vTelefono) & " order by Nombre "

            Dim where2 As String = " where "
            where2 += " Telefono1 = " & preTexto(vTelefono)
            where2 += " or Telefono2 = " & preTexto(vTelefono)
            where2 += " or Movil = " & preTexto(vTelefono)

            Dim whereCampanas As String = " where "
            whereCampanas += " Telefono1 = " & preTexto(vTelefono)
            whereCampanas += " or Telefono2 = " & preTexto(vTelefono)
            whereCampanas += " or Movil = " & preTexto(vTelefono)

            vsqC = ""
            vsqC = " SELECT ID,'Cliente'  as Tipo,Nombre," & staticCamps & " from Clientes "
            vsqC += where2
            vsqC += " UNION "
            vsqC += " SELECT ID,'Potenciales'  as Tipo,Nombre, " & staticCamps & " from Potenciales "
            vsqC += where2
            vsqC += " UNION "
            vsqC += " SELECT ID,'Contactos'  as Tipo,Nombre, " & staticCamps & " from Contactos "
            vsqC += where2
            vsqC += " UNION "
            vsqC += " SELECT ID,'Colaboradores'  as Tipo,Nombre, " & staticCamps & " from Colaboradores "
            vsqC += where2
            vsqC += " UNION "
            vsqC += " SELECT ID,'Empresas'  as Tipo,Nombre, " & staticCamps & " from Empresas as t1 "
            vsqC += where2
            vsqC += " UNION "
            vsqC += " SELECT Campanas.ID,'Campañas'  as Tipo,Descripcion as Nombre, t1.Telefono1 as [Teléfono 1],t1.Telefono2 as [Teléfono 2],t1.Movil as [Móvil], t1.CIF as [CIF-NIF-NIE],'-' as Email from Campanas left join Empresas as t1 On Campanas.Empresa=t1.codigo "
            vsqC += whereCampanas
            vsqC += " UNION "
            vsqC += " SELECT ID,'Lista'  as Tipo,nombre, " & staticCamps & " from ListaTrabajo "
            vsqC += where2
            ' Ordering by Nombre and then Tipo places a phone found in several tables under the
            ' same name together.
            vsqC += " order by Nombre, Tipo "

            Return ObtenerDatos(vsqC)

        Catch ex As Exception
            BuscaTelefono = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Deletes only the outbound configuration file and leaves the inbound one. The shared
    ''' configuration path is recomputed first, so the file removed belongs to the current working
    ''' directory.
    ''' </summary>
    Public Sub BorrarConfiguracion()
        Try
            modDeclaraciones.vvvRutaConfiguracion = GetCarpetaConfiguracion()
            Dim vFichero As String = modDeclaraciones.vvvRutaConfiguracion & "ctmk.cdconfig"
            If System.IO.File.Exists(vFichero) Then
                System.IO.File.Delete(vFichero)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "ERROR EN: Borrar Configuracion")
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites the credential part of a configuration file while keeping its connection part: the
    ''' current file is renamed to .old, lines tagged [0] to [5] are copied back and fresh [6] to
    ''' [8] lines are appended. Values are written as given while the readers decrypt everything
    ''' after the tag, so callers pass values already encrypted. The file has to exist, since
    ''' File.Move throws otherwise and the error is only shown in a message box.
    ''' </summary>
    Public Function GuardarConfiguracionUSU(ByVal _usu As String, ByVal _usupwd As String, _recordar As String, _inbound As Boolean) As Boolean
        Try
            modDeclaraciones.vvvRutaConfiguracion = GetCarpetaConfiguracion()
            If Not IO.Directory.Exists(modDeclaraciones.vvvRutaConfiguracion) Then
                IO.Directory.CreateDirectory(modDeclaraciones.vvvRutaConfiguracion)
            End If

            Dim vFichero = ""
            If _inbound Then
                vFichero = modDeclaraciones.vvvRutaConfiguracion & "ctmkinbound.cdconfig"
            Else
                vFichero = modDeclaraciones.vvvRutaConfiguracion & "ctmk.cdconfig"
            End If
            '
            Dim vFicheroOld As String = vFichero & ".old"
            If System.IO.File.Exists(vFicheroOld) Then
                System.IO.File.Delete(vFicheroOld)
            End If
            System.IO.File.Move(vFichero, vFicheroOld)
            '

            Dim vstreamRIn As New System.IO.StreamReader(vFicheroOld, System.Text.Encoding.Default)
            Dim vstreamEnt As New System.IO.StreamWriter(vFichero, False, System.Text.Encoding.Default)
            Dim vApunte As String
            Do
                vApunte = vstreamRIn.ReadLine()
                If Not vApunte Is Nothing Then
                    ' Index 1 is the digit inside the three-character tag, so [3]abc gives 3;
                    ' lines [6], [7] and [8] are dropped here and rewritten below. A line shorter
                    ' than two characters makes Substring throw and ends the save in the Catch.
                    Dim cVar As String = vApunte.Substring(1, 1)
                    If cVar = "0" Or cVar = "1" Or cVar = "2" Or cVar = "3" Or cVar = "4" Or cVar = "5" Then
                        vstreamEnt.WriteLine(vApunte)
                    End If
                End If
            Loop Until vApunte Is Nothing
            vstreamRIn.Close()
            vstreamRIn.Dispose()

            ' The credentials are always written after the connection entries, so the file keeps
            ' tags [0] to [8] in that order.
            vstreamEnt.WriteLine("[6]" + _usu)
            vstreamEnt.WriteLine("[7]" + _usupwd)
            vstreamEnt.WriteLine("[8]" + _recordar)

            vstreamEnt.Flush()
            vstreamEnt.Close()
            vstreamEnt.Dispose()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "ERROR EN: Guardar Configuracion USU")
        End Try
    End Function

    ''' <summary>
    ''' Replaces the outbound configuration file with six tagged lines, [0] database kind to [5]
    ''' port, which CompruebaFicheroConfiguracion reads back by tag. Any [6] to [8] credential lines
    ''' of the old file are lost, so GuardarConfiguracionUSU has to run after this one when
    ''' credentials are to be kept. Values are stored exactly as passed and the reader decrypts each
    ''' one.
    ''' </summary>
    Public Function GuardarConfiguracion(_tipoBD As String, _server As String, _bd As String, _user As String, _pwd As String, _port As String) As Boolean
        Try
            modDeclaraciones.vvvRutaConfiguracion = GetCarpetaConfiguracion()
            If Not IO.Directory.Exists(modDeclaraciones.vvvRutaConfiguracion) Then
                IO.Directory.CreateDirectory(modDeclaraciones.vvvRutaConfiguracion)
            End If

            Dim vFichero = modDeclaraciones.vvvRutaConfiguracion & "ctmk.cdconfig"
            If System.IO.File.Exists(vFichero) Then
                System.IO.File.Delete(vFichero)
            End If
            '
            Dim vstreamEnt As New System.IO.StreamWriter(vFichero, False, System.Text.Encoding.Default)
            '
            vstreamEnt.WriteLine("[0]" + _tipoBD)
            vstreamEnt.WriteLine("[1]" + _server)
            vstreamEnt.WriteLine("[2]" + _bd)
            vstreamEnt.WriteLine("[3]" + _user)
            vstreamEnt.WriteLine("[4]" + _pwd)
            vstreamEnt.WriteLine("[5]" + _port)

            vstreamEnt.Flush()
            vstreamEnt.Close()
            vstreamEnt.Dispose()
            '
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "ERROR EN: Guardar Configuracion")
        End Try
    End Function

    ''' <summary>
    ''' Writes the e-mail service settings file in the same tagged-line form, [0] minutes through
    ''' [4] archive days, replacing any earlier copy; values are written as given.
    ''' </summary>
    Public Function GuardarCFGServicioEMAILs(_Minutos As String, _Proceso As String, _Inicio As String, _Minimizar As String, _DiasArchivo As String) As Boolean
        Try
            modDeclaraciones.vvvRutaConfiguracion = GetCarpetaConfiguracion()
            If Not IO.Directory.Exists(modDeclaraciones.vvvRutaConfiguracion) Then
                IO.Directory.CreateDirectory(modDeclaraciones.vvvRutaConfiguracion)
            End If

            Dim vFichero = modDeclaraciones.vvvRutaConfiguracion & "ctmk.emailservice"
            If System.IO.File.Exists(vFichero) Then
                System.IO.File.Delete(vFichero)
            End If
            '
            Dim vstreamEnt As New System.IO.StreamWriter(vFichero, False, System.Text.Encoding.Default)
            '
            vstreamEnt.WriteLine("[0]" + _Minutos)
            vstreamEnt.WriteLine("[1]" + _Proceso)
            vstreamEnt.WriteLine("[2]" + _Inicio)
            vstreamEnt.WriteLine("[3]" + _Minimizar)
            vstreamEnt.WriteLine("[4]" + _DiasArchivo)

            vstreamEnt.Flush()
            vstreamEnt.Close()
            vstreamEnt.Dispose()
            '
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "ERROR EN: Guardar Configuracion Servicio")
        End Try
    End Function

    ' Folder of ctmk.cdconfig: <system drive>NorviNor<current folder>\. Mono has no SystemDirectory, so there it hangs from the user's home.
    Public Function GetCarpetaConfiguracion() As String
        If Environment.SystemDirectory = "" Then Return Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) & "/NorviNor" & GetCarpetaActual() & "/"
        ' Substring(0, 3) keeps the drive root of the system folder, C:\ from C:\Windows\system32.
        ' With a working directory of D:\Apps\Tmk, GetCarpetaActual adds \Tmk after the fixed
        ' folder name and the result ends in \Tmk\.
        Return Environment.SystemDirectory.ToString.Substring(0, 3) & "NorviNor" & GetCarpetaActual() & "\"
    End Function
    ''' <summary>
    ''' Returns the last segment of the working directory with its leading separator, \Tmk for
    ''' D:\Apps\Tmk, so the configuration folder changes whenever the program starts from another
    ''' working directory. For a drive root such as C:\ it returns just the separator.
    ''' </summary>
    Public Function GetCarpetaActual() As String
        ' Esta función devuelve el nombre de la carpeta actual  
        Dim Ruta As String = System.IO.Directory.GetCurrentDirectory
        Dim Carpeta As Integer = Ruta.LastIndexOf(System.IO.Path.DirectorySeparatorChar)
        If Carpeta >= 0 Then
            Return Ruta.Substring(Carpeta)
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Loads the connection settings of the outbound or inbound configuration file into vvvEntorno,
    ''' vvvServidor, vvvBD, vvvBDUsuario, vvvBDPwd and vvvPuerto, decrypting each value with
    ''' CriptoUtil. Returns True only when the file exists and the kind read is 1, 2 or 3, so a
    ''' missing file, kind 0 or a missing [0] line all give False. Globals without a line in the
    ''' file keep their earlier values.
    ''' </summary>
    Public Function CompruebaFicheroConfiguracion(inbound As Boolean) As Boolean
        CompruebaFicheroConfiguracion = False
        modDeclaraciones.vvvRutaConfiguracion = GetCarpetaConfiguracion()
        ' Only on the first run, when the configuration folder does not exist yet, are the files
        ' of the old fixed folder copied into it; later runs never copy again.
        If Not System.IO.Directory.Exists(modDeclaraciones.vvvRutaConfiguracion) Then
            System.IO.Directory.CreateDirectory(modDeclaraciones.vvvRutaConfiguracion)
            '
            ' PASO AUTOMTICO del Schema Antiguo al NUEVO
            '
            Dim vRutaFrom As String = "C:\norvinor\"
            Dim directoryC As New System.IO.DirectoryInfo(vRutaFrom)

            If directoryC.Exists AndAlso directoryC.GetFiles.Length > 0 Then
                For Each fi As System.IO.FileInfo In directoryC.GetFiles
                    Microsoft.VisualBasic.FileSystem.FileCopy(vRutaFrom & fi.Name, modDeclaraciones.vvvRutaConfiguracion & fi.Name)
                Next
            End If
        End If
        '
        Dim vFichero = ""
        If inbound Then
            vFichero = modDeclaraciones.vvvRutaConfiguracion & "ctmkinbound.cdconfig"
        Else
            vFichero = modDeclaraciones.vvvRutaConfiguracion & "ctmk.cdconfig"
        End If

        If System.IO.File.Exists(vFichero) Then
            '
            Dim vstreamEnt As New System.IO.StreamReader(vFichero, System.Text.Encoding.Default)
            Dim vApunte As String
            Dim vPuer As String
            Do
                vApunte = vstreamEnt.ReadLine()
                If Not vApunte Is Nothing Then
                    ' Cogemos sólo la Variable y su padametro depreciese
                    Select Case vApunte.Substring(0, 3)
                        Case "[0]"
                            vvvEntorno = CriptoUtil.Desencriptar(vApunte.Substring(3, (vApunte.Length) - 3))
                        Case "[1]"
                            vvvServidor = CriptoUtil.Desencriptar(vApunte.Substring(3, (vApunte.Length) - 3))
                        Case "[2]"
                            vvvBD = CriptoUtil.Desencriptar(vApunte.Substring(3, (vApunte.Length) - 3))
                        Case "[3]"
                            vvvBDUsuario = CriptoUtil.Desencriptar(vApunte.Substring(3, (vApunte.Length) - 3))
                        Case "[4]"
                            vvvBDPwd = CriptoUtil.Desencriptar(vApunte.Substring(3, (vApunte.Length) - 3))
                        Case "[5]"
                            vPuer = CriptoUtil.Desencriptar(vApunte.Substring(3, (vApunte.Length) - 3))
                            ' The decrypted port must be numeric; anything else leaves vvvPuerto
                            ' at 0, which ComponeConexion then places after the server name.
                            If IsNumeric(vPuer) Then
                                vvvPuerto = vPuer
                            Else
                                vvvPuerto = 0
                            End If
                    End Select
                End If
            Loop Until vApunte Is Nothing
            vstreamEnt.Close()
            vstreamEnt.Dispose()
            If vvvEntorno = "1" Or vvvEntorno = "2" Or vvvEntorno = "3" Then
                Return True
            Else
                Return False
            End If
        End If
    End Function


    ''' <summary>
    ''' Reads the saved operator code, password and remember flag, tags [6] to [8], into vvvUsu and
    ''' vvvPwd. Returns True only when the file exists and the decrypted flag is 1. For the outbound
    ''' file a flag other than 1 clears both values after reading, while the inbound file always
    ''' keeps what was read. Errors go to the shared warning box and the reader is closed in
    ''' Finally.
    ''' </summary>
    Public Function LeerConfiguracionUSU(ByVal _inbound As Boolean) As Boolean

        Dim vstreamEnt As System.IO.StreamReader = Nothing
        Try
            LeerConfiguracionUSU = False
            modDeclaraciones.vvvRutaConfiguracion = GetCarpetaConfiguracion()
            If Not System.IO.Directory.Exists(modDeclaraciones.vvvRutaConfiguracion) Then
                System.IO.Directory.CreateDirectory(modDeclaraciones.vvvRutaConfiguracion)
            End If

            Dim vFichero = ""
            If _inbound Then
                vFichero = modDeclaraciones.vvvRutaConfiguracion & "ctmkinbound.cdconfig"
            Else
                vFichero = modDeclaraciones.vvvRutaConfiguracion & "ctmk.cdconfig"
            End If

            If Not System.IO.File.Exists(vFichero) Then
                LeerConfiguracionUSU = False
                Exit Function
            End If
            '
            vstreamEnt = My.Computer.FileSystem.OpenTextFileReader(vFichero, System.Text.Encoding.Default)

            Dim vApunte As String
            Dim vRecordar As String
            Do
                vApunte = vstreamEnt.ReadLine()
                If Not vApunte Is Nothing Then
                    ' Cogemos sólo la Variable y su padametro depreciese
                    Select Case vApunte.Substring(0, 3)
                        Case "[6]"
                            vvvUsu = CriptoUtil.Desencriptar(vApunte.Substring(3, (vApunte.Length) - 3))
                        Case "[7]"
                            vvvPwd = CriptoUtil.Desencriptar(vApunte.Substring(3, (vApunte.Length) - 3))
                        Case "[8]"
                            vRecordar = CriptoUtil.Desencriptar(vApunte.Substring(3, (vApunte.Length) - 3))
                            If vRecordar = "1" Then
                                LeerConfiguracionUSU = True
                            Else
                                LeerConfiguracionUSU = False
                            End If
                    End Select
                End If
            Loop Until vApunte Is Nothing
            ' With no [8] line vRecordar stays Nothing, which also differs from 1, so the outbound
            ' credentials are cleared in that case as well.
            If vRecordar <> "1" And _inbound = False Then
                vvvPwd = ""
                vvvUsu = ""
            End If

        Catch ex As Exception
            NorviNor.CRM.BC.Avisos.Exclamacion(ex.Message, "Modfunciones.LeerConfiguracionUSU")
        Finally
            If Not IsNothing(vstreamEnt) Then
                vstreamEnt.Close()
                vstreamEnt.Dispose()
            End If
        End Try

    End Function


    ''' <summary>
    ''' Sends the access instructions to a newly authorised user with two blind copies. Sender,
    ''' copies, SMTP host and login are stored encrypted and decrypted at send time through
    ''' CriptoUtil. The body is the ConfirmacionAcceso.txt template under the application folder
    ''' when it exists, otherwise a built-in Spanish text greeting vNombre. Only SmtpException is
    ''' caught and logged; errors such as a malformed recipient reach the caller.
    ''' </summary>
    Public Sub EnviaMailAutorizacion(ByRef vDestinatarioEmail As String, ByRef vNombre As String)

        Dim vMensaje As String

        Dim msg As New System.Net.Mail.MailMessage
        '
        ' De
        '
        Dim vUsuario1 As String = CriptoUtil.Desencriptar("D3+s29SdltxZrqbK6w5yyv+fgw+A3OtUDPYSdFAhhMA=")
        '
        ' Para
        '
        msg.To.Add(vDestinatarioEmail)
        ' Bcc
        msg.Bcc.Add(CriptoUtil.Desencriptar("CLgo7/V0E6pECTiZ98lAfB1r6McUERZd2AM4JY01H/8="))
        msg.Bcc.Add(CriptoUtil.Desencriptar("r1hHGacE06RA9hYgUuYvGjd0HW+IVsw76JdFXjX5rFw="))
        ' From
        msg.From = New System.Net.Mail.MailAddress(vUsuario1, "Mail Interno:  ", System.Text.Encoding.UTF8)

        ' Asunto
        msg.Subject = "CallaRia crm software - Instrucciones para Acceso"
        msg.SubjectEncoding = System.Text.Encoding.UTF8
        ' 
        Dim vPwd1 As String = "SMTP_PASSWORD_PLACEHOLDER"
        '
        ' mensaje
        '
        Dim vfEms As String = MiRutaAplicacion & "PlantillasEmails\ConfirmacionAcceso.txt"
        ' The template is sent as read, without inserting vNombre, so only the built-in text is
        ' personalised.
        If Not compruebaFichero(vfEms) Then
            vMensaje = "Estimado/a " & vNombre + vbCrLf
            vMensaje += vbCrLf
            vMensaje += "Muchas gracias por descargar CallaRia crm software" & vbCrLf
            vMensaje += vbCrLf
            vMensaje += "Le hemos autorizado el acceso en modo DEMO con perfil Empresa, lo que le permitirá  " + vbCrLf
            vMensaje += "tener acceso a la mayor parte de la funcionalidad. " + vbCrLf
            vMensaje += vbCrLf
            vMensaje += "Para entrar, por favor teclee el codigo de operador 00 y la contraseña 00. " + vbCrLf
            vMensaje += "Luego seleccione una campaña y lista de trabajo para entrar en el menu." & vbCrLf
            vMensaje += vbCrLf
            vMensaje += "Por favor, tenga en cuenta que los datos que introduzca seran accesibles por " + vbCrLf
            vMensaje += "otros usuarios de todo el Mundo que se registren como Ud. " & vbCrLf
            vMensaje += "Por favor, tenga en cuenta la Legislación aplicable y las obligaciones Legales necesarias " & vbCrLf
            vMensaje += "poder almacenar datos personales en BD" & vbCrLf
            vMensaje += vbCrLf
            vMensaje += "Recomendamos el uso de datos ficticios (nombres, teléfonos, emails, etc.)  " + vbCrLf
            vMensaje += vbCrLf
            vMensaje += "Estaremos encantados de hacerle una demostración personalizada, sin compromiso. " + vbCrLf
            vMensaje += vbCrLf
            vMensaje += "Puede contactarnos en España: " + vbCrLf
            vMensaje += vbCrLf
            vMensaje += "Teléfono (+34) 900 000 000 " + vbCrLf
            vMensaje += "Whatsapp (+34) 600 000 000 " + vbCrLf
            vMensaje += "https://www.crm-vendor.example " + vbCrLf
            vMensaje += "soporte@crm-vendor.example " + vbCrLf
        Else
            Dim vstream As New System.IO.StreamReader(vfEms, System.Text.Encoding.Default)
            vMensaje = vstream.ReadToEnd
            vstream.Close()
            vstream.Dispose()
        End If
        '
        Dim vPass1 As String = CriptoUtil.Desencriptar("d4CxmcPhhSFSsWsPVWuaVw==")
        msg.Body = vMensaje
        msg.BodyEncoding = System.Text.Encoding.UTF8
        msg.IsBodyHtml = False

        Dim clientsmtp As New System.Net.Mail.SmtpClient
        clientsmtp.Credentials = New System.Net.NetworkCredential(vUsuario1, vPass1)
        ' Port 587 together with EnableSsl makes SmtpClient open a plain connection and upgrade it
        ' with STARTTLS.
        clientsmtp.Port = 587

        clientsmtp.Host = CriptoUtil.Desencriptar("bGi+et/CjjY4MXvZLlpZpg==")
        clientsmtp.EnableSsl = True
        Try
            clientsmtp.Send(msg)
        Catch ex As System.Net.Mail.SmtpException
            GrabarLog("EnviaMailAutorizacion", "Catch", ex.Message)
        End Try

        clientsmtp.Dispose()
        msg.Dispose()

    End Sub

    Public Sub EnviarTextoSMS(ByVal vID As Long, vTipo As String, vDestinaratio As String, vTelefono As String, vTexto As String)
        If vTelefono = "" Then Exit Sub
        If vTexto = "" Then Exit Sub
    End Sub

    ''' <summary>
    ''' Screens one line of an update script before ActualizaCambiosBD runs it: a line starting with
    ''' / is refused, as is any line holding DROP, DELETE or TRUNCATE followed by a space, in any
    ''' letter case. The search is plain text, so ALTER TABLE x DROP COLUMN y and a literal
    ''' containing delete followed by a space are refused too, while DROP at the very end of a line
    ''' passes.
    ''' </summary>
    Public Function VerificaValidezActualizacion(vSq As String) As Boolean
        ' Prohibido comentarios, eliminar tablas o campos y borrar las tablas o registros
        If Mid(vSq, 1, 1) = "/" Then
            VerificaValidezActualizacion = False
        ElseIf InStr(UCase(vSq), "DROP ") <> 0 Then
            VerificaValidezActualizacion = False
        ElseIf InStr(UCase(vSq), "DELETE ") <> 0 Then
            VerificaValidezActualizacion = False
        ElseIf InStr(UCase(vSq), "TRUNCATE ") <> 0 Then
            VerificaValidezActualizacion = False
        Else
            VerificaValidezActualizacion = True
        End If
    End Function


    ''' <summary>
    ''' Opens the maintenance screen for the given table name through clsMantenimientos, passing the
    ''' application name, and returns whatever value that screen hands back.
    ''' </summary>
    Public Function LlamaMantenimientoModal(ByVal vForm As System.Windows.Forms.Form, ByVal vFichero As String) As String
        Dim vClsM As NorviNor.CRM.Mantenimientos.clsMantenimientos = New NorviNor.CRM.Mantenimientos.clsMantenimientos
        Dim vMto As String = ""
        vMto = vClsM.Mantenimiento(vFichero, vvvAplicacion)
        Return vMto
    End Function

    ''' <summary>
    ''' Picks the next free work-list row of a campaign and list, running up to vIntentos+1
    ''' selection passes. After each empty pass it clears the state flags of rows marked
    ''' SinRespuesta with fewer than vIntentos attempts and tries again, and it gives up as soon as
    ''' that reset touches nothing. With vIntentos 4, passes 1 to 4 may each be followed by a reset,
    ''' and an empty fifth pass returns 0. vIntentos is ByRef, so a caller passing 0 gets 4 back.
    ''' </summary>
    Public Function SiguienteLlamada(ByRef vIntentos As Integer, ByRef vFiltro As String, ByVal vCampana As String, ByVal vLista As String) As Long
        Dim results As New DataTable 'tabla temporal que recibe los datos
        If vIntentos <= 0 Then vIntentos = 4
        Dim vCorrelativo As Long = 0
        Do
            Dim vsq As String

            vCorrelativo += 1
            vsq = "select TOP 1 ID from ListaTrabajo as t0 where "
            vsq = vsq + " Campana=" & preTexto(vCampana) & " "
            ' vFiltro is placed right after the campaign condition, so it has to begin with its
            ' own AND, as in  and Zona='N'.
            If vFiltro <> "" Then vsq = vsq + vFiltro
            ' Rows whose Telefono1 starts with <E are skipped, as are rows already given to anyone
            ' through Asignado.
            vsq = vsq + " and Lista=" & preTexto(vLista) & " and substring(telefono1,1,2)<>'<E'"

            vsq += " and Isnull(Asignado,'')='' "
            vsq += " AND isnull(Duracion,0)<>-1 "
            vsq += " AND isnull(Agenda,0)=0 and isnull(Cerrado,0)=0 and isnull(Robinson,0)=0 "
            vsq += " and isnull(SinRespuesta,0)=0 "
            vsq += " and isnull(Contactado,0)=0 "
            vsq += " and isnull(ErrorNumero,0)=0 and isnull(ErrorFax,0)=0 "
            ' This query allows Intentos equal to the limit, whereas the reset below only touches
            ' rows strictly below it.
            vsq = vsq + " and ISNULL(Intentos,0)<=" & fsqEntero(vIntentos)
            results = ObtenerDatos(vsq)
            If results.Rows.Count > 0 Then
                Dim vID As Long = NoNulosN(results.Rows(0).Item("ID"))
                results.Dispose()
                SiguienteLlamada = vID
                Exit Do
            Else
                results.Dispose()
                vsq = "update ListaTrabajo set "
                ' The reset clears every state flag, not just SinRespuesta, but only on rows that
                ' had SinRespuesta=1, which makes them eligible for the next pass.
                vsq += " Agenda =0,Cerrado=0,robinson=0,contactado=0,errornumero=0,errorfax=0,SinRespuesta=0 "
                vsq += " WHERE "
                vsq = vsq + " Campana=" & preTexto(vCampana) & " "
                vsq = vsq + " and Lista=" & preTexto(vLista) & "  "
                vsq = vsq + " and SinRespuesta=1 and ISNULL(Intentos,0)<" & fsqEntero(vIntentos)
                Dim vReg As Long = EjecutaBD(vsq, False)
                If vReg <= 0 Then
                    SiguienteLlamada = 0
                    Exit Do
                Else
                    If vCorrelativo <= vIntentos Then
                    Else
                        SiguienteLlamada = 0
                        Exit Do
                    End If
                End If
            End If
        Loop
    End Function
    ''' <summary>
    ''' Applies the schema script of the running version once. If Versiones already holds the
    ''' product version nothing happens; otherwise UpdatesBD\&lt;version&gt;.txt is run line by
    ''' line, each accepted line logged to updates.log, then the script is renamed to .act and the
    ''' version row inserted so later starts skip it. Without the script file no version row is
    ''' written and the check repeats at every start.
    ''' </summary>
    Public Sub ActualizaCambiosBD()

        Dim vforma As String = Application.ProductVersion

        Dim vultimaactualizacion As String = modAccesoDatos.LeeCampoBD("Version='" & Application.ProductVersion & "'", "Versiones", "Version")

        If vforma = vultimaactualizacion Then
            Return ' si las tablas ya estan actualizadas nada que hacer
        End If

        Dim vfSq As String
        Dim vUF As String = MiRutaAplicacion & "UpdatesBD\" & Application.ProductVersion
        vUF = Replace(vUF, ".", "_")
        vUF += ".txt"
        Dim vLF As String = MiRutaAplicacion & "UpdatesBD\" & "updates.log"
        Dim vFD As String = Replace(vUF, ".txt", ".act")
        If compruebaFichero(vUF) Then
            Dim vstreamR As New System.IO.StreamReader(vUF, System.Text.Encoding.Default)
            Dim vstream As New System.IO.StreamWriter(vLF, True)
            Do Until vstreamR.EndOfStream
                vfSq = vstreamR.ReadLine
                Try
                    If VerificaValidezActualizacion(vfSq) Then
                        ' ActualizaBD returns 0 both when a statement fails and when it changes no
                        ' row, so [NO] marks either case; DDL such as ALTER TABLE makes
                        ' ExecuteNonQuery return -1, which is logged as done.
                        If ActualizaBD(vfSq) = 0 Then
                            vstream.WriteLine(Format(Now(), "ddMMyyyy hh:mm:ss [NO]") & vfSq)
                        Else
                            vstream.WriteLine(Format(Now(), "ddMMyyyy hh:mm:ss     ") & vfSq)
                        End If
                    End If
                Catch ex As Exception
                    ' Anything thrown while handling a line is shown and the loop carries on with
                    ' the next line, so the rest of the script still runs.
                    MsgBox(ex.Message)
                End Try

            Loop
            vstreamR.Close()
            vstreamR.Dispose()
            vstream.Close()
            vstream.Dispose()
            If compruebaFichero(vFD) Then
                Kill(vFD)
            End If
            ' The script is renamed even when some of its lines failed, so it is never retried; an
            ' earlier .act copy is deleted first because Rename fails when the target exists.
            Rename(vUF, vFD)

            Dim sQInserta As String = "insert into versiones (Version) VALUES ('" & Application.ProductVersion & "')"
            modFunciones.InsertaBD(sQInserta)
        End If
    End Sub

    ''' <summary>
    ''' Validates a card number with the Luhn checksum. The length test runs on the raw text before
    ''' non-digits are stripped, so only exactly 16 characters pass it, and separators within those
    ''' 16 reduce the digits checked. Doubling starts on the first digit when the digit count is
    ''' even, so it falls on every second digit counted from the check digit. For 4111111111111111
    ''' the doubled digits give 8+2*7 = 22, the others 8, total 30, so it is valid.
    ''' </summary>
    Public Function CompruebaTarjetaCredito(ByVal sTarjeta As String) As Boolean
        Dim sSQL As String
        Dim iSuma As Integer
        Dim iProducto As Integer
        Dim iFactor As Integer
        Dim lP As Integer
        Dim sAux As String

        sSQL = ""
        iFactor = 0
        iProducto = 0
        iSuma = 0

        If Len(sTarjeta) <> 16 Then 'Comprobamos si el campo tiene 16 números
            CompruebaTarjetaCredito = False
            Exit Function
        End If

        For lP = 1 To Len(sTarjeta)
            sAux = Mid$(sTarjeta, lP, 1)
            If IsNumeric(sAux) Then 'Quitamos guiones, espacios y demás caracteres
                sSQL = sSQL & sAux
            End If
        Next lP

        If sSQL = 0 Then ' Comprobamos que no sea un numero nulo
            CompruebaTarjetaCredito = False
            Exit Function
        Else
            If Len(sSQL) Mod 2 = 0 Then ' Comprobamos si el numero de caracteres es par o impar
                iFactor = 2 ' Si es par, multiplicamos por 2, el primer número
            Else
                iFactor = 1
            End If

            For lP = 1 To Len(sSQL) 'Recorremos los números de la tarjeta
                iProducto = CDbl(Mid(sSQL, lP, 1)) * iFactor ' Multiplicamos el número por 1 o por 2 según el primer número
                ' Subtracting 9 from a doubled digit equals adding its two digits: 7*2 = 14 gives
                ' 1+4 = 5 = 14-9.
                If iProducto > 9 Then ' Si el número tiene dos dígitos, los separamos sumándolos
                    iProducto = iProducto - 9 ' en este caso, restando 9
                End If

                iSuma = iSuma + iProducto ' Realizamos la suma del resto de números

                If iFactor = 2 Then ' Vamos alternando la multiplicación por 2 con 1
                    iFactor = 1
                Else
                    iFactor = 2
                End If
            Next

            If iSuma Mod 10 = 0 Then ' verificamos si la suma es múltiplo de 10
                CompruebaTarjetaCredito = True ' Nos indica que la tarjeta es válida
            Else
                CompruebaTarjetaCredito = False '...y que no es válida, por no ser multiplo de 10
            End If
        End If
    End Function


    ''' <summary>
    ''' Chooses the next work-list row for the operator, campaign and list in the globals, trying in
    ''' order a data-layer lookup for uncontacted rows when the filter mentions ALTA, a data-layer
    ''' lookup for no-answer rows when their automatic scheduling is off and vvvMinutosSR is
    ''' positive, and then its own query. When nothing is left it asks the operator whether to start
    ''' another round. The result is 0 when the operator declines, when the round reset changes
    ''' nothing or on any error.
    ''' </summary>
    Public Function SiguienteLlamada() As Long
        Dim results As New DataTable 'tabla temporal que recibe los datos
        Try
            ' extraer el siguiente registro de contacto y ORDENAR las lineas de venta
            Dim vsq As String
            Dim vResultado As Long
            If vvvIntentos <= 0 Then vvvIntentos = 4
            '
            NorviNor.CRM.DAO.DAOColaboradores.CompruebaCampanaListaActualUSU()
            '
            If vvvFiltro.ToUpper.IndexOf("ALTA") > 0 Then
                vResultado = NorviNor.CRM.DAO.DAOListasTrabajo.GetSiguienteAccionSinContactar(vvvFiltro, vvvUsuCampana, vvvUsuLista, vvvUsu)
                If vResultado > 0 Then
                    SiguienteLlamada = vResultado
                    Exit Function
                End If

            End If
            '
            If vvvAgendarSR = False And vvvMinutosSR > 0 Then
                vResultado = NorviNor.CRM.DAO.DAOListasTrabajo.GetSiguienteSR(vvvFiltro, vvvUsuCampana, vvvUsuLista, vvvUsu)
                If vResultado > 0 Then
                    SiguienteLlamada = vResultado
                    Exit Function
                End If
            End If
            '
            Dim vCorrelativo As Long = 0
            Do
                '
                vCorrelativo += 1
                vsq = "select TOP 1 t0.ID from ListaTrabajo as t0  "
                vsq += " left join Clientes tc on t0.contactotipo='C' and t0.Contactoid=tc.id"
                vsq += " left join Contactos tt  on t0.contactotipo='T' and t0.Contactoid=tt.id"
                vsq += " left join Potenciales tp  on t0.contactotipo='P' and t0.Contactoid=tp.id"
                vsq += " where "
                vsq = vsq + " Campana=" & preTexto(vvvUsuCampana) & " "
                ' A row qualifies only when at least one of its four phone columns holds text that
                ' SQL Server's ISNUMERIC accepts.
                vsq += " AND (ISNUMERIC(t0.TELEFONO1)=1 OR ISNUMERIC(t0.TELEFONO2)=1 OR ISNUMERIC(t0.MOVIL)=1 OR ISNUMERIC(t0.FAX)=1)   "
                If vvvFiltro <> "" Then
                    vsq += vvvFiltro
                End If
                ' Rows owned by this operator and rows open to everyone, Operador '*', are both
                ' eligible.
                vsq = vsq + " and Lista=" & preTexto(vvvUsuLista) & " and (Operador=" & preTexto(vvvUsu) & " or Operador='*')"
                vsq += " AND isnull(Duracion,0)<>-1 "
                vsq += " AND isnull(Agenda,0)=0 "
                Dim vNow As String = Now.ToString("yyyy.MM.dd HH:mm:ss")
                ' A no-answer row becomes eligible again only when its next-action marker is R>
                ' and its scheduled date, turned into text with CONVERT style 102 (yyyy.mm.dd),
                ' does not sort before the current moment written in the same yyyy.MM.dd form;
                ' both sides are compared as text.
                vsq += " AND (isnull(T0.SinRespuesta,0)=0 or (isnull(t0.proximaA,'')='R>' and CONVERT(char(19),isnull(t0.proxima,'01/01/2000 00:00:00'),102)>='" & vNow & "'))"
                vsq += " and isnull(Cerrado,0)=0 "
                vsq += " and isnull(t0.Robinson,0)=0 "
                vsq += " and isnull(Contactado,0)=0 "
                vsq += " and isnull(ErrorNumero,0)=0 "
                vsq += " and isnull(ErrorFax,0)=0 "
                vsq = vsq + " and ISNULL(Intentos,0)<" & fsqEntero(vvvIntentos)
                ' vvvOrderCallsRamdom switches between a random pick through NEWID() and the
                ' planned order of day, position and ID.
                If vvvOrderCallsRamdom = True Then
                    vsq += " ORDER BY newid() "
                Else
                    vsq += " ORDER BY T0.DIA,T0.ORDEN,T0.ID"
                End If

                results = ObtenerDatos(vsq)
                If results.Rows.Count > 0 Then
                    Dim vIDListaTrabajo As Long = NoNulosN(results.Rows(0).Item("ID"))
                    If vIDListaTrabajo > 0 Then
                        ' Marking the row Contactado before returning keeps it from being served
                        ' again, to this operator or any other, since every query here excludes
                        ' Contactado rows.
                        vsq = "UPDATE LISTATRABAJO SET CONTACTADO=1 WHERE ID=" + vIDListaTrabajo.ToString
                        EjecutaBD(vsq, False)
                    End If
                    SiguienteLlamada = vIDListaTrabajo
                    Exit Do
                End If
                '
                Dim vMsg As String = String.Format("Terminados los contactos de la lista y filtro,{0}Va a iniciar otra Ronda de llamadas en esta Lista{0} y filtro ¿ Seguro ?", vbCrLf)
                Dim vAns As Long = MsgBox(vMsg, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "FIN DE RONDA")
                If vAns = MsgBoxResult.No Then
                    SiguienteLlamada = 0
                    Exit Function
                Else
                    ' Lista_UpdateSR re-opens no-answer rows for another round; zero or less means
                    ' nothing could be re-opened, which ends the loop and reports that all
                    ' attempts were used.
                    vResultado = NorviNor.CRM.DAO.DAOListasTrabajo.Lista_UpdateSR(vvvUsuCampana, vvvUsuLista, vvvUsu, vvvIntentos)

                    If vResultado <= 0 Then Exit Do
                    NorviNor.CRM.BC.Avisos.Exclamacion("Se va a iniciar otra Ronda", "FIN DE RONDA")
                End If
            Loop
            NorviNor.CRM.BC.Avisos.Exclamacion(String.Format("Se han realizado {0} Intentos a todos los Contactos", vvvIntentos.ToString), "TERMINADA LISTA DE TRABAJO")
            SiguienteLlamada = 0
        Catch ex As Exception
            NorviNor.CRM.BC.Avisos.Exclamacion(ex.Message, "modFunciones.Siguientellamada")
            SiguienteLlamada = 0
        Finally
            If Not IsNothing(results) Then results.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Returns the ID of the first open row of the current campaign and list assigned to this
    ''' operator through Asignado, or 0 when none. Unlike SiguienteLlamada it neither marks the row
    ''' nor resets anything, so two calls with no change in between return the same ID. Rows with
    ''' Intentos equal to vvvIntentos are still accepted.
    ''' </summary>
    Public Function SiguienteLlamadaAsignada() As Long
        Dim results As New DataTable 'tabla temporal que recibe los datos
        ' extraer el siguiente registro de contacto y ORDENAR las lineas de venta
        SiguienteLlamadaAsignada = 0
        Dim vsq As String
        Dim vCorrelativo As Long = 0

        vsq = "select TOP 1 ID from ListaTrabajo as t0 where "
        vsq = vsq + " Campana=" & preTexto(vvvUsuCampana) & " "
        vsq = vsq + " and Lista=" & preTexto(vvvUsuLista) & " "
        vsq = vsq + " and Asignado=" & preTexto(vvvUsu) & " "
        vsq += " AND isnull(Duracion,0)<>-1 "
        vsq += " AND isnull(Agenda,0)=0 "
        vsq += " AND isnull(SinRespuesta,0)=0 "
        vsq += " and isnull(Cerrado,0)=0 "
        vsq += " and isnull(Robinson,0)=0 "
        vsq += " and isnull(Contactado,0)=0 and "
        vsq += " isnull(ErrorNumero,0)=0 and isnull(ErrorFax,0)=0 "
        vsq = vsq + " and ISNULL(Intentos,0)<=" & fsqEntero(vvvIntentos)
        results = ObtenerDatos(vsq)
        If results.Rows.Count > 0 Then
            Dim vID As Long = NoNulosN(results.Rows(0).Item("ID"))
            results.Dispose()
            SiguienteLlamadaAsignada = vID
            Exit Function
        End If
    End Function

    ''' <summary>
    ''' Builds the text 01/MM/yyyy and lets the implicit conversion to Date parse it under the
    ''' current culture, so the result is the first of the month only under a day-first culture; for
    ''' 15 March 2024 the text is 01/03/2024.
    ''' </summary>
    Public Function LeerPrimerDiaMes(ByVal vFecha As Date) As Date
        Dim dMes As String
        If IsDate(vFecha) Then
            dMes = "01/" & Format(vFecha, "MM") & "/" & vFecha.Year
            LeerPrimerDiaMes = dMes
        Else
            LeerPrimerDiaMes = ""
        End If
    End Function
    ''' <summary>
    ''' Takes the first of the month, adds one month and steps back a day: 15/02/2024 goes to
    ''' 01/02/2024, 01/03/2024 and then 29/02/2024, so leap years come out right. The intermediate
    ''' text follows the same day-first culture rule as LeerPrimerDiaMes.
    ''' </summary>
    Public Function LeerUltimoDiaMes(ByVal vFecha As Date) As Date
        Dim dMes As String
        If IsDate(vFecha) Then
            dMes = "01/" & Format(vFecha, "MM") & "/" & vFecha.Year
            Dim sTmp
            sTmp = dMes
            Dim proximoMes = DateAdd(DateInterval.Month, 1, sTmp)
            Dim primerMes As Date = CDate(proximoMes)
            primerMes = primerMes.AddDays(-1)
            LeerUltimoDiaMes = primerMes
        Else
            LeerUltimoDiaMes = ""
        End If
    End Function
    ''' <summary>
    ''' Maps a contact type code to its table by comparing it with the type codes loaded at
    ''' registration; any other code, including an empty one, falls to Clientes. If two of those
    ''' codes were equal, the earlier Case would win.
    ''' </summary>
    Public Function TablaContactos(ByRef vTipo As String) As String
        Select Case vTipo
            Case vvvTipoContacto
                TablaContactos = "Contactos"
            Case vvvTipoPotencial
                TablaContactos = "Potenciales"
            Case Else
                TablaContactos = "Clientes"
        End Select
    End Function

    ''' <summary>
    ''' Returns the Monday on or before the date, keeping its time of day. The array is indexed by
    ''' DayOfWeek, where Sunday is 0, so a Sunday steps back 6 days and a Wednesday 2; Sunday 10
    ''' March 2024 gives Monday 4 March.
    ''' </summary>
    Public Function LeerPrimerDiaSemana(ByVal currentDate As Date) As Date
        Dim mTmc As System.Globalization.CultureInfo = System.Globalization.CultureInfo.InvariantCulture
        Dim diaSemana As System.DayOfWeek = mTmc.Calendar.GetDayOfWeek(currentDate)
        Dim daysToAdjust() As Integer = New Integer() {6, 0, 1, 2, 3, 4, 5}
        Return currentDate.Subtract(New TimeSpan(daysToAdjust(diaSemana), 0, 0, 0))
    End Function


    ''' <summary>
    ''' Downloads the caller's public address as plain text into vvvIPPublica; any failure stores
    ''' four dots instead. No timeout is set here, so the request waits as long as the platform
    ''' default allows.
    ''' </summary>
    Public Sub AveriguaIp()
        Dim client As New System.Net.WebClient()
        Try

            Dim vip As String = client.DownloadString("http://www.crm-vendor.example/ip_publica")
            vvvIPPublica = vip

        Catch ex As Exception
            vvvIPPublica = "...."
        End Try
    End Sub

    ''' <summary>
    ''' Same lookup as AveriguaIp, but the text is returned instead of stored, with 2-second connect
    ''' and read timeouts so a slow network cannot hold the caller long; every failure returns four
    ''' dots.
    ''' </summary>
    Public Function ObtieneIpPublica()
        Dim content As String
        Try

            Dim httpReq As Net.HttpWebRequest
            Dim httpResp As Net.HttpWebResponse
            httpReq = System.Net.HttpWebRequest.Create("http://www.crm-vendor.example/ip_publica")
            httpReq.Timeout = 2000
            httpReq.ReadWriteTimeout = 2000
            httpResp = httpReq.GetResponse()

            Using stream = httpResp.GetResponseStream()

                Dim sr As New System.IO.StreamReader(stream)
                content = sr.ReadToEnd()

            End Using
            httpResp.Close()
            Return content

        Catch ex As Exception
            Return "...."
        End Try
    End Function

    ''' <summary>
    ''' Asks a name service for the current database server as text and falls back to a fixed host
    ''' and port when the request fails; ComponeConexion inserts the returned text exactly as
    ''' received.
    ''' </summary>
    Public Function ObtieneNombreServidorDB()

        Dim client As New System.Net.WebClient()
        Dim ipDeServidorProducionDirecta = "db.crm-vendor.example,1433"
        Try

            ' DNS PRODUCTION
            Return client.DownloadString("http://dns.crm-vendor.example/dbserver.php")


        Catch ex As Exception
            Return ipDeServidorProducionDirecta
        Finally
            If Not IsNothing(client) Then client.Dispose()
        End Try

    End Function

    Public Sub SituarMapaGoogle(vDirec As String, vTipo As String)
        Dim sUrl As String = vDirec
        sUrl = Replace(sUrl, " ", "+")
        sUrl = Replace(sUrl, "í", "i")
        sUrl = Replace(sUrl, "é", "e")
        sUrl = Replace(sUrl, "á", "a")
        sUrl = Replace(sUrl, "ó", "o")
        sUrl = Replace(sUrl, "ú", "u")
        sUrl = Replace(sUrl, "ñ", "n")
        Dim google_url As String = "http://maps.google.com/maps?q=@ADDR@&ie=UTF8&t=@TYPE@&z=50"

        google_url = Replace(google_url, "@ADDR@", sUrl)

        Select Case vTipo
            Case "M"
                google_url = Replace(google_url, "@TYPE@", "m")
            Case "S"
                google_url = Replace(google_url, "@TYPE@", "h")
            Case "T"
                google_url = Replace(google_url, "@TYPE@", "p")
        End Select
        ' para la situación geografica
        Dim vWeb As New NorviNor.CRM.Mantenimientos.clsCallaRiaWeb
        vWeb.Mostrar(google_url, True, False, Nothing)
    End Sub

    Public Sub errInsert(ByRef nPunto As String)
        MsgBox(vlNograba + "(" + nPunto + ")", MsgBoxStyle.OkOnly, vlInsert)
    End Sub
    Public Sub errUpdate(ByRef nPunto As String)
        MsgBox(vlNograba + "(" + nPunto + ")", MsgBoxStyle.OkOnly, vlUpdate)
    End Sub
    Public Sub errDelete(ByRef nPunto As String)
        MsgBox(vlNograba + "(" + nPunto + ")", MsgBoxStyle.OkOnly, vlDelete)
    End Sub

    ''' <summary>
    ''' Inserts one Historico row and returns what EjecutaBD returns for it. Fecha is always the
    ''' current time in MM/dd/yyyy HH:mm order, wrapped in # for kind 0 and in quotes otherwise,
    ''' while Desde and Hasta go through FecSql and follow the per-kind day order, with invalid
    ''' dates becoming null. Texts pass through preTexto, doubling apostrophes, and the amount
    ''' through numSql with a dot and two decimals.
    ''' </summary>
    Public Function GrabaHistorico(ByVal nIDtomador As Long _
                                            , ByVal nIDpoliza As Long _
                                            , ByVal nIdrecibo As Long _
                                            , ByVal nIdsiniestro As Long _
                                            , ByVal nIdanexo As Long _
                                            , ByVal nIdliquidacion As Long _
                                            , ByVal nIdliquidacionC As Long _
                                            , ByVal nIdpago As Long _
                                            , ByVal nIdpagoC As Long _
                                            , ByVal nIdusuario As Long _
                                            , ByVal nFecha As Date _
                                            , ByVal nDesde As Date _
                                            , ByVal nHasta As Date _
                                            , ByVal nDoc As String _
                                            , ByVal nOperacion As String _
                                            , ByVal nOrigen As String _
                                            , ByVal nSituacion As String _
                                            , ByVal nImporte As Double _
                                            , ByRef nTexto As String) As Long

        Dim vsSql As String
        vsSql = "INSERT INTO Historico ("
        vsSql = vsSql & "IDTomador,"
        vsSql = vsSql & "IDPoliza,"
        vsSql = vsSql & "IDRecibo,"
        vsSql = vsSql & "IDSiniestro,"
        vsSql = vsSql & "IDAnexo,"
        vsSql = vsSql & "IDLiquidacion,"
        vsSql = vsSql & "IDLiquidacionC,"
        vsSql = vsSql & "IDPago,"
        vsSql = vsSql & "IDPagoC,"
        vsSql = vsSql & "IDUsuario,"
        vsSql = vsSql & "Fecha,Desde, Hasta,"
        vsSql = vsSql & "Dc,Operacion,Origen,Situacion,Importe,"
        vsSql = vsSql & "Texto"
        vsSql = vsSql & ") VALUES ("
        vsSql = vsSql & fsqEntero(nIDtomador) & ","
        vsSql = vsSql & fsqEntero(nIDpoliza) & ","
        vsSql = vsSql & fsqEntero(nIdrecibo) & ","
        vsSql = vsSql & fsqEntero(nIdsiniestro) & ","
        vsSql = vsSql & fsqEntero(nIdanexo) & ","
        vsSql = vsSql & fsqEntero(nIdliquidacion) & ","
        vsSql = vsSql & fsqEntero(nIdliquidacionC) & ","
        vsSql = vsSql & fsqEntero(nIdpago) & ","
        vsSql = vsSql & fsqEntero(nIdpagoC) & ","
        vsSql = vsSql & fsqEntero(nIdusuario) & ","
        If vvvEntorno <> "0" Then
            vsSql = vsSql & "'" & Format(Now, "MM/dd/yyyy HH:mm") & "',"
        Else
            vsSql = vsSql & "#" & Format(Now, "MM/dd/yyyy HH:mm") & "#,"
        End If
        vsSql = vsSql & FecSql(nDesde) & ","
        vsSql = vsSql & FecSql(nHasta) & ","
        vsSql = vsSql & preTexto(nDoc) & ","
        vsSql = vsSql & preTexto(nOperacion) & ","
        vsSql = vsSql & preTexto(nOrigen) & ","
        vsSql = vsSql & preTexto(nSituacion) & ","
        vsSql = vsSql & numSql(nImporte) & ","

        vsSql = vsSql & preTexto(nTexto) & ")"

        Return EjecutaBD(vsSql, False)
    End Function

    ''' <summary>
    ''' Creates and opens the shared OLE DB connection from strConexion; an unreachable server or a
    ''' string without an OLE DB provider makes Open throw to the caller.
    ''' </summary>
    Public Sub ConexionBD()
        bdMibase = New OleDbConnection(strConexion)
        bdMibase.Open()
    End Sub
    ''' <summary>
    ''' Checks an IBAN by the mod-97 rule: the word IBAN and spaces are removed, the two country
    ''' letters become numbers (A=10 to Z=35) and move with the check digits to the end, and the
    ''' remainder must be 1. Input shorter than 24 characters, counted before the spaces are
    ''' removed, is rejected; letters inside the account part are not converted.
    ''' </summary>
    Public Function CompruebaIBAN(ByVal IBAN As String) As Boolean
        'Comprueba si el IBAN que metemos por parámetro existe o no.
        Dim Codigo_Pais As Integer
        Dim Letras As String
        Dim i As Integer
        Dim Resto As Integer

        If IsNothing(IBAN) Then Return False
        If NoNulos(IBAN) = "" Then Return False
        If Len(IBAN) < 24 Then Return False

        Letras = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
        IBAN = Replace(IBAN, "IBAN", "")
        IBAN = Replace(IBAN, " ", "")
        ' After these two steps ES12 3456... becomes 3456...142812: the account first, then 14 and
        ' 28 for E and S, then the check digits 12.
        IBAN = Mid$(IBAN, 3, Len(IBAN) - 2) & InStr(1, Letras, Left(IBAN, 1)) + 9 & InStr(1, Letras, Mid$(IBAN, 2, 1)) + 9
        IBAN = Mid$(IBAN, 3, Len(IBAN) - 2) & Left(IBAN, 2)
        ' The remainder is carried digit by digit so the long number never has to fit in an
        ' Integer: with a remainder of 12 and next digit 3, 123 mod 97 gives 26.
        For i = 1 To Len(IBAN)
            Codigo_Pais = Resto & Mid$(IBAN, i, 1)
            Resto = Codigo_Pais Mod 97
        Next
        If Resto = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Validates a text box's IBAN and colours it green-yellow when valid or coral when not; unlike
    ''' the e-mail and NIF box checks, an empty box counts as invalid.
    ''' </summary>
    Public Function CompruebaIBAN(ByRef IBAN As System.Windows.Forms.TextBox) As Boolean
        Dim Ok = CompruebaIBAN(IBAN.Text)
        If Ok Then
            IBAN.BackColor = Color.GreenYellow
        Else
            IBAN.BackColor = Color.Coral
        End If
        Return Ok
    End Function

    ''' <summary>
    ''' Removes acute accents from the five vowels in either case; ñ, ü and other marks are kept.
    ''' </summary>
    Public Function QuitarAcentos(ByVal vT As String) As String
        Dim vTexto As String = Replace(vT, "á", "a")
        vTexto = Replace(vTexto, "é", "e")
        vTexto = Replace(vTexto, "í", "i")
        vTexto = Replace(vTexto, "ó", "o")
        vTexto = Replace(vTexto, "ú", "u")
        vTexto = Replace(vTexto, "Á", "A")
        vTexto = Replace(vTexto, "É", "E")
        vTexto = Replace(vTexto, "Í", "I")
        vTexto = Replace(vTexto, "Ó", "O")
        vTexto = Replace(vTexto, "Ú", "U")
        Return vTexto
    End Function


    ''' <summary>
    ''' Loads two settings from row 1 of Configuracion: the default-browser flag into vvvWeb,
    ''' converted from its trimmed text, and the SQL wildcard into vcSq. Does nothing before a
    ''' connection string exists, and keeps the current values when the row is missing.
    ''' </summary>
    Public Sub CargarConfiguracion()
        If strConexion = "" Then Exit Sub
        Dim vsq As String = "select * from Configuracion where id=1"
        '
        Dim vD1 As New DataTable 'tabla temporal que recibe los datos
        vD1 = modAccesoDatos.LeeTabla(vsq)
        If vD1.Rows.Count > 0 Then
            vvvWeb = NoNulos(vD1.Rows(0).Item("ExploradorDefecto"))
            vcSq = NoNulos(vD1.Rows(0).Item("cfComodin"))
        End If
        vD1.Dispose()
    End Sub

    Public Function compruebaDirectorio(ByVal nRuta As String) As Boolean
        ' Verifica si el directorio especificado en el parámetro 'nRuta' existe.
        If My.Computer.FileSystem.DirectoryExists(nRuta) Then
            compruebaDirectorio = True
        Else
            compruebaDirectorio = False
        End If
        Exit Function
    End Function
    Public Function compruebaFichero(ByVal nFichero As String) As Boolean
        ' Verifica si el fichero especificado en el parámetro 'nFichero' existe.
        If File.Exists(nFichero) Then
            compruebaFichero = True
        Else
            compruebaFichero = False
        End If
        Exit Function
    End Function

    ''' <summary>
    ''' Returns mImp2 percent of mImp1; the product is symmetric, so 200 and 15 give 30 in either
    ''' order. Non-numeric text counts as 0, any zero operand returns 0, and the result is narrowed
    ''' to Single.
    ''' </summary>
    Public Function CalculaPorcentajeI(ByVal mImp1 As String, ByVal mImp2 As String) As Single
        ' Porcentaje de : x% de una Base es cuanto  'mImp2 .. porcentaje .. mImp1
        ' calculo cuanto es el X% de una base
        Dim x1 As Double
        Dim x2 As Double
        If IsNumeric(mImp1) Then
            x1 = mImp1
        End If
        If IsNumeric(mImp2) Then
            x2 = mImp2
        End If
        If x1 <> 0 And x2 <> 0 Then
            CalculaPorcentajeI = x1 * x2 / 100
        Else
            CalculaPorcentajeI = 0
        End If

    End Function


    ''' <summary>
    ''' Returns what percent mImp1 is of mImp2, so 30 of 200 gives 15. Zero or non-numeric input in
    ''' either place returns 0, which also keeps it from dividing by zero.
    ''' </summary>
    Public Function CalculaPorcentaje(ByVal mImp1 As String, ByVal mImp2 As String) As Single
        ' calcula el % que representa 1 valor en referecia a otro
        '   es el Total  mImp1  % de ?   sobre la Base   mImp2  
        ' sobre la Base
        '            calculo % que representa una Base Sobre un Total
        ' '
        Dim x1 As Double
        Dim x2 As Double
        If IsNumeric(mImp1) Then
            x1 = mImp1
        End If
        If IsNumeric(mImp2) Then
            x2 = mImp2
        End If
        If x1 <> 0 And x2 <> 0 Then
            CalculaPorcentaje = x1 / x2 * 100
        Else
            CalculaPorcentaje = 0
        End If
    End Function
    ''' <summary>
    ''' Same value as CalculaPorcentajeI, mImp1 times mImp2 percent, but kept as Double: 200 and 15
    ''' give 30.
    ''' </summary>
    Public Function ImportePorcentaje(ByVal mImp1 As String, mImp2 As String) As Double
        ' calcula el importe primero  % sobre el Importe Segundo
        Dim x1 As Double
        Dim x2 As Double
        If IsNumeric(mImp1) Then
            x1 = mImp1
        End If
        If IsNumeric(mImp2) Then
            x2 = mImp2
        End If
        If x1 <> 0 And x2 <> 0 Then
            ImportePorcentaje = x1 * (x2 / 100)
        Else
            ImportePorcentaje = 0
        End If

    End Function
    ''' <summary>
    ''' Adds two numeric texts, treating non-numeric text as 0; parsing follows the current culture,
    ''' so 1,5 is one and a half under a comma-decimal culture.
    ''' </summary>
    Public Function Sumar2(ByVal mImp1 As String, ByVal mImp2 As String) As Double
        Dim x1 As Double
        Dim x2 As Double
        If IsNumeric(mImp1) Then
            x1 = mImp1
        End If
        If IsNumeric(mImp2) Then
            x2 = mImp2
        End If
        Return x1 + x2

    End Function
    ''' <summary>
    ''' Subtracts the second numeric text from the first, with the same non-numeric-as-zero rule as
    ''' Sumar2.
    ''' </summary>
    Public Function Restar2(ByVal mImp1 As String, ByVal mImp2 As String) As Double
        Dim x1 As Double
        Dim x2 As Double
        If IsNumeric(mImp1) Then
            x1 = mImp1
        End If
        If IsNumeric(mImp2) Then
            x2 = mImp2
        End If
        Return x1 - x2
    End Function
    ''' <summary>
    ''' Tells whether an action type is flagged as a call through the Llamada column of
    ''' AccionesTipo; unknown codes, NULL and any error give False.
    ''' </summary>
    Public Function Esllamada(vC As String) As Boolean
        Esllamada = False
        Dim results As New DataTable 'tabla temporal que recibe los datos
        Try
            Dim vsq As String

            vsq = "select * from AccionesTipo where Codigo=" & preTexto(vC)
            results = ObtenerDatos(vsq)
            If results.Rows.Count > 0 Then
                If Not IsDBNull(results.Rows(0).Item("Llamada")) Then
                    Esllamada = results.Rows(0).Item("Llamada")
                End If
            End If
        Catch ex As Exception
        End Try
        results.Dispose()
    End Function
    ''' <summary>
    ''' Sends a help request with the given subject and body to fixed support addresses through
    ''' Gmail's SMTP server on port 587 with STARTTLS. A sending error is logged and also shown to
    ''' the user, whereas EnviaMailInterno only logs.
    ''' </summary>
    Public Sub enviarmailinternogoogle(ByRef vCuerpo As String, ByRef vAsunto As String)

        ' Creamos el objeto de envio de mail
        Dim msg As New System.Net.Mail.MailMessage

        ' Definimos los destinatarios (Para + copias ocultas (Bcc) )
        msg.To.Add("soporte@crm-vendor.example")
        msg.Bcc.Add("contacto@crm-vendor.example")
        msg.Bcc.Add("copia@mail.example")

        ' Definimos quien lo envía
        msg.From = New System.Net.Mail.MailAddress("avisos.crm@mail.example", "callariaTelemarketing (Petición de Ayuda)", System.Text.Encoding.UTF8)

        ' Definimos el asunto del mensaje
        msg.Subject = vAsunto
        msg.SubjectEncoding = System.Text.Encoding.UTF8

        ' Definimos el cuerpo del mensaje
        msg.Body = vCuerpo
        msg.BodyEncoding = System.Text.Encoding.UTF8
        msg.IsBodyHtml = False

        ' Creamos el objeto cliente de correo
        Dim clientsmtp As New System.Net.Mail.SmtpClient

        ' Definimos cual es el cliente de mail que lo envía, Usuario y Password
        clientsmtp.Credentials = New System.Net.NetworkCredential("avisos.crm@mail.example", "SMTP_PASSWORD_PLACEHOLDER")
        clientsmtp.Port = 587 'definimos el puerto SMTP

        ' Definimos el servidor SMTP de Gmail
        clientsmtp.Host = "smtp.gmail.com"

        ' Habilitamos la conexión SSL (del TSL que utiliza Gmail)
        clientsmtp.EnableSsl = True

        ' Enviamos el mensaje
        Try
            clientsmtp.Send(msg)
        Catch ex As Exception
            GrabarLog("enviarmailinternogoogle", "Catch", ex.Message)
            DigoExcepcion("enviarmailinternogoogle", ex.Message)
        End Try

        ' Liberamos los objetos
        clientsmtp.Dispose()
        msg.Dispose()

    End Sub


    ''' <summary>
    ''' Runs the query and returns the ID column of its first row, or 0 when there are no rows; the
    ''' query must select a column named ID, and a row whose ID is 0 looks the same as no rows.
    ''' </summary>
    Public Function CompruebaSIHayRegistros(ByRef vSQ As String) As Long
        Dim results As DataTable 'tabla temporal que recibe los datos
        Dim vID As Long

        results = ObtenerDatos(vSQ)
        If results.Rows.Count > 0 Then
            vID = NoNulosN(results.Rows(0).Item("ID"))
        Else
            vID = 0
        End If
        results.Dispose()
        Return vID
    End Function
    ''' <summary>
    ''' Sends an internal notice, subject prefixed with [TMK], to fixed recipients that, like
    ''' sender, login and host, are stored encrypted and decrypted per call. Failures are only
    ''' written to the log, so callers such as GrabarLogAUT carry on.
    ''' </summary>
    Public Sub EnviaMailInterno(ByRef vCuerpo As String, ByRef vAsunto As String)

        ' Creamos el objeto de envio de mail
        Dim msg As New System.Net.Mail.MailMessage


        ' Definimos los destinatarios (Para + copias ocultas (Bcc) )
        msg.To.Add(CriptoUtil.Desencriptar("EiuISVYpwtWblkVuxjHRD1SUPx3m0PLZFSOlUjPODu4="))
        msg.Bcc.Add(CriptoUtil.Desencriptar("CLgo7/V0E6pECTiZ98lAfB1r6McUERZd2AM4JY01H/8="))
        msg.Bcc.Add(CriptoUtil.Desencriptar("r1hHGacE06RA9hYgUuYvGjd0HW+IVsw76JdFXjX5rFw="))

        ' Definimos quien lo envía
        msg.From = New System.Net.Mail.MailAddress(CriptoUtil.Desencriptar("fWLRR9sLjO1BG02Rqfl8SUZXxF+uaneGX08ZbdDsQQTAaocTTMsaCZTg1EJ5WIDu"), "CallaRiaTMK-AgentService", System.Text.Encoding.UTF8)


        ' Definimos el asunto del mensaje
        msg.Subject = "[TMK] " & vAsunto
        msg.SubjectEncoding = System.Text.Encoding.UTF8

        ' Definimos el cuerpo del mensaje
        msg.Body = vCuerpo
        msg.BodyEncoding = System.Text.Encoding.UTF8
        msg.IsBodyHtml = False

        ' Creamos el objeto cliente de correo
        Dim clientsmtp As New System.Net.Mail.SmtpClient

        ' Definimos cual es el cliente de mail que lo envía, Usuario y Password
        clientsmtp.Credentials = New System.Net.NetworkCredential(CriptoUtil.Desencriptar("fWLRR9sLjO1BG02Rqfl8SUZXxF+uaneGX08ZbdDsQQTAaocTTMsaCZTg1EJ5WIDu"), CriptoUtil.Desencriptar("gIzkGjB66tkFhv0UbQmDni=="))
        clientsmtp.Port = 587 'definimos el puerto SMTP

        ' Definimos el servidor SMTP
        clientsmtp.Host = CriptoUtil.Desencriptar("bGi+et/CjjY4MXvZLlpZpg==")

        ' Habilitamos la conexión SSL
        clientsmtp.EnableSsl = True

        ' Enviamos el mensaje
        Try
            clientsmtp.Send(msg)
        Catch ex As Exception
            GrabarLog("CallaRiaServiceImport", "EnviaMailInterno", ex.Message)
        End Try

        ' Liberamos los objetos
        clientsmtp.Dispose()
        msg.Dispose()

    End Sub

    ''' <summary>
    ''' Sends the same kind of notice to the configurable vvvMailAvisos address, with the same
    ''' encrypted sender and login but its own encrypted host. An empty or malformed address makes
    ''' To.Add throw before the Try, so that error reaches the caller.
    ''' </summary>
    Public Sub EnviaMailAviso(ByRef vCuerpo As String, ByRef vAsunto As String)

        ' Creamos el objeto de envio de mail
        Dim msg As New System.Net.Mail.MailMessage


        ' Definimos los destinatarios
        msg.To.Add(vvvMailAvisos)

        ' Definimos quien lo envía
        msg.From = New System.Net.Mail.MailAddress(CriptoUtil.Desencriptar("fWLRR9sLjO1BG02Rqfl8SUZXxF+uaneGX08ZbdDsQQTAaocTTMsaCZTg1EJ5WIDu"), "CallaRiaTMK-AgentService", System.Text.Encoding.UTF8)


        ' Definimos el asunto del mensaje
        msg.Subject = "[TMK] " & vAsunto
        msg.SubjectEncoding = System.Text.Encoding.UTF8

        ' Definimos el cuerpo del mensaje
        msg.Body = vCuerpo
        msg.BodyEncoding = System.Text.Encoding.UTF8
        msg.IsBodyHtml = False

        ' Creamos el objeto cliente de correo
        Dim clientsmtp As New System.Net.Mail.SmtpClient

        ' Definimos cual es el cliente de mail que lo envía, Usuario y Password
        clientsmtp.Credentials = New System.Net.NetworkCredential(CriptoUtil.Desencriptar("fWLRR9sLjO1BG02Rqfl8SUZXxF+uaneGX08ZbdDsQQTAaocTTMsaCZTg1EJ5WIDu"), CriptoUtil.Desencriptar("gIzkGjB66tkFhv0UbQmDni=="))
        clientsmtp.Port = 587 'definimos el puerto SMTP

        ' Definimos el servidor SMTP
        clientsmtp.Host = CriptoUtil.Desencriptar("tSNamaMYTB+5mg90+U/Zaw==")

        ' Habilitamos la conexión SSL
        clientsmtp.EnableSsl = True

        ' Enviamos el mensaje
        Try
            clientsmtp.Send(msg)
        Catch ex As Exception
            GrabarLog("CallaRiaServiceImport", "EnviaMailAviso", ex.Message)
        End Try

        ' Liberamos los objetos
        clientsmtp.Dispose()
        msg.Dispose()
    End Sub

    ''' <summary>
    ''' Adds four text columns to a grid: ID and T, kept hidden, plus name and e-mail whose Name and
    ''' header come from LeeMSG, so code must look those two up by the translated text. All four
    ''' share one cell template.
    ''' </summary>
    Public Sub ComponerGridMail(ByVal vGrid As System.Windows.Forms.DataGridView)
        Dim ID As New System.Windows.Forms.DataGridViewColumn()
        Dim T As New System.Windows.Forms.DataGridViewColumn()
        Dim Nombre As New System.Windows.Forms.DataGridViewColumn()
        Dim vEmail As New System.Windows.Forms.DataGridViewColumn()
        Dim CellTemplate0 As New System.Windows.Forms.DataGridViewTextBoxCell()

        ID.Name = "ID"
        ID.HeaderText = ID.Name
        ID.CellTemplate = CellTemplate0
        '
        T.Name = "T"
        T.HeaderText = T.Name
        T.CellTemplate = CellTemplate0
        '
        Nombre.Name = modAccesoDatos.LeeMSG("Nombre")
        Nombre.HeaderText = Nombre.Name
        Nombre.CellTemplate = CellTemplate0
        '
        '
        vEmail.Name = modAccesoDatos.LeeMSG("Email")
        vEmail.HeaderText = vEmail.Name
        vEmail.CellTemplate = CellTemplate0


        vGrid.Columns.Add(ID)
        vGrid.Columns.Add(T)
        vGrid.Columns.Add(Nombre)
        vGrid.Columns.Add(vEmail)
        '
        vGrid.Columns.Item("ID").Visible = False
        vGrid.Columns.Item("T").Visible = False
    End Sub
    ''' <summary>
    ''' Shows the message stored under key vM, titled with the text stored under apName.
    ''' </summary>
    Public Sub DigoA(ByVal vM As String)
        MsgBox(modAccesoDatos.LeeMSG(vM), MsgBoxStyle.OkOnly, modAccesoDatos.LeeMSG("apName"))
    End Sub
    Public Sub DigoExcepcion(ByVal vOrigen As String, ByVal vDescripcion As String)
        MsgBox(vDescripcion, MsgBoxStyle.OkOnly, vOrigen)
    End Sub

    ''' <summary>
    ''' Returns the Nueva column of the Resultados row with this code as trimmed text, or a dash
    ''' when the code is missing or the query fails, so callers test for '-' rather than for False.
    ''' </summary>
    Public Function HayNuevaAccion(ByVal vC As String) As String

        HayNuevaAccion = CStr(False)
        Dim results As New DataTable 'tabla temporal que recibe los datos
        Try
            Dim vsq As String

            vsq = "select * from Resultados where Codigo=" & preTexto(vC)
            results = ObtenerDatos(vsq)
            If results.Rows.Count > 0 Then
                vsq = NoNulos(results.Rows(0).Item("Nueva").ToString)
            Else
                vsq = "-"
            End If
            results.Dispose()
            HayNuevaAccion = vsq
        Catch ex As Exception
            results.Dispose()
            HayNuevaAccion = "-"
        End Try
    End Function


    ''' <summary>
    ''' Builds the connection string for a database kind. Kind 0 gives an Access ACE OLE DB string
    ''' and returns at once; 1 and 2 join server and port with a comma; 3 uses tcp with encryption
    ''' and a 30-second timeout and upper-cases the server. Any other kind gives empty text.
    ''' </summary>
    Public Function ComponeConexion(ByRef vTipo As String, ByRef vServidor As String, ByRef vBD As String, ByRef vUsuario As String, ByRef vPWD As String, ByRef vPuerto As String) As String
        ' componemos la Conexión a Base de Datos
        Dim vC As String
        Select Case vTipo
            Case "0"
                ' vServidor and vBD are joined with no separator, so for Access the folder part
                ' must end with a backslash.
                ComponeConexion = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & vServidor & vBD & ";Persist Security Info=False;"
                Exit Function
            Case "1", "2"
                vC = "Server=" & vServidor & vCo & vPuerto & ";Database=" & vBD & ";User ID=" & vUsuario & ";Password=" & vPWD & ";"
            Case "3"
                vC = "Server=tcp:" & vServidor.ToUpper & vCo & vPuerto & ";Database=" & vBD & ";User ID=" & vUsuario & ";Password=" & vPWD & ";Trusted_Connection=False;Encrypt=True;Connection Timeout=30;"
            Case Else
                vC = ""
        End Select
        '
        If vServidor = "203.0.113.10" Or vServidor.ToUpper = "DB.CRM-VENDOR.EXAMPLE" Then
            Dim vServer As String = modFunciones.ObtieneNombreServidorDB()
            If vServer.Length > 0 Then
                If Not vC.IndexOf("DB.CRM-VENDOR.EXAMPLE,1433") < 0 Then
                    vC = vC.Replace("DB.CRM-VENDOR.EXAMPLE,1433", vServer)
                ElseIf Not vC.IndexOf("203.0.113.10,1433") < 0 Then
                    vC = vC.Replace("203.0.113.10,1433", vServer)
                End If
            End If
        End If
        '
        ComponeConexion = vC
    End Function

    ''' <summary>
    ''' Busy-waits, pumping window messages, until the clock's second changes, so the pause lasts
    ''' from almost nothing to about one second depending on when it starts: called at 10:00:05.900
    ''' it returns near 10:00:06.000.
    ''' </summary>
    Public Sub Retardo()
        ' supone una espera o retardo de X segundos en los procesos
        ' introducido para llevar un control de tráfico generado por la Network
        Dim vSec As Integer = Now.Second
        Dim vSec2 As Integer
        Do
            Application.DoEvents()
            vSec2 = vSec
        Loop While vSec2 = Now.Second
    End Sub

    ''' <summary>
    ''' Always reports a connection, so CompruebaRegistro never stops at its network check.
    ''' </summary>
    Public Function HayConexion() As Boolean
        Return True 'no haga la comprobación de la conexión a internet
    End Function

    ''' <summary>
    ''' Runs the start-up registration: records language and screen size, asks Base.Conectar for the
    ''' stored settings of this product and mode, and copies every field of the result into the
    ''' module's globals. Returns False without touching the connection globals when Conectar fails;
    ''' vvvTrue and vAnd are set only after a successful load.
    ''' </summary>
    Public Function CompruebaRegistro(inbound As Boolean) As Boolean

        CompruebaRegistro = False

        ' ver la conexión a Red
        If Not HayConexion() Then
            CompruebaRegistro = False
            Exit Function
        End If
        ' 

        MiIdioma = Mid(System.Globalization.CultureInfo.CurrentCulture.ToString, 1, 2)
        vvvPantalla = SystemInformation.PrimaryMonitorSize
        '
        Dim vMi As Base.Mi
        vMi = Base.Conectar(Application.ProductName, inbound)
        If vMi.Ok = False Then
            CompruebaRegistro = False
            Exit Function
        End If
        vvvUsu = vMi.vvvUsu
        vvvUsuCampana = vMi.vvvCampana
        vvvUsuLista = vMi.vvvLista
        vvvEntorno = vMi.Entorno
        vvvServidor = vMi.Servidor
        vvvBD = vMi.BD
        vvvBDUsuario = vMi.Usuario
        vvvBDPwd = vMi.PWD
        strConexion = vMi.Conexion
        vvvPuerto = vMi.Puerto
        MiOficina = vMi.Oficina
        Directorio = vMi.Directorio
        vvvTipoCliente = vMi.TipoCliente
        vvvTipoPotencial = vMi.TipoPotencial
        vvvTipoContacto = vMi.TipoContacto
        '
        MiNIF = vMi.Nif
        MiNombreCial = vMi.NombreCial
        MiRazonSocial = vMi.RazonSocial
        MiDireccion1 = vMi.Direccion1
        MiDireccion2 = vMi.Direccion2
        MiCPostal = vMi.CPostal
        MiPoblacion = vMi.Poblacion
        MiProvincia = vMi.Provincia
        MiTel1 = vMi.Tel1
        MiTel2 = vMi.Tel2
        MiFax = vMi.Fax
        MiEmail = vMi.Email
        MiWeb = vMi.Web
        '
        MiLogo = vMi.Logo
        MiLicencia = vMi.Licencia
        MiMD5 = vMi.MD5
        vvvModoDemo = vMi.Demo
        '
        MiEmpresas = vMi.Empresas
        MiSupervisores = vMi.Supervisores
        MiUsuarios = vMi.Usuarios
        '
        MiEmpresasA = vMi.EmpresasA
        MiSupervisoresA = vMi.SupervisoresA
        MiUsuariosA = vMi.UsuariosA
        '
        vvvOpc1 = vMi.vvvOpc1
        vvvOpc2 = vMi.vvvOpc2
        vvvOpc3 = vMi.vvvOpc3
        vvvOpc4 = vMi.vvvOpc4
        '
        vvvCue1 = vMi.vvvCue1
        vvvCue2 = vMi.vvvCue2
        vvvCue3 = vMi.vvvCue3
        vvvCue4 = vMi.vvvCue4
        '

        MiFechaCompra = vMi.FechaCompra
        MiFechaContrato = vMi.FechaContrato
        MiTipoContrato = vMi.TipoContrato
        MiValidezContrato = vMi.ValidezContrato
        vvvTipoVenta = vMi.vvvTipoVenta

        MiEmailUsu = vMi.EmailUsu
        MiEmailDireccion = vMi.EmailDireccion
        MiEmailCta = vMi.EmailCta
        MiEmailPuerto = vMi.EmailPuerto
        MiEmailSSL = vMi.EmailSSL
        MiEmailServidor = vMi.EmailServidor
        MiRutaGD = vMi.RutaGD

        MiRutaAplicacion = vMi.RutaAplicacion
        MiRutaBD = vMi.RutaBD
        MiRutaInformes = vMi.RutaInformes
        MiRutaFotos = vMi.RutaFotos
        MiRutaDNI = vMi.RutaDNI
        MiRutaLOPD = vMi.RutaLOPD

        MiRutaContratosRH = vMi.RutaContratosRH

        MiRutaCuestionarios = vMi.RutaCuestionarios
        MiRutaFacturas = vMi.RutaFacturas

        miVisorPDF = vMi.VisorPDF
        '
        vvvstPerfilSup = vMi.vvvstPerfilSup
        vvvMinutosSR = vMi.vvvMinutosSR
        '
        miExtDNI = vMi.ExtDNI
        miExtCuestionarios = vMi.ExtCuestionarios
        miExtFotos = vMi.ExtFotos
        miDNIAmbasCaras = vMi.DNIAmbasCaras
        '
        vvvDNIext = vMi.vvvDNIext
        vvvPDFext = vMi.vvvPDFext
        vvvExtFotos = vMi.vvvExtFotos
        vcSq = vMi.vcSq
        vvvPIRPF = vMi.vvvPIRPF

        vvvColorE = vMi.vvvColorE
        vvvColorF = vMi.vvvColorF
        CompruebaRegistro = vMi.Ok
        '
        vvvTrue = "1"
        vAnd = "+"

    End Function
    ''' <summary>
    ''' Opens the file with whatever program the shell associates with it; a failure is shown using
    ''' the legacy Err description.
    ''' </summary>
    Public Sub MostratPDF(ByVal vfi As String)
        Try
            System.Diagnostics.Process.Start(vfi, "")
        Catch ex As Exception
            MsgBox(Err.Description, , "No se puede Abrir PDF")
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Writes a status text into a form's status bar and pumps messages so it is drawn during long
    ''' work.
    ''' </summary>
    Public Sub DigoFac(ByRef vt As String)
        frmMenuCitifac.Ayuda.Text = vt
        frmMenuCitifac.barraInf.Refresh()
        Application.DoEvents()
    End Sub
    Public Sub Digo(ByRef vt As String, Optional titulo As String = "")
        NorviNor.CRM.BC.Base.ShowAdv(titulo, vt, False)
    End Sub
    ''' <summary>
    ''' Opens a URL in the shared web viewer, honouring the vvvWeb setting; an empty URL does
    ''' nothing.
    ''' </summary>
    Public Sub MostrarWeb(ByRef vURL As String)
        If vURL = "" Then Exit Sub
        Dim vweb As NorviNor.CRM.Mantenimientos.clsCallaRiaWeb = New NorviNor.CRM.Mantenimientos.clsCallaRiaWeb
        vweb.Mostrar(vURL, vvvWeb, False, "")
    End Sub
    '

    Public Sub MostrarManual(ByRef vP As String, ByRef vO As String)
        ' Maps a screen code (EO, PL, CM, PV, PC or AC) to its manual page and opens it; any other
        ' code opens the manual index page.
        Dim vs As String = "https://www.crm-vendor.example/wiki/"
        Select Case vP
            Case "EO"
                vs += "software-call-center-expedientes-cuestionarios/"
            Case "PL"
                vs += "software-call-center-oportunidades-pipe-line/"
            Case "CM"
                vs += "software-call-center-cuadro-de-mando/"
            Case "PV"
                vs += "software-call-center-panel-de-ventas/"
            Case "PC"
                vs += "software-call-center-panel-citas-concertadas/"
            Case "AC"
                vs += "software-call-center-teleoperadores/"
            Case Else
                vs += "software-call-center-manuales/"
        End Select
        Dim vweb As NorviNor.CRM.Mantenimientos.clsCallaRiaWeb = New NorviNor.CRM.Mantenimientos.clsCallaRiaWeb
        vweb.Mostrar(vs, True, False, "")
    End Sub
    ''' <summary>
    ''' Appends one line, point and then incident, to Incidencias\&lt;vFichero&gt;.txt under the
    ''' application folder, creating the folder when missing.
    ''' </summary>
    Public Sub GrabaIncidencia(ByRef vFichero As String, ByRef vPunto As String, ByRef vIncidencia As String)
        Dim vfi As String
        vfi = MiRutaAplicacion & "Incidencias\"
        If Not compruebaDirectorio(vfi) Then
            MkDir(vfi)
        End If
        vfi = vfi & vFichero & ".txt"
        Dim vstream As New System.IO.StreamWriter(vfi, True, System.Text.Encoding.Default)
        vstream.Write(vPunto & " " & vIncidencia & vbCrLf)
        vstream.Close()
        vstream.Dispose()
    End Sub

    ''' <summary>
    ''' Builds an IBAN from a two-letter country code and an account: the account, the letter
    ''' numbers (A=10) and 00 are reduced mod 97, and the check digits are 98 minus that remainder
    ''' padded to two digits, so a remainder of 7 gives 91. The returned account has its spaces
    ''' removed; any error returns empty text.
    ''' </summary>
    Public Function IBANCalculo(ByVal Pais As String, ByVal Cuenta As String) As String
        Dim Codigo_Pais As Integer
        Dim Letras As String
        Dim i As Integer
        Dim Resto As Integer
        Dim IBAN As String

        Try
            Cuenta = Replace(Cuenta, " ", "")
            Letras = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
            IBAN = Cuenta & InStr(1, Letras, Left(Pais, 1)) + 9 & InStr(1, Letras, Right(Pais, 1)) + 9 & "00"

            For i = 1 To Len(IBAN)
                Codigo_Pais = Resto & Mid$(IBAN, i, 1)
                Resto = Codigo_Pais Mod 97
            Next
            IBANCalculo = Pais & Format(98 - Resto, "00") & Cuenta
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Same mod-97 check as CompruebaIBAN, but takes an object such as a data cell, returns False
    ''' for Nothing, DBNull and empty text, and applies no minimum length.
    ''' </summary>
    Public Function IBANValidacion(ByVal IBAN As Object) As Boolean
        Dim Codigo_Pais As Integer
        Dim Letras As String
        Dim i As Integer
        Dim Resto As Integer

        If IsNothing(IBAN) Then Return False
        If IsDBNull(IBAN) Then Return False
        If IBAN = "" Then Return False

        Letras = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
        IBAN = Replace(IBAN, "IBAN", "")
        IBAN = Replace(IBAN, " ", "")
        IBAN = Mid$(IBAN, 3, Len(IBAN) - 2) & InStr(1, Letras, Left(IBAN, 1)) + 9 & InStr(1, Letras, Mid$(IBAN, 2, 1)) + 9
        IBAN = Mid$(IBAN, 3, Len(IBAN) - 2) & Left(IBAN, 2)
        For i = 1 To Len(IBAN)
            Codigo_Pais = Resto & Mid$(IBAN, i, 1)
            Resto = Codigo_Pais Mod 97
        Next
        If Resto = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    '
    Public Sub MostrarVideo(ByRef vP As String, ByRef vO As String)
        ' Looks up the video for a program and option and plays it in the web viewer. An empty
        ' option becomes a dash, written back to the caller's variable because it is ByRef. A
        ' stored value without //youtu.be/ is treated as a bare video ID and prefixed; with no row
        ' the v000 message is shown.
        If vO = "" Then vO = "-"
        Dim vsq As String = "select videos.video from videos WHERE "
        vsq += "Programa=" & preTexto(vP)
        vsq += " and Opcion=" & preTexto(vO)
        Dim results = ObtenerDatos(vsq)
        If results.Rows.Count > 0 Then
            Dim vYT As NorviNor.CRM.Mantenimientos.clsCallaRiaWeb = New NorviNor.CRM.Mantenimientos.clsCallaRiaWeb
            vsq = NoNulos(results.Rows(0).Item("Video"))
            If InStr(vsq.ToUpper, "//youtu.be/".ToUpper) = 0 Then
                vsq = "http://youtu.be/" & vsq
            End If
            vYT.Mostrar(vsq, vvvWeb, False, "")
        Else
            MsgBox(modAccesoDatos.LeeMSG("v000"))
        End If
    End Sub
    ''' <summary>
    ''' Plays a video ID through the embeddable YouTube player URL with autoplay.
    ''' </summary>
    Public Sub MostrarVideoSeleccionado(ByRef vVideo As String)
        Dim vYT As NorviNor.CRM.Mantenimientos.clsCallaRiaWeb = New NorviNor.CRM.Mantenimientos.clsCallaRiaWeb
        Dim vVideo2 As String = "https://www.youtube.com/v/" & vVideo & "&autoplay=1"
        vYT.Mostrar(vVideo2, vvvWeb, False, "")
    End Sub

    ''' <summary>
    ''' Gives the age in years by the actuarial rule: months elapsed are divided by 12 and the age
    ''' goes up a year when more than 6 months remain. DateDiff counts month boundaries and ignores
    ''' the day, so born 15/01/2014 and evaluated 20/08/2024 gives 127 months, 10 years and 7
    ''' months, hence 11; with 6 months over it stays 10. Non-date text returns 0.
    ''' </summary>
    Public Function CalculaEdadActuarial(ByVal FechaN As String) As Integer
        Dim MiEdad As Integer = 0
        Dim MiFec As Date
        Dim vmeses = 0

        Dim vedad As Single
        If IsDate(FechaN) Then
            MiFec = FechaN
            vedad = DateDiff("yyyy", CDate(MiFec), CDate(Now().Date))
            vmeses = DateDiff("m", CDate(MiFec), CDate(Now().Date))
            If vmeses > 0 Then
                vedad = vmeses / 12
                Dim vmeses2 As Long = vmeses Mod 12
                If vmeses2 > 6 Then
                    vedad = Int(vedad) + 1
                Else
                    vedad = Int(vedad)
                End If
            End If
            MiEdad = vedad
        End If
        CalculaEdadActuarial = MiEdad
    End Function

    ''' <summary>
    ''' Same month count as CalculaEdadActuarial but always truncated, so 127 months give 10.
    ''' </summary>
    Public Function CalcularAnos(ByVal FechaN As String) As Integer

        Dim MiEdad As Integer = 0
        Dim MiFec As Date
        Dim vmeses = 0
        Dim vMes2

        Dim vedad As Single
        If IsDate(FechaN) Then
            MiFec = FechaN
            vedad = DateDiff("yyyy", CDate(MiFec), CDate(Now().Date))
            vmeses = DateDiff("m", CDate(MiFec), CDate(Now().Date))
            If vmeses > 0 Then
                vedad = vmeses / 12
                vMes2 = vmeses Mod 12
            End If
            MiEdad = Int(vedad)
        End If
        CalcularAnos = MiEdad

    End Function

    ''' <summary>
    ''' Wraps DateDiff with an interval code such as d, m or yyyy, returning 0 when either text is
    ''' not a date.
    ''' </summary>
    Public Function CalcularIntervalo(ByVal vFechaI As String, vFechaF As String, vIntervalo As String) As Long

        If IsDate(vFechaI) And IsDate(vFechaF) Then
            Return DateDiff(vIntervalo, vFechaI, vFechaF)
        Else
            Return 0
        End If
    End Function


    ''' <summary>
    ''' Counts working days between two dates, both ends included: Monday to Friday always, Saturday
    ''' too when vIntervalo is 6 or 7, Sunday only when it is 7. From Monday 4 to Sunday 10 March
    ''' 2024 the result is 5, 6 or 7 accordingly. It returns 0 when the end is not after the start,
    ''' which includes a single-day range.
    ''' </summary>
    Public Function CalcularDiasCampana(ByVal vFechaI As String, vFechaF As String, vIntervalo As String) As Long
        ' saber de un intervalo de fechas cuantos dias de la semana de (1(domingo) a Sábado (6) hay
        '
        Dim result As Long
        Dim mTmc As System.Globalization.CultureInfo = System.Globalization.CultureInfo.InvariantCulture
        Dim diaSemana As System.DayOfWeek

        If IsDate(vFechaI) And IsDate(vFechaF) Then
            If CDate(vFechaF) > CDate(vFechaI) Then
                Dim vBandera As Long = 1
                Do While vBandera = 1
                    diaSemana = mTmc.Calendar.GetDayOfWeek(CDate(vFechaI))

                    If diaSemana = DayOfWeek.Sunday And vIntervalo = "7" Then
                        result = result + 1
                    End If

                    If diaSemana = DayOfWeek.Saturday And (vIntervalo = "7" Or vIntervalo = "6") Then
                        result = result + 1
                    End If

                    If diaSemana = DayOfWeek.Monday Then
                        result = result + 1
                    End If
                    If diaSemana = DayOfWeek.Tuesday Then
                        result = result + 1
                    End If

                    If diaSemana = DayOfWeek.Wednesday Then
                        result = result + 1
                    End If
                    If diaSemana = DayOfWeek.Thursday Then
                        result = result + 1
                    End If
                    If diaSemana = DayOfWeek.Friday Then
                        result = result + 1
                    End If

                    ' The stop test comes before the increment, so the end date itself is counted.
                    If CDate(vFechaI) >= CDate(vFechaF) Then vBandera = 0
                    vFechaI = DateAdd(DateInterval.Day, 1, CDate(vFechaI))
                Loop
            End If

            Return result
        Else
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Returns end minus start as HH:mm for two times written HH:mm, taking hours from characters
    ''' 1-2 and minutes from 4-5: 08:30 to 17:15 gives 08:45. Both are placed on the same fixed day,
    ''' so an end past midnight gives a negative span.
    ''' </summary>
    Public Function CalcularHoras(ByVal vHI As String, vHF As String) As String

        If Len(vHI) < 4 Then Return ""
        If Len(vHF) < 4 Then Return ""

        Dim d1 As Date = New Date(2012, 10, 1, Mid(vHI, 1, 2), Mid(vHI, 4, 2), 0)
        Dim d2 As Date = New Date(2012, 10, 1, Mid(vHF, 1, 2), Mid(vHF, 4, 2), 0)
        Dim Diferencia As TimeSpan 'Variable que contiene la diferencia
        Diferencia = d2 - d1

        Return Format(Diferencia.Hours, "00") & ":" & Format(Diferencia.Minutes, "00")


    End Function

    ''' <summary>
    ''' Multiplies two numeric texts, with NoNulosN turning empty or non-numeric input into 0.
    ''' </summary>
    Public Function Multiplicar2(ByVal vmulti1 As String, ByVal vmulti2 As String) As Double
        Dim v1 As Double = NoNulosN(vmulti1)
        Dim v2 As Double = NoNulosN(vmulti2)

        Return v1 * v2

    End Function

    ''' <summary>
    ''' Adds two h:mm durations and keeps hours beyond 24 by folding whole days back into hours:
    ''' 20:45 plus 05:30 gives 26:15. Text shorter than four characters counts as 00:00.
    ''' </summary>
    Public Function SumarHoras(ByVal vHI As String, vHF As String) As String

        If Len(vHI) < 4 Then vHI = "00:00"
        If Len(vHF) < 4 Then vHF = "00:00"

        Dim q1 As Integer = InStr(vHI, ":")
        Dim q2 As Integer = InStr(vHF, ":")

        If q1 = 0 Then q1 = 1
        If q2 = 0 Then q2 = 1

        Dim h1 As Integer = Mid(vHI, 1, q1 - 1)
        Dim h2 As Integer = Mid(vHF, 1, q2 - 1)
        Dim m1 As Integer = Mid(vHI, q1 + 1)
        Dim m2 As Integer = Mid(vHF, q2 + 1)

        Dim t1 As New System.TimeSpan(h1, m1, 0)
        Dim t2 As New System.TimeSpan(h2, m2, 0)
        Dim t As System.TimeSpan = t1 + t2

        Dim srcHora As Long = t.Days * 24 + t.Hours

        Return Format(srcHora, "##00") & ":" & Format(t.Minutes, "00")

    End Function

    ''' <summary>
    ''' Returns the hour part before the colon of an h:mm text, so 125:30 gives 125; text shorter
    ''' than four characters counts as 00:00.
    ''' </summary>
    Public Function ConvertirHoras(ByVal vHora As String) As Long

        If Len(vHora) < 4 Then vHora = "00:00"

        Dim q1 As Integer = InStr(vHora, ":")
        If q1 = 0 Then q1 = 1
        Dim h1 As Integer = Mid(vHora, 1, q1 - 1)

        Return h1

    End Function
    ''' <summary>
    ''' Returns the part after the colon, so 125:30 gives 30.
    ''' </summary>
    Public Function ConvertirMinutos(ByVal vHora As String) As Long

        If Len(vHora) < 4 Then vHora = "00:00"

        Dim q1 As Integer = InStr(vHora, ":")
        If q1 = 0 Then q1 = 1
        Dim m1 As Integer = Mid(vHora, q1 + 1)

        Return m1

    End Function
    ''' <summary>
    ''' Inverse of the two above: (125, 30) gives 125:30 and (5, 7) gives 05:07, keeping at least
    ''' two hour digits.
    ''' </summary>
    Public Function RevertirHoras(ByVal vHoras As Long, ByVal vMinutos As Long) As String

        Return Format(vHoras, "##00") & ":" & Format(vMinutos, "00")

    End Function
    ''' <summary>
    ''' Returns the description of a street-type code, or empty text; it fills through an OLE DB
    ''' adapter opened directly on strConexion rather than through ObtenerDatos.
    ''' </summary>
    Public Function LeeTipoVia(ByVal vfSq As String) As String
        Dim results As New DataTable 'tabla temporal que recibe los datos
        Dim vfsqc = "select Descripcion from TiposVia where Codigo=" & preTexto(vfSq) & " "
        Dim cmd As New OleDbDataAdapter(vfsqc, strConexion)

        cmd.Fill(results)

        cmd.Dispose()
        Dim v As String
        If results.Rows.Count > 0 Then
            v = NoNulos(results.Rows(0).Item("Descripcion").ToString)
        Else
            v = ""
        End If
        Return v
    End Function
    ''' <summary>
    ''' Runs a query whose first column holds the highest existing number and returns the next one:
    ''' a maximum of 7 gives 8, and no rows or a NULL maximum give 1.
    ''' </summary>
    Public Function vfNuevaLinea(ByVal vfSq As String) As Long

        Dim results As New DataTable 'tabla temporal que recibe los datos
        results = ObtenerDatos(vfSq)
        If results.Rows.Count > 0 Then
            vfNuevaLinea = NoNulosN(results.Rows(0).Item(0).ToString) + 1
        Else
            vfNuevaLinea = 1
        End If
    End Function
    ''' <summary>
    ''' Builds a DateTime(year, month, day) formula text; year and month come from parsing the date,
    ''' but the day is copied from the first two characters, so the input must be written day first,
    ''' as in 05/03/2024.
    ''' </summary>
    Public Function FecCrt(ByVal Mifec As String) As String

        FecCrt = " DateTime (" & Year(CDate(Mifec)) & "," & Month(CDate(Mifec)) & "," & Mid(Mifec, 1, 2) & ") "

    End Function

    ''' <summary>
    ''' Only checks that a dot and an at sign are both present, in any order and position.
    ''' </summary>
    Public Function CompruebaEmail(ByRef vMAil As String) As Boolean
        '
        If InStr(vMAil, ".") = 0 Then
            Return False
        ElseIf InStr(vMAil, "@") = 0 Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Text box variant: an empty box is accepted and left white, otherwise the box turns coral
    ''' when either character is missing.
    ''' </summary>
    Public Function CompruebaEmail(ByRef vMAil As System.Windows.Forms.TextBox) As Boolean
        '
        If vMAil.TextLength = 0 Then
            vMAil.BackColor = Color.White
            Return True
        ElseIf (Not vMAil.Text.Contains(".")) Or (Not vMAil.Text.Contains("@")) Then
            vMAil.BackColor = Color.Coral
            Return False
        End If
        vMAil.BackColor = Color.White
        Return True
    End Function


    ''' <summary>
    ''' Turns Nothing, DBNull, empty or non-numeric values into 0 and anything else into a Double
    ''' parsed under the current culture, so 12,5 is twelve and a half under a comma-decimal
    ''' culture.
    ''' </summary>
    Public Function NoNulosN(ByVal mm) As Double
        ' para evitar errores de los valores nulos
        If IsNothing(mm) Then
            NoNulosN = 0
        Else
            If IsNumeric(mm.ToString) Then
                If IsDBNull(mm) Then
                    NoNulosN = 0
                ElseIf Len(mm) = 0 Then
                    NoNulosN = 0
                Else
                    NoNulosN = mm.ToString
                End If
            Else
                NoNulosN = 0
            End If
        End If
    End Function

    ''' <summary>
    ''' Formats a date literal for the current database kind: kind 0 gives #MM/dd/yyyy#, kinds 1 and
    ''' 2 give 'dd/MM/yyyy', any other kind 'MM/dd/yyyy'. Text that is not a date becomes the SQL
    ''' keyword null, so callers must not add their own quotes.
    ''' </summary>
    Public Function FecSql(ByVal Mifec As String) As String

        Select Case vvvEntorno
            Case "0"
                If IsDate(Mifec) Then
                    Dim dia As Date = Mifec
                    FecSql = "#" & Format(dia, "MM/dd/yyyy") & "#"
                Else
                    FecSql = "null"
                End If
            Case "1", "2"
                If IsDate(Mifec) Then
                    Dim dia As Date = Mifec
                    FecSql = "'" & Format(dia, "dd/MM/yyyy") & "'"
                Else
                    FecSql = "null"
                End If
            Case Else
                If IsDate(Mifec) Then
                    Dim dia As Date = Mifec
                    FecSql = "'" & Format(dia, "MM/dd/yyyy") & "'"
                Else
                    FecSql = "null"
                End If
        End Select

    End Function
    ''' <summary>
    ''' Same per-kind choice as FecSql with time to the second; 5 March 2024 14:07 under kind 1
    ''' yields '05/03/2024 14:07:00'.
    ''' </summary>
    Public Function FecHoraSql(ByVal Mifec) As String
        Dim ffi As Date

        Select Case vvvEntorno
            Case "0"
                If IsDate(Mifec) Then
                    ffi = Mifec
                    FecHoraSql = "#" & Format(ffi, "MM/dd/yyyy HH:mm:ss") & "#"
                Else
                    FecHoraSql = "null"
                End If
            Case "1", "2"
                If IsDate(Mifec) Then
                    ffi = Mifec
                    FecHoraSql = "'" & Format(ffi, "dd/MM/yyyy HH:mm:ss") & "'"
                Else
                    FecHoraSql = "null"
                End If
            Case Else
                If IsDate(Mifec) Then
                    ffi = Mifec
                    FecHoraSql = "'" & Format(ffi, "MM/dd/yyyy HH:mm:ss") & "'"
                Else
                    FecHoraSql = "null"
                End If
        End Select

    End Function
    ''' <summary>
    ''' Date overload; a Date value is never Nothing or DBNull, so it always formats, and an unset
    ''' Date comes out as 01/01/0001.
    ''' </summary>
    Public Function FecHoraSql(ByVal Mifec As Date) As String

        If IsNothing(Mifec) Then Return "null"
        If IsDBNull(Mifec) Then Return "null"

        Select Case vvvEntorno
            Case "0"
                Return "#" & Format(Mifec, "MM/dd/yyyy HH:mm:ss") & "#"
            Case "1", "2"
                Return "'" & Format(Mifec, "dd/MM/yyyy HH:mm:ss") & "'"
            Case Else
                Return "'" & Format(Mifec, "MM/dd/yyyy HH:mm:ss") & "'"
        End Select
    End Function
    ''' <summary>
    ''' Always writes 'yyyy-MM-dd HH:mm:ss' whatever the database kind; a Nullable without a value
    ''' gives null.
    ''' </summary>
    Public Function FecHoraSqlymshms(ByVal Mifec As Nullable(Of DateTime)) As String

        If IsNothing(Mifec) Then Return "null"
        If IsDBNull(Mifec) Then Return "null"


        Return "'" & Format(Mifec, "yyyy-MM-dd HH:mm:ss") & "'"

    End Function
    ''' <summary>
    ''' Like FecHoraSql, except that kinds 1 and 2 use dashes: 'dd-MM-yyyy HH:mm:ss'.
    ''' </summary>
    Public Function FecHoraSqldmyhms(ByVal Mifec As Nullable(Of DateTime)) As String

        If IsNothing(Mifec) Then Return "null"
        If IsDBNull(Mifec) Then Return "null"

        Select Case vvvEntorno
            Case "0"
                Return "#" & Format(Mifec, "MM/dd/yyyy HH:mm:ss") & "#"
            Case "1", "2"
                Return "'" & Format(Mifec, "dd-MM-yyyy HH:mm:ss") & "'"
            Case Else
                Return "'" & Format(Mifec, "MM/dd/yyyy HH:mm:ss") & "'"
        End Select
    End Function
    ' Para consultas seleccionadas como Desde
    Public Function FecSqlDesde(ByVal Mifec As String) As String

        ' Start-of-day bound: the FecSql date with 00:00:00 added inside the literal.
        Select Case vvvEntorno
            Case "0"
                If IsDate(Mifec) Then
                    Dim dia As Date = Mifec
                    FecSqlDesde = "#" & Format(dia, "MM/dd/yyyy") & " 00:00:00#"
                Else
                    FecSqlDesde = "null"
                End If
            Case "1", "2"
                If IsDate(Mifec) Then
                    Dim dia As Date = Mifec
                    FecSqlDesde = "'" & Format(dia, "dd/MM/yyyy") & " 00:00:00'"
                Else
                    FecSqlDesde = "null"
                End If
            Case Else
                If IsDate(Mifec) Then
                    Dim dia As Date = Mifec
                    FecSqlDesde = "'" & Format(dia, "MM/dd/yyyy") & " 00:00:00'"
                Else
                    FecSqlDesde = "null"
                End If
        End Select

    End Function

    ''' <summary>
    ''' Writes 'yyyy.MM.dd', the shape SQL Server's CONVERT style 102 produces, regardless of
    ''' database kind; non-dates give null.
    ''' </summary>
    Public Function FecSql102(ByVal Mifec As String) As String

        If IsDate(Mifec) Then
            Dim dia As Date = Mifec
            FecSql102 = "'" & Format(dia, "yyyy.MM.dd") & "'"
        Else
            FecSql102 = "null"
        End If

    End Function

    ''' <summary>
    ''' Brings to the front the first open form named like the main company menu; errors are
    ''' ignored, for example when the open-forms list changes while being walked.
    ''' </summary>
    Public Sub MostrarMenuPrincipal()
        Try

            For Each frm As System.Windows.Forms.Form In My.Application.OpenForms

                If frm.Name = frmMenuEmpresa.Name Then
                    frm.BringToFront()
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
    ' Para consultas seleccionadas como Desde
    Public Function FecSqlDesdeExport(ByVal Mifec As String) As String

        ' Always the Access form #MM/dd/yyyy 00:00:00#, regardless of vvvEntorno.
        If IsDate(Mifec) Then
            Dim dia As Date = Mifec
            FecSqlDesdeExport = "#" & Format(dia, "MM/dd/yyyy") & " 00:00:00#"
        Else
            FecSqlDesdeExport = "null"
        End If

    End Function


    ' Para consultas seleccionadas como HASTA
    Public Function FecSqlHasta(ByVal Mifec As String) As String

        ' End-of-day bound with 23:59:00 added, in the per-kind form of FecSql; moments within the
        ' day's last minute lie after it.
        Select Case vvvEntorno
            Case "0"
                If IsDate(Mifec) Then
                    Dim dia As Date = Mifec
                    FecSqlHasta = "#" & Format(dia, "MM/dd/yyyy") & " 23:59:00#"
                Else
                    FecSqlHasta = "null"
                End If
            Case "1", "2"
                If IsDate(Mifec) Then
                    Dim dia As Date = Mifec
                    FecSqlHasta = "'" & Format(dia, "dd/MM/yyyy") & " 23:59:00'"
                Else
                    FecSqlHasta = "null"
                End If
            Case Else
                If IsDate(Mifec) Then
                    Dim dia As Date = Mifec
                    FecSqlHasta = "'" & Format(dia, "MM/dd/yyyy") & " 23:59:00'"
                Else
                    FecSqlHasta = "null"
                End If
        End Select

    End Function
    ' Para consultas seleccionadas como HASTA
    Public Function FecSqlHastaExport(ByVal Mifec As String) As String

        ' Access-form end-of-day bound, independent of vvvEntorno.
        If IsDate(Mifec) Then
            Dim dia As Date = Mifec
            FecSqlHastaExport = "#" & Format(dia, "MM/dd/yyyy") & " 23:59:00#"
        Else
            FecSqlHastaExport = "null"
        End If

    End Function

    ''' <summary>
    ''' Resolves and creates the storage folder of a document type from TiposGD. Subcarpeta C adds a
    ''' folder for company vCia, T adds one for the holder number when vTomador is above 0, anything
    ''' else uses the type folder alone; an unknown type returns empty text. Ruta is appended
    ''' straight to MiRutaGD and the subfolder to Ruta, so Ruta must end with a backslash: Polizas\
    ''' with T and holder 123 gives MiRutaGD &amp; Polizas\123\.
    ''' </summary>
    Public Function ObtieneRutaGD(ByVal vTipo As String, ByVal vTomador As String, ByVal vCia As String) As String

        Dim vsq As String = "select Ruta,Subcarpeta from TiposGD where codigo=" & preTexto(vTipo) & " "
        Dim vRuta As String
        Dim results As New DataTable 'tabla temporal que recibe los datos

        results = ObtenerDatos(vsq)
        If results.Rows.Count > 0 Then
            '
            ' comprobar si hay que crear subcarpeta del Tomador en Directorio
            '
            Dim vSb As String = NoNulos(results.Rows(0).Item("Subcarpeta"))
            Select Case vSb
                Case "C" 'Compañía
                    vRuta = MiRutaGD & NoNulos(results.Rows(0).Item("Ruta"))
                    If Not compruebaDirectorio(vRuta) Then
                        MkDir(vRuta)
                    End If
                    If vCia <> "" Then
                        vRuta += vCia + "\"
                    End If
                    If Not compruebaDirectorio(vRuta) Then
                        MkDir(vRuta)
                    End If
                Case "T" 'Tomador
                    vRuta = MiRutaGD & NoNulos(results.Rows(0).Item("Ruta"))

                    If Not compruebaDirectorio(vRuta) Then
                        MkDir(vRuta)
                    End If
                    ' fsqEntero normalises the holder number, so 0123 becomes folder 123.
                    If Val(vTomador) > 0 Then vRuta += fsqEntero(vTomador) + "\"
                    If Not compruebaDirectorio(vRuta) Then
                        MkDir(vRuta)
                    End If
                Case Else
                    vRuta = MiRutaGD & NoNulos(results.Rows(0).Item("Ruta"))

                    If Not compruebaDirectorio(vRuta) Then
                        MkDir(vRuta)
                    End If
                    '
            End Select
        Else
            vRuta = ""
        End If
        results.Dispose()
        Return vRuta
    End Function

    ''' <summary>
    ''' Runs one statement through SqlClient and returns the affected row count, or 0 on any error.
    ''' First it rewrites the parts outside quoted literals: true becomes 1, false 0 and &amp;
    ''' becomes +, so values(true,'a&amp;b') becomes values(1,'a&amp;b'). After splitting on the
    ''' apostrophe every even-indexed piece lies outside a literal, and a doubled apostrophe inside
    ''' one only adds an empty piece, so the alternation holds. The replacements are case-sensitive.
    ''' </summary>
    Public Function InsertaBD(ByVal vSql As String) As Long
        'comprueba la búsqueda
        Try
            Dim vPartes() As String = vSql.Split("'"c)
            For iP As Integer = 0 To vPartes.Length - 1 Step 2
                vPartes(iP) = Replace(vPartes(iP), "true", "1")
                vPartes(iP) = Replace(vPartes(iP), "false", "0")
                vPartes(iP) = Replace(vPartes(iP), "&", "+")
            Next
            vSql = String.Join("'", vPartes)

            Using conn As New SqlClient.SqlConnection(strConexion)
                Dim comm As SqlClient.SqlCommand = conn.CreateCommand()
                comm.CommandText = vSql
                conn.Open()
                InsertaBD = comm.ExecuteNonQuery()
            End Using

        Catch ex As Exception
            InsertaBD = 0

        End Try
    End Function


    Public Sub GrabarLog(ByRef vProceso As String, ByRef vPunto As String, ByRef vIncidencia As String)
        Dim vLogFile As String
        '
        If MiRutaAplicacion <> "" Then
            vLogFile = MiRutaAplicacion & "Auditoria\"
        Else
            vLogFile = "c:\norvinor\Auditoria\"
            If Environment.SystemDirectory = "" Then vLogFile = GetCarpetaConfiguracion() & "Auditoria/"
        End If
        If Not compruebaDirectorio(vLogFile) Then
            MkDir(vLogFile)
        End If
        '
        Dim vUsu As String = vvvUsu
        If vvvUsu = "*" Then vUsu = "(TODOS)"
        vLogFile &= String.Format("TMK_{0}.log", vUsu)
        Dim vstream As New System.IO.StreamWriter(vLogFile, True, System.Text.Encoding.Default)
        vstream.Write("[" & FormatDateTime(Now, DateFormat.GeneralDate) & "] " & vUsu & " " & UCase(vProceso) & " (" & vPunto & ") :" & vIncidencia & vbCrLf)
        vstream.Close()
        vstream.Dispose()
    End Sub

    ''' <summary>
    ''' Folder for dialler logs: under the application folder when known, a fixed path otherwise.
    ''' </summary>
    Private Function RutaLogPredictiva() As String
        If MiRutaAplicacion <> "" Then
            RutaLogPredictiva = MiRutaAplicacion & "Predictiva\"
        Else
            RutaLogPredictiva = "c:\norvinor\Predictiva\"
        End If
    End Function
    Private Function RutaLogQualify() As String
        If MiRutaAplicacion <> "" Then
            RutaLogQualify = MiRutaAplicacion & "Qualify\"
        Else
            RutaLogQualify = "c:\norvinor\Qualify\"
        End If
    End Function

    ''' <summary>
    ''' Appends time|type|message to a per-day file in folder yyyyMMdd, TMK_A for agent entries and
    ''' TMK_S for the rest. If writing fails the message goes to GrabarLog instead, so the entry is
    ''' not dropped silently.
    ''' </summary>
    Public Sub GrabarLogPredictiva(tipoInfo As String, msg As String, Optional isAgent As Boolean = False)
        Try
            Dim rutaLog = ""
            rutaLog = RutaLogPredictiva()
            If Not compruebaDirectorio(rutaLog) Then
                MkDir(rutaLog)
            End If
            rutaLog = rutaLog & Now.ToString("yyyyMMdd") & "\"
            If Not compruebaDirectorio(rutaLog) Then
                MkDir(rutaLog)
            End If
            If isAgent Then
                rutaLog = rutaLog & "TMK_A_Predictiva.log"
            Else
                rutaLog = rutaLog & "TMK_S_Predictiva.log"
            End If
            Dim msgToSave As String = String.Format("{0}|{1}|{2}", Now, tipoInfo, msg)
            Using vstream As New System.IO.StreamWriter(rutaLog, True, System.Text.Encoding.Default)
                vstream.WriteLine(msgToSave)
            End Using
        Catch ex As Exception
            GrabarLog("Predictiva", "Error Catch", msg)
        End Try
    End Sub

    ''' <summary>
    ''' Same layout as GrabarLogPredictiva under the Qualify folder; its fallback entry goes to
    ''' GrabarLog under the process name Predictiva.
    ''' </summary>
    Public Sub GrabarLogQualify(tipoInfo As String, msg As String, Optional isAgent As Boolean = False)
        Try
            Dim rutaLog = ""
            rutaLog = RutaLogQualify()
            If Not compruebaDirectorio(rutaLog) Then
                MkDir(rutaLog)
            End If
            rutaLog = rutaLog & Now.ToString("yyyyMMdd") & "\"
            If Not compruebaDirectorio(rutaLog) Then
                MkDir(rutaLog)
            End If
            If isAgent Then
                rutaLog = rutaLog & "TMK_A_Qualify.log"
            Else
                rutaLog = rutaLog & "TMK_S_Qualify.log"
            End If
            Dim msgToSave As String = String.Format("{0}|{1}|{2}", Now, tipoInfo, msg)
            Using vstream As New System.IO.StreamWriter(rutaLog, True, System.Text.Encoding.Default)
                vstream.WriteLine(msgToSave)
            End Using
        Catch ex As Exception
            GrabarLog("Predictiva", "Error Catch", msg)
        End Try
    End Sub

    ''' <summary>
    ''' Opens one day's dialler log with the program associated with .log files. fecha must be
    ''' written yyyyMMdd to match the folders GrabarLogPredictiva creates; the folders are created
    ''' even when only viewing, and a missing file only shows a warning.
    ''' </summary>
    Public Sub VerTrazasPredictiva(fecha As String, isAgent As Boolean)
        Dim rutaLog = ""
        rutaLog = RutaLogPredictiva()
        If Not compruebaDirectorio(rutaLog) Then
            MkDir(rutaLog)
        End If
        rutaLog = rutaLog & fecha & "\"
        If Not compruebaDirectorio(rutaLog) Then
            MkDir(rutaLog)
        End If
        If isAgent Then
            rutaLog = rutaLog & "TMK_A_Predictiva.log"
        Else
            rutaLog = rutaLog & "TMK_S_Predictiva.log"
        End If
        If Not File.Exists(rutaLog) Then
            MsgBox("No existe el fichero", MsgBoxStyle.Exclamation, rutaLog)
            Return
        End If
        Dim vVisor As Process = New Process()
        vVisor.StartInfo.FileName = rutaLog
        vVisor.StartInfo.UseShellExecute = True
        vVisor.StartInfo.RedirectStandardOutput = False

        vVisor.Start()
        vVisor.Dispose()

    End Sub

    ''' <summary>
    ''' Returns today's audit folder, Auditoria\yyyyMMdd\, creating it when missing; the base
    ''' follows the same fallback as GrabarLog.
    ''' </summary>
    Public Function CompruebaDirectorioLog() As String
        Dim vLogFile As String
        '
        If MiRutaAplicacion <> "" Then
            vLogFile = MiRutaAplicacion & "Auditoria\"
        Else
            vLogFile = "c:\norvinor\Auditoria\"
            If Environment.SystemDirectory = "" Then vLogFile = GetCarpetaConfiguracion() & "Auditoria/"
        End If
        vLogFile &= Format(Now, "yyyyMMdd") & "\"
        If Not compruebaDirectorio(vLogFile) Then
            MkDir(vLogFile)
        End If
        Return vLogFile
    End Function

    ''' <summary>
    ''' Logs an import event to one of four per-day files by type: E error, C caught exception, P
    ''' process step, anything else info. The line also goes into the list box when its Tag is a
    ''' dot. Unless the command line contains /NE, P and E entries are mailed through both
    ''' EnviaMailInterno and EnviaMailAviso, P naming the process in the subject and E the process
    ''' and point.
    ''' </summary>
    Public Sub GrabarLogAUT(ByRef _lb As System.Windows.Forms.ListBox, ByRef _tipo As String, ByRef vProceso As String, ByRef vPunto As String, ByRef vIncidencia As String)
        Dim vLogFile As String
        '
        vLogFile = CompruebaDirectorioLog()
        '
        Dim vCaption As String
        Select Case _tipo
            Case "E"
                vLogFile += "TMK_Impor_Err.log"
                vCaption = "[ERROR] "
            Case "C"
                vLogFile += "TMK_Impor_ErC.log"

                vCaption = "[ERROR CATCH] "
            Case "P"
                vLogFile += "TMK_Impor_PRO.log"

                vCaption = "[PROCESO] "
            Case Else
                vLogFile += "TMK_Impor_Inf.log"

                vCaption = "[INFO] "
        End Select

        Dim tmpTxt As String = ""

        Dim vstream As New System.IO.StreamWriter(vLogFile, True, System.Text.Encoding.Default)
        tmpTxt = Format(Now, "ddMMyyyy HH:mm:ss") & ";" & UCase(vProceso) & ";" & vPunto & ";" & vIncidencia
        vstream.WriteLine(tmpTxt)
        vstream.Close()
        vstream.Dispose()

        ' Tag is compared as text under late binding; a Tag of Nothing compares like empty text
        ' and the list box is left alone.
        If _lb.Tag = "." Then
            tmpTxt = Format(Now, "ddMMyyyy HH:mm:ss") & " " & vCaption & UCase(vProceso) & " " & vPunto & " " & vIncidencia
            _lb.Items.Add(tmpTxt)
            _lb.Refresh()
        End If

        If InStr(Command(), "/NE") = 0 Then
            If _tipo = "P" Or _tipo = "E" Then
                If _tipo = "P" Then
                    Dim vvvCuerpoA = vIncidencia
                    Dim asuntoA = String.Format("CallaRiaServiceImport (INFO): [{0}]", UCase(vProceso))
                    EnviaMailInterno(vvvCuerpoA, asuntoA)
                    EnviaMailAviso(vvvCuerpoA, asuntoA)
                Else

                    Dim vvvCuerpoA = vIncidencia
                    Dim asuntoA = String.Format("CallaRiaServiceImport (ERROR): Proceso [{0}] Punto [{1}]", UCase(vProceso), vPunto)
                    EnviaMailInterno(vvvCuerpoA, asuntoA)
                    EnviaMailAviso(vvvCuerpoA, asuntoA)
                End If

            End If

        End If
    End Sub

    ''' <summary>
    ''' Runs one statement through SqlClient unchanged and returns ExecuteNonQuery's count, which is
    ''' -1 for statements such as CREATE or ALTER; any error gives 0.
    ''' </summary>
    Public Function ActualizaBD(ByVal vSql As String) As Long

        'comprueba la búsqueda
        Try
            Using conn As New SqlClient.SqlConnection(strConexion)
                Dim comm As SqlClient.SqlCommand = conn.CreateCommand()
                comm.CommandText = vSql
                conn.Open()
                Return comm.ExecuteNonQuery()
            End Using

        Catch ex As Exception
            Return 0

        End Try
    End Function

    ''' <summary>
    ''' Returns the series text of an operation code, or empty text when the code is unknown.
    ''' </summary>
    Public Function ObtenerSrOperacion(ByVal vO As String) As String


        Dim vs2 As String = "select Serie from Operaciones where codigo=" & preTexto(vO)
        Dim results = ObtenerDatos(vs2)
        If results.Rows.Count > 0 Then
            ObtenerSrOperacion = results.Rows(0).Item("Serie").ToString
        Else
            ObtenerSrOperacion = ""
        End If

        results.Dispose()


    End Function
    ''' <summary>
    ''' Reserves the next number of an operation code: reads Numero, adds 1, writes it back and
    ''' returns it, so a stored 41 gives 42. An unknown code returns 1 and the update then changes
    ''' no row.
    ''' </summary>
    Public Function ObtenerNrOperacion(ByVal vO As String) As Long

        Dim vs2 As String = "select Numero from Operaciones where codigo=" & preTexto(vO)
        Dim results = ObtenerDatos(vs2)
        If results.Rows.Count > 0 Then
            ObtenerNrOperacion = NoNulosN(results.Rows(0).Item("Numero")) + 1
        Else
            ObtenerNrOperacion = 1
        End If
        results.Dispose()
        vs2 = "update Operaciones set Numero=" & fsqEntero(ObtenerNrOperacion) & " where Codigo=" & preTexto(vO)
        EjecutaBD(vs2, False)
    End Function

    ''' <summary>
    ''' Parses hexadecimal text, 1F giving 31; text that is not hexadecimal throws.
    ''' </summary>
    Public Function ConvertirHexaDecimal(ByVal vH As String) As Integer

        Return Convert.ToInt32(vH, 16)
    End Function

    ''' <summary>
    ''' Lower-case hexadecimal without padding, 255 giving ff.
    ''' </summary>
    Public Function ConvertirDecimalaHex(ByVal vD As Integer) As String

        ' Convertimos a Hexadecimal el código en Decimal
        Dim y As String = Convert.ToString(vD, 16)
        Return y


    End Function

    ''' <summary>
    ''' Non-empty text shows the shared wait form with that text and the wait cursor; an empty
    ''' string hides it and restores the cursor, so every call with text needs a later call with
    ''' empty text.
    ''' </summary>
    Public Sub AvisoEspera(ByVal _Aviso As String)
        If _Aviso.Length > 0 Then
            frmWait.lblTexto.Text = _Aviso
            frmWait.Show()
            frmWait.BringToFront()
            frmWait.Refresh()
            Cursor.Current = Cursors.WaitCursor
        Else
            frmWait.Hide()
            Cursor.Current = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Shows the incoming-call form with the number in brackets; empty text closes the form.
    ''' </summary>
    Public Sub AvisoEntrante(ByVal _Aviso As String)
        If _Aviso.Length > 0 Then
            frmEntrante.lblTelefono.Text = "Llamada nº [" & _Aviso & "]"
            frmEntrante.Show()
            frmEntrante.BringToFront()
            frmEntrante.Refresh()
            Cursor.Current = Cursors.WaitCursor
        Else
            frmEntrante.Close()
            Cursor.Current = Cursors.Default
        End If

    End Sub
    ''' <summary>
    ''' Overload that shows number and name as given; an empty number closes the form.
    ''' </summary>
    Public Sub AvisoEntrante(ByVal telefono As String, nombre As String)

        If telefono.Length > 0 Then
            frmEntrante.lblTelefono.Text = telefono
            frmEntrante.lblNombre.Text = nombre
            frmEntrante.Show()
            frmEntrante.BringToFront()
            frmEntrante.Refresh()
        Else
            frmEntrante.Close()
        End If

    End Sub

    ''' <summary>
    ''' Formats a number for SQL with four decimals and a dot whatever the culture: under a comma
    ''' culture 3,5 prints as 3,5000 and becomes 3.5000. Zero and non-numeric text give 0, and the
    ''' format has no grouping, so no thousand separators appear.
    ''' </summary>
    Public Function numSql4d(ByVal MiNumero As String) As String
        ' FUNCION PARA TRATAR LOS DATOS QUE SE INSERTAR EN LA BD
        Dim vvSNumero As String
        Dim vvNumero As Double
        If IsNumeric(MiNumero) Then
            vvNumero = MiNumero
        Else
            vvNumero = 0
        End If
        If IsNumeric(MiNumero) Then
            If vvNumero = 0 Then
                numSql4d = "0"
                Exit Function
            Else
                If System.Globalization.CultureInfo.CurrentCulture.NumberFormat.CurrencyDecimalSeparator = "." Then
                    numSql4d = Format(vvNumero, "##########0.0000")
                Else
                    vvSNumero = Format(vvNumero, "##########0.0000")
                    numSql4d = Replace(vvSNumero, ",", ".")
                End If
            End If
        Else
            Return "0"
        End If
    End Function

    ''' <summary>
    ''' Opens the maintenance screen through Mantenimiento3C with a starting code and returns what
    ''' the screen hands back.
    ''' </summary>
    Public Function LlamaManModal(ByVal vForm As System.Windows.Forms.Form, ByVal vFichero As String, codigo As String) As String
        Dim vClsM As NorviNor.CRM.Mantenimientos.clsMantenimientos = New NorviNor.CRM.Mantenimientos.clsMantenimientos
        Dim vMto As String = ""
        vMto = vClsM.Mantenimiento3C(vFichero, vvvAplicacion, codigo)
        Return vMto
    End Function

    ''' <summary>
    ''' Key filter: digits and the dot pass through unchanged, backspace 8 and Enter 13 are allowed,
    ''' and every other key returns 0.
    ''' </summary>
    Public Function SoloDecimales(ByVal Keyascii As Short) As Short

        If InStr("1234567890.", CStr(Chr(Keyascii))) = 0 Then

            SoloDecimales = 0

        Else
            SoloDecimales = Keyascii
        End If

        Select Case Keyascii
            Case 8 ' permite borrar caracteres con retroceso
                SoloDecimales = Keyascii


            Case 13 ' permite el retorno de carro
                SoloDecimales = Keyascii
        End Select

    End Function

    ''' <summary>
    ''' Fills a table from a SqlClient query and returns Nothing on any error, so callers check for
    ''' Nothing before reading Rows.
    ''' </summary>
    Public Function ObtenerDatosBD(ByVal vSql As String) As DataTable
        Try
            Using conn As New SqlClient.SqlConnection(strConexion)
                Dim sqlDa As New SqlClient.SqlDataAdapter(vSql, conn)
                Dim dta As New DataTable()
                sqlDa.Fill(dta)
                Return dta
            End Using
        Catch ex As Exception
            Return Nothing

        End Try
    End Function


    ''' <summary>
    ''' Checks a 20-digit account code: the two control digits at positions 9 and 10 are cut out and
    ''' compared with the pair GetDCCuentaBancaria recomputes from the remaining 18 digits.
    ''' </summary>
    Public Function ValidateCuentaBancaria(ByVal numeroCuenta As String) As Boolean
        ' Comprobar si es un número de cuenta bancaria válido LONGITUD 20
        ' **************************************************
        If numeroCuenta.Length <> 2 + 2 + 10 + 4 + 2 Then Return False

        ' Comprobar si los dígitos de control son correctos

        Dim dcOriginal = numeroCuenta.Substring(8, 2)
        numeroCuenta = numeroCuenta.Remove(8, 2)
        Dim dcCalculado = GetDCCuentaBancaria(numeroCuenta)
        If dcOriginal = dcCalculado Then Return True Else Return False
    End Function

    ''' <summary>
    ''' Returns the two control digits for the 18 digits of bank, branch and account number, or
    ''' Nothing when the length or any character is wrong. The 8-digit bank-branch part uses only
    ''' the first 8 weights, the rightmost digit taking 6, which is the same as padding it on the
    ''' left with two zeros.
    ''' </summary>
    Public Function GetDCCuentaBancaria(ByVal numeroCuenta As String) As String

        ' Se cargan los pesos asignados a cada una de las posiciones
        ' dentro del código de la cuenta c.c.c. Esto se hace multipli-
        ' cando cada dígito del número de la cuenta por un peso
        ' específico -según su posición- (los pesos serán 6, 3, 7, 9, 10,
        ' 5, 8, 4, 2 y 1) y sumando los resultados obtenidos.

        ' ******************************************************
        ' Comprobar la longitud (Entidad + Sucursal + Num.Cuenta)
        If numeroCuenta.Length <> 4 + 4 + 10 Then Return Nothing

        ' ******************************************************
        ' Comprobar si son todos dígitos

        For Each c In numeroCuenta
            If Char.IsNumber(c) Then Continue For Else Return Nothing
        Next

        Dim cocienteEntidadSucursal As Integer
        Dim restoEntidadSucursal As Integer
        Dim sumatorioEntidadSucursal As Integer
        Dim digitoEntidadSucursal As String

        Dim cocienteNumeroCuenta As Integer
        Dim restoNumeroCuenta As Integer
        Dim sumatorioNumeroCuenta As Integer
        Dim digitoNumeroCuenta As String

        Dim configPesos() As Integer = {6, 3, 7, 9, 10, 5, 8, 4, 2, 1}

        Dim codigoEntidadSucursal = numeroCuenta.Substring(0, 8)
        Dim codigoNumeroCuenta = numeroCuenta.Substring(8, 10)

        For i = 7 To 0 Step -1
            sumatorioEntidadSucursal += Convert.ToInt32(codigoEntidadSucursal.Substring(i, 1)) * configPesos(7 - i)
        Next
        ' The digit is 11 minus the remainder, with 11 mapped to 0 and 10 to 1: a sum of 100
        ' leaves 1, giving 10 and hence 1.
        cocienteEntidadSucursal = sumatorioEntidadSucursal \ 11
        restoEntidadSucursal = sumatorioEntidadSucursal - (11 * cocienteEntidadSucursal)
        digitoEntidadSucursal = 11 - restoEntidadSucursal
        Select Case digitoEntidadSucursal.ToString
            Case "11" : digitoEntidadSucursal = "0"
            Case "10" : digitoEntidadSucursal = "1"
        End Select

        For i = 9 To 0 Step -1
            sumatorioNumeroCuenta += Convert.ToInt32(codigoNumeroCuenta.Substring(i, 1)) * configPesos(9 - i)
        Next
        cocienteNumeroCuenta = sumatorioNumeroCuenta \ 11
        restoNumeroCuenta = sumatorioNumeroCuenta - (11 * cocienteNumeroCuenta)
        digitoNumeroCuenta = 11 - restoNumeroCuenta
        Select Case digitoNumeroCuenta.ToString
            Case "11" : digitoNumeroCuenta = "0"
            Case "10" : digitoNumeroCuenta = "1"
        End Select

        Return (digitoEntidadSucursal & digitoNumeroCuenta)
    End Function



    ''' <summary>
    ''' Checks a company code's control character and, whenever one can be computed, rewrites the
    ''' ByRef argument to its first eight trimmed upper-case characters plus the computed control,
    ''' even when the check fails. Fewer than nine characters return False with the argument
    ''' untouched.
    ''' </summary>
    Public Function ValidateCif(ByRef nif As String) As Boolean
        Dim valor = nif.Trim.ToUpper

        If valor.Length < 9 Then Return False
        Dim vLetra = valor(8)
        valor = valor.Substring(0, 8)
        Dim letra = GetDcCif(nif)
        If letra <> Nothing Then
            nif = valor & letra
        End If
        Return (letra = vLetra)
    End Function
    Public Function GetDcCif(ByVal nif As String) As Char
        Dim sum As Integer
        Dim suma As Integer

        Dim r As Regex = New Regex("([^A-W0-9]|[OT]|[^\w])", RegexOptions.IgnoreCase)
        nif = r.Replace(nif, String.Empty).ToUpper

        r = New Regex("(^[A-HJ-W]\d{7,8}$)|(^[A-HJ-W]\d{7}[A-Z]$)")
        If r.IsMatch(nif) Then
            Try
                Dim control_Letter As Char = Nothing

                If nif.Length = 9 Then
                    control_Letter = nif(8)
                End If
                Dim numeros As String = nif.Substring(1, 7)

                For d = 0 To numeros.Length - 1 Step 2
                    If d < 6 Then
                        suma += CInt(CStr(numeros(d + 1)))
                    End If

                    Dim num2 As Integer = 2 * CInt(CStr(numeros(d)))
                    sum += (num2 Mod 10 + num2 \ 10)
                Next
                Dim result2 = sum + suma
                result2 = (10 - (result2 Mod 10)) Mod 10
                Dim array_Letters() As Char = {"J"c, "A"c, "B"c, "C"c, "D"c, "E"c, "F"c, "G"c, "H"c, "I"c}
                Dim result As Char = array_Letters(result2)

                ' K, L, M, N, P, Q, R, S and W codes take the letter from the table (0 is J, 4 is
                ' D); C accepts the supplied control if it is either the digit or the letter; all
                ' others take the digit.
                Select Case nif(0)
                    Case "K"c, "L"c, "M"c, "N"c, "P"c, "Q"c, "R"c, "S"c, "W"c
                        Return array_Letters(result2)
                    Case "C"c
                        If control_Letter = CChar(CStr(result2)) OrElse control_Letter = result Then
                            Return control_Letter
                        Else
                            Return result
                        End If
                    Case Else
                        Return CChar(CStr(result2))
                End Select
            Catch
                Return Nothing
            End Try
        End If

        Return Nothing
    End Function


    ''' <summary>
    ''' Computes the control letter of a personal ID or of a code starting K, L, M, X, Y or Z: the
    ''' first run of digits is padded to 7, X, Y and Z add a leading 0, 1 or 2, and the number mod
    ''' 23 indexes the letter table. 12345678 leaves 14, giving Z. Text not matching the patterns
    ''' returns Nothing.
    ''' </summary>
    Public Function GetDcNif(ByVal nif As String) As Char
        nif = nif.Trim.ToUpper

        Try
            Dim r As Regex = New Regex("(^\d{1,8}$)|(^\d{1,8}[A-Z]$)|(^[K-MX-Z]\d{1,7}$)|(^[K-MX-Z]\d{1,7}[A-Z]$)", RegexOptions.IgnoreCase)

            If Not r.IsMatch(nif) Then Return Nothing

            r = New Regex("(\d{1,8})")
            Dim dni As String = r.Match(nif).Value.PadLeft(7, "0"c)

            Select Case nif(0)
                Case "X"c
                    dni = "0" & dni
                Case "Y"c
                    dni = "1" & dni
                Case "Z"c
                    dni = "2" & dni
            End Select

            Dim intDni As Integer = CInt(dni)
            Dim intResiduo As Integer = intDni Mod 23 ' 0 - 22 

            Dim siguiente As Char = CChar("TRWAGMYFPDXBNJZSQVHLCKE".Substring(intResiduo, 1))

            Return siguiente
        Catch
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Reads Checked late-bound, so any control with that property works; returns SI or NO.
    ''' </summary>
    Public Function funSino(ByVal chk As Object) As String
        If chk.Checked = True Then
            Return "SI"
        Else
            Return "NO"
        End If
    End Function
    ''' <summary>
    ''' Short date in the current culture, or empty text for DBNull and non-dates.
    ''' </summary>
    Public Function fmtFecha(ByVal mf As Object) As String
        If IsDBNull(mf) Then
            fmtFecha = ""
        Else
            If Not IsDate(mf) Then
                fmtFecha = ""
            Else
                fmtFecha = FormatDateTime(CDate(mf), DateFormat.ShortDate)
            End If
        End If

    End Function

    ''' <summary>
    ''' Fixed day-month-year text; in a custom format the slash prints as the culture's date
    ''' separator.
    ''' </summary>
    Public Function fmtFechaddmmyyyy(ByVal mf As Object) As String

        If IsDBNull(mf) Then
            fmtFechaddmmyyyy = ""
        Else
            If Not IsDate(mf) Then
                fmtFechaddmmyyyy = ""
            Else

                Dim variable As Date = CDate(mf)
                fmtFechaddmmyyyy = variable.ToString("dd/MM/yyyy")
            End If
        End If
    End Function

    Public Function fmtFechaHora(ByVal mf As Object) As String
        If IsDBNull(mf) Or Not IsDate(mf) Then
            fmtFechaHora = ""
        Else
            Dim variable As Date = CDate(mf)
            fmtFechaHora = variable.ToString("dd/MM/yyyy HH:mm:ss")
        End If
    End Function
    Public Function fmtFechaHoraMinuto(ByVal mf As Object) As String
        If IsDBNull(mf) Or Not IsDate(mf) Then
            fmtFechaHoraMinuto = ""
        Else
            Dim variable As Date = CDate(mf)
            fmtFechaHoraMinuto = variable.ToString("dd/MM/yyyy HH:mm")
        End If
    End Function

    ''' <summary>
    ''' Quoted dd/MM/yyyy HH:mm:ss literal. Nothing converts to 01/01/0001 and is returned as null,
    ''' as is anything that cannot convert.
    ''' </summary>
    Public Function fmtFechaHoraSql(ByVal fecha As Object) As String
        Try


            Dim valor As Date = CDate(fecha)
            fmtFechaHoraSql = valor.ToString("dd/MM/yyyy HH:mm:ss")


            If fmtFechaHoraSql = "01/01/0001 00:00:00" Then
                fmtFechaHoraSql = "null"
            Else
                fmtFechaHoraSql = "'" & fmtFechaHoraSql & "'"

            End If
        Catch ex As Exception
            fmtFechaHoraSql = "null"
        End Try
    End Function


    ''' <summary>
    ''' Same text as fmtFechaHoraSql but without quotes, with null for DBNull or non-dates.
    ''' </summary>
    Public Function fmtFechaHoraSqlSinComilla(ByVal mf As Object) As String
        ' FUNCION PARA TRATAR LOS DATOS QUE SE INSERTAR EN LA BD

        If IsDBNull(mf) Or Not IsDate(mf) Then
            fmtFechaHoraSqlSinComilla = "null"
        Else
            Dim variable As Date = CDate(mf)
            fmtFechaHoraSqlSinComilla = variable.ToString("dd/MM/yyyy HH:mm:ss")
        End If
    End Function
    ''' <summary>
    ''' Text of any value, trimmed; Nothing and DBNull give empty text.
    ''' </summary>
    Public Function NoNulos(ByVal mm) As String
        ' para evitar errores de los valores nulos
        If IsNothing(mm) Then
            NoNulos = ""
        Else
            If IsDBNull(mm) Then
                NoNulos = ""
            Else
                NoNulos = mm.ToString.Trim
            End If
        End If
    End Function
    ''' <summary>
    ''' Converts through the value's text; Nothing or unparsable text return the default Date,
    ''' 01/01/0001, which callers can test with = Nothing.
    ''' </summary>
    Public Function NoNulosDateReturnNothing(ByVal mm) As Date
        ' para evitar errores de los valores nulos

        Try
            NoNulosDateReturnNothing = CDate(mm.ToString)
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' DBNull gives False; anything else goes through CBool, where 0 is False and other numbers
    ''' True, and text that is neither a boolean nor a number throws.
    ''' </summary>
    Public Function NoNulosBool(ByVal mm) As Boolean
        ' para evitar errores de los valores nulos
        If IsDBNull(mm) Then
            NoNulosBool = False
        Else
            Return CBool(mm)
        End If
    End Function
    ''' <summary>
    ''' Same as NoNulosBool, but DBNull gives True.
    ''' </summary>
    Public Function NoNulosBoolDefalutTrue(ByVal mm) As Boolean
        ' para evitar errores de los valores nulos
        If IsDBNull(mm) Then
            NoNulosBoolDefalutTrue = True
        Else
            Return CBool(mm)
        End If
    End Function
    ''' <summary>
    ''' Formats the span between two dates as days, hours, minutes and seconds, dropping zero day,
    ''' hour and minute parts. Str puts a space before non-negative numbers, which the ' 0d' style
    ''' replacements rely on: 3725 seconds builds ' 0d  1h  2m  5s' and returns '1h  2m  5s'. Days
    ''' wrap at 365 and zero seconds are kept.
    ''' </summary>
    Public Function saberTiempoTrasncurrido(ByVal dInicio As Date, ByVal dFin As Date) As String
        'Declaraciones
        Dim nDias As String = Str((DateDiff("s", dInicio, dFin, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) \ 86400) Mod 365)
        Dim nHoras As String = Str((DateDiff("s", dInicio, dFin, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) \ 3600) Mod 24)
        Dim nMinutos As String = Str((DateDiff("s", dInicio, dFin, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) \ 60) Mod 60)
        Dim nSegundos As String = Str(DateDiff("s", dInicio, dFin, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) Mod 60)

        'Salida
        Dim strSalida As String = nDias & "d " & nHoras & "h " & nMinutos & "m " & nSegundos & "s"
        strSalida = strSalida.Replace(" 0d", "")
        strSalida = strSalida.Replace(" 0h", "")
        strSalida = strSalida.Replace(" 0m", "")
        strSalida = strSalida.TrimStart()

        'Retorno
        Return strSalida

    End Function
    ''' <summary>
    ''' First day of a month as text in the current culture; year 0 means this year and a month
    ''' outside 1-12 means this month.
    ''' </summary>
    Public Function PrimerDiaMes(ByVal vAno As Integer, vMes As Integer) As String
        If vAno = 0 Then vAno = Year(Now())
        If vMes < 1 Or vMes > 12 Then vMes = Month(Now())
        PrimerDiaMes = DateSerial(vAno, vMes, 1)
    End Function

    ''' <summary>
    ''' Day 0 of the next month is the last day of this one, so (2024, 2) gives 29/02/2024 and month
    ''' 12 rolls into day 0 of month 13, 31 December. Only a month below 1 is replaced by the
    ''' current month.
    ''' </summary>
    Public Function UltimoDiaMes(ByVal vAno As Integer, vMes As Integer) As String
        If vAno = 0 Then vAno = Year(Now())
        If vMes < 1 Then vMes = Month(Now())

        UltimoDiaMes = DateSerial(vAno, vMes + 1, 0)
        ' ultimo dia del Mes anterior
    End Function

    ''' <summary>
    ''' MD5 of the text encoded with the default code page, as 32 lower-case hex characters; the
    ''' same text can hash differently under another code page.
    ''' </summary>
    Public Function GenerarHash(ByVal input As String) As String
        Dim md5Proveedor As New MD5CryptoServiceProvider()
        Dim bs As Byte() = md5Proveedor.ComputeHash(Encoding.Default.GetBytes(input))
        Dim s As New StringBuilder()
        Dim b As Byte
        For Each b In bs
            s.Append(b.ToString("x2"))
        Next b
        Return s.ToString()
    End Function

    ''Verificar la correspondencia de lo obtenido como MD5 y el Archivo MD5 sea igual
    Function verifIcarMd5Hash(ByVal input As String, ByVal hash As String) As Boolean
        ' The comparison ignores letter case, so an upper-case stored hash still matches.
        Dim hashOfInput As String = GenerarHash(input)
        Dim comparer As StringComparer = StringComparer.OrdinalIgnoreCase
        If 0 = comparer.Compare(hashOfInput, hash) Then
            Return True
        Else
            Return False
        End If
    End Function


    ''' <summary>
    ''' Casts the late-bound argument to a Form, throwing if it is not one, and shows it non-modally
    ''' as a top-level window.
    ''' </summary>
    Public Sub MostrarFormulario(ByVal vForm)
        Dim c As Form = CType(vForm, Form)
        c.TopLevel = True
        c.Show()
    End Sub

    ''' <summary>
    ''' Always False, so this check never reports the demo record limit as reached.
    ''' </summary>
    Public Function RegistrosDEMOSuperados() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Tells whether the scanned ID file exists: folder, trimmed ID, -R when both sides are stored,
    ''' then the extension, so 12345678Z with .jpg and both sides checks 12345678Z-R.jpg. MiRutaDNI
    ''' must end with a separator and miExtDNI must include its dot.
    ''' </summary>
    Public Function CompruebaEnlaceDNIs(ByVal xDNI As String) As Boolean
        CompruebaEnlaceDNIs = False
        Dim vArchivo As String = MiRutaDNI & Trim(xDNI)
        If miDNIAmbasCaras = True Then
            vArchivo = MiRutaDNI & Trim(xDNI) & "-R" & miExtDNI
        Else
            vArchivo = MiRutaDNI & Trim(xDNI) & miExtDNI
        End If
        CompruebaEnlaceDNIs = compruebaFichero(vArchivo)
    End Function

    ''' <summary>
    ''' True when the document links hold a LOPD-OK version for this contact and type; an ID of 0 or
    ''' less returns False without querying. Str puts a space before the ID, which SQL ignores.
    ''' </summary>
    Public Function CompruebaEnlaceLOPD(ByRef MiIDClte As Long, ByRef vTipo As String) As Boolean
        CompruebaEnlaceLOPD = False
        If MiIDClte > 0 Then

            Dim sQ As String = "select * from GDEnlaces where "
            sQ = sQ & " ContactoID=" & Str(MiIDClte)
            sQ = sQ & " and ContactoTipo=" & preTexto(vTipo)
            sQ = sQ & " and Version='LOPD-OK' "

            Dim results As New DataTable
            results = ObtenerDatos(sQ)
            If Not results.Rows.Count < 1 Then
                CompruebaEnlaceLOPD = True
            End If
            results.Dispose()
        End If

    End Function
    '
    Public Function NumeroD(ByVal MiNumero) As String
        ' Two decimals with the culture's grouping, 1234.5 giving 1,234.50 under en-US; DBNull and
        ' non-numeric give 0.
        If IsDBNull(MiNumero) Then
            NumeroD = "0"
        Else
            If IsNumeric(MiNumero) Then
                NumeroD = FormatNumber(MiNumero, 2)
            Else
                NumeroD = "0"
            End If
        End If

    End Function
    ''' <summary>
    ''' Rounds to whole units with grouping; NoNulosN runs first, so non-numeric input prints as 0.
    ''' </summary>
    Public Function Fmt0D(ByVal MiNumero) As String
        MiNumero = NoNulosN(MiNumero.ToString)
        If IsNumeric(MiNumero) Then
            Fmt0D = FormatNumber(MiNumero, 0)
        Else
            Fmt0D = ""
        End If

    End Function
    ''' <summary>
    ''' Same as Fmt0D with n decimals.
    ''' </summary>
    Public Function FmtnD(ByVal MiNumero As Object, ByVal n As Short) As String
        MiNumero = NoNulosN(MiNumero.ToString)
        If IsNumeric(MiNumero) Then
            FmtnD = FormatNumber(MiNumero, n)
        Else
            FmtnD = ""
        End If

    End Function
    Public Function Fmt2D(ByVal MiNumero) As String
        MiNumero = NoNulosN(MiNumero.ToString)
        If IsNumeric(MiNumero) Then
            Fmt2D = FormatNumber(MiNumero, 2)
        Else
            Fmt2D = ""
        End If

    End Function
    ''' <summary>
    ''' Currency text with vvvDecimales decimals in the current culture; Nothing, DBNull and
    ''' non-numeric give empty text.
    ''' </summary>
    Public Function FmtMoneda(ByVal MiNumero) As String
        If IsNothing(MiNumero) Then Return ""
        If Not IsNumeric(MiNumero) Then Return ""
        If IsDBNull(MiNumero) Then Return ""

        Return FormatCurrency(CDbl(MiNumero), vvvDecimales)

    End Function
    Public Function numFmt(ByVal MiNumero As String) As String
        '
        numFmt = Fmt2D(MiNumero)
    End Function
    ''' <summary>
    ''' CLng rounds halves to even before formatting and the last argument turns grouping off:
    ''' 1234567.6 gives 1234568 and 2.5 gives 2.
    ''' </summary>
    Public Function fmtEntero(ByVal MiNumero) As String
        If IsDBNull(MiNumero) Then
            fmtEntero = ""
        Else
            If IsNumeric(MiNumero) Then
                fmtEntero = FormatNumber(CLng(MiNumero), 0, , , TriState.False)
            Else
                fmtEntero = ""
            End If
        End If
    End Function
    '
    Public Function Dividir(ByVal MiValor As String, MiDivisor As Double) As Double
        ' Quotient of a numeric text by a divisor, 0 for a zero divisor or non-numeric text.
        If IsDBNull(MiValor) Then Return 0
        If MiDivisor = 0 Then Return 0
        If IsNumeric(MiValor) Then
            Dim vMiValor As Double = MiValor
            Return vMiValor / MiDivisor
        Else
            Return 0
        End If

    End Function
    ' adapto el sistema de conversión de Decimal a Entero sin dígitos decimales
    Public Function fsqEntero(ByVal MiNumero As String) As String
        ' FUNCION PARA TRATAR LOS DATOS QUE SE INSERTAR EN LA BD
        Try
            ' Integer literal for SQL; the two special words map to 0 before any parsing.
            If MiNumero = "NeuN" Then
                fsqEntero = "0"
                Exit Function
            End If
            If MiNumero = "Infinito" Then
                fsqEntero = "0"
                Exit Function
            End If
            Dim vvNumero As Long
            If IsNumeric(MiNumero) Then
                ' Long.Parse accepts only whole-number text, so 3.5 passes IsNumeric but throws
                ' here and yields 0, not a rounded value.
                vvNumero = Long.Parse(MiNumero)
                fsqEntero = Format(vvNumero, "##########0")
            Else
                fsqEntero = "0"
            End If
        Catch ex As Exception
            fsqEntero = "0"
        End Try
    End Function


    ''' <summary>
    ''' Wraps a value in single quotes with inner apostrophes doubled, O'Neil giving 'O''Neil';
    ''' Nothing and empty values give ''. The module's SQL builders rely on this quoting.
    ''' </summary>
    Public Function preTexto(ByVal vT) As String
        If IsNothing(vT) Then Return "''"
        If String.IsNullOrEmpty(vT.ToString) Then
            Return "''"
        End If
        '
        preTexto = "'" & Replace(CStr(vT), "'", "''") & "'"
    End Function
    ''' <summary>
    ''' Wraps text in double quotes; Nothing gives a pair of double quotes.
    ''' </summary>
    Public Function preTextoC(ByVal vT As String) As String
        ' verificando nulos
        If IsNothing(vT) Then Return """"""
        ' verificar comillas
        preTextoC = """" & Replace(vT, """", """") & """"
    End Function
    ''' <summary>
    ''' Doubles apostrophes without adding outer quotes, for text placed inside an existing literal.
    ''' </summary>
    Public Function NormalizaTexto(ByVal vT As String) As String

        NormalizaTexto = Replace(vT, "'", "''")

    End Function

    ''' <summary>
    ''' Contains-pattern for LIKE: apostrophes and asterisks are removed, not escaped, so D'Ang*
    ''' searches '%DAng%'.
    ''' </summary>
    Public Function preTextolike(ByVal vT As String) As String
        vT = Replace(vT, "'", "")
        vT = vT.Replace("*", "")
        Return "'%" & vT & "%'"
    End Function

    ''' <summary>
    ''' Contains-pattern that keeps apostrophes by doubling them; % and _ typed by the user still
    ''' act as wildcards.
    ''' </summary>
    Public Function preTextolikeTodo(ByVal vT As String) As String
        Return "'%" & Replace(vT, "'", "''") & "%'"
    End Function

    ''' <summary>
    ''' Returns a string of random letters from a cryptographic generator. The 52-entry table
    ''' interleaves the cases, A a B b up to Z z, and each letter is picked by a random 32-bit value
    ''' mod 52.
    ''' </summary>
    Public Function GenerarCadenaAleatoria(numeroCaracteres As Integer) As String
        Dim alfabetoMay(51) As String
        Dim I As Integer
        'Recorre y almacena cada una de las letras del alfabeto en un array
        For J = 65 To 90
            alfabetoMay(I) = Chr(J)
            alfabetoMay(I + 1) = alfabetoMay(I).ToLower()
            I = I + 2
        Next

        'Tendra todas las letras aleatorias
        Dim letras As String = String.Empty

        Dim rdm As RandomNumberGenerator = RandomNumberGenerator.Create()
        Dim bytesAleatorios(3) As Byte

        'Realiza la seleccion aleatoria de las letras
        For I = 0 To numeroCaracteres - 1
            rdm.GetBytes(bytesAleatorios)
            Dim letra As Integer = CInt(BitConverter.ToUInt32(bytesAleatorios, 0) Mod 52UI)

            letras = letras & alfabetoMay(letra)
        Next
        rdm.Dispose()
        Return letras
    End Function
    ''' <summary>
    ''' Same four-column layout as ComponerGridMail with fixed Spanish names, the last holding the
    ''' mobile number; ID and T are hidden.
    ''' </summary>
    Public Sub ComponerGrid(ByVal vGrid As System.Windows.Forms.DataGridView)
        Dim ID As New System.Windows.Forms.DataGridViewColumn()
        Dim T As New System.Windows.Forms.DataGridViewColumn()
        Dim Nombre As New System.Windows.Forms.DataGridViewColumn()
        Dim Movil As New System.Windows.Forms.DataGridViewColumn()
        Dim CellTemplate0 As New System.Windows.Forms.DataGridViewTextBoxCell()

        ID.Name = "ID"
        ID.HeaderText = ID.Name
        ID.CellTemplate = CellTemplate0
        '
        T.Name = "T"
        T.HeaderText = T.Name
        T.CellTemplate = CellTemplate0
        '
        Nombre.Name = "Nombre"
        Nombre.HeaderText = Nombre.Name
        Nombre.CellTemplate = CellTemplate0
        '
        Movil.Name = "Móvil"
        Movil.HeaderText = Movil.Name
        Movil.CellTemplate = CellTemplate0
        '
        vGrid.Columns.Add(ID)
        vGrid.Columns.Add(T)
        vGrid.Columns.Add(Nombre)
        vGrid.Columns.Add(Movil)
        '
        vGrid.Columns.Item("ID").Visible = False
        vGrid.Columns.Item("T").Visible = False
    End Sub

    ''' <summary>
    ''' Translates a filter written with display labels into column names, replacing only the first
    ''' label found in the order below. Teléfono 2 and Teléfono 3 are tested before plain Teléfono,
    ''' which would match them too; plain Teléfono expands into an OR over three columns, so
    ''' Teléfono = '600' becomes (Telefono1 = '600' OR Telefono2 = '600' OR Fax = '600'). The last
    ''' eight labels come from configurable globals.
    ''' </summary>
    Public Function equiCampo(ByVal vCampo As String) As String
        If InStr(vCampo, "Código Postal") Then
            equiCampo = Replace(vCampo, "Código Postal", "CP")
        ElseIf InStr(vCampo, "Dirección") Then
            equiCampo = Replace(vCampo, "Dirección", "Direccion")
        ElseIf InStr(vCampo, "Población") Then
            equiCampo = Replace(vCampo, "Población", "Poblacion")
        ElseIf InStr(vCampo, "Teléfono 2") Then
            equiCampo = Replace(vCampo, "Teléfono 2", "Telefono2")
        ElseIf InStr(vCampo, "Teléfono 3") Then
            equiCampo = Replace(vCampo, "Teléfono 3", "Fax")
        ElseIf InStr(vCampo, "Teléfono") Then
            equiCampo = "("              ' Devuelve la asignación en Sql de la Variable Descripción de Campo
            equiCampo = equiCampo & Replace(vCampo, "Teléfono", "Telefono1")
            equiCampo = equiCampo & " OR "
            equiCampo = equiCampo & Replace(vCampo, "Teléfono", "Telefono2")
            equiCampo = equiCampo & " OR "
            equiCampo = equiCampo & Replace(vCampo, "Teléfono", "Fax")
            equiCampo = equiCampo & ")"
        ElseIf InStr(vCampo, "Tipo") Then
            equiCampo = Replace(vCampo, "Tipo", "TipoClte")
        ElseIf InStr(vCampo, "Móvil") Then
            equiCampo = Replace(vCampo, "Móvil", "Movil")
        ElseIf InStr(vCampo, "NIF/CIF") Then
            equiCampo = Replace(vCampo, "NIF/CIF", "CIF")
        ElseIf InStr(vCampo, vvvCat1) Then
            equiCampo = Replace(vCampo, vvvCat1, "Actividad")
        ElseIf InStr(vCampo, vvvCat2) Then
            equiCampo = Replace(vCampo, vvvCat2, "Origen")
        ElseIf InStr(vCampo, vvvCat3) Then
            equiCampo = Replace(vCampo, vvvCat3, "TipoClte")
        ElseIf InStr(vCampo, vvvCat4) Then
            equiCampo = Replace(vCampo, vvvCat4, "Zona")
        ElseIf InStr(vCampo, vvvContactC) Then
            equiCampo = Replace(vCampo, vvvContactC, "Categoria")
        ElseIf InStr(vCampo, vvvContactP) Then
            equiCampo = Replace(vCampo, vvvContactP, "Prioridad")
        ElseIf InStr(vCampo, vvvContactS) Then
            equiCampo = Replace(vCampo, vvvContactS, "Situacion")
        ElseIf InStr(vCampo, vvvContactCL) Then
            equiCampo = Replace(vCampo, vvvContactCL, "Campo Libre")
        Else
            equiCampo = vCampo
        End If
    End Function
    ''' <summary>
    ''' Numeric literal for SQL with 1 to 6 decimals and a dot as separator; any other count rounds
    ''' to an integer. Under a comma culture (1234.5, 2) prints as 1234,50 and becomes 1234.50. Zero
    ''' and non-numeric give 0.
    ''' </summary>
    Public Function numSql(ByVal MiNumero As String, ByVal nDecimales As Byte) As String
        ' FUNCION PARA TRATAR LOS DATOS QUE SE INSERTAR EN LA BD
        Dim vvSNumero As String = "0"
        Dim vvNumero As Double

        If IsNumeric(MiNumero) Then
            vvNumero = MiNumero
        Else
            vvNumero = 0
        End If
        If IsNumeric(MiNumero) Then
            If vvNumero = 0 Then
                numSql = "0"
                Exit Function
            Else
                If System.Globalization.CultureInfo.CurrentCulture.NumberFormat.CurrencyDecimalSeparator = "." Then
                    Select Case nDecimales
                        Case 1
                            numSql = Format(vvNumero, "##########0.0")
                        Case 2
                            numSql = Format(vvNumero, "##########0.00")
                        Case 3
                            numSql = Format(vvNumero, "##########0.000")
                        Case 4
                            numSql = Format(vvNumero, "##########0.0000")
                        Case 5
                            numSql = Format(vvNumero, "##########0.00000")
                        Case 6
                            numSql = Format(vvNumero, "##########0.000000")
                        Case Else
                            numSql = Format(vvNumero, "##########0")
                    End Select
                Else
                    Select Case nDecimales
                        Case 1
                            vvSNumero = Format(vvNumero, "##########0.0")
                        Case 2
                            vvSNumero = Format(vvNumero, "##########0.00")
                        Case 3
                            vvSNumero = Format(vvNumero, "##########0.000")
                        Case 4
                            vvSNumero = Format(vvNumero, "##########0.0000")
                        Case 5
                            vvSNumero = Format(vvNumero, "##########0.00000")
                        Case 6
                            vvSNumero = Format(vvNumero, "##########0.000000")
                        Case Else
                            vvSNumero = Format(vvNumero, "##########0")
                    End Select
                    numSql = Replace(vvSNumero, ",", ".")
                End If
            End If
        Else
            Return "0"
        End If
    End Function
    ''' <summary>
    ''' Two-decimal form of numSql, with the same zero and non-numeric rules.
    ''' </summary>
    Public Function numSql(ByVal MiNumero As String) As String
        ' FUNCION PARA TRATAR LOS DATOS QUE SE INSERTAR EN LA BD
        Dim vvSNumero As String
        Dim vvNumero As Double

        If IsNumeric(MiNumero) Then
            vvNumero = MiNumero
        Else
            vvNumero = 0
        End If
        If IsNumeric(MiNumero) Then
            If vvNumero = 0 Then
                numSql = "0"
                Exit Function
            Else
                If System.Globalization.CultureInfo.CurrentCulture.NumberFormat.CurrencyDecimalSeparator = "." Then
                    numSql = Format(vvNumero, "##########0.00")
                Else
                    vvSNumero = Format(vvNumero, "##########0.00")
                    numSql = Replace(vvSNumero, ",", ".")
                End If
            End If
        Else
            Return "0"
        End If
    End Function
    ''' <summary>
    ''' Returns a zone's Codigo by its numeric ID, or empty text, reading through an OLE DB adapter
    ''' on strConexion.
    ''' </summary>
    Public Function LocalizaCodigoZona(ByVal IDZona As Long) As String
        Dim vCodigo As String = ""
        Dim results As New DataTable
        Dim vfsqc = "select * from Zonas where IDZona=" & Str(IDZona)
        Dim cmd As New OleDbDataAdapter(vfsqc, strConexion)

        cmd.Fill(results)

        cmd.Dispose()
        If results.Rows.Count > 0 Then
            vCodigo = results.Rows(0).Item("Codigo").ToString
        End If
        results.Dispose()
        cmd.Dispose()
        Return vCodigo
    End Function
    ''' <summary>
    ''' Description of a province code, or empty text.
    ''' </summary>
    Public Function LocalizaProvincia(ByVal C As String) As String
        Dim results As New DataTable 'tabla temporal que recibe los datos
        Dim vfsqc = "select descripcion from Provincias where Codigo=" & preTexto(C)
        results = ObtenerDatos(vfsqc)
        If results.Rows.Count > 0 Then
            LocalizaProvincia = NoNulos(results.Rows(0).Item("Descripcion").ToString)
        Else
            LocalizaProvincia = ""
        End If
    End Function
    ''' <summary>
    ''' Town description for a postal code, or empty text.
    ''' </summary>
    Public Function LocalizaPoblacion(ByVal C As String) As String
        Dim results As New DataTable 'tabla temporal que recibe los datos
        Dim vfsqc = "select Descripcion from CPostales where Codigo=" & preTexto(C)
        results = ObtenerDatos(vfsqc)
        If results.Rows.Count > 0 Then
            LocalizaPoblacion = NoNulos(results.Rows(0).Item("Descripcion").ToString)
        Else
            LocalizaPoblacion = ""
        End If
    End Function
    ''' <summary>
    ''' Code of a customer type by numeric ID, or empty text, read through OLE DB.
    ''' </summary>
    Public Function LocalizaCodigoTCltes(ByVal IDTClte As Long) As String
        Dim vCodigo As String = ""
        Dim results As New DataTable
        Dim vfsqc = "select * from TiposCltes where IDTcltes=" & Str(IDTClte)
        Dim cmd As New OleDbDataAdapter(vfsqc, strConexion)

        cmd.Fill(results)

        cmd.Dispose()
        If results.Rows.Count > 0 Then
            vCodigo = results.Rows(0).Item("Codigo").ToString
        End If
        results.Dispose()
        cmd.Dispose()
        Return vCodigo
    End Function

    ''' <summary>
    ''' Returns the collaborator's CIF column as its code, or empty text.
    ''' </summary>
    Public Function LocalizaCodigoColaborador(ByVal IDCol As Long) As String
        Dim vCodigo As String = ""
        Dim results As New DataTable
        Dim vfsqc = "select * from colaboradores where ID=" & Str(IDCol)
        Dim cmd As New OleDbDataAdapter(vfsqc, strConexion)

        cmd.Fill(results)

        cmd.Dispose()
        If results.Rows.Count > 0 Then
            vCodigo = results.Rows(0).Item("CIF").ToString
        End If
        results.Dispose()
        cmd.Dispose()
        Return vCodigo
    End Function

    ' funcion que devuelve en horas decimales el intervalo entre dos fechas
    Public Function CalcularHorasDecimal(ByVal f1 As Date, ByVal f2 As Date) As Single

        ' Hours between two dates as a decimal, counted in whole minutes: 08:00 to 10:30 is 150
        ' minutes, giving 2.5. A second date earlier than the first gives 0.
        Dim fecf As Date

        Dim f3 As Date

        CalcularHorasDecimal = 0
        If Not IsDate(f1) Then
            Exit Function
        End If

        If Not IsDate(f2) Then
            Exit Function
        End If

        fecf = f1

        If f2 >= f1 Then
            CalcularHorasDecimal = DateDiff(DateInterval.Minute, f1, f2) * 1 / 60
            Exit Function
            ' damos el dato de las horas trabajadas
        Else
            ' en este caso no es posible la diferencia
            Exit Function
        End If

    End Function


    ''' <summary>
    ''' Formats the span as hours:minutes with at least two hour digits; 135 minutes gives 02:15,
    ''' and hours may run past 99.
    ''' </summary>
    Public Function CalculaTiempo(ByVal uno As Date, ByVal dos As Date) As String
        ' simplemente muestra el intervalo en el formato para mostrar registros (80:00)
        If IsDate(uno) And IsDate(dos) Then
            Dim vMinutos As Long = DateDiff(DateInterval.Minute, uno, dos)
            Dim vHoras As Long = Int(vMinutos / 60)
            Dim vMx As Long = vMinutos Mod 60
            vMinutos = vMx
            Return Format(vHoras, "00") & ":" & Format(vMinutos, "00")
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Converts h:mm text to decimal hours, 08:30 giving 8 + 50/100 = 8.5; text that is not a time
    ''' gives 0.
    ''' </summary>
    Public Function HoraEnDecimal(ByVal miHora As String) As Single
        ' CONVERTIR HORA A DECIMAL ANTES DE EXPORTAR
        If IsDate(miHora) Then
            Dim vArray As Object() = Split(miHora, ":", , CompareMethod.Binary)
            Return vArray(0) + (((vArray(1) * 100) / 60) / 100)
        Else
            Return 0
        End If
    End Function

    Public Sub ConvertirDecimalEnHora()

    End Sub

    ''' <summary>
    ''' Standard n format, two decimals with grouping in the current culture; non-numeric gives 0.
    ''' </summary>
    Public Function fmtDec(ByVal MiNumero As String) As String
        Dim vNumero As Double
        If IsNumeric(MiNumero) Then
            vNumero = MiNumero
        Else
            vNumero = "0"
        End If
        If IsNumeric(MiNumero) Then
            fmtDec = Format(vNumero, "n")
        Else
            Return "0"
        End If
    End Function
    '
    Public Function fmtEnt(ByVal MiNumero As String) As String
        ' Rounds to a Long, then format f prints it with the culture's default two decimals, so
        ' 1234 gives 1234.00 under en-US.
        Dim vNumero As Long
        If IsNumeric(MiNumero) Then
            vNumero = MiNumero
        Else
            vNumero = "0"
        End If
        If IsNumeric(MiNumero) Then
            fmtEnt = Format(vNumero, "f")
        Else
            Return "0"
        End If
    End Function

    ''' <summary>
    ''' Decimal literal for SQL from typed text: spaces and the euro sign are removed, the rest is
    ''' parsed under the current culture and printed with two decimals and a dot. Under a comma
    ''' culture 12,5 € becomes 12,50 and then 12.50. Unlike numSql, zero prints as 0.00.
    ''' </summary>
    Public Function fsqDecimal(ByVal MiNumero As String) As String
        Dim vvSNumero As String
        Dim vvNumero As Double
        Dim x As Integer
        MiNumero = MiNumero.Replace(" ", "")
        MiNumero = MiNumero.Replace("€", "")

        If IsNumeric(MiNumero) Then
            vvNumero = Double.Parse(MiNumero)
        Else
            vvNumero = "0"
        End If
        If IsNumeric(MiNumero) Then
            If System.Globalization.CultureInfo.CurrentCulture.NumberFormat.CurrencyDecimalSeparator = "." Then
                vvSNumero = Format(vvNumero, "##########0.00")

                fsqDecimal = vvSNumero
            Else
                vvSNumero = Format(vvNumero, "##########0.00")
                x = InStr(vvSNumero, ",")
                If x > 0 Then
                    vvSNumero = Mid(vvSNumero, 1, x - 1) + "." + Mid(vvSNumero, x + 1, 2)
                End If
                fsqDecimal = vvSNumero
            End If
        Else
            Return "0"
        End If
    End Function

    ''' <summary>
    ''' Reformats date text as dd/MM/yyyy HH:mm; empty text returns empty, and text that is not a
    ''' date throws.
    ''' </summary>
    Public Function cFechaHora(ByVal f1 As String) As String
        Dim ffi As Date
        If f1 <> "" Then
            ffi = CDate(f1)
        Else
            Return ""
        End If
        Return Format(ffi, "dd/MM/yyyy HH:mm")
    End Function
    ''' <summary>
    ''' Appends the ID control letter to the digits found in the text. Since 24 leaves 1 when
    ''' divided by 23, the sum of the number's base-24 digits has the same remainder mod 23 as the
    ''' number, and that sum is reduced mod 23 to index the letter table; 12345678 gives 12345678Z.
    ''' </summary>
    Public Function CalculaNIF(ByVal strA As String) As String
        Dim L%, R%, cociente%, resto%, total%
        Dim sb As New Text.StringBuilder
        strA = Trim(strA)
        If Len(strA) = 0 Then
            CalculaNIF = ""
            Exit Function
        End If
        For L = 0 To strA.Length - 1
            If "0123456789".IndexOf(strA(L)) > -1 Then
                sb.Append(strA(L))
            End If
        Next
        strA = sb.ToString()
        total = 0
        R = CInt(Val(strA))
        Do
            cociente = Int(R / 24)
            resto = R - (24 * cociente)
            total = total + resto
            R = cociente
        Loop Until cociente = 0
        '
        cociente = Int(total / 23)
        resto = total - (23 * cociente)
        CalculaNIF = strA & Mid("TRWAGMYFPDXBNJZSQVHLCKE", resto + 1, 1)
    End Function
    ''' <summary>
    ''' Valid when dropping the last character leaves at least 7 characters of numeric text and
    ''' CalculaNIF of them rebuilds the whole input, so 12345678Z passes and 12345678A does not.
    ''' </summary>
    Public Function Verificar_NIF(ByVal valor As String) As Boolean
        valor = valor.ToUpper()

        Dim nif = valor.Substring(0, valor.Length - 1)

        If (nif.Length >= 7 AndAlso IsNumeric(nif)) Then
            nif = CalculaNIF(nif)
        Else
            Return False
        End If
        If (valor <> nif) Then Return False
        Return True


    End Function

    ''' <summary>
    ''' Checks a company code of at least nine characters: first letter from the allowed set,
    ''' characters 2 to 8 numeric, and everything from position 9 as the control, so extra
    ''' characters fail. The digit-sum rule matches GetDcCif, 1234567 giving 4. K, N, P, Q, R, S and
    ''' W need the letter Chr(64 + control), 4 giving D; X takes the NIF letter of the seven digits;
    ''' the rest need the digit.
    ''' </summary>
    Public Function Verificar_CIF(ByVal valor As String) As Boolean

        Dim sumals As Integer
        Dim resultado As String
        Dim t_letras As String
        Dim letra As String
        Dim control As String
        Dim letra_inicial As String
        Dim grupos_dos_cifras As String
        Dim suma_pares As Integer
        Dim suma_impares As Integer
        Dim auxiliar As Integer
        Dim indice As Integer

        t_letras = "ABCDEFGHJKLMNPQRSUVWX"
        valor = UCase(valor)
        '
        If Len(valor) < 9 Then Return False
        If Not IsNumeric(Mid(valor, 2, 7)) Then Return False
        '
        letra_inicial = Mid(valor, 1, 1)
        grupos_dos_cifras = Mid(valor, 2, 7)
        control = Mid(valor, 9)


        If InStr(t_letras, letra_inicial) = 0 Then
            Return False
        End If


        For indice = 1 To 7
            If indice Mod 2 = 0 Then
                suma_pares = suma_pares + CInt(Mid(grupos_dos_cifras, indice, 1))
            Else
                auxiliar = CInt(Mid(grupos_dos_cifras, indice, 1)) * 2
                suma_impares = suma_impares + (auxiliar \ 10) + (auxiliar Mod 10)
            End If
        Next indice

        sumals = suma_pares + suma_impares

        sumals = (10 - (sumals Mod 10)) Mod 10
        ' Si la letra inicial es K, N, P, Q, R, S o W, el carácter de control es una letra; si es X, se calcula como un NIF; en cualquier otro caso será un dígito.
        If (letra_inicial <> "K" And letra_inicial <> "N" And letra_inicial <> "P" And letra_inicial <> "Q" And letra_inicial <> "R" And letra_inicial <> "S" And letra_inicial <> "W") Then
            If (letra_inicial = "X") Then
                letra = Mid(CalculaNIF(grupos_dos_cifras), 8, 1)
            Else
                letra = CStr(sumals)
            End If
        Else
            sumals = sumals + 64
            letra = Chr(sumals)
        End If

        If CStr(control) = letra Then
            Return True
        Else
            Return False
        End If


    End Function

    ''' <summary>
    ''' Removes spaces, hyphens, dots and commas, then accepts the text when either the personal ID
    ''' check or the company code check passes.
    ''' </summary>
    Public Function ValidateCIForNIF(ByVal toValidate As String) As Boolean
        toValidate = toValidate.Replace(" ", "")
        toValidate = toValidate.Replace("-", "")
        toValidate = toValidate.Replace(".", "")
        toValidate = toValidate.Replace(",", "")

        If Verificar_NIF(toValidate) Then Return True
        Return Verificar_CIF(toValidate)
    End Function

    ''' <summary>
    ''' An empty box counts as valid and stays white; otherwise the box turns green-yellow when
    ''' valid and coral when not.
    ''' </summary>
    Public Function ValidateTextBoxCIForNIF(ByRef controlTxt As System.Windows.Forms.TextBox) As Boolean
        If controlTxt.Text.Length = 0 Then
            controlTxt.BackColor = Color.White
            Return True
        End If
        If modFunciones.ValidateCIForNIF(controlTxt.Text) Then
            controlTxt.BackColor = Color.GreenYellow
            Return True
        Else
            controlTxt.BackColor = Color.Coral
            Return False
        End If
    End Function

    '*************************************************************************************
    ' SysGoogle
    ' ************************************************************************************
    Public Structure citasGoogleCalendar
        Dim id As String
        Dim titulo As String
        Dim fechaInicio As Date
        Dim fechaFin As Date
        Dim contenido As String
        Dim lugar As String
        Dim participantes As String
    End Structure
    Public Structure calendariosGoogleCalendar
        Dim titulo As String
        Dim uri As String
        Dim descripcion As String
        Dim soloLectura As Boolean
        Dim creadores As String
    End Structure

End Module

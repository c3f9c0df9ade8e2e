Imports com.esendex.sdk
Imports NorviNor.CRM.Definiciones
Imports NorviNor.CRM.Utils
Imports NorviNor.CRM.DAO


Namespace BC
Public Class BCColaboradores
    ''' <summary>
    ''' Shared retry counter for CompruebaNumeroOperadores. It is only incremented, so retries
    ''' accumulate across every call for the life of the process and are compared against the sum of
    ''' the three licence limits.
    ''' </summary>
    Private Shared aa As Integer
    ''' <summary>
    ''' Binds the combo to the collaborators returned for the campaign, showing the Descripcion
    ''' column and storing Codigo as the selected value.
    ''' </summary>
    Public Shared Sub Colaboradores_GETbyCampaing(ByVal cboColaborador As ComboBox, ByVal campaing As String)

        With cboColaborador
            .DataSource = DAOColaboradores.GetColaboradoresCampana(campaing, True)
            .DisplayMember = "Descripcion"
            .ValueMember = "Codigo"
            ' ResetText and SelectedIndex -1 run after binding so the combo starts with no
            ' collaborator chosen; binding alone would usually preselect the first row.
            .ResetText()
            .SelectedIndex = -1
        End With
    End Sub
    ''' <summary>
    ''' Writes the collaborator's current campaign, list, device, IP, active flag and state to their
    ''' Colaboradores row, then appends a SESION row recording the same action.
    ''' </summary>
    Public Shared Sub Colaboradores_UpdateState(ByVal _campana As String, ByVal _lista As String, ByVal _recordar As Boolean, ByVal _state As String, ByVal _user As String, ByVal _active As Boolean, Optional ByVal _isLogin As Boolean = False)
        Try

            Dim sqlString As String = "update Colaboradores set "
            sqlString = sqlString & " Acampana=" & preTexto(_campana)
            sqlString = sqlString & ",ALista=" & preTexto(_lista)

            ' Recordar is written only on login calls; other state changes leave the stored
            ' remember flag as it was.
            If _isLogin Then
                sqlString = sqlString & ",Recordar=" & Convert.ToByte(_recordar).ToString()
            End If
            sqlString = sqlString & ",Dispositivo=" & preTexto(Environment.MachineName)
            sqlString = sqlString & ",ip=" & preTexto(vvvIPPublica)
            sqlString = sqlString & ",Activo=" & Convert.ToByte(_active).ToString()
            sqlString = sqlString & ",Estado=" & preTexto(_state)
            ' Desde is stamped with the current time on every call, so it records when the
            ' collaborator entered the state just written.
            sqlString = sqlString & ",Desde=" & FecHoraSql(Now)
            sqlString = sqlString & " WHERE Codigo=" & preTexto(_user)

            EjecutaBD(sqlString, False)


            ' The session row takes its IP and device from vvvUsuIp and vvvUsuDispositivo, which
            ' CompruebaColaborador loaded from the row at login. These are not the machine name
            ' and public IP just written above.
            Dim miSesion As New SESION

            miSesion.FECHA = Now
            miSesion.USER_CODE = _user
            miSesion.USER_IP = vvvUsuIp
            miSesion.USER_DISPOSITIVO = vvvUsuDispositivo
            miSesion.ACTION = _state
            miSesion.CAMPANA = _campana
            miSesion.LISTA = _lista
            DAOSesiones.Insert(miSesion)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Returns one row per collaborator, labelled "Name (Profile)", paired with the label of the
    ''' collaborator named in its Inspector column. Missing names become N/A and missing profiles
    ''' become '-'.
    ''' </summary>
    Public Shared Function GetForTree() As DataTable
        Dim strSql As String
        strSql = String.Format("select isnull(s.Nombre,'N/A') + ' ('+ isnull(ps.Descripcion,'-')+')' as Responsable,
 isnull(c.Nombre,'N/A') + ' ('+ isnull(p.Descripcion,'-')+')' as Colaborador,c.codigo
from colaboradores c 
	left join perfiles p on c.Perfil=p.codigo
	left join Colaboradores s on c.Inspector=s.Codigo
	left join perfiles ps on s.perfil=ps.Codigo
where 
isnull(p.Empresa,0)=0
order by isnull(s.Nombre,'N/A') + '('+ isnull(ps.Descripcion,'-')+')'")
        Return ObtenerDatos(strSql)
    End Function
    Public Shared Sub CancelarCita(ByVal cboColaborador As String, ByVal fecha As Date, ByVal accion As Long)

    End Sub
    ''' <summary>
    ''' Applies two permission parameters in order: first the profile-wide key
    ''' "Permisos|&lt;perfil&gt;*", then the collaborator's own key "Permisos|&lt;colaborador&gt;".
    ''' </summary>
    Public Shared Sub GetPermisos(ByVal colaborador As String, ByVal perfil As String)
        AplicarPermisos(NoNulos(Base.LeeParametro("Permisos|" & perfil & "*", "S")))
        ' Because AplicarPermisos ignores an empty string, a collaborator without a personal entry
        ' keeps the flags set from the profile entry. When a personal entry exists, it replaces
        ' both flags.
        AplicarPermisos(NoNulos(Base.LeeParametro("Permisos|" & colaborador, "S")))
    End Sub
    ''' <summary>
    ''' Each flag is true when its token appears anywhere in the text. For example, "NCAT" sets
    ''' vvvNCat true and vvvNHis false, and "NCAT;NHIS" sets both true.
    ''' </summary>
    Private Shared Sub AplicarPermisos(permisos As String)
        If NoNulos(permisos) = "" Then Exit Sub
        vvvNCat = permisos.IndexOf("NCAT") >= 0
        vvvNHis = permisos.IndexOf("NHIS") >= 0

    End Sub

    ''' <summary>
    ''' Sends an appointment confirmation email to the collaborator. The address and name come from
    ''' DAOColaboradores.GetColaboradorAgenda.
    ''' </summary>
    Public Shared Sub EmailAvisoCita(_colaborador As String, _fecha As String, _pdf As Boolean, _articulo As String, _contactoID As Long, _contactotipo As String, _accionID As Long)
        Dim miColaborador As Colaboradores = New Colaboradores
        miColaborador = DAOColaboradores.GetColaboradorAgenda(_colaborador)
        Dim miCorreo As String = miColaborador.Email
        ' Nothing is sent, and no message is shown, when the collaborator's address fails
        ' CompruebaEmail.
        If Not CompruebaEmail(miCorreo) Then Exit Sub
        Dim miNombre = miColaborador.Nombre
        Dim mAsunto, mAdjunto, mExtra As String
        Try
            Dim miCC, mMensaje As String

            mMensaje = "...Enviando Email a [Colaborador]..."
            Digo(mMensaje, "")
            ' The subject joins the commercial name with the appointment date exactly as the
            ' caller formatted it, e.g. "Name / Confirmación de Cita [12/05 10:00]".
            mAsunto = MiNombreCial & " / Confirmación de Cita [" & _fecha & "]"

            ' The CC address comes from the EmailsCC column of the Configuracion row with id=1. It
            ' is dropped if it fails validation, so an invalid CC never blocks the send.
            miCC = LeeCampo("id=1", "Configuracion", "EmailsCC")
            If Not CompruebaEmail(miCC) Then miCC = ""

            ' The send is tagged with the current user's campaign, list and extension held in the
            ' globals, along with the contact id and type passed in.
            MailSMS.EMAIL.EnviarEmail(vvvAplicacion, vvvUsuCampana, vvvUsuLista, _articulo, vvvUsuExt, _contactoID, _contactotipo, miNombre, miCorreo, "", miCC, mAsunto, mAdjunto, False, mExtra, False, "N", False, False)
        Catch ex As Exception
            ' Send failures are shown to the user in a message box rather than passed to the
            ' caller.
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Enviando Cita a Colaborador")
        End Try
    End Sub

    ''' <summary>
    ''' Validates a collaborator code and password and, on success, loads the collaborator's
    ''' profile, email settings, campaign and session data into the global vvv variables for the
    ''' rest of the session.
    ''' </summary>
    Public Shared Function CompruebaColaborador(ByVal xC As String, ByVal vPwd As String) As String
        'devuelve el perfil de acceso y si la pwd no cuadra devuelve "x"
        Dim vPerfil As String = "x"

        ' The code is quoted by doubling single quotes. The join to Perfiles adds the profile's
        ' flag columns, and CPerfil exposes the profile code under its own name.
        Dim sSql As String = "select t0.*,t1.*,t1.codigo as CPerfil from Colaboradores as t0 left join Perfiles as t1 on t0.perfil=t1.codigo where t0.Codigo='" & Replace(xC, "'", "''") & "' "
        Dim oDs = New DataTable

        oDs = ObtenerDatos(sSql)
        If oDs.Rows.Count > 0 Then

            ' Plain string comparison against the stored pwd column. On a mismatch nothing is
            ' loaded, vPerfil stays "x", and the globals keep whatever values they already had.
            If NoNulos(oDs.Rows(0)("pwd")) = vPwd Then

                vPerfil = NoNulos(oDs.Rows(0)("Perfil"))
                vvvUsuPerfil = NoNulos(oDs.Rows(0)("Perfil"))
                ' The column name for the collaborator code depends on vvvEntorno. Environment "0"
                ' reads the prefixed name "t0.codigo", and the others read "codigo".
                If vvvEntorno = "0" Then
                    vvvUsu = NoNulos(oDs.Rows(0)("t0.codigo"))
                Else
                    vvvUsu = NoNulos(oDs.Rows(0)("codigo"))
                End If
                vvvUsuPerfil = vPerfil
                Dim NoActivo As String = NoNulos(oDs.Rows(0)("Baja"))
                vvvPwd = vPwd
                vvvUsuNombre = NoNulos(oDs.Rows(0)("Nombre"))
                vvvPIN = NoNulos(oDs.Rows(0)("PIN"))
                vvvUsuExt = NoNulos(oDs.Rows(0)("Extension"))


                ' Each later flag that is set overwrites vvvTipoPerfil, so the last match wins.
                ' The precedence is PredictivaAgent ("1"), then PredictivaAdmin ("0"), then
                ' profile F, then Operador, then Supervisor, then Empresa. For example, a profile
                ' with both Supervisor and Operador set ends up as "O".
                If NoNulosBool(oDs.Rows(0)("Empresa")) Then
                    vvvTipoPerfil = "E"
                End If
                If NoNulosBool(oDs.Rows(0)("Supervisor")) Then
                    vvvTipoPerfil = "S"
                End If
                If NoNulosBool(oDs.Rows(0)("Operador")) Then
                    vvvTipoPerfil = "O"
                End If
                If NoNulos(oDs.Rows(0)("Cperfil")) = "F" Then
                    vvvTipoPerfil = "F"
                End If
                If NoNulosBool(oDs.Rows(0)("PredictivaAdmin")) Then
                    vvvTipoPerfil = "0"
                End If
                If NoNulosBool(oDs.Rows(0)("PredictivaAgent")) Then
                    vvvTipoPerfil = "1"
                End If

                vvvColEmail = NoNulos(oDs.Rows(0)("EmailD"))
                vvvColEmailRemitente = NoNulos(oDs.Rows(0)("EmailUsu"))
                ' The stored mail password is decrypted here and kept in memory for later email
                ' sending.
                vvvColEmailPwd = CRM.Utils.CriptoUtil.Desencriptar(NoNulos(oDs.Rows(0)("EmailPwd")))

                vvvColEmailCal = NoNulos(oDs.Rows(0)("EmailCalendario"))
                vvvColEmailPuerto = CLng(NoNulosN(oDs.Rows(0)("EmailPuerto")))
                vvvColEmailServidor = NoNulos(oDs.Rows(0)("EmailServidor"))
                vvvColEmailSSl = NoNulosBool(oDs.Rows(0)("EmailSSL"))
                vvvUsuSupervisor = NoNulos(oDs.Rows(0)("Inspector"))
                Dim miSupervisores As String = NoNulos(oDs.Rows(0)("Inspector"))
                vvvUsuCampana = NoNulos(oDs.Rows(0)("ACampana"))
                vvvUsuLista = NoNulos(oDs.Rows(0)("ALista"))
                vvvUsuDispositivo = NoNulos(oDs.Rows(0)("Dispositivo"))
                vvvUsuIp = NoNulos(oDs.Rows(0)("IP"))
                vvvFindAllContacts = NoNulosBool(oDs.Rows(0)("FindAllContacts"))

                ' A Baja date of today or earlier turns the result into "B" and calls
                ' BorrarConfiguracion. The other globals have already been filled by this point. A
                ' Baja value that is not a date is ignored.
                If IsDate(NoActivo) Then
                    If CDate(NoActivo).Date <= Today Then
                        vPerfil = "B"
                        BorrarConfiguracion()
                    End If
                End If
            End If
        Else
            ' When no collaborator row matches, the user and email globals are reset and
            ' vvvMostrarAvisos is set to True. The function then returns "x".
            vvvUsuNombre = ""
            vvvPIN = ""
            vvvUsuExt = ""
            vvvUsuCampana = ""
            vvvUsuLista = ""
            vvvColEmail = ""
            vvvColEmailPwd = ""
            vvvColEmailCal = ""
            vvvTipoPerfil = ""
            vvvUsuSupervisor = ""
            vvvMostrarAvisos = True

            vvvColEmail = ""
            vvvColEmailPwd = ""
            vvvColEmailCal = ""
            vvvColEmailPuerto = 0
            vvvColEmailServidor = ""
            vvvColEmailSSl = False
        End If
        Return vPerfil
    End Function
    ''' <summary>
    ''' Loads per-user settings stored as parameters keyed "&lt;name&gt;|&lt;usuario&gt;": whether
    ''' note details are hidden, and the dialer configuration.
    ''' </summary>
    Public Shared Sub ConfiguracionesUsuario(ByVal usuario As String)
        vvvHideNotesDetail = NoNulosBool(Base.LeeParametro("HideNotesDetail|" & usuario, "B"))
        Dim DialerCustomerCall = "Dialer|" & usuario
        DialerCustomerCall = NoNulos(Base.LeeParametro(DialerCustomerCall, "S"))
        If DialerCustomerCall <> "" Then
            ' The dialer value must hold at least five pipe-separated parts, in the order
            ' type|route|dial|hang|show. Fewer parts make the indexing below throw, and any extra
            ' parts are ignored.
            Dim Dialer() = DialerCustomerCall.Split("|"c)
            vvvDialerTipo = Dialer(0)
            vvvDialerRuta = Dialer(1)
            vvvDialerDial = Dialer(2)
            vvvDialerHang = Dialer(3)
            vvvDialerShow = Dialer(4)
        End If

    End Sub


    ''' <summary>
    ''' Counts active collaborators whose perfil equals vvvTipoUsuario and compares the count to the
    ''' licence limit for that profile's group.
    ''' </summary>
    Public Shared Function CompruebaNumeroOperadores() As Boolean
        Dim sSql As String
        Dim vCuantos As Long
        Dim miNumUsuarios As Long = MiUsuarios
        Dim miNumSupervisores As Long = MiSupervisores
        Dim miNumEmpresas As Long = MiEmpresas


        ' Only rows with activo = 1 are counted, and a null activo counts as inactive.
        sSql = "select count(id) as n from colaboradores where perfil='" & vvvTipoUsuario & "' and  isnull(activo,0)=1"
        Dim colab As DataTable = ObtenerDatos(sSql)
        If colab.Rows.Count > 0 Then
            vCuantos = CLng(NoNulosN(colab.Rows(0)("N")))

            If vvvTipoUsuario = vvvPerfilOperador Or vvvTipoUsuario = vvvPerfilComercial Or vvvTipoUsuario = vvvPerfilDirectorComercial Or vvvTipoUsuario = vvvPerfilCentralita Or vvvTipoUsuario = "F" Or vvvTipoUsuario = "1" Then
                colab.Dispose()
                ' The limit counts as reached when the active count equals it. For example, with 5
                ' licensed operators and 5 active, the check fails and the active-users dialog
                ' opens.
                If miNumUsuarios <= vCuantos Then
                    MsgBox("Nº de Operadores superado" & vbNewLine & vbNewLine &
                           "Licencias autorizadas [" & miNumUsuarios.ToString & "]", MsgBoxStyle.OkOnly, "AVISO: ")
                    ' frmActivos is shown so the user can act on active sessions. The check then
                    ' runs again until aa reaches the combined licence total.
                    frmActivos.ShowDialog()
                    aa += 1
                    If aa < MiUsuarios + MiSupervisores + MiEmpresas Then
                        CompruebaNumeroOperadores()
                    Else
                        Return False
                    End If

                Else
                    Return True
                End If
            End If
            ' Supervisor and commercial-director profiles are checked against the supervisor limit
            ' MiSupervisores.
            If vvvTipoUsuario = vvvPerfilSupervisor Or vvvTipoUsuario = vvvPerfilDirectorComercial Then
                colab.Dispose()
                If miNumSupervisores <= vCuantos Then
                    MsgBox("Nº de Supervisores superado" & vbNewLine & vbNewLine &
                           "Licencias autorizadas [" & miNumSupervisores.ToString & "]", MsgBoxStyle.OkOnly, "AVISO: ")
                    frmActivos.ShowDialog()
                    aa += 1
                    If aa < MiUsuarios + MiSupervisores + MiEmpresas Then
                        CompruebaNumeroOperadores()
                    Else
                        Return False
                    End If

                Else
                    Return True
                End If
            End If
            If vvvTipoUsuario = vvvPerfilEmpresa Then
                colab.Dispose()
                If miNumEmpresas <= vCuantos Then
                    MsgBox("Nº de Empresas superado" & vbNewLine & vbNewLine &
                           "Licencias autorizadas [" & miNumEmpresas.ToString & "]", MsgBoxStyle.OkOnly, "AVISO: ")
                    frmActivos.ShowDialog()
                    aa += 1
                    If aa < MiUsuarios + MiSupervisores + MiEmpresas Then
                        CompruebaNumeroOperadores()
                    Else
                        Return False
                    End If

                Else
                    Return True
                End If
            Else
                colab.Dispose()
                Return False
            End If

        Else
            colab.Dispose()
            Return False
        End If
    End Function
    ''' <summary>
    ''' Parses MiLicencia into the vvvLic limit globals. The part before "/" holds E, S and P
    ''' markers, each followed by a count. The part after "/" holds fixed-width codes.
    ''' </summary>
    Private Shared Sub CargarLicencias()
        Dim vPos As Integer
        Dim vTexto As String
        Dim vCadena() As String

        vCadena = MiLicencia.Split("/"c)

        ' The E count runs from just after the last "E" up to the last "S". It is read only when
        ' "E" is not the first character.
        vPos = vCadena(0).LastIndexOf("E")

        Dim vPos1 As Integer = vCadena(0).LastIndexOf("S")
        If vPos1 = 0 Then vPos1 = vCadena(0).Length
        If vPos > 0 And vPos1 > vPos Then
            vPos = vPos + 1

            vTexto = vCadena(0).Substring(vPos, vPos1 - vPos)
            vvvLicEmpresas = If(IsNumeric(vTexto), Integer.Parse(vTexto), 0)
        End If

        vPos = vCadena(0).LastIndexOf("S")

        vPos1 = vCadena(0).LastIndexOf("P")
        If vPos1 = 0 Then vPos1 = vCadena(0).Length
        ' For example, with a first part of "E5S10P20", "S" is at index 2 and "P" is at index 5.
        ' The substring from 3 with length 2 gives "10", so vvvLicSupervisores becomes 10.
        If vPos >= 0 And vPos1 > vPos Then
            vPos = vPos + 1

            vTexto = vCadena(0).Substring(vPos, vPos1 - vPos)
            vvvLicSupervisores = If(IsNumeric(vTexto), Integer.Parse(vTexto), 0)
        End If

        vPos = vCadena(0).LastIndexOf("P")
        ' The P count runs from just after the last "P" to the end of the first part. In
        ' "E5S10P20" it reads "20", so vvvLicOperadores becomes 20.
        vPos1 = vCadena(0).Length
        If vPos1 = 0 Then vPos1 = vCadena(0).Length
        If vPos >= 0 And vPos1 > vPos Then
            vPos = vPos + 1

            vTexto = vCadena(0).Substring(vPos, vPos1 - vPos)
            vvvLicOperadores = If(IsNumeric(vTexto), Integer.Parse(vTexto), 0)
        End If

        If vCadena.Length > 1 Then

            vPos = vCadena(1).LastIndexOf("DC")
            If vPos >= 0 Then
                vPos = vPos + 2

                ' Fields in the second part have a fixed width after their code: DC, DT, CF, CS
                ' and PS take two characters, and CV, TC, R and PA take three. For example, "DC02"
                ' gives 2, and any non-numeric text gives 0.
                vTexto = vCadena(1).Substring(vPos, 2)
                vvvLicDirComerciales = If(IsNumeric(vTexto), Integer.Parse(vTexto), 0)
            End If
            vPos = vCadena(1).LastIndexOf("CV")
            If vPos >= 0 Then
                vPos = vPos + 2

                vTexto = vCadena(1).Substring(vPos, 3)
                vvvLicComerciales = If(IsNumeric(vTexto), Integer.Parse(vTexto), 0)
            End If
            vPos = vCadena(1).LastIndexOf("DT")
            If vPos >= 0 Then
                vPos = vPos + 2

                vTexto = vCadena(1).Substring(vPos, 2)
                vvvLicDirTecnicos = If(IsNumeric(vTexto), Integer.Parse(vTexto), 0)
            End If
            vPos = vCadena(1).LastIndexOf("TC")
            If vPos >= 0 Then
                vPos = vPos + 2

                vTexto = vCadena(1).Substring(vPos, 3)
                vvvLicTecnicos = If(IsNumeric(vTexto), Integer.Parse(vTexto), 0)
            End If


            ' "R" is matched at its last occurrence anywhere in the second part, so three
            ' characters are read after the final R.
            vPos = vCadena(1).LastIndexOf("R")
            If vPos >= 0 Then
                vPos = vPos + 1

                vTexto = vCadena(1).Substring(vPos, 3)
                vvvLicRecepcion = If(IsNumeric(vTexto), Integer.Parse(vTexto), 0)
            End If
            vPos = vCadena(1).LastIndexOf("CF")
            If vPos >= 0 Then
                vPos = vPos + 2

                vTexto = vCadena(1).Substring(vPos, 2)
                vvvLicCallariaFac = If(IsNumeric(vTexto), Integer.Parse(vTexto), 0)
            End If
            vPos = vCadena(1).LastIndexOf("CS")
            If vPos >= 0 Then
                vPos = vPos + 2

                vTexto = vCadena(1).Substring(vPos, 2)
                vvvLicCallariaSat = If(IsNumeric(vTexto), Integer.Parse(vTexto), 0)
            End If
            vPos = vCadena(1).LastIndexOf("PS")
            If vPos >= 0 Then
                vPos = vPos + 2

                vTexto = vCadena(1).Substring(vPos, 2)
                vvvLicPreAdmin = If(IsNumeric(vTexto), Integer.Parse(vTexto), 0)
            End If
            vPos = vCadena(1).LastIndexOf("PA")
            If vPos >= 0 Then
                vPos = vPos + 2

                vTexto = vCadena(1).Substring(vPos, 3)
                vvvLicPreAgent = If(IsNumeric(vTexto), Integer.Parse(vTexto), 0)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Refreshes the licence limits before returning the active-user counts per profile, so callers
    ''' can compare the counts against the vvvLic globals.
    ''' </summary>
    Public Shared Function CargarColaboradoresActivosPorPerfilesCount() As UsuariosActivos
        CargarLicencias()
        Return DAOColaboradores.GetColaboradorActivosPorPerfilesCount()

    End Function

    ''' <summary>
    ''' Compares the active users in each profile group with the licence limits just parsed by
    ''' CargarLicencias and warns about every group at or over its limit.
    ''' </summary>
    Public Shared Function CompruebaColaboradoresActivos() As Boolean
        CargarLicencias()

        Try
            Dim miActivos As New UsuariosActivos
            miActivos = DAOColaboradores.GetColaboradorActivosPorPerfilesCount()
            ' A missing count result is reported as an invalid licence and returns False.
            If IsNothing(miActivos) Then
                MsgBox("Licencia inválida")
                Return False
            End If


            Dim textoMSG As String = ""
            ' A group is flagged when its active count is at least its limit and above zero. For
            ' example, 10 supervisors licensed with 10 active is flagged, while a group with no
            ' active users is never flagged, even if its limit is 0.
            If miActivos.Empresas >= vvvLicEmpresas And miActivos.Empresas > 0 Then
                textoMSG &= String.Format("Licencias de {0} superadas ({1}) activas ahora ({2}) {3}", "Empresa", vvvLicEmpresas, miActivos.Empresas, vbNewLine)
            End If
            If miActivos.Supervisores >= vvvLicSupervisores And miActivos.Supervisores > 0 Then
                textoMSG &= String.Format("Licencias de {0} superadas ({1}) activas ahora ({2}) {3}", "Supervisor", vvvLicSupervisores, miActivos.Supervisores, vbNewLine)
            End If
            If miActivos.DirComercial >= vvvLicDirComerciales And miActivos.DirComercial > 0 Then
                textoMSG &= String.Format("Licencias de {0} superadas ({1}) activas ahora ({2}) {3}", "Director Comercial", vvvLicDirComerciales, miActivos.DirComercial, vbNewLine)
            End If
            If miActivos.DirTecnico >= vvvLicDirTecnicos And miActivos.DirTecnico > 0 Then
                textoMSG &= String.Format("Licencias de {0} superadas ({1}) activas ahora ({2}) {3}", "Técnico", vvvLicDirTecnicos, miActivos.DirTecnico, vbNewLine)
            End If
            If miActivos.Posiciones >= vvvLicOperadores And miActivos.Posiciones > 0 Then
                textoMSG &= String.Format("Licencias de {0} superadas ({1}) activas ahora ({2}) {3}", "Agente-Operador", vvvLicOperadores, miActivos.Posiciones, vbNewLine)
            End If
            If miActivos.Comerciales >= vvvLicComerciales And miActivos.Comerciales > 0 Then
                textoMSG &= String.Format("Licencias de {0} superadas ({1}) activas ahora ({2}) {3}", "Comercial", vvvLicComerciales, miActivos.Comerciales, vbNewLine)
            End If
            If miActivos.Tecnicos >= vvvLicTecnicos And miActivos.Tecnicos > 0 Then
                textoMSG &= String.Format("Licencias de {0} superadas ({1}) activas ahora ({2}) {3}", "Técnico", vvvLicTecnicos, miActivos.Tecnicos, vbNewLine)
            End If
            If miActivos.Recepcion >= vvvLicRecepcion And miActivos.Recepcion > 0 Then
                textoMSG &= String.Format("Licencias de {0} superadas ({1}) activas ahora ({2}) {3}", "Agente-Recepción", vvvLicRecepcion, miActivos.Recepcion, vbNewLine)
            End If
            If miActivos.PredictivaAdmin >= vvvLicPreAdmin And miActivos.PredictivaAdmin > 0 Then
                textoMSG &= String.Format("Licencias de {0} superadas ({1}) activas ahora ({2}) {3}", "Predictiva-Admin", vvvLicPreAdmin, miActivos.PredictivaAdmin, vbNewLine)
            End If
            If miActivos.PredictivaAgente >= vvvLicPreAgent And miActivos.PredictivaAgente > 0 Then
                textoMSG &= String.Format("Licencias de {0} superadas ({1}) activas ahora ({2}) {3}", "Predictiva-Agente", vvvLicPreAgent, miActivos.PredictivaAgente, vbNewLine)
            End If
            If miActivos.AdministrativosFacturacion >= vvvLicCallariaFac And miActivos.AdministrativosFacturacion > 0 Then
                textoMSG &= String.Format("Licencias de {0} superadas ({1}) activas ahora ({2}) {3}", "CallaRiaFac", vvvLicCallariaFac, miActivos.AdministrativosFacturacion, vbNewLine)
            End If
            If miActivos.AdministrativosTecnicos >= vvvLicCallariaSat And miActivos.AdministrativosTecnicos > 0 Then
                textoMSG &= String.Format("Licencias de {0} superadas ({1}) activas ahora ({2}) {3}", "CallaRiaSat", vvvLicCallariaSat, miActivos.AdministrativosTecnicos, vbNewLine)
            End If

            ' All exceeded groups are listed in a single warning. After the user closes
            ' frmActivos, the whole check runs again.
            If textoMSG.Length > 0 Then
                MsgBox(textoMSG, MsgBoxStyle.Exclamation, "AVISO: LICENCIAS SUPERADAS")
                frmActivos.ShowDialog()
                CompruebaColaboradoresActivos()
            End If

            ' True is returned once the warnings and any re-checks have run, and False only when
            ' the counts are missing or an exception occurs.
            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function

End Class
End Namespace

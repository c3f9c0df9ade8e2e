' Checks the contacts of one campaign list against the LR and writes the answers back to the list.
' The grid shows the list one page at a time, from the page and rows-per-page combos.
' PrepararFicheroCSV writes one CSV line for each contact value that needs checking, into the
' origin folder. btnLRIniciarComprobacion starts an external client on that CSV without waiting
' for it, and Timer1 polls it until it exits. btnLRActualizar then reads the client's "success"
' file from the destination subfolder, updates the list rows, advances the request counter and
' saves the settings. API key, secret, folders, counter and channel persist as one "|"-separated
' setting under the key "LRConfig".
Imports System
Imports System.IO
Imports System.Text
Imports Newtonsoft.Json


Public Class frmRobinsonOficial
    ''' <summary>
    ''' Campaign and list codes are set from outside the form; while either is Nothing, paging and
    ''' reading do nothing.
    ''' </summary>
    Public Campana As String
    Public Lista As String
    Public CampanaNombre As String
    Public ListaNombre As String



    Private Sub btnAyuda_Click(sender As Object, e As EventArgs) Handles btnAyuda.Click
        Dim pag As String = "http://www.empresa.example/NewsLetters/lista_robinson.html"


    End Sub


    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    Private Sub CargarLista()


    End Sub


    ''' <summary>
    ''' Refills the page combos for the current filter, shows the row total on the preview button
    ''' and loads the selected page, or shows the no-data label when the total is 0.
    ''' </summary>
    Private Sub PaginarLista()
        On Error Resume Next
        Dim nrowsTotal As Long = 0

        If IsNothing(Campana) Then Exit Sub
        If IsNothing(Lista) Then Exit Sub
        If Not Me.Visible Then Exit Sub
        If Me.Tag = "." Then Exit Sub

        ' The "." marker is raised while SetPagesNumberInCombo works on the page and rows combos.
        ' Any selection change it raises then meets the marker in the combo handlers and in
        ' LeerLista, so paging does not re-enter itself.
        Me.Tag = "."
        nrowsTotal = BC.BCListaTrabajo.SetPagesNumberInCombo(cboRowsPageLT, cboPagesLT, Campana, "*", Lista, chkSoloRobinson.Checked)
        Me.Grid.DataSource = Nothing
        Me.Tag = ""
        If nrowsTotal = 0 Then
            btnAplicarFiltro.Text = "Vista previa (s/d)"
            lblHayDatos.Visible = True
        Else
            btnAplicarFiltro.Text = String.Format("Vista previa ({0}) ", nrowsTotal)
            LeerLista()
        End If

    End Sub


    ''' <summary>
    ''' Binds the grid to the page numbered by cboPagesLT, sized by cboRowsPageLT, optionally
    ''' limited to contacts already marked Robinson. Both combos must hold the values PaginarLista
    ''' put there.
    ''' </summary>
    Private Sub LeerLista()
        On Error Resume Next
        If IsNothing(Campana) Then Exit Sub
        If IsNothing(Lista) Then Exit Sub
        If Not Me.Visible Then Exit Sub
        If Me.Tag = "." Then Exit Sub

        lblHayDatos.Visible = False

        Me.Grid.DataSource = BC.BCListaTrabajo.Lista_GetByCampanaPager(Campana, "*", Lista, CLng(cboPagesLT.Text), cboRowsPageLT.Text, chkSoloRobinson.Checked)

        If Grid.RowCount > 0 Then
            Grid.Visible = True
        Else
            lblHayDatos.Visible = True
            Grid.Visible = False
        End If
    End Sub

    Private Sub btnAplicarFiltro_Click(sender As Object, e As EventArgs) Handles btnAplicarFiltro.Click
        PaginarLista()
    End Sub

    ''' <summary>
    ''' The client process started by Ejecutar; Timer1_Tick reads it until it has exited.
    ''' </summary>
    Dim p As Process
    Dim config As String = ""
    Dim api As String = ""
    Dim key As String = ""
    ''' <summary>
    ''' The origin folder for the prepared CSV. It is empty until loaded from the setting; then
    ''' GuardarParametrica and NuevaLinea default it to the LR\origen folder under the application
    ''' path.
    ''' </summary>
    Dim rutao As String = ""
    Dim rutad As String = ""
    Dim tipo As String = ""
    ''' <summary>
    ''' Starts the client without waiting for it. Timer1 polls it every 1000 ms, and it is started
    ''' only once the process has started, so a launch that fails leaves nothing to poll.
    ''' </summary>
    Private Sub Ejecutar(app As String, ars As String)
        Dim command As String = ars
        If Environment.OSVersion.Platform = PlatformID.Unix Then command = ars.Replace("\", "\\") ' Mono splits the arguments the Unix way, where a backslash escapes the next character
        Dim archivo As String = app
        Dim info As New ProcessStartInfo(archivo, command)
        info.UseShellExecute = False
        info.ErrorDialog = False
        info.CreateNoWindow = True
        info.RedirectStandardOutput = True
        Try
            Timer1.Interval = 1000
            p = Process.Start(info)
            Timer1.Start()
        Catch ex As Exception
            txtAPI.Text = ex.Message
        End Try
    End Sub

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        GuardarParametrica()
    End Sub
    ''' <summary>
    ''' Saves the setting as "api|secret|origin|destination|counter|channel". Key and secret are
    ''' encrypted, and the destination is taken from the text box. The existing "LRConfig" row is
    ''' updated, or a new one is created when none is found.
    ''' </summary>
    Private Sub GuardarParametrica()
        Dim FicConf As New Parametrica


        FicConf = DAO.DAOParametrica.GetValueByKeyReturnParametrica("LRConfig", "S")
        If IsNothing(FicConf) Then
            FicConf = New Parametrica
        End If

        FicConf.Clave = "LRConfig"
        If rutao = "" Then rutao = MiRutaAplicacion + "LR\origen\"
        FicConf.Valor = String.Format("{0}|{1}|{2}|{3}|{4}|{5}", _
                                       Utils.CriptoUtil.Encriptar(txtAPI.Text), _
                                       Utils.CriptoUtil.Encriptar(txtSecret.Text), _
                                       rutao, txtRutaDestino.Text, peticion, cboTipo.Text)

        DAO.DAOParametrica.InsertUpdate(FicConf)

    End Sub
    ''' <summary>
    ''' Reverses GuardarParametrica: splits on "|" and expects the six fields in the same order,
    ''' decrypting the first two. It then builds the CSV name from the counter, campaign and list.
    ''' For example, counter 3, campaign C1 and list L2 give "00003_C1_L2.csv".
    ''' </summary>
    Private Sub LeerParametrica()
        config = NoNulos(BC.Base.LeeParametro("LRConfig", "S"))
        If config <> "" Then
            Dim c As String() = config.Split("|"c)
            api = Utils.CriptoUtil.Desencriptar(c(0))
            key = Utils.CriptoUtil.Desencriptar(c(1))

            rutao = c(2)
            rutad = c(3)
            peticion = NoNulosN(c(4))
            tipo = c(5)
        End If


        txtFicheroO.Text = String.Format("{0:00000}_{1}_{2}.csv", peticion, Campana, Lista)
        txtRutaDestino.Text = rutad

        txtAPI.Text = api
        txtSecret.Text = key
        cboTipo.Text = tipo


    End Sub

    ''' <summary>
    ''' Locks the LR buttons before loading the settings, so the text-change handlers fired by
    ''' filling the boxes can re-enable only what the disk state allows.
    ''' </summary>
    Private Sub frmRobinsonOficial_Load(sender As Object, e As EventArgs) Handles Me.Load

        Try


            BotonesLRLock()
            LeerParametrica()
            BC.Base.LoadRowsPage(cboRowsPageLT)
            ' Rows per page is restored from the user's saved setting for this form, with "10"
            ' when none exists.
            cboRowsPageLT.Text = GetSetting(Application.ProductName, Me.Name, "cboRowsPageLT", "10")


        Catch ex As Exception

        End Try

    End Sub

    Private Sub txtRutaDestino_TextChanged(sender As Object, e As EventArgs) Handles txtRutaDestino.TextChanged
        ' This runs first. It only looks for results and creates no folder, so a path still being
        ' typed leaves nothing on disk; txtRutaDestino_Leave creates the destination.
        Dim existe As String = comprobarSiHayResultados()
        If existe <> "" Then
            btnLRActualizar.Enabled = True
            btnVerGenerado.Visible = True
        Else
            btnVerGenerado.Visible = False
        End If
        If System.IO.Directory.Exists(txtRutaDestino.Text) Then
            grpDestino.Text = "Ruta destino (comprobada)"
            txtRutaDestino.BackColor = Color.Chartreuse
            If txtFicheroO.Text <> "" Then
                btnLRPrepararFichero.Enabled = True
            End If
        Else
            grpDestino.Text = "Ruta destino (no creada, crear ruta)"
            BotonesLRLock()
            txtRutaDestino.BackColor = Color.Salmon

        End If
    End Sub


    Private Sub txtRutaDestino_Leave(sender As Object, e As EventArgs) Handles txtRutaDestino.Leave
        ' The destination is created once the user leaves the box, not on every keystroke, and checked
        ' again. A path that cannot be created stays marked as not created.
        On Error Resume Next
        If txtRutaDestino.Text <> "" AndAlso Not compruebaDirectorio(txtRutaDestino.Text) Then Directory.CreateDirectory(txtRutaDestino.Text) : txtRutaDestino_TextChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Disables every step of the LR sequence. The handlers re-enable each one only when its input
    ''' exists on disk: the destination folder, the prepared file or a result file.
    ''' </summary>
    Private Sub BotonesLRLock()
        btnLRPrepararFichero.Enabled = False
        btnLRVerFichero.Enabled = False
        btnLRIniciarComprobacion.Enabled = False
        btnLRActualizar.Enabled = False
    End Sub

    ''' <summary>
    ''' Both combo handlers share the "." guard, so refills done by PaginarLista itself do not
    ''' trigger another paging pass.
    ''' </summary>
    Private Sub cboPagesLT_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPagesLT.SelectedIndexChanged

        If Me.Tag = "." Then Exit Sub

        PaginarLista()
    End Sub

    Private Sub cboRowsPageLT_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboRowsPageLT.SelectedIndexChanged
        If Me.Tag = "." Then Exit Sub
        PaginarLista()

    End Sub

    Private Sub btnLRPrepararFichero_Click(sender As Object, e As EventArgs) Handles btnLRPrepararFichero.Click
        PrepararFicheroCSV()
    End Sub

    ''' <summary>
    ''' Builds the request CSV from the list's rows. The old file is deleted first because
    ''' NuevaLinea appends. For phone or SMS, each non-empty telefono1, telefono2, Movil and
    ''' telefono3 becomes its own line, so one contact can give up to four lines. For DNI or email,
    ''' only the tax ID or email column is used.
    ''' </summary>
    Private Sub PrepararFicheroCSV()
        Dim lineacsv As String
        Dim dt As New DataTable
        Dim telefono As String = ""
        Dim tipoc As String = ""
        Dim contactoid As Long
        Dim idlista As Long

        Dim cif As String = ""

        Dim email As String = ""


        dt = DAO.DAOListasTrabajo.GetByCampanaListaParaLR(Campana, Lista)
        If IsNothing(dt) Then SinDatos() : Exit Sub
        If dt.Rows.Count <= 0 Then SinDatos() : Exit Sub

        If compruebaFichero(rutao + txtFicheroO.Text) Then
            File.Delete(rutao + txtFicheroO.Text)
        End If

        btnLRPrepararFichero.Enabled = False
        btnLRPrepararFichero.BackColor = Color.Salmon
        Progreso.Maximum = dt.Rows.Count
        Progreso.Minimum = 0
        lblEstado.Text = ""
        For r = 0 To dt.Rows.Count - 1
            Progreso.Value = r + 1
            lblEstado.Text = String.Format("Preparando {0}/{1}", r + 1, dt.Rows.Count)
            stStatus.Refresh()
            tipoc = NoNulos(dt.Rows(r).Item("ContactoTipo"))
            cif = NoNulos(dt.Rows(r).Item("id fiscal"))
            email = NoNulos(dt.Rows(r).Item("email"))
            contactoid = NoNulosN(dt.Rows(r).Item("ContactoID"))
            idlista = NoNulosN(dt.Rows(r).Item("ID"))


            ' The channel is chosen by the first letter of the channel combo's text: T phone, S
            ' SMS, D tax ID, E email. Any other letter writes nothing.
            Select Case Mid(cboTipo.Text, 1, 1)
                Case "T", "S" 'Teléfono , SMS
                    telefono = NoNulos(dt.Rows(r).Item("telefono1"))
                    If telefono <> "" Then
                        If EsNecesarioIraLR(cboTipo.Text, telefono, email, cif) Then
                            lineacsv = NuevaLinea(tipoc, contactoid, telefono, cboTipo.Text, cif, email, idlista)
                        End If
                    End If
                    telefono = NoNulos(dt.Rows(r).Item("telefono2"))
                    If telefono <> "" Then
                        If EsNecesarioIraLR(cboTipo.Text, telefono, email, cif) Then
                            lineacsv = NuevaLinea(tipoc, contactoid, telefono, cboTipo.Text, cif, email, idlista)
                        End If
                    End If
                    telefono = NoNulos(dt.Rows(r).Item("Movil"))
                    If telefono <> "" Then
                        If EsNecesarioIraLR(cboTipo.Text, telefono, email, cif) Then
                            lineacsv = NuevaLinea(tipoc, contactoid, telefono, cboTipo.Text, cif, email, idlista)
                        End If
                    End If
                    telefono = NoNulos(dt.Rows(r).Item("telefono3"))
                    If telefono <> "" Then
                        If EsNecesarioIraLR(cboTipo.Text, telefono, email, cif) Then
                            lineacsv = NuevaLinea(tipoc, contactoid, telefono, cboTipo.Text, cif, email, idlista)
                        End If
                    End If


                Case "D" 'DNI
                    If cif <> "" Then
                        If EsNecesarioIraLR(cboTipo.Text, telefono, email, cif) Then
                            lineacsv = NuevaLinea(tipoc, contactoid, telefono, cboTipo.Text, cif, email, idlista)
                        End If
                    End If

                Case "E" 'Email
                    If email <> "" Then
                        If EsNecesarioIraLR(cboTipo.Text, telefono, email, cif) Then
                            lineacsv = NuevaLinea(tipoc, contactoid, telefono, cboTipo.Text, cif, email, idlista)
                        End If
                    End If
            End Select

        Next
        btnLRPrepararFichero.BackColor = Color.White
        ' Re-checks the file so the view and start buttons reflect whether any line was actually
        ' written.
        StatusFicheroO()
        Progreso.Value = 0
        lblEstado.Text = "Preparación terminada"
    End Sub
    Private Sub SinDatos()

    End Sub

    ''' <summary>
    ''' Decides whether a value is sent. A value already in the Robinson list is skipped unless
    ''' chkForzar is ticked; a value not in the list is always sent. Phone and SMS use the same
    ''' phone lookup.
    ''' </summary>
    Private Function EsNecesarioIraLR(ByVal tipo As String, ByVal numero As String, ByVal email As String, cif As String) As Boolean

        Dim yaestaenrobinson As Boolean = False
        Select Case tipo.Substring(0, 1)
            Case "T" 'Teléfono
                yaestaenrobinson = DAO.DAORobinson.IsTelefonoRobinson(numero, "0")
            Case "S" 'SMS
                yaestaenrobinson = DAO.DAORobinson.IsTelefonoRobinson(numero, "0")
            Case "D" 'DNI
                yaestaenrobinson = DAO.DAORobinson.IsNifRobinson(cif)
            Case "E" 'Email
                yaestaenrobinson = DAO.DAORobinson.IsEmailRobinson(email)
        End Select

        If yaestaenrobinson And chkForzar.Checked = True Then
            Return True
        ElseIf yaestaenrobinson Then
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' The last CSV line written by NuevaLinea.
    ''' </summary>
    Dim l As String = ""
    ''' <summary>
    ''' Appends one line to the origin CSV, creating the folder if needed. Only the list ID,
    ''' zero-padded to nine digits, and the checked value are written. For example, ID 1234 with
    ''' phone 600111222 gives "000001234","600111222". The writer is opened and closed for each
    ''' line.
    ''' </summary>
    Private Function NuevaLinea(ByVal contactotipo As String, ByVal contactoid As Long, ByVal numero As String, ByVal tipo As String, ByVal cif As String, ByVal email As String, ByVal idlista As Long) As String
        Dim directorio As String

        If rutao = "" Then
            directorio = MiRutaAplicacion + "LR\origen\"
            rutao = directorio
        Else
            directorio = rutao
        End If

        If Not compruebaDirectorio(directorio) Then MkDir(directorio)

        directorio = directorio + txtFicheroO.Text

        Dim FCSV As StreamWriter = New StreamWriter(directorio, True, System.Text.Encoding.UTF8)


        Select Case tipo.Substring(0, 1)
            Case "T" 'Teléfono
                l = String.Format("""{2:000000000}"",""{3}""", "PhoneSimple", contactotipo, idlista, numero)
            Case "S" 'SMS
                l = String.Format("""{2:000000000}"",""{3}""", "SmsSimple", contactotipo, idlista, numero)
            Case "D" 'DNI
                l = String.Format("""{2:000000000}"",""{3}""", "DNI_NIF_NIE", contactotipo, idlista, cif)
            Case "E" 'Email
                l = String.Format("""{2:000000000}"",""{3}""", "Email", contactotipo, idlista, email)
        End Select



        FCSV.WriteLine(l)
        FCSV.Close()
        FCSV.Dispose()

        Return ""

    End Function

    Private Sub txtFicheroO_TextChanged(sender As Object, e As EventArgs) Handles txtFicheroO.TextChanged
        StatusFicheroO()
    End Sub
    ''' <summary>
    ''' Enables viewing the prepared file and starting the check only while the CSV exists in the
    ''' origin folder.
    ''' </summary>
    Private Sub StatusFicheroO()

        Dim existe As Boolean = compruebaFichero(rutao + txtFicheroO.Text)

        If existe Then
            btnLRVerFichero.Enabled = True
            btnLRVerFichero.BackColor = Color.Chartreuse
            txtFicheroO.BackColor = Color.Chartreuse
            grpOrigen.Text = "Fichero preparado"
            btnLRIniciarComprobacion.Enabled = True
        Else
            btnLRVerFichero.BackColor = Color.White
            btnLRVerFichero.Enabled = False
            txtFicheroO.BackColor = Color.White
            grpOrigen.Text = "Fichero origen"
            btnLRIniciarComprobacion.Enabled = False
        End If
    End Sub

    Private Sub btnLRVerFichero_Click(sender As Object, e As EventArgs) Handles btnLRVerFichero.Click
        If compruebaFichero(rutao + txtFicheroO.Text) Then
            Process.Start(rutao + txtFicheroO.Text)
        End If

    End Sub

    ''' <summary>
    ''' Asks for confirmation first; answering No leaves the file in place.
    ''' </summary>
    Private Sub btnBorrarFichero_Click(sender As Object, e As EventArgs) Handles btnBorrarFichero.Click
        If MsgBox("Va a borrar el fichero preparado para consultar la LR" + vbCrLf + "¿ Seguro ?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "BORRADO DEL FICHERO PREPARADO (SI EXISTE)") = MsgBoxResult.No Then Exit Sub
        Dim fichero As String = txtFicheroO.Text


        If compruebaFichero(rutao + txtFicheroO.Text) Then
            File.Delete(rutao + txtFicheroO.Text)
        End If
        StatusFicheroO()
    End Sub
    ''' <summary>
    ''' The client's output folder is a subfolder of the destination, named after the input file
    ''' without its extension. For example, destination D:\out and input 00003_C1_L2.csv give
    ''' D:\out\00003_C1_L2\ with a trailing separator.
    ''' </summary>
    Private Function RutaFinalDestino(ByVal o As String) As String
        Dim r1 As String = txtRutaDestino.Text
        Dim r2 As String = System.IO.Path.GetFileNameWithoutExtension(o)

        Dim r3 As String = IO.Path.Combine(r1, r2) + IO.Path.DirectorySeparatorChar
        Return r3
    End Function
    ''' <summary>
    ''' Checks that the client executable exists. It then removes any earlier output folder for this
    ''' file, so results from a previous run cannot be read as new ones.
    ''' </summary>
    Private Sub btnLRIniciarComprobacion_Click(sender As Object, e As EventArgs) Handles btnLRIniciarComprobacion.Click

        If MsgBox("Va a iniciar el proceso de consulta a la LR" + vbCrLf + "¿ Seguro ?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "CONFIRMACIÓN DE INICIO DE CONSULTA LR") = MsgBoxResult.No Then Exit Sub

        Dim app As String = MiRutaAplicacion + "LR\slr-client-cli-win.exe"

        If Not compruebaFichero(app) Then
            MessageBox.Show("Falta: " + app)
            Exit Sub
        End If
        Dim infichero As String = rutao + txtFicheroO.Text

        Dim rutaout As String = RutaFinalDestino(infichero)

        If compruebaDirectorio(rutaout) Then Directory.Delete(rutaout, True)

        Dim telefono As String = "T"



        ' Maps the channel combo's first letter to the client's channel name, the same names
        ' NuevaLinea uses.
        Select Case Mid(cboTipo.Text, 1, 1)
            Case "T" 'Teléfono
                telefono = "PhoneSimple"
            Case "S" 'SMS
                telefono = "SmsSimple"
            Case "D" 'DNI
                telefono = "DNI_NIF_NIE"
            Case "E" 'Email
                telefono = "Email"
        End Select

        ' Arguments are space-separated key=value pairs; each path is quoted so a space in it does not
        ' split it. On Windows a backslash before a quote escapes it, so the folder's closing
        ' backslash is doubled.
        Dim ars As String = String.Format("inputCsv=""{0}"" outputFolder=""{1}"" channel={2} key={3} secret={4}", infichero, If(rutaout.EndsWith("\"), rutaout + "\", rutaout), telefono, txtAPI.Text, txtSecret.Text)

        Ejecutar(app, ars)


    End Sub

    ''' <summary>
    ''' Runs each second after the client starts. Once the process has exited, polling stops and the
    ''' update button is enabled. Until then, its redirected output is shown in the status label.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If p.HasExited Then
            Timer1.Stop()
            lblEstado.Text = "Proceso de consulta terminado"
            btnLRActualizar.Enabled = True
        Else
            Dim reader As StreamReader = p.StandardOutput
            Dim salida As String = reader.ReadToEnd
            reader.Close()
            reader.Dispose()
            lblEstado.Text = salida
        End If
    End Sub
    ''' <summary>
    ''' Finds the first file in the output folder whose path contains "success" and returns it. It
    ''' also shows btnVerGenerado and keeps the path in its Tag. It returns an empty string when the
    ''' folder or such a file is missing.
    ''' </summary>
    Private Function comprobarSiHayResultados() As String

        Dim infichero As String = rutao + txtFicheroO.Text

        Dim rutaout As String = RutaFinalDestino(infichero)
        btnVerGenerado.Visible = False
        btnVerGenerado.Tag = ""
        If Not compruebaDirectorio(rutaout) Then Return ""
        For Each f As String In My.Computer.FileSystem.GetFiles(rutaout)
            If f.Contains("success") Then
                btnVerGenerado.Visible = True
                btnVerGenerado.Tag = f
                Return f
            End If
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Reads the result CSV, taking field 0 as the list row ID, 1 as the checked value, 2 as the
    ''' result and 4 as the signature. Rows whose first field is not numeric, such as a header, get
    ''' ID 0 and are not written. A malformed line is reported and skipped.
    ''' </summary>
    Private Sub ActualizarRespuestas(fichero As String)

        If Not compruebaFichero(fichero) Then Exit Sub

        Dim i As Integer
        Dim idcontacto As Long
        Dim linea As String
        Dim contactoid As Long
        Dim telefono As String
        Dim positivo As String
        Dim positivomotivo As String
        Dim firma As String

        ' Holds up to six fields for each row, filled from index 0 in file order.
        Dim campo(5) As String
        Dim npositivos As Long = 0
        Using parser As New FileIO.TextFieldParser(fichero, System.Text.Encoding.UTF8, False)

            parser.TextFieldType = FileIO.FieldType.Delimited
            parser.SetDelimiters(",")
            While Not parser.EndOfData
                Try
                    'Process row
                    Dim currentRow As String() = parser.ReadFields()


                    i = 0

                    For Each campov As String In currentRow
                        campo(i) = campov
                        i += 1
                    Next


                    If IsNumeric(campo(0)) Then
                        idcontacto = campo(0)
                    Else
                        idcontacto = 0
                    End If

                    telefono = campo(1)
                    positivo = campo(2)
                    firma = campo(4)


                    If idcontacto > 0 Then
                        ActualizaResultado(idcontacto, telefono, positivo, firma)
                    End If
                    lblEstado.Text = String.Format("Actualizando ... {0}", npositivos)
                    stStatus.Refresh()
                    npositivos += 1

                Catch ex As FileIO.MalformedLineException
                    MsgBox("Line " & ex.Message & "is not valid and will be skipped.")
                End Try
            End While
            lblEstado.Text = String.Format("Terminada la actualización")
            stStatus.Refresh()

        End Using

    End Sub

    ''' <summary>
    ''' The first parameter receives the list row ID read from field 0 of the result file.
    ''' </summary>
    Private Sub ActualizaResultado(idlista As Long, campo As String, positivo As String, firma As String)
        DAO.DAOListasTrabajo.UpdateConsultaLRTelefono(idlista, campo, positivo, firma)
    End Sub
    ''' <summary>
    ''' Request counter saved in the setting and used as the five-digit prefix of the CSV name.
    ''' </summary>
    Dim peticion As Long = 0
    ''' <summary>
    ''' The counter is advanced and saved only after the answers are written, then the grid is
    ''' repaged to show them.
    ''' </summary>
    Private Sub btnLRActualizar_Click(sender As Object, e As EventArgs) Handles btnLRActualizar.Click
        Dim fichero As String = comprobarSiHayResultados()
        If fichero = "" Then
            MessageBox.Show("Sin Datos para actualizar") : Exit Sub
        End If
        ActualizarRespuestas(fichero)
        peticion += 1
        GuardarParametrica()
        PaginarLista()
    End Sub

    ''' <summary>
    ''' Runs after the form is visible, so the "see results" button reflects a result file left by
    ''' an earlier run.
    ''' </summary>
    Private Sub frmRobinsonOficial_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        comprobarSiHayResultados()
    End Sub

    ''' <summary>
    ''' Looks the file up again instead of trusting the button's Tag, so a file removed since the
    ''' last check is not opened.
    ''' </summary>
    Private Sub btnVerGenerado_Click(sender As Object, e As EventArgs) Handles btnVerGenerado.Click
        Dim fichero As String = comprobarSiHayResultados()
        If compruebaFichero(fichero) Then
            Process.Start(fichero)
        End If

    End Sub

    Private Sub btnPositivos_Click(sender As Object, e As EventArgs) Handles btnPositivos.Click
        Dim codCampana As String = ""
        Dim nomCampana As String = ""
        Dim codLista As String = ""
        Dim nomLista As String = ""

        Dim usuario As String = ""
        Dim usuarionombre As String = ""

        codCampana = Me.Campana
        nomCampana = Me.CampanaNombre
        codLista = Me.Lista
        nomLista = Me.ListaNombre
        usuario = vvvUsu
        usuarionombre = vvvUsuNombre

        Dim fdesde As String = ""
        Dim fhasta As String = ""

        ' The report covers today only: both dates are the current day as dd/MM/yyyy.
        fdesde = Now.ToString("dd/MM/yyyy")
        fhasta = Now.ToString("dd/MM/yyyy")

        Dim t As String = "N"


        BCInformes.CargaInforme(12, 6, codCampana, nomCampana, codLista, nomLista, usuario, usuarionombre, fdesde, fhasta, "", "", "", "", True, False, t)


    End Sub

    ''' <summary>
    ''' Copies the whole grid, headers included, to the clipboard. Nothing is copied when the grid
    ''' gives no content.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Grid.SelectAll()
        Grid.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Dim dataObj As DataObject = Grid.GetClipboardContent()
        If Not IsNothing(dataObj) Then
            Clipboard.SetDataObject(dataObj)
        End If

    End Sub
End Class

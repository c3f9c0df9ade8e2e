' Times a pause and records it. Load stamps the start and starts the timer, and each tick rebuilds
' the elapsed time from that stamp into the label and the window title. Shown loads the pause
' reasons, and each change of reason writes the user's paused state. Ending the pause needs a
' reason; it inserts one Acciones row whose duration is in minutes and then closes the form, and
' FormClosed stops the timer.
Imports System.Data.SqlClient
Imports System.IO

Public Class frmDescanso

    ''' <summary>
    ''' Public and False by default; when true, ending the pause also calls the queue pause/play
    ''' routine for the user's extension before the row is written.
    ''' </summary>
    Public isAsterisk As Boolean = False


    ''' <summary>
    ''' These four fields are overwritten on each tick; mostrarTiempo displays them and btnFinPausa
    ''' turns them into minutes.
    ''' </summary>
    Private hora As Integer = 0
    Private minuto As Integer = 0
    Private segundo As Integer = 0
    Private milisegundo As Integer = 0
    ''' <summary>
    ''' Load resets this, so timing starts when the form loads rather than when it is constructed.
    ''' </summary>
    Private inicio As Date = Now

    Private Sub frmDescanso_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Stop()
    End Sub

    Private Sub frmDescanso_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            ' The timer starts before LeerImagen, which rethrows: a failed photo lookup is shown
            ' here and the pause is still timed.
            inicio = Now
            Timer1.Start()
            LeerImagen()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs from Shown, so the form is already visible while the reasons are read from MotivosNA in
    ''' their orden sequence.
    ''' </summary>
    Private Sub CargarMotivos()
        Try
            Dim sql As String = "select codigo, descripcion from MotivosNA order by orden"

            cboMotivo.DisplayMember = "descripcion"
            cboMotivo.ValueMember = "codigo"

            cboMotivo.DataSource = ObtenerDatos(sql)
            cboMotivo.ResetText()

            ' With any rows loaded, the first reason is preselected, so btnFinPausa's empty-reason
            ' check only stops the user if the list came back empty.
            If cboMotivo.Items.Count > 0 Then
                cboMotivo.SelectedIndex = 0
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub LeerImagen()

        Try

            Dim vIDCode As String
            Dim vID As Long

            Dim cn As New SqlConnection(strConexion)
            Dim cmdID As New SqlCommand("SELECT ID FROM Colaboradores WHERE Codigo=@codigo", cn)
            cmdID.Parameters.AddWithValue("@codigo", If(vvvUsu, ""))

            cn.Open()

            ' A missing collaborator gives an empty string here, so it falls to the non-numeric
            ' branch and ID 0 is used for the photo lookup.
            vIDCode = Convert.ToString(cmdID.ExecuteScalar)

            If IsNumeric(vIDCode) Then
                vID = vIDCode
            Else
                vID = 0
            End If

            Dim cmd As New SqlCommand("SELECT foto  FROM FotosC where id=" & fsqEntero(vID), cn)

            Dim arrImagen() As Byte

            arrImagen = TryCast(cmd.ExecuteScalar, Byte())
            cn.Close()
            cn.Dispose()

            ' No photo row, or a row whose photo is null, gives Nothing, and the default picture is used.
            If Not IsNothing(arrImagen) Then

                Dim ms As New MemoryStream(arrImagen)
                Foto.Image = Image.FromStream(ms)

            Else

                Foto.Image = System.Drawing.Image.FromHbitmap(My.Resources._default.GetHbitmap)

            End If

        Catch ex As Exception
            ' Rethrown to frmDescanso_Load, which shows the message while the timer keeps running.
            Throw
        Finally

        End Try
    End Sub

    Private Sub btnFinPausa_Click(sender As Object, e As EventArgs) Handles btnFinPausa.Click

        Dim sql As String
        ' Literal SQL fragments, each carrying its own trailing comma: Venta and Led are stored as
        ' 0, and both order columns as Null.
        Dim vLED As String = "0,"
        Dim vVenta As String = "0,"
        Dim pedidoSR As String = "Null,"
        Dim pedidoNR As String = "Null,"
        Dim accion As String

        If cboMotivo.Text = "" Then
            MsgBox("Por favor, indique motivo de la pausa NA", vbQuestion, "MOTIVO DE PAUSA NA")
            Exit Sub
        End If

        accion = "Tiempo NA (" & cboMotivo.Text & ")"

        ' Duration in minutes with fractional seconds, e.g. 1 h 2 min 30 s gives 60 + 2 + 0.5 =
        ' 62.5; tenths of a second are dropped.
        Dim vTiempo As Single = (hora * 60) + minuto + (segundo / 60)

        If isAsterisk Then
            'Pongo la extensión en PLAY
            Call NorviNor.CRM.BC.BCAsterisk.QueuePausePlay(vvvUsuExt, "2121", False)
        End If

        ' The 22 columns listed here must stay in the same order as the values appended below.
        sql = "INSERT INTO Acciones ("
        sql &= "Cuestionario,"
        sql &= "Localizador,"
        sql &= "Adjuntos,"
        sql &= "Fecha,"
        sql &= "Campana,"
        sql &= "Lista,"
        sql &= "Operador,Origen,"
        sql &= "Supervisor,"
        sql &= "Extension,"
        sql &= "Accion,"
        sql &= "Duracion,"
        sql &= "ContactoID,"
        sql &= "ContactoTipo,"
        sql &= "Resultado,"
        sql &= "Articulo,"
        sql &= "IDLista,"
        sql &= "Venta,"
        sql &= "Led,"
        sql &= "PedidoSr,"
        sql &= "PedidoNr,"
        sql &= "Nota) VALUES ("

        sql &= preTexto("") & ","
        sql &= preTexto("") & ","
        sql &= preTexto("") & ","
        sql &= FecHoraSql(Now) & ","
        sql &= "@campana,"
        sql &= "@lista,"
        sql &= "@operador,@origen,"
        sql &= "@supervisor,"
        sql &= "@extension,"
        sql &= "'PNA',"
        sql &= numSql(vTiempo) & ","    'duracion
        sql &= fsqEntero(0) & ","    'contactoID
        sql &= "'C',"   'contactoTipo
        sql &= "'-',"   'Resultado
        sql &= "'NA',"  'Articulo
        sql &= fsqEntero(0) & "," 'ID de la lista (cliente)
        sql &= vVenta
        sql &= vLED
        sql &= pedidoSR
        sql &= pedidoNR
        ' The note holds the "Tiempo NA (reason)" text built above.
        sql &= preTexto(accion)
        sql &= ")"

        Using cn As New SqlConnection(strConexion)
            Using cmd As New SqlCommand(sql, cn)
                cmd.Parameters.AddWithValue("@campana", If(vvvUsuCampana, ""))
                cmd.Parameters.AddWithValue("@lista", If(vvvUsuLista, ""))
                cmd.Parameters.AddWithValue("@operador", If(vvvUsu, ""))
                cmd.Parameters.AddWithValue("@origen", If(vvvUsu, ""))
                cmd.Parameters.AddWithValue("@supervisor", If(vvvUsuSupervisor, ""))
                cmd.Parameters.AddWithValue("@extension", Trim(vvvUsuExt))
                cn.Open()
                cmd.ExecuteNonQuery()
            End Using
        End Using

        ' Closing raises FormClosed, which stops the timer.
        Close()

    End Sub

    Public Sub mostrarTiempo()
        ' Builds hh:mm:ss:t, e.g. 0 h 5 min 7 s 300 ms shows "00:05:07:3"; the hours are not
        ' capped at two digits.
        Label1.Text = Me.hora.ToString.PadLeft(2, "0") & ":"
        Label1.Text &= Me.minuto.ToString.PadLeft(2, "0") & ":"
        Label1.Text &= Me.segundo.ToString.PadLeft(2, "0") & ":"
        Label1.Text &= Me.milisegundo.ToString.PadLeft(1, "0")
        Label1.Refresh()
        Me.Text = "En pausa:" & Label1.Text
    End Sub


    ''' <summary>
    ''' Elapsed time is read from the clock since the pause began, so ticks that come late (a busy
    ''' UI thread) lose no time; it is shown to the tenth of a second.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim t As TimeSpan = Now - inicio
        ' Hours come from TotalHours, so a pause over a day keeps counting up, while minutes and
        ' seconds are the remainders; 750 ms becomes 7 tenths.
        hora = Int(t.TotalHours) : minuto = t.Minutes : segundo = t.Seconds : milisegundo = t.Milliseconds \ 100
        mostrarTiempo()

    End Sub

    Private Sub cboMotivo_SelectedIndexChanged(sender As Object, e As EventArgs)
        Dim formAccionesDetalle As New frmAccionesDetalle()
        formAccionesDetalle.PoneEstadoColaborador("TNA (" & cboMotivo.Text & ")")
    End Sub

    Private Sub frmDescanso_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        ' Loads the reasons only after the form is shown, then brings it in front of other
        ' windows.
        CargarMotivos()
        Me.BringToFront()

    End Sub

    Private Sub cboMotivo_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles cboMotivo.SelectedIndexChanged

        If Not IsNothing(cboMotivo.Text) Then
            ' Each reason change writes "En pausa [reason]" as the user's state, so the stored
            ' state follows the current selection.
            Dim newEstado As String = String.Format("En pausa [{0}]", cboMotivo.Text)
            NorviNor.CRM.DAO.DAOColaboradores.UpdateOnlyEstado(vvvUsu, newEstado)
        End If

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)

    End Sub
End Class

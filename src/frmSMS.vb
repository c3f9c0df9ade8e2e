''' <summary>
''' Sends an SMS to each row of Grid through the active provider of SMSConfigWS (Esendex or Mensatek).
''' The text is typed or comes from a template (MiRutaAplicacion\PlantillasSMS\name.txt), merged with each
''' contact's data; every SMS sent is kept in table SMS with its action.
''' </summary>
Public Class frmSMS
    ''' <summary>
    ''' The template path is built by plain concatenation, so MiRutaAplicacion has to end with a
    ''' path separator, and this trailing backslash lets a template name plus ".txt" be appended
    ''' directly.
    ''' </summary>
    Private ReadOnly Plantillas As String = MiRutaAplicacion & "PlantillasSMS\"

    Public Sub New()
        InitializeComponent()
        ' Loads the SMS settings that Enviar later reads through vvvSMSConfigWS. The same call is
        ' made after frmSMSConfig saves.
        DAO.DAOSms.GetSmsConfig()
        If IO.Directory.Exists(Plantillas) Then
            ' Only .txt files are offered, by name without extension. A missing folder simply
            ' leaves the list empty.
            For Each f As String In IO.Directory.GetFiles(Plantillas, "*.txt")
                cboPlantilla.Items.Add(IO.Path.GetFileNameWithoutExtension(f))
            Next
        End If
    End Sub

    Private Sub cboPlantilla_TextChanged(sender As Object, e As EventArgs) Handles cboPlantilla.TextChanged
        ' TextChanged also fires while typing, so Texto is replaced only when the text matches an
        ' existing template file. Otherwise whatever was typed in Texto stays.
        If IO.File.Exists(Plantillas & cboPlantilla.Text & ".txt") Then Texto.Text = IO.File.ReadAllText(Plantillas & cboPlantilla.Text & ".txt")
    End Sub

    Private Sub btnEnviar_Click(sender As Object, e As EventArgs) Handles btnEnviar.Click
        ' The form closes after Enviar in every case, including when no provider is active and
        ' only the message box was shown.
        Enviar()
        Close()
    End Sub

    Public Sub Enviar()
        If IsNothing(vvvSMSConfigWS) Then
            MsgBox("No hay ningún proveedor de SMS activo", MsgBoxStyle.OkOnly, Text)
            Exit Sub
        End If
        For Each r As DataGridViewRow In Grid.Rows
            Dim tel As String = Trim(NoNulos(r.Cells("Móvil").Value))
            ' Rows without a mobile number are skipped entirely: nothing is sent and nothing is
            ' stored.
            If tel = "" Then Continue For
            Dim id As Long = NoNulosN(r.Cells("ID").Value), tipo As String = NoNulos(r.Cells("T").Value)
            Dim t As String = Texto.Text
            ' t is reset from Texto.Text on every row, so one contact's merged values never reach
            ' the next. An ID of 0 (empty cell through NoNulosN) sends the text unmerged.
            If id <> 0 Then BC.BCEmail.MergeFieldsInBody(t, tipo, id)
            Dim ok As Boolean
            ' "Esendex" in any case goes to Esendex. Any other provider goes to Mensatek, using
            ' the certified call when CERT_CIF is filled. A Mensatek send counts as done when it
            ' returns any non-empty string.
            If UCase(vvvSMSConfigWS.Proveedor) = "ESENDEX" Then
                ok = BC.BCSMS.EsendexEnviarSMS(tel, t)
            ElseIf vvvSMSConfigWS.CERT_CIF <> "" Then
                ok = BC.BCSMS.MensatekEnviarSMSCertificado(tel, t) <> ""
            Else
                ok = BC.BCSMS.MensatekEnviarSMS(tel, t) <> ""
            End If
            ' Only successful sends are logged.
            If ok Then
                ' The Acciones row is written first because its returned ID links the SMS row. @p2
                ' (the operator) also fills Origen, and the action code is the AccionesTipo row
                ' with Sms=1.
                Dim idAccion As Long = MailSMS.EMAIL.Insertar("INSERT INTO Acciones (Fecha,Campana,Lista,Operador,Extension,Accion,ContactoID,ContactoTipo,Nota,Origen) VALUES (GETDATE(),@p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7,@p2)",
                    vvvUsuCampana, vvvUsuLista, vvvUsu, vvvUsuExt, BC.Base.LeeCampo("Sms=1", "AccionesTipo", "Codigo"), id, tipo, t)
                MailSMS.EMAIL.Insertar("INSERT INTO SMS (IdAccion,Campana,Lista,Operador,Enviado,Destinatario,Telefono,Texto,DestinatarioID,DestinatarioT) VALUES (@p0,@p1,@p2,@p3,GETDATE(),@p4,@p5,@p6,@p7,@p8)",
                    idAccion, vvvUsuCampana, vvvUsuLista, vvvUsu, NoNulos(r.Cells("Nombre").Value), tel, t, id, tipo)
            End If
        Next
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Close()
    End Sub
End Class

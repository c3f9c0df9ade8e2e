''' <summary>
''' Error dialog that shows a failed operation's details and lets the user retry, accept, or send a
''' report to support. Every button sets DialogResult to OK and hides the form rather than closing
''' it, so the caller can tell retry from accept only by reading btnReintentar.Tag after ShowDialog
''' returns. The send path builds a plain-text report and mails it through EnviaMailInterno. On
''' activation, the explanation label is chosen by matching known database error texts in
''' Descripcion.
''' </summary>
Public Class frmError

    Private Sub btnReintentar_Click(sender As Object, e As EventArgs) Handles btnReintentar.Click
        ' A "." tag is the retry signal for the caller, since DialogResult alone cannot tell retry
        ' from accept.
        Me.btnReintentar.Tag = "."
        Me.DialogResult = DialogResult.OK
        Me.Hide()
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        ' An empty tag means no retry.
        Me.btnReintentar.Tag = ""
        Me.DialogResult = DialogResult.OK
        Me.Hide()
    End Sub

    Private Sub btnEnviar_Click(sender As Object, e As EventArgs) Handles btnEnviar.Click
        Dim mSubject As String
        Dim mMensaje As String = ""
        Dim cConex As String
        ' The report carries the connection string only in the form returned by
        ' CriptoUtil.Encriptar.
        cConex = NorviNor.CRM.Utils.CriptoUtil.Encriptar(strConexion)


        Me.btnEnviar.Enabled = False
        Me.btnEnviar.Text = "..Enviando.."
        ' Refresh repaints the disabled button at once, before the blocking lookup and send run on
        ' the UI thread.
        Me.btnEnviar.Refresh()


        ' Runs before the report is built, and the report then reads vvvIPPublica.
        Call AveriguaIp()

        mMensaje += "------------------------------------------" & vbCrLf
        mMensaje += "Aplicacion :" & Application.ProductName & vbCrLf
        mMensaje += "Versión    :" & Application.ProductVersion & vbCrLf
        mMensaje += "------------------------------------------" & vbCrLf
        mMensaje += "Cliente    :" & MiRazonSocial & vbCrLf
        mMensaje += "Email      :" & MiEmail & vbCrLf
        mMensaje += "Licencia   :" & MiLicencia & vbCrLf
        mMensaje += "------------------------------------------" & vbCrLf
        mMensaje += "Fecha Hora :" & FormatDateTime(Now(), DateFormat.GeneralDate) & vbCrLf
        mMensaje += "IP         :" & vvvIPPublica & vbCrLf
        mMensaje += "------------------------------------------" & vbCrLf
        mMensaje += "Conexión   :" & cConex & vbCrLf
        mMensaje += "Proceso    :" & Me.Punto.Text & vbCrLf
        mMensaje += "Error Nº   :" & Me.Codigo.Text & vbCrLf
        mMensaje += "Descripción:" & Me.Descripcion.Text & vbCrLf
        mMensaje += "Comando    :" & Me.Comando.Text & vbCrLf & vbCrLf & vbCrLf
        mSubject = "Situación de Error"

        ' The support form opens modally only after the mail call returns.
        Call EnviaMailInterno(mMensaje, mSubject)


        Dim f = New frmSoporte
        f.ShowDialog()
        f.Dispose()


        ' A sent report closes the dialog as an accept, not a retry.
        Me.btnReintentar.Tag = ""
        Me.DialogResult = DialogResult.OK
        Me.Hide()
    End Sub

    Private Sub GroupBox3_Enter(sender As Object, e As EventArgs) Handles GroupBox3.Enter

    End Sub

    Private Sub frmError_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Checks both the Spanish and English wording of each message, and the first matching
        ' branch wins.
        If Me.Descripcion.Text.IndexOf("No se ha inicializado la propiedad ConnectionString") >= 0 _
            Or Me.Descripcion.Text.IndexOf("The ConnectionString property has not been initialized") >= 0 Then

            Me.lblDescripcion.Text = "Error de conexión a la BBDD " & vbCrLf
            Me.lblDescripcion.Text += "Recomendamos que Pulse [Reintentar] " & vbCrLf
            Me.lblDescripcion.Text += "Si persiste el error, por favor Pulse [Enviar] y solicite Soporte"

        ElseIf Me.Descripcion.Text.IndexOf("Los datos de cadena o binarios se truncarían") >= 0 _
            Or Me.Descripcion.Text.IndexOf("String or binary data would be truncated") >= 0 Then

            Me.lblDescripcion.Text = "Error de tamaño de campo al insertar o actualizar datos " & vbCrLf
            Me.lblDescripcion.Text += "Recomendamos que Pulse [Enviar] para que desde Soporte le indiquen " & vbCrLf
            Me.lblDescripcion.Text += "el campo o campos que exceden el tamaño definido" & vbCrLf
            Me.lblDescripcion.Text += "Este error puede producirse en importación de datos o en la segmentación para la creación de listas de trabajo" & vbCrLf
            Me.lblDescripcion.Text += "Debido a que alguno de los campos de la hoja Excel tiene un tamaño superior al admitido en la BBDD" & vbCrLf
            Me.lblDescripcion.Text += "Si es el caso revise los campos de la hoja Excel, ajuste el tamaño y vuelva a intentarlo" & vbCrLf

        Else
            ' Any other description, including an empty one, gets the timeout explanation.
            Me.lblDescripcion.Text = "Error de conexión a la BBDD, el tiempo de respuesta excede el esperado " & vbCrLf
            Me.lblDescripcion.Text += "Recomendamos que Pulse [Reintentar] " & vbCrLf
            Me.lblDescripcion.Text += "Si persiste el error, por favor Pulse [Enviar] y solicite Soporte"
        End If

    End Sub
End Class

''' <summary>
''' Loads one sent email by its ID and shows it in a new non-modal form, with the body rendered as
''' HTML or as plain text. Ver fills every field and sets the hidden lblHtml flag, which the resize
''' handler later reads to choose the visible panel. For HTML bodies, Ver writes a temporary file
''' whose path the closing handler reads from Tag to delete it.
''' </summary>
Public Class frmVistaEmail
    ' Shows a sent mail (Emails row) with the campaign, list and reason of its action.
    Public Shared Sub Ver(idMail As Long)
        ' The left join still loads a mail whose action row is missing, leaving campaign, list and
        ' reason empty.
        Dim dt As DataTable = MailSMS.EMAIL.Datos("select e.*,a.Campana,a.Lista,a.Articulo from Emails e left join Acciones a on a.ID=e.IdAccion where e.ID=@p0", idMail)
        ' An ID with no matching row simply shows nothing.
        If dt.Rows.Count = 0 Then Exit Sub
        Dim r As DataRow = dt.Rows(0), f As New frmVistaEmail
        f.Destinatario.Text = NoNulos(r("DestinatarioNombre")) : f.Email.Text = NoNulos(r("Destinatario")) : f.CC.Text = NoNulos(r("CC")) : f.CCO.Text = NoNulos(r("CCO"))
        f.Asunto.Text = NoNulos(r("Asunto")) : f.Adjuntos.Text = NoNulos(r("Adjuntos")) : f.lblFecha.Text = NoNulos(r("Fecha")) : f.lblPrioridad.Text = NoNulos(r("Prioridad"))
        f.lblCampana.Text = NoNulos(r("Campana")) : f.lblLista.Text = NoNulos(r("Lista")) : f.lblMotivo.Text = NoNulos(r("Articulo")) : f.lblAcuse.Visible = NoNulosBool(r("Acuse"))
        f.lblHtml.Text = If(NoNulosBool(r("Html")), "S", "N")
        If f.lblHtml.Text = "S" Then
            ' The file name comes from the ID, so mail 42 becomes email42.html in the temp folder,
            ' and opening the same mail twice reuses that file.
            f.Tag = IO.Path.Combine(IO.Path.GetTempPath(), "email" & idMail & ".html")
            ' The body must be on disk before the browser navigates to it.
            IO.File.WriteAllText(f.Tag, NoNulos(r("Cuerpo")))
            f.WB.Navigate(f.Tag)
        Else
            f.Texto.Text = NoNulos(r("Cuerpo"))
        End If
        ' Each call opens its own form and returns at once.
        f.Show()
    End Sub
    Private Sub frmVistaEmail_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
    End Sub
    Private Sub frmVistaEmail_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Me.Tag holds the temporary file's path.
        If compruebaFichero(Me.Tag) = True Then Kill(Me.Tag)
    End Sub

    Private Sub frmVistaEmail_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Private Sub frmVistaEmail_Shown(sender As Object, e As EventArgs) Handles Me.Shown
    End Sub

    Private Sub frmVistaEmail_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' The hidden lblHtml text is the body mode: "S" shows the browser panel, anything else the
        ' plain-text panel, each stretched to the header's width.
        If lblHtml.Text = "S" Then
            PanelVP.Left = tblCabecera.Left
            PanelVP.Width = tblCabecera.Width
            PanelVP.Visible = True
            PanelVP.BringToFront()
        Else
            PanelEdicion.Left = tblCabecera.Left
            PanelEdicion.Width = tblCabecera.Width
            PanelEdicion.Visible = True
            PanelEdicion.BringToFront()
        End If
    End Sub
End Class

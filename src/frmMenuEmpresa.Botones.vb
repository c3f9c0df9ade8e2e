' Click handlers for the company menu form, each opening another form or calling a shared message
' or help routine, with no state shared between them. Most handlers show a form's default
' instance, so clicking again while it is open reuses that window. The sessions and contact
' buttons create a new form on every click instead.
Partial Public Class frmMenuEmpresa
    Inherits System.Windows.Forms.Form

    Private Sub btnParametrica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnParametrica.Click
        frmParametrica.Show()
    End Sub

    Private Sub btnListaRobinson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListaRobinson.Click
        frmRobinson.Show()
    End Sub

    Private Sub btnCallaRiaFAC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCallaRiaFAC.Click
        frmMenuCitifac.Show()
    End Sub

    Private Sub btnMensatekSMSConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMensatekSMSConfig.Click
        frmSMSMensatekConfig.Show()
    End Sub

    Private Sub btnPredictiva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPredictiva.Click
        frmPredictivaConfig.Show()
    End Sub
    Private Sub btnPredictivaAgente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPredictivaAgente.Click
        frmPredictivaMenu.Show()
    End Sub

    Private Sub btnLeadsReacibidos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeadsReacibidos.Click
        frmLeadsRecibidos.Show()
    End Sub

    Private Sub btnCiTiqualify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCiTiqualify.Click
        frmQualify.Show()
    End Sub

    Private Sub btnSesiones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSesiones.Click
        ' A new instance is made on each click, so several session panels can be open at the same
        ' time.
        Dim sesiones As New frmPanelSesiones
        sesiones.Show()
    End Sub

    Private Sub btnMensajes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMensajes.Click
        ' The btnMsg handler further down makes the same call, so both buttons behave identically.
        NorviNor.CRM.BC.BCMensajes.VerMensajes()
    End Sub

    Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub btnDocWiki_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDocWiki.Click
        ' The form's own Name is passed so the manual routine can pick the entry for this menu.
        MostrarManual(Me.Name, "-")
    End Sub

    Private Sub btnVideos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVideos.Click
        VerVideos()
    End Sub

    Private Sub btnContacto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContacto.Click
        Dim frm As New frmPeticionAyuda
        ' Show(Me) makes this menu the owner of the request form.
        frm.Show(Me)
        ' The index is set after Show, so the form's Load has already run, and this choice of the
        ' third item replaces any default that Load selects.
        frm.cboMotivo.SelectedIndex = 2
    End Sub


    Private Sub btnMsgSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMsgSend.Click
        NorviNor.CRM.BC.BCMensajes.VerMensajesSend("")
    End Sub

    Private Sub btnMsg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMsg.Click
        NorviNor.CRM.BC.BCMensajes.VerMensajes()
    End Sub

End Class

Partial Public Class frmColaboradores
    ' Handlers of the card's Ventas "Ver PDF", "Perfil" and "Fax" buttons.
    Private Sub btnPolizaPDF_Click(sender As Object, e As EventArgs) Handles btnPolizaPDF.Click
        ' An empty ID means no partner is loaded, so there is nothing to print.
        If lblID.Text = "" Then Exit Sub
        ' The PDF goes to the user's temp folder and is named after the partner ID, so ID 17 gives
        ' "Colaborador_17.pdf".
        Dim vPdf As String = IO.Path.Combine(IO.Path.GetTempPath(), "Colaborador_" & lblID.Text & ".pdf")
        Dim imp As New NorviNor.CRM.Impresion.Imprimir
        ' The report gets the ID as one "name;value" string, such as "MiID;17".
        imp.ImprimirRpt(vvvAplicacion, "Colaboradores", "rptColaborador.rpt", "", String.Format("MiID;{0}", lblID.Text), True, vPdf)
        ' The PDF is opened through its shell association only when the print step actually
        ' produced the file.
        If IO.File.Exists(vPdf) Then Process.Start(vPdf)
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' Profiles maintenance; the list is reloaded keeping the chosen profile.
        Dim v As Object = cboPerfil.SelectedValue
        Dim Fr As New NorviNor.CRM.Mantenimientos.clsMantenimientos
        Fr.Mantenimiento("Perfiles", vvvAplicacion)
        CargarPerfiles()
        If v IsNot Nothing Then cboPerfil.SelectedValue = v
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' An empty fax number places no call.
        If txtFax.Text = "" Then Exit Sub
        Dim Mp As New NorviNor.CRM.Dialer.clsDialer
        Mp.Centratita = vvvCentralitaActiva
        Mp.Conexion = strConexion
        Mp.NTelefono = txtFax.Text
        Mp.Llamar(txtFax.Text, vvvUsu, vvvAplicacion, vvvCentralitaActiva)
        Mp = Nothing
    End Sub
End Class

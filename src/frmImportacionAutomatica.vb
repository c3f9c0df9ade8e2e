''' <summary>
''' Runs an import through BC.ImportadorAUT.CompruebaFicheros, passing the list box, an argument
''' string read from the Configuracion table on load, and the planning and delete-first checkboxes.
''' Command-line switches let it run unattended: /I clicks Start once the form is shown, and /F
''' clicks Exit after the import call returns.
''' </summary>
Public Class frmImportacionAutomatica
    ''' <summary>
    ''' Set in Inicio_Load, which runs before Shown, so it is filled before an automatic start.
    ''' </summary>
    Dim vvvArgServiceImport As String

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnInicio.Click

        btnInicio.Text = "<...>"
        ' The button stays disabled while the import call runs and is re-enabled only when the
        ' form is not closing afterwards.
        btnInicio.Enabled = False

        BC.ImportadorAUT.CompruebaFicheros(lb, vvvArgServiceImport, chkPlanificar.Checked, chkBorrarAntes.Checked)

        If CerrarAlterminar() Then
            btnSalir.PerformClick()
        Else
            btnInicio.Text = "Inicio"
            btnInicio.Enabled = True
        End If

    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    Private Function InicioAutomatico() As Boolean

        If Environment.GetCommandLineArgs.Length > 1 Then

            ' Index 0 is the executable path. The match is exact and case-sensitive, so "/i" is
            ' not recognised.
            For jjj As Integer = 0 To Environment.GetCommandLineArgs.Length - 1

                If Environment.GetCommandLineArgs(jjj) = "/I" Then Return True

            Next jjj

        End If

        Return False

    End Function

    Private Function CerrarAlterminar() As Boolean

        If Environment.GetCommandLineArgs.Length > 1 Then

            For jjj As Integer = 0 To Environment.GetCommandLineArgs.Length - 1

                If Environment.GetCommandLineArgs(jjj) = "/F" Then Return True

            Next jjj

        End If

        Return False

    End Function

    Private Sub Inicio_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Text = Application.ProductName & " V " & Application.ProductVersion & " (" & MiLicencia & ")"

        vvvArgServiceImport = BC.Base.LeeCampo("1=1", "Configuracion", "ArgImport")

    End Sub

    Private Sub frmImportacionAutomatica_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' Shown runs once the window is first visible, so with /I the import starts as soon as
        ' the form appears.
        If InicioAutomatico() Then btnInicio.PerformClick()

    End Sub

    Private Sub chkTrazarPantalla_CheckedChanged(sender As Object, e As EventArgs) Handles chkTrazarPantalla.CheckedChanged
        If chkTrazarPantalla.Checked Then
            ' The list box's Tag holds the trace choice, "." when on and empty when off.
            lb.Tag = "."
        Else
            lb.Tag = ""
        End If
    End Sub

    Private Sub frmImportacionAutomatica_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' This runs on every close, including the /F exit through btnSalir.
        BC.Base.CerrarAplicacion(Me.Name)
    End Sub
End Class

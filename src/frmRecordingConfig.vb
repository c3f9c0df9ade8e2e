' Lets the user choose a call log file, shows whether it exists, and saves its folder, file name
' and extension, plus a recordings folder, as per-user VB settings. When the form is shown and
' after a save, CargarRutas reloads the log folder and file name from those settings, and
' CompruebaRutas redisplays them with a status suffix. The file dialog handler writes the same two
' fields directly.
Imports System.IO

Public Class frmRecordingConfig
    Dim vFiltro As String = ".log"
    Dim vficheroLog As String
    Public vRutaLog As String
    Public vRutaGrabaciones As String
    Public vRutaLocalGrabaciones As String

    Public Const VVVRUTAPHONER = "C:\Users\Desarrollo\AppData\Roaming\Phoner\"

    Private Sub Label8_Click(sender As Object, e As EventArgs) Handles Label8.Click
        Try
            OFD.DefaultExt = vFiltro
            OFD.FileName = IIf(vficheroLog <> "", vficheroLog, "Anrufe")

            ' The dialog opens in the last chosen folder, or in the fixed default folder when none
            ' has been chosen yet.
            OFD.InitialDirectory = IIf(vRutaLog <> "", vRutaLog, VVVRUTAPHONER)
            If OFD.ShowDialog() <> DialogResult.OK Then Exit Sub
            vficheroLog = OFD.SafeFileName.ToString
            ' A trailing backslash is added because the full path is later built by plain
            ' concatenation (vRutaLog & vficheroLog).
            vRutaLog = Path.GetDirectoryName(OFD.FileName) & "\"
            CompruebaRutas()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub CompruebaRutas()
        Dim vF As String = vRutaLog & vficheroLog
        lblRutaGrabaciones.Text = vF
        If compruebaFichero(vF) Then
            lblRutaGrabaciones.Text = vF & " (ok)"
        Else
            Me.lblRutaGrabaciones.Text = vF & " (fichero no encontrado)"
        End If

        lblDestino.Text = NorviNor.CRM.BC.Base.GetPathAccreditationsSale("", "", "")
    End Sub
    Private Sub Aviso(atributo As String, ruta As String)
        MsgBox(String.Format("No existe {0} [{1}]", atributo, ruta), MsgBoxStyle.Exclamation, "ATENCIÓN")

    End Sub
    ''' <summary>
    ''' Checks run in order, and any failure warns and exits. The log settings are written before
    ''' the recordings folder is checked, so a missing recordings folder still leaves them saved but
    ''' skips GrabacionesVenta.
    ''' </summary>
    Private Sub btnGrabarRutas_Click(sender As Object, e As EventArgs) Handles btnGrabarRutas.Click

        Dim VVVRUTA As String = vRutaLog
        If Not Directory.Exists(VVVRUTA) Then
            Aviso("la ruta", VVVRUTA)
            Exit Sub
        End If
        Dim vFicheroLlamadas As String = vficheroLog
        If vFicheroLlamadas = "" Then
            Aviso("el fichero", vFicheroLlamadas)
            Exit Sub
        End If
        ' The extension keeps its dot, so "Anrufe.log" gives ".log".
        Dim s_vFicheroLlamadasExt As String = System.IO.Path.GetExtension(vFicheroLlamadas)
        If Not System.IO.File.Exists(VVVRUTA & vFicheroLlamadas) Then
            Aviso("el fichero", VVVRUTA & vFicheroLlamadas)
            Exit Sub
        End If

        'CARGO VARIABLES GLOBALES
        SaveSetting("NorviNor", "Configuracion", "RutaLogLlamadas", VVVRUTA)
        SaveSetting("NorviNor", "Configuracion", "FicheroLogLlamadas", vFicheroLlamadas)
        SaveSetting("NorviNor", "Configuracion", "ExtensionGrabaciones", s_vFicheroLlamadasExt)

        If Not Directory.Exists(vRutaGrabaciones) Then
            Aviso("la ruta", vRutaGrabaciones)
            Exit Sub
        End If

        SaveSetting("NorviNor", "Configuracion", "GrabacionesVenta", vRutaGrabaciones)
        CargarRutas()

        CompruebaRutas()


    End Sub
    Public Sub CargarRutas()
        ' Empty defaults apply when nothing has been saved yet, so CompruebaRutas then reports the
        ' file as not found.
        vRutaLog = GetSetting("NorviNor", "Configuracion", "RutaLogLlamadas", "")
        vficheroLog = GetSetting("NorviNor", "Configuracion", "FicheroLogLlamadas", "")
    End Sub
    Private Sub frmRecordingConfig_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        CargarRutas()
        CompruebaRutas()

    End Sub
End Class

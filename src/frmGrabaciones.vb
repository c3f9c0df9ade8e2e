''' <summary>
''' Lists the .wav recordings under a folder whose path is read with LeeCampo when the form is
''' shown, optionally narrowed to files whose names start with the picked date as yyyy_MM_dd. The
''' load button, any date change and the Shown event all rerun the same search. Picking a list entry
''' stores its full path in the play button's Tag and shows the button only if that file exists;
''' clicking it opens the file with its associated program.
''' </summary>
Public Class frmGrabaciones
    ''' <summary>
    ''' Set only in the Shown handler; every search reads it.
    ''' </summary>
    Dim MiRutaGRabaciones As String

    Private Sub btnCargar_Click(sender As Object, e As EventArgs) Handles btnCargar.Click
        LeerGrabaciones()
    End Sub
    Private Sub LeerGrabaciones()
        ' Clears the stored path so the play button cannot open a file from an earlier result.
        btnOir.Tag = ""
        btnOir.Visible = False


        lblEstado.Text = "Buscando en (" & MiRutaGRabaciones & ")"
        Application.DoEvents()

        Dim MiFiltro = ""
        If Fecha.Checked Then
            If IsDate(Fecha.Text) Then
                ' With the box checked, the search pattern becomes the date prefix followed by
                ' "*.wav". If the box is unchecked or the text is not a date, the pattern stays
                ' "*.wav" and matches all recordings.
                MiFiltro = Format(CDate(Fecha.Text), "yyyy_MM_dd")
            End If
        End If


        If Not compruebaDirectorio(MiRutaGRabaciones) Then
            MsgBox("No hay ruta para grabaciones (" & MiRutaGRabaciones & ")")
            Exit Sub
        End If


        Dim cont As Int64 = 0
        MiFiltro = MiFiltro & "*.wav"

        ' Searches subfolders too and returns full paths.
        Dim Todos As String() = System.IO.Directory.GetFiles(MiRutaGRabaciones, MiFiltro, System.IO.SearchOption.AllDirectories)

        ' When no files are found, the bound is -1, so this gives an empty array.
        Dim archivos(Todos.Length - 1) As String
        For Each foundFile In Todos
            Dim fileName = System.IO.Path.GetFileNameWithoutExtension(foundFile)
            archivos(cont) = foundFile.ToString()
            cont += 1
        Next
        Lista.DataSource = archivos

        If Lista.Items.Count > 0 Then
            lblEstado.Text = "Encontradas (" & Lista.Items.Count.ToString & ") grabaciones"
        Else
            lblEstado.Text = "No hay Grabaciones en (" & MiRutaGRabaciones & ")"
        End If
        Application.DoEvents()

    End Sub

    Private Sub frmGrabaciones_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        MiRutaGRabaciones = LeeCampo("ID=1", "Configuracion", "bdRutaGrabaciones")
        ' Setting Value can raise ValueChanged, which may run the search before the explicit call
        ' below.
        Fecha.Value = Now
        LeerGrabaciones()
    End Sub

    Private Sub btnOir_Click(sender As Object, e As EventArgs) Handles btnOir.Click
        If compruebaFichero(btnOir.Tag) Then
            ' Opens the file with the program Windows associates with .wav.
            Process.Start(btnOir.Tag)
        End If
    End Sub

    Private Sub Fecha_TextChanged(sender As Object, e As EventArgs) Handles Fecha.TextChanged
        LeerGrabaciones()
    End Sub

    Private Sub Fecha_ValueChanged(sender As Object, e As EventArgs) Handles Fecha.ValueChanged
        LeerGrabaciones()
    End Sub

    Private Sub Lista_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Lista.SelectedIndexChanged
        btnOir.Visible = False
        If Lista.SelectedIndex < 0 Then Exit Sub
        ' The list holds full paths, so this Tag is a usable path for the play button.
        btnOir.Tag = Lista.Items.Item(Lista.SelectedIndex).ToString()
        If compruebaFichero(btnOir.Tag) Then
            btnOir.Visible = True
        End If
    End Sub
End Class

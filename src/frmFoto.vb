''' <summary>Picture viewer opened by clsCiTiWeb.VerFoto: Text holds the file, CargarFoto shows it.</summary>
Public Class frmFoto
    Inherits System.Windows.Forms.Form

    Friend WithEvents Foto As PictureBox

    Public Sub New()
        ' Zoom scales the picture to fit the window while keeping its proportions.
        Foto = New PictureBox With {.Dock = DockStyle.Fill, .SizeMode = PictureBoxSizeMode.Zoom}
        Controls.Add(Foto)
        Name = "frmFoto" : ClientSize = New Size(800, 600) : StartPosition = FormStartPosition.CenterScreen
    End Sub

    Public Sub CargarFoto()
        Using s As New IO.FileStream(Text, IO.FileMode.Open, IO.FileAccess.Read)
            ' Image.FromStream needs its stream open for as long as the image lives. Copying into
            ' a new Bitmap lets the Using block close the file while the picture stays shown.
            Foto.Image = New Bitmap(Image.FromStream(s))
        End Using
    End Sub
End Class

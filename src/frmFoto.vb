''' <summary>Photo viewer of clsCallaRiaWeb.VerFoto: shows the file named in the title.</summary>
Public Class frmFoto
    Inherits Form
    Friend Foto As New PictureBox With {.Dock = DockStyle.Fill, .SizeMode = PictureBoxSizeMode.Zoom}

    Public Sub New()
        Controls.Add(Foto)
        Size = New Size(800, 600)
    End Sub

    Public Sub CargarFoto()
        Foto.Image = Image.FromFile(Text)
    End Sub
End Class

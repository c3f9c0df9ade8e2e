Partial Class frmQualify

    ''' <summary>Fills the source and target campaign combos; Me.Tag stays "." (handlers idle) until Shown clears it.</summary>
    Private Sub frmQualify_Load(sender As Object, e As EventArgs)
        Me.Tag = "."
        Base.CargarCampanasActivas(cboCampana)
        Base.CargarCampanasActivas(cboCampanaL)
    End Sub
End Class

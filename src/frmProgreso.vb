''' <summary>
''' Shows a progress bar with a counter label. Inicializar sets the range and shows the form, then
''' Avance updates the position.
''' </summary>
Public Class frmProgreso

    Public Sub Inicializar(ByRef _minimo As Long, ByRef _Maximo As Long)

        ' CInt throws if a Long is outside the Integer range.
        Me.Progreso.Minimum = CInt(_minimo)
        Me.Progreso.Maximum = CInt(_Maximo)

        Me.Show()
        Me.BringToFront()

    End Sub

    Public Sub Avance(ByRef _i As Long)
        Me.Progreso.Value = CInt(_i)
        Me.lblProgreso.Text = _i.ToString & "/" & Me.Progreso.Maximum.ToString()
        Me.lblProgreso.Refresh()
        Me.BringToFront()
    End Sub
End Class

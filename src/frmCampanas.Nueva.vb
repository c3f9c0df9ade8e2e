Partial Public Class frmCampanas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears every entry field, including MLL and LLC, so values from the campaign shown before
    ''' are not carried into the new one.
    ''' </summary>
    Private Sub btnNuevoC_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNuevoC.Click
        'Código de botón utilizado para crear una nueva campaña
        txtCodigoC.Text = "" 'Vaciar el campo Codigo Campaña
        txtNombreC.Text = ""  'Vaciar el campo Campaña
        InicioC.Clear() 'Vaciar el campo Desde
        FinalC.Clear() 'Vaciar el campo Hasta
        ' The ID field gets "0" instead of being emptied like the other fields.
        numIDCampana.Text = "0" 'digitar un cero en el campo ID Campaña
        MLL.Clear()
        LLC.Clear()
        PrecioM.Clear() 'Vaciar el campo Precio Minuto
        PrecioH.Clear() 'Vaciar el campo Precio Hora
        numDias.Clear() 'Vaciar el campo de Días
        numHorasDia.Clear() 'Vaciar el campo de Horas por Día
        numPosiciones.Clear() 'Vaciar el campo de Posiciones
        txtCodigoC.Focus() 'Colocar el Cursor en el campo Codigo Campaña
    End Sub

    ''' <summary>
    ''' Returns only the SELECT and FROM parts, with no WHERE or ORDER BY. The string ends in a
    ''' space, so a caller can append a clause directly.
    ''' </summary>
    Private Function CamposGridCampanas() As String
        ' The aliases hold spaces and accented letters, so they need brackets. The result columns
        ' take these names, so code that reads a column by name must use the alias exactly as
        ' written here. Only ID keeps its own name.
        Dim sql As String = "select t0.ID, t0.codigo as [Código], t0.descripcion as [Campaña], t0.Desde, t0.Hasta, t0.DiasS as [Días por Semana], t0.Dias as [Días],"
        ' Each piece starts with a space so it stays apart from the previous piece when they are
        ' joined.
        sql += " t0.HorasDia as [Horas Día], t0.Posiciones as [Posici ones],t0.Intentos "
        sql += " from Campanas as t0 "
        Return sql
    End Function
End Class

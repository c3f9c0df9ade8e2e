' Shows the program's progress window (frmProgreso) while a long task runs.
Public Module Progreso
    ''' <summary>
    ''' Ver sets the caption and the range first, and moves the bar only for a value inside that
    ''' range, bounds included.
    ''' </summary>
    Public Sub Ver(ByVal vTexto As String, ByVal vMinimo As Long, ByVal vMaximo As Long, ByVal vValor As Long, Optional ByVal vDoEvents As Boolean = False)
        frmProgreso.Text = vTexto
        frmProgreso.Inicializar(vMinimo, vMaximo)
        If vValor >= vMinimo AndAlso vValor <= vMaximo Then frmProgreso.Avance(vValor)
        If vDoEvents Then Application.DoEvents()
    End Sub

    Public Sub AvanceL(ByVal vI As Long, ByVal vTexto As String)
        frmProgreso.Text = vTexto
        If vI >= frmProgreso.Progreso.Minimum AndAlso vI <= frmProgreso.Progreso.Maximum Then frmProgreso.Avance(vI)
        ' Unlike Ver, every AvanceL call pumps pending window messages.
        Application.DoEvents()
    End Sub

    Public Sub Ocultar()
        frmProgreso.Hide()
    End Sub
End Module

' Stand-in for System.Windows.Forms.DataVisualization.Charting: Mono's Chart fails (BeginInit and most members are not
' implemented), so this Chart takes the members the designers set and draws the first series as labelled bars.
Namespace Global.System.Windows.Forms.DataVisualization.Charting
    Public Enum AreaAlignmentOrientations
        None = 0
        Vertical = 1
        Horizontal = 2
        All = 3
    End Enum
    Public Enum ChartColorPalette
        None = 0
        Bright = 1
    End Enum
    Public Enum SeriesChartType
        Column = 10
        Funnel = 33
    End Enum
    Public Class Area3DStyle
        Public Property Enable3D As Boolean
        Public Property Inclination As Integer
    End Class
    Public Class StripLine
    End Class
    Public Class Axis
        Public Property Title As String
        Public Property LineWidth As Integer
        Public ReadOnly Property StripLines As New List(Of StripLine)
    End Class
    Public Class ChartArea
        Public Property Name As String
        Public Property AlignmentOrientation As AreaAlignmentOrientations
        Public ReadOnly Property Area3DStyle As New Area3DStyle
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
    End Class
    Public Class LegendCell
        Public Property Name As String
        Public Property Text As String
    End Class
    Public Class LegendItem
        Public ReadOnly Property Cells As New List(Of LegendCell)
    End Class
    Public Class Legend
        Public Property Name As String
        Public Property Enabled As Boolean = True
        Public ReadOnly Property CustomItems As New List(Of LegendItem)
    End Class
    Public Class Title
        Public Property Name As String
        Public Property Text As String
        Public Property Font As Global.System.Drawing.Font
    End Class
    Public Class DataPointCustomProperties
        Public Property MarkerSize As Integer
    End Class
    Public Class DataPoint
        Public Property XValue As Object
        ''' <summary>
        ''' A single Double in this stub, whereas the real DataPoint keeps its Y values in a YValues
        ''' array.
        ''' </summary>
        Public Property YValue As Double
    End Class
    Public Class DataPointCollection
        Inherits List(Of DataPoint)
        Public Function AddXY(x As Object, y As Object) As Integer
            Add(New DataPoint With {.XValue = x, .YValue = Convert.ToDouble(y)})
            Return Count - 1
        End Function
    End Class
    Public Class Series
        Public Property Name As String
        Public Property ChartArea As String
        Public Property Legend As String
        Public Property ChartType As SeriesChartType
        Public Property Font As Global.System.Drawing.Font
        Public Property IsValueShownAsLabel As Boolean
        Public ReadOnly Property EmptyPointStyle As New DataPointCustomProperties
        Public ReadOnly Property Points As New DataPointCollection
    End Class
    Public Class Chart
        Inherits Control
        Implements Global.System.ComponentModel.ISupportInitialize
        Public Property BorderlineColor As Global.System.Drawing.Color
        Public Property Palette As ChartColorPalette
        Public ReadOnly Property ChartAreas As New List(Of ChartArea)
        Public ReadOnly Property Legends As New List(Of Legend)
        Public ReadOnly Property Series As New List(Of Series)
        Public ReadOnly Property Titles As New List(Of Title)
        Public Sub BeginInit() Implements Global.System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements Global.System.ComponentModel.ISupportInitialize.EndInit
        End Sub
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            ' Only the first series is drawn, always as bars scaled to its largest value (at least
            ' 1), whatever ChartType, titles, legends or palette say; the real Chart renders every
            ' series by its type.
            If Series.Count = 0 OrElse Series(0).Points.Count = 0 Then Return
            Dim pts = Series(0).Points, max = Math.Max(pts.Max(Function(p) p.YValue), 1), w = Width \ pts.Count
            For i = 0 To pts.Count - 1
                Dim h = CInt((Height - 30) * pts(i).YValue / max)
                e.Graphics.FillRectangle(Global.System.Drawing.Brushes.SteelBlue, i * w + 2, Height - 15 - h, w - 4, h)
                e.Graphics.DrawString(pts(i).XValue & ": " & pts(i).YValue, Font, Global.System.Drawing.Brushes.Black, i * w + 2, Height - 15)
            Next
        End Sub
    End Class
End Namespace

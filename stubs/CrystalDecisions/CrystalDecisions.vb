' Stand-in for CrystalDecisions (Crystal Reports engine and viewer): the report engine is not
' to be had here, so reports load by file name only, render and export nothing, and the viewer
' shows a notice instead of the report.
Imports System.ComponentModel

Namespace Global.CrystalDecisions.[Shared]
    Public Enum ConnectionInfoType
        Unknown = 0
        SQL = 2
    End Enum
    Public Enum OpenReportMethod
        OpenReportByDefault = 0
        OpenReportByTempCopy = 1
    End Enum
    Public Enum ExportFormatType
        NoFormat = 0
        Excel = 4
        PortableDocFormat = 5
    End Enum
    Public Enum ExportDestinationType
        NoDestination = 0
        DiskFile = 1
    End Enum

    Public Class ConnectionInfo
        Public Property ServerName As String
        Public Property UserID As String
        Public Property Password As String
        Public Property DatabaseName As String
        Public Property Type As ConnectionInfoType
    End Class
    Public Class TableLogOnInfo
        Public Property ConnectionInfo As New ConnectionInfo
        Public Property ReportName As String
    End Class
    Public Class TableLogOnInfos
        Inherits List(Of TableLogOnInfo)
    End Class

    Public Class ParameterValue
    End Class
    Public Class ParameterDiscreteValue
        Inherits ParameterValue
        Public Property Value As Object
    End Class
    Public Class ParameterValues
        Inherits List(Of ParameterValue)
    End Class
    Public Class ParameterField
        Public Property ParameterFieldName As String
        Public Property CurrentValues As New ParameterValues
    End Class
    Public Class ParameterFields
        Inherits List(Of ParameterField)
    End Class

    Public Class DiskFileDestinationOptions
        Public Property DiskFileName As String
    End Class
    Public Class ExportOptions
        Public Property DestinationOptions As Object
        Public Property ExportDestinationType As ExportDestinationType
        Public Property ExportFormatType As ExportFormatType
    End Class
    Public Class RequestContext
    End Class
End Namespace

Namespace Global.CrystalDecisions.CrystalReports.Engine
    Public Class Table
        Public Property LogOnInfo As New CrystalDecisions.Shared.TableLogOnInfo
        Public Sub ApplyLogOnInfo(logOnInfo As CrystalDecisions.Shared.TableLogOnInfo)
            Me.LogOnInfo = logOnInfo
        End Sub
    End Class
    Public Class Tables
        Inherits List(Of Table)
    End Class
    Public Class Database
        Public ReadOnly Property Tables As New Tables
    End Class
    Public Class PrintOptions
    End Class

    Public Class ReportDocument
        Inherits Component
        Public ReadOnly Property Database As New Database
        Public ReadOnly Property ExportOptions As New CrystalDecisions.Shared.ExportOptions
        Public ReadOnly Property PrintOptions As New PrintOptions
        Public Property FileName As String

        Public Sub Load(filename As String, Optional openMethod As CrystalDecisions.Shared.OpenReportMethod = 0)
            If Not IO.File.Exists(filename) Then Throw New IO.FileNotFoundException("Load report failed.", filename)
            Me.FileName = filename
        End Sub
        ' The report engine is not to be had here: parameters are taken and nothing is rendered.
        Public Sub SetParameterValue(name As String, val As Object)
        End Sub
        Public Sub Export(options As CrystalDecisions.Shared.ExportOptions)
        End Sub
        Public Sub Close()
        End Sub
    End Class
    Public Class ReportClass
        Inherits ReportDocument
    End Class
End Namespace

Namespace Global.CrystalDecisions.ReportSource
    Public Interface ICachedReport
        Property IsCacheable As Boolean
        Property ShareDBLogonInfo As Boolean
        Property CacheTimeOut As TimeSpan
        Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Function GetCustomizedCacheKey(request As CrystalDecisions.Shared.RequestContext) As String
    End Interface
    Public Class CachedReportConstants
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromMinutes(10)
    End Class
End Namespace

Namespace Global.CrystalDecisions.Windows.Forms
    Public Enum ToolPanelViewType
        None = 0
        GroupTree = 1
        ParameterPanel = 2
    End Enum

    Public Class CrystalReportViewer
        Inherits System.Windows.Forms.UserControl
        Private _source As Object
        Public Property ParameterFieldInfo As CrystalDecisions.Shared.ParameterFields
        Public Property ActiveViewIndex As Integer
        Public Property ShowLogo As Boolean
        Public Property ToolPanelView As ToolPanelViewType
        Public Property ReportSource As Object
            Get
                Return _source
            End Get
            Set(value As Object)
                _source = value
                Invalidate()
            End Set
        End Property
        ' No renderer here: printing sends nothing and zooming changes nothing.
        Public Sub PrintReport()
        End Sub
        Public Sub Zoom(zoomLevel As Integer)
        End Sub
        Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
            MyBase.OnPaint(e)
            Dim rpt = TryCast(_source, CrystalDecisions.CrystalReports.Engine.ReportDocument)
            If rpt IsNot Nothing Then e.Graphics.DrawString("Report viewer not available here: " & rpt.FileName, Font, Drawing.SystemBrushes.ControlText, 8, 8)
        End Sub
    End Class
End Namespace

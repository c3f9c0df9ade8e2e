' Stand-in for CrystalDecisions (Crystal Reports engine and viewer): the report engine is not
' to be had here, so reports load by file name only and render nothing; export writes a plain PDF
' (or a tab-separated sheet) listing the report's name and parameters, and the viewer shows the same list.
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
        ''' <summary>
        ''' Stays empty in this stub because Load reads nothing from the report file, so loops that
        ''' apply log-on info to each table do nothing; the real engine fills it with the report's
        ''' tables.
        ''' </summary>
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
            ' As Windows takes it: \ is a separator and a relative path starts at the program's folder.
            filename = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, filename.Replace("\"c, IO.Path.DirectorySeparatorChar))
            ' A missing file raises FileNotFoundException here, whereas the real engine raises its
            ' own LoadSaveReportException.
            If Not IO.File.Exists(filename) Then Throw New IO.FileNotFoundException("Load report failed.", filename)
            Me.FileName = filename
        End Sub
        Public ReadOnly Property Parametros As New Specialized.OrderedDictionary
        ''' <summary>
        ''' Any name is accepted here, unlike the real engine, which rejects a name the report does
        ''' not define; setting a name again replaces its value but keeps its first place in the
        ''' list.
        ''' </summary>
        Public Sub SetParameterValue(name As String, val As Object)
            Parametros(name) = val
        End Sub
        Public Function Lineas() As List(Of String)
            Dim l As New List(Of String) From {"Report: " & IO.Path.GetFileName(FileName)}
            For Each k As DictionaryEntry In Parametros : l.Add(k.Key & ": " & Convert.ToString(k.Value)) : Next
            Return l
        End Function
        Public Sub Export(options As CrystalDecisions.Shared.ExportOptions)
            ' ExportDestinationType is ignored in this stub, and the file always goes to
            ' DiskFileName; the real engine honours the destination type.
            Dim ruta As String = CType(options.DestinationOptions, CrystalDecisions.Shared.DiskFileDestinationOptions).DiskFileName
            If options.ExportFormatType = CrystalDecisions.Shared.ExportFormatType.Excel Then
                IO.File.WriteAllLines(ruta, Lineas().Select(Function(x) x.Replace(": ", vbTab)), Text.Encoding.UTF8)
                Return
            End If
            Dim t As New Text.StringBuilder("BT /F1 10 Tf 40 800 Td 14 TL")
            For Each x In Lineas() : t.Append(" (" & x.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)") & ") '") : Next
            t.Append(" ET")
            Dim objs = {"<< /Type /Catalog /Pages 2 0 R >>", "<< /Type /Pages /Kids [3 0 R] /Count 1 >>",
                "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Resources << /Font << /F1 5 0 R >> >> /Contents 4 0 R >>",
                "<< /Length " & t.Length & " >>" & vbLf & "stream" & vbLf & t.ToString & vbLf & "endstream",
                "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>"}
            Dim pdf As New Text.StringBuilder("%PDF-1.4" & vbLf), pos As New List(Of Integer)
            For i = 0 To objs.Length - 1
                pos.Add(pdf.Length) : pdf.Append((i + 1) & " 0 obj" & vbLf & objs(i) & vbLf & "endobj" & vbLf)
            Next
            Dim xref = pdf.Length
            pdf.Append("xref" & vbLf & "0 " & (objs.Length + 1) & vbLf & "0000000000 65535 f " & vbLf)
            For Each p In pos : pdf.Append(p.ToString("0000000000") & " 00000 n " & vbLf) : Next
            pdf.Append("trailer << /Size " & (objs.Length + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
            IO.File.WriteAllBytes(ruta, Text.Encoding.GetEncoding(1252).GetBytes(pdf.ToString))
        End Sub
        ''' <summary>
        ''' Empty in this stub, whereas the real Close releases the loaded report.
        ''' </summary>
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
            If rpt IsNot Nothing Then e.Graphics.DrawString(String.Join(vbCrLf, rpt.Lineas()), Font, Drawing.SystemBrushes.ControlText, 8, 8)
        End Sub
    End Class
End Namespace

' Supplies the Crystal Reports cache with a factory for the Contactos_1 report through
' ICachedReport. The cache calls CreateReport to get fresh ReportDocument instances and reads the
' fixed policy properties to decide whether, and for how long, to keep them.
Option Strict Off
Option Explicit On


#Region "ICachedReport Class"
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedContactos_1
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

#Region " Component Designer generated code "
    Public Sub New()
        MyBase.New()

    End Sub
#End Region

    ''' <summary>
    ''' Always reports True. The setter stores nothing, so assigning a value has no effect.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property


    ''' <summary>
    ''' Cached instances never share database logon info. The setter discards any value.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' The timeout always comes from the library's default constant, whatever is assigned.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As Contactos_1 = Nothing
        rpt = New Contactos_1
        ' Gives the new report this component's Site, so it sits in the same container as the
        ' component that created it.
        CType(rpt, CrystalDecisions.CrystalReports.Engine.ReportDocument).Site = Me.Site

        Return rpt

    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String _
    Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Returns Nothing for every request, so no customized key is supplied.
        Dim key As String = Nothing
        Return key
    End Function

End Class
#End Region

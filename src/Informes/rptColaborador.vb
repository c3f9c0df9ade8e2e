''' <summary>Typed report class for rptColaborador.rpt, as the report designer would generate it (used by CachedrptColaborador).</summary>
Public Class rptColaborador
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

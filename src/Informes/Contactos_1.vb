''' <summary>Typed report class for Contactos_1.rpt, as the report designer would generate it (used by CachedContactos_1).</summary>
Public Class Contactos_1
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

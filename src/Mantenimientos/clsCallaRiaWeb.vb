Namespace Mantenimientos
''' <summary>The web and photo viewer the callers name clsCallaRiaWeb is the class held in clsCiTiWeb.vb.</summary>
Public Class clsCallaRiaWeb
    Inherits clsCiTiWeb
End Class
End Namespace

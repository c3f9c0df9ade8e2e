Namespace Mantenimientos
''' <summary>The name most callers give the web/photo viewer clsCiTiWeb: the same class under its newer name.</summary>
Public Class clsCallaRiaWeb
    Inherits clsCiTiWeb
End Class
End Namespace

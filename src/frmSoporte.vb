''' <summary>Told after frmError has sent the error to support.</summary>
Public Class frmSoporte
End Class

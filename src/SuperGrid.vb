''' <summary>
''' Empty class with no members, so it adds nothing beyond Object.
''' </summary>
Public Class SuperGrid
End Class

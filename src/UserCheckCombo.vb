''' <summary>Combo with check items that the forms create in code; Abierto tells whether its list is shown.</summary>
Public Class UserCheckCombo
    Inherits ComboBox
    Public Property Abierto As Boolean
End Class

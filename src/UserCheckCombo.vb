''' <summary>Characteristics picker of the contact screens (frmAccionesDetalle, frmFicha2): a check list over the form.</summary>
Public Class UserCheckCombo
    Inherits CheckedListBox
    Public Abierto As Boolean
End Class

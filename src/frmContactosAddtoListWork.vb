''' <summary>
''' When the form loads, it hands cboCampana to Base.CargarCampanas; ContactoID and ContactoTipo are
''' public fields callers can set.
''' </summary>
Public Class frmContactosAddtoListWork
    Public ContactoID As Long
    Public ContactoTipo As String


    Private Sub frmContactosAddtoListWork_Load(sender As Object, e As EventArgs) Handles Me.Load
        Call NorviNor.CRM.BC.Base.CargarCampanas(cboCampana)
    End Sub
End Class

''' <summary>
''' Shows a phone number and a name, and makes a button blink from the time the form loads until it
''' closes.
''' </summary>
Public Class frmEntrante

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Each tick flips the button's visibility, so one blink cycle takes two ticks.
        If btnTel.Visible Then
            btnTel.Visible = False
        Else
            btnTel.Visible = True
        End If
    End Sub

    Public Sub Mostar(telefono As String, nombre As String)


        lblTelefono.Text = telefono
        lblNombre.Text = nombre

        Me.Show()

    End Sub

    ''' <summary>
    ''' Stopping here ends the blinking once closing begins.
    ''' </summary>
    Private Sub frmEntrante_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Timer1.Stop()
    End Sub

    Private Sub frmEntrante_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Timer1.Start()

    End Sub
End Class

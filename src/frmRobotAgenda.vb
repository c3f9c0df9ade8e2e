' Runs a hidden agenda robot: a timer, whose interval is read from and saved to the per-user
' application settings, periodically asks Acciones.LlamadasAgendadas.Comprobar to check scheduled
' calls. Load restores the stored interval (default 30000 ms) and applies it by clicking
' btnAplicar, so startup goes through the same validation as a manual apply. Each tick needs
' FlagMostrarVencidas, a successful ping and no open frmLlamadasAgendadas. The form buttons and
' the tray context menu start, stop, show or close the robot.
Imports System.ComponentModel

Public Class frmRobotAgenda

    Private Sub btnAplicar_Click(sender As Object, e As EventArgs) Handles btnAplicar.Click

        Dim ms As Long
        ' Parsing as Long keeps oversized input from failing in CInt. For example, "0" passes, is
        ' saved and disables the timer, while "abc" leaves everything unchanged.
        If Not Long.TryParse(Milisegundos.Text, ms) OrElse ms > Integer.MaxValue Then Exit Sub

        SaveSetting(Application.ProductName, "RobotAgenda", "Milisegundos", Milisegundos.Text)

        If ms > 0 Then
            ' Empty, non-numeric or above 2,147,483,647 ms text is rejected above and not saved.
            Timer1.Interval = CInt(ms)
            Timer1.Enabled = True
        Else
            Timer1.Enabled = False
        End If

        Visible = False

    End Sub

    Private Function HayInternet() As String

        vvvRedDisponible = False

        Dim resultado As String
        resultado = "NR"

        If My.Computer.Network.IsAvailable Then 'Ping comprobación de conectividad a internet, comprobamos una referencia de google

            Try
                If My.Computer.Network.Ping("www.google.com", 1000) Then
                    resultado = "S"
                    vvvRedDisponible = True
                Else
                    resultado = "NI"
                End If
            Catch ex As System.Net.NetworkInformation.PingException ' Handle exception.
                resultado = "NI"
            End Try

        Else

            resultado = "NR"

        End If

        Return resultado

    End Function

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        ' When the flag is False, each tick is skipped but the timer keeps running.
        If Not FlagMostrarVencidas Then Exit Sub

        If HayInternet() = "S" Then

            Dim f As Form

            ' An already open calls form makes the tick do nothing, so a new check never starts
            ' over it.
            For Each f In Application.OpenForms
                If f.Name = "frmLlamadasAgendadas" Then
                    Exit Sub
                End If
            Next

            Acciones.LlamadasAgendadas.Comprobar(Application.ProductName)

        End If

    End Sub

    Private Sub btnDetener_Click(sender As Object, e As EventArgs) Handles btnDetener.Click
        Timer1.Enabled = False
        Visible = False
    End Sub

    Private Sub frmRobotAgenda_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Hiding the tray icon before releasing it stops it from lingering in the notification
        ' area after exit.
        NotifyIcon1.Visible = False
        NotifyIcon1 = Nothing
        MenuC = Nothing
    End Sub

    Private Sub frmRobotAgenda_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        NotifyIcon1.Text = Application.ProductVersion

        Milisegundos.Text = GetSetting(Application.ProductName, "RobotAgenda", "Milisegundos", "30000")


        btnAplicar.PerformClick()

    End Sub

    Private Sub MenuC_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles MenuC.ItemClicked

        Dim itemName As String = e.ClickedItem.Name
        ' Items are matched by Name, and the same items also have their own Click handlers further
        ' down.
        Select Case itemName
            Case "Abrir"

                Visible = True
                BringToFront()

            Case "Detener"
                btnDetener.PerformClick()

            Case "Salir"
                Close()

            Case "Aplicar"

                btnAplicar.PerformClick()

        End Select

    End Sub

    Private Sub MenuC_Opening(sender As Object, e As CancelEventArgs) Handles MenuC.Opening

    End Sub

    Private Sub Abrir_Click(sender As Object, e As EventArgs) Handles Abrir.Click
        Show()
        Visible = True
        BringToFront()
    End Sub

    Private Sub frmRobotAgenda_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged

        ' The tooltip is refreshed only on visibility changes, and every start and stop path hides
        ' the form.
        If Timer1.Enabled Then
            NotifyIcon1.Text = Application.ProductName & " Control Agenda [Activo]"
        Else
            NotifyIcon1.Text = Application.ProductName & " Control Agenda [No Activo]"
        End If


    End Sub

    Private Sub Detener_Click(sender As Object, e As EventArgs) Handles Detener.Click
        Timer1.Enabled = False
        Visible = False
    End Sub

    Private Sub Aplicar_Click(sender As Object, e As EventArgs) Handles Aplicar.Click
        ' Re-enables the timer at its current interval without rereading or saving the text box.
        Timer1.Enabled = True
        Visible = False
    End Sub

    Private Sub Salir_Click(sender As Object, e As EventArgs) Handles Salir.Click
        Close()
    End Sub

End Class

' Drives the date-range selection of the reports form. Each period button computes a start and end
' date from the calendar's today date into Desde1 and Hasta1, then calls MarcarSeleccion, which
' copies the dates typed in Desde and Hasta into the calendar selection. Picking dates in the
' calendar writes them back to Desde and Hasta as dd/MM/yyyy and moves the today date to the range
' end, so later period buttons are anchored there. Activation toggles the demo label, and
' CargarCombos groups the list loaders.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.OleDb


Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.ReportSource
Imports System.Windows.Forms.DataVisualization


Partial Public Class frmInformes
    Inherits System.Windows.Forms.Form

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The calendar selection moves only when both text boxes parse as dates; otherwise it keeps
    ''' its current range.
    ''' </summary>
    Private Sub MarcarSeleccion()
        If IsDate(Desde.Text) = True And IsDate(Hasta.Text) = True Then
            Fecha.SelectionStart = CDate(Desde.Text)
            Fecha.SelectionEnd = CDate(Hasta.Text)
        End If
    End Sub

    ''' <summary>
    ''' TodayDate becomes the selection end, which every period button below uses as its anchor
    ''' date.
    ''' </summary>
    Private Sub Fecha_DateChanged(sender As Object, e As DateRangeEventArgs) Handles Fecha.DateChanged
        Fecha.TodayDate = e.End
        Desde.Text = e.Start.ToString("dd/MM/yyyy")
        Hasta.Text = e.End.ToString("dd/MM/yyyy")
    End Sub

    Private Sub btnD_Click(sender As Object, e As EventArgs) Handles btnD.CheckedChanged
        Desde1.Value = Fecha.TodayDate
        Hasta1.Value = Fecha.TodayDate

        MarcarSeleccion()
    End Sub

    ''' <summary>
    ''' The range is seven days inclusive: the week start from the helper, plus 6 days.
    ''' </summary>
    Private Sub btnS_Click(sender As Object, e As EventArgs) Handles btnS.CheckedChanged
        Desde1.Value = LeerPrimerDiaSemana(Fecha.TodayDate)
        Hasta1.Value = DateAdd(DateInterval.Day, 6, Desde1.Value)
        MarcarSeleccion()
    End Sub

    ''' <summary>
    ''' Same start as the weekly range but plus 13 days, giving a 14-day span.
    ''' </summary>
    Private Sub btnQ_Click(sender As Object, e As EventArgs) Handles btnQ.CheckedChanged
        Desde1.Value = LeerPrimerDiaSemana(Fecha.TodayDate)
        Hasta1.Value = DateAdd(DateInterval.Day, 13, Desde1.Value)
        MarcarSeleccion()
    End Sub


    Private Sub btnM_Click(sender As Object, e As EventArgs) Handles btnM.CheckedChanged
        Desde1.Value = LeerPrimerDiaMes(Fecha.TodayDate)
        Hasta1.Value = LeerUltimoDiaMes(Desde1.Value)
        MarcarSeleccion()
    End Sub

    ''' <summary>
    ''' The quarter is chosen from the anchor month. For example, 15 May 2024 gives month 5, so the
    ''' range runs from 01/04/2024 to the last day of June. The date strings are built day first,
    ''' like the dd/MM/yyyy text written by Fecha_DateChanged.
    ''' </summary>
    Private Sub btnT_Click(sender As Object, e As EventArgs) Handles btnT.CheckedChanged
        Select Case Month(Fecha.TodayDate)
            Case 1, 2, 3
                Desde1.Value = CDate("01/01/" & Fecha.TodayDate.Year.ToString)
                Hasta1.Value = LeerUltimoDiaMes(CDate("01/03/" & Fecha.TodayDate.Year.ToString))
            Case 4, 5, 6
                Desde1.Value = CDate("01/04/" & Fecha.TodayDate.Year.ToString)
                Hasta1.Value = LeerUltimoDiaMes(CDate("01/06/" & Fecha.TodayDate.Year.ToString))
            Case 7, 8, 9
                Desde1.Value = CDate("01/07/" & Fecha.TodayDate.Year.ToString)
                Hasta1.Value = LeerUltimoDiaMes(CDate("01/09/" & Fecha.TodayDate.Year.ToString))
            Case 10, 11, 12
                Desde1.Value = CDate("01/10/" & Fecha.TodayDate.Year.ToString)
                Hasta1.Value = LeerUltimoDiaMes(CDate("01/12/" & Fecha.TodayDate.Year.ToString))
        End Select

        MarcarSeleccion()
    End Sub

    ''' <summary>
    ''' Months 1 to 6 give January to June, and months 7 to 12 give July to December, so the two
    ''' cases cover every month.
    ''' </summary>
    Private Sub btn6_Click(sender As Object, e As EventArgs) Handles btn6.CheckedChanged
        Select Case Month(Fecha.TodayDate)
            Case Is < 7
                Desde1.Value = CDate("01/01/" & Fecha.TodayDate.Year.ToString)
                Hasta1.Value = LeerUltimoDiaMes(CDate("01/06/" & Fecha.TodayDate.Year.ToString))
            Case Is > 6
                Desde1.Value = CDate("01/07/" & Fecha.TodayDate.Year.ToString)
                Hasta1.Value = LeerUltimoDiaMes(CDate("01/12/" & Fecha.TodayDate.Year.ToString))
        End Select

        MarcarSeleccion()
    End Sub

    Private Sub btnA_Click(sender As Object, e As EventArgs) Handles btnA.CheckedChanged
        Desde1.Value = CDate("01/01/" & Fecha.TodayDate.Year.ToString)
        ' The end date is 31 December passed through the month-end helper, following the same
        ' pattern as the other buttons.
        Hasta1.Value = LeerUltimoDiaMes(CDate("31/12/" & Fecha.TodayDate.Year.ToString))
        MarcarSeleccion()
    End Sub

    ''' <summary>
    ''' Runs each time the form is activated, so the demo label follows the current value of
    ''' vvvModoDemo.
    ''' </summary>
    Private Sub frmInformes_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If modFunciones.vvvModoDemo = True Then
            lblDemo.Visible = True
        Else
            lblDemo.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Calls the three loaders in this fixed order.
    ''' </summary>
    Private Sub CargarCombos()
        CargarCampanas()
        CargarListas()
        CargarOperadores()
    End Sub

End Class

' Declares the form's shared state (an Asterisk manager connection, host string and counters)
' along with its constructor and disposal.
Imports AsterNET.Manager
Imports AsterNET.Manager.Event
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Partial Public Class frmPredictivaConfig
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms

    Dim ac As New AsteriskConfig, ca As New AsteriskCampana
    Dim Manager As New ManagerConnection
    Dim vHostConnect As String = ""
    Dim vUltimoAsignado As Integer = 0
    Dim vExtensRegistered As Integer = 0
    Dim vCurrentLaunchCalls As Long = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on explicit disposal; the finalizer path, with
            ' disposing False, skips them.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally ensures the base Form is disposed even if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

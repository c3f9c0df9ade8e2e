Imports CiTI.wreservas
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmCltesBuscar
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms

    Dim rcCol As New DataTable
    Dim rcTClte As New DataTable
    Dim rcZonas As New DataTable
    Dim rcTrata As New DataTable
    Dim rcPuntero As New DataTable
    Dim rcAct As New DataTable
    Dim rcRel As New DataTable

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form es reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block lets the base form release its handle even when disposing the designer
        ' components throws.
        Try
            ' Components are released only on an explicit Dispose call, never from the finalizer.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

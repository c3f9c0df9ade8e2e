' Holds the state of a Windows Forms dialog (mode flags, five-slot tax arrays, grid column
' positions, a stopwatch and calendar lists) and handles its construction and disposal. The
' constructor builds the controls through InitializeComponent, and Dispose releases the components
' container before the base form cleans up.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Google.Apis.Auth.OAuth2
Imports Google.Apis.Calendar.v3
Imports Google.Apis.Calendar.v3.Data
Imports Google.Apis.Services


Partial Public Class frmAccionesDetalle
    Inherits System.Windows.Forms.Form

    Public Inbound As Boolean = False
    Public isEditedForAgent As Boolean = False
    Dim HayResultado As Boolean = False
    Public IsPredictiva As Boolean = False
    Public PredictivaEditMode As Boolean = False
    Dim vLlamadaLanzada As Boolean = False
    Dim vSolicitudNA As Boolean = False
    Dim scopes As IList(Of String) = New List(Of String)()
    Dim _Aviso As Boolean = False
    Dim vTipoResultado As String = ""
    Dim vEsBotonRapido As Boolean = False
    Private Chrono As Stopwatch = New Stopwatch()
    Dim vCuestionario As NorviNor.CRM.Cuestionarios.clsCuestionarios.MiCuestionario = Nothing
    Dim vvvPrefijo As String = ""
    Dim vConfirmarAccion As String = ""

    ''' <summary>
    ''' VB array bounds are upper indices, so each of these parallel arrays has five slots, 0
    ''' through 4, meant to be read at the same index.
    ''' </summary>
    Dim vBase(4) As Double
    Dim vPiva(4) As Single
    Dim vPRecargo(4) As Single
    Dim vIva(4) As Double
    Dim vRecargo(4) As Double
    Dim vIncluido(4) As Boolean
    Dim vReservaLeida As Boolean = False

    ''' <summary>
    ''' Column positions are held as Object values; ColLID starts at 1, and AnnahmeID at 0.
    ''' </summary>
    Dim ColLID As Object = 1
    Dim ColStatus As Object = 2
    Dim ColDirect As Object = 3
    Dim colCallerID As Object = 4
    Dim ColCalledID As Object = 5
    Dim AnnahmeID As Object = 0
    Dim nc As UserCheckCombo = New UserCheckCombo()
    Dim _Edicion As Boolean = False
    Dim citasT As List(Of citasGoogleCalendar) = New List(Of citasGoogleCalendar)()
    Dim calendariosT As List(Of modFunciones.calendariosGoogleCalendar) = New List(Of modFunciones.calendariosGoogleCalendar)()

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes MyBase.Dispose run even if disposing components throws.
        Try
            ' components is released only on explicit disposal, not during finalization, and is
            ' skipped when it is Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class

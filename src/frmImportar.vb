' Declares the import form's controls and the private state its code works with: strings, Boolean
' flags, eight indexed value/format triples, in-memory tables and four phone strings. The
' constructor builds the controls before anything else touches them. Dispose releases the
' designer's component container and then the base form. The fields live as long as the form, so
' values set during one run stay until they are overwritten.
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmImportar
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control is declared WithEvents so handlers can attach through Handles clauses;
    ''' assigning a new instance to one of these fields moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents OFD As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txtFichero As System.Windows.Forms.TextBox
    Friend WithEvents btnVP As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cboCampana As System.Windows.Forms.ComboBox
    Friend WithEvents chkClte As System.Windows.Forms.CheckBox
    Friend WithEvents chkPotencial As System.Windows.Forms.CheckBox
    Friend WithEvents btnLista As System.Windows.Forms.Button
    Friend WithEvents cboLista As System.Windows.Forms.ComboBox
    Friend WithEvents btnCampana As System.Windows.Forms.Button
    Friend WithEvents btnBuscarF As System.Windows.Forms.Button
    Friend WithEvents btnSalir As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnImportar As System.Windows.Forms.Button
    Friend WithEvents chkContactos As System.Windows.Forms.CheckBox
    Friend WithEvents cboOperador As System.Windows.Forms.ComboBox
    Friend WithEvents btnOperador As System.Windows.Forms.Button
    Friend WithEvents btnManual As System.Windows.Forms.Button
    Friend WithEvents btnVideo As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents ListaC As System.Windows.Forms.ListBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkE4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkE3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkE2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkE1 As System.Windows.Forms.CheckBox
    Friend WithEvents GridC As System.Windows.Forms.DataGridView
    Friend WithEvents btnMantImportaciones As System.Windows.Forms.Button
    Friend WithEvents btnCC As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnE4 As System.Windows.Forms.Button
    Friend WithEvents btnE3 As System.Windows.Forms.Button
    Friend WithEvents btnE2 As System.Windows.Forms.Button
    Friend WithEvents btnE1 As System.Windows.Forms.Button
    Friend WithEvents lblEstado As System.Windows.Forms.Label
    Friend WithEvents PanelAvance As System.Windows.Forms.Panel
    Friend WithEvents Progreso As System.Windows.Forms.ProgressBar
    Friend WithEvents chkActualizar As System.Windows.Forms.CheckBox
    Friend WithEvents cboPlantilla As System.Windows.Forms.ComboBox
    Friend WithEvents chkDirecciones As System.Windows.Forms.CheckBox
    Friend WithEvents chkPersonas As System.Windows.Forms.CheckBox
    Friend WithEvents ListaP As System.Windows.Forms.ListBox

    ''' <summary>
    ''' These strings start as Nothing, unlike the fields further down that start as an empty
    ''' string, so calling a method such as Length on them before assignment would throw.
    ''' </summary>
    Private cnnExcel As String
    Private vConsulta As String
    Private vRuta As String
    Private vFiltro As String
    Private vSqExisteC As String
    Private vSqExisteP As String
    Private vSqI As String
    Private sqIC As String
    Private sqLT As String
    ''' <summary>
    ''' Being a Long, vContactoID holds 0 until it is set.
    ''' </summary>
    Private vContactoID As Long
    Private vContactoTipo As String
    Private vNombrePrimeraHoja As String = ""
    Private vHayExpedientesC As Boolean = False
    Private vHayExpedientesL As Boolean = False
    Private vHayContactos As Boolean = False
    Private vHayPersonas As Boolean = False
    Private vHayDirecciones As Boolean = False
    Private vCamposWhere As String = ""
    Private vValoresKey As String = ""
    ''' <summary>
    ''' rcD, rcP and rcC are created empty along with the form, so they are never Nothing and keep
    ''' their rows between uses unless cleared.
    ''' </summary>
    Private rcD As New DataTable
    Private rcP As New DataTable
    ''' <summary>
    ''' The vHayX, vValorX and vFmtX fields run in parallel by suffix 0 to 7; every flag starts
    ''' False and every value starts empty.
    ''' </summary>
    Private vHayX0 As Boolean = False
    Private vHayX1 As Boolean = False
    Private vHayX2 As Boolean = False
    Private vHayX3 As Boolean = False
    Private vHayX4 As Boolean = False
    Private vHayX5 As Boolean = False
    Private vHayX6 As Boolean = False
    Private vHayX7 As Boolean = False
    Private vValorX0 As String = ""
    Private vValorX1 As String = ""
    Private vValorX2 As String = ""
    Private vValorX3 As String = ""
    Private vValorX4 As String = ""
    Private vValorX5 As String = ""
    Private vValorX6 As String = ""
    Private vValorX7 As String = ""
    ''' <summary>
    ''' Used as a .NET numeric format, a run of zeros pads with leading zeros: 42 becomes "00000042"
    ''' with this eight-digit pattern and 7 becomes "07" with the two-digit patterns below, while
    ''' longer numbers are not cut.
    ''' </summary>
    Private vFmtX0 As String = "00000000"
    Private vFmtX1 As String = "00"
    Private vFmtX2 As String = "00"
    Private vFmtX3 As String = "00"
    Private vFmtX4 As String = "00"
    Private vFmtX5 As String = "00"
    Private vFmtX6 As String = "00"
    Private vFmtX7 As String = "00"
    ''' <summary>
    ''' newLT is created once with the form, so the same ListaTrabajo instance serves all work done
    ''' in this form instance.
    ''' </summary>
    Private newLT As New ListaTrabajo
    Private rcC As New DataTable
    Private tel1 As String = ""
    Private tel2 As String = ""
    Private tel3 As String = ""
    Private tel4 As String = ""

    ''' <summary>
    ''' InitializeComponent must run first, because until it does every control field above is
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if disposing the components throws.
        Try
            ' When disposing is False the managed components are left alone, and the Nothing check
            ' covers a form that never created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class

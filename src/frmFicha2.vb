' Declares the state of a Windows Forms form: designer-style control fields wired for events, plus
' private fields for the form's data and status. The class is marked DesignerGenerated and
' declared Partial, and it holds only declarations, with no methods or logic. Every private field
' starts at its .NET default, except nc, which is created when the form is built.
Imports System.Math
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Data.OleDb
Imports ActiveUp.Net.Mail

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmFicha2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds components that are not controls. It is Nothing until something assigns it, so any
    ''' code that disposes it must check for Nothing first.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls. Assigning a new control to one of
    ''' these fields moves the bound handlers to the new instance and detaches them from the old
    ''' one.
    ''' </summary>
    Friend WithEvents txtLong As System.Windows.Forms.TextBox
    Friend WithEvents btnCoordenadas As System.Windows.Forms.Button
    Friend WithEvents Hasta2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Desde2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents GrupoBloqueo As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents cboMotivoBloq As System.Windows.Forms.ComboBox
    Friend WithEvents FechaBloqueo As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblBloqueo As System.Windows.Forms.Label
    Friend WithEvents chkBloqueado As System.Windows.Forms.CheckBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents lblLitSaldo As System.Windows.Forms.Label
    Friend WithEvents GridHV As System.Windows.Forms.DataGridView
    Friend WithEvents tblHV As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txtfiltroCodHV As System.Windows.Forms.TextBox
    Friend WithEvents cboNRHV As System.Windows.Forms.ComboBox
    Friend WithEvents cboSrHV As System.Windows.Forms.ComboBox
    Friend WithEvents cboFecHV As System.Windows.Forms.ComboBox
    Friend WithEvents txtFiltroHV As System.Windows.Forms.TextBox
    Friend WithEvents btnBuscarHVentas As System.Windows.Forms.Button
    Friend WithEvents btnLimpiarHV As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtNemonico As System.Windows.Forms.TextBox
    Friend WithEvents btnGrabarC1 As System.Windows.Forms.Button
    Friend WithEvents btnBorrarC1 As System.Windows.Forms.Button
    Friend WithEvents btnActualizarC1 As System.Windows.Forms.Button
    Friend WithEvents lblAlta As System.Windows.Forms.Label
    Friend WithEvents Alta As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' Toolbar items are declared WithEvents like the controls above, so their Click handlers
    ''' follow whatever instance the field holds.
    ''' </summary>
    Friend WithEvents barraConvertir As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnWS As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnCHWS As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cboPrioridad As System.Windows.Forms.ComboBox
    Friend WithEvents cboCategoria As System.Windows.Forms.ComboBox
    Friend WithEvents btnCategoria As System.Windows.Forms.Button
    Friend WithEvents btnPrioridad As System.Windows.Forms.Button
    Friend WithEvents txtCampoLibre As System.Windows.Forms.TextBox
    Friend WithEvents lblCL As System.Windows.Forms.Label
    Friend WithEvents Social As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents numPortes As System.Windows.Forms.MaskedTextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents numDTOESP As System.Windows.Forms.MaskedTextBox
    Friend WithEvents numDTOPP As System.Windows.Forms.MaskedTextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtRE As System.Windows.Forms.MaskedTextBox
    Friend WithEvents PanelPlanif As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txtPerCampoLibre As System.Windows.Forms.TextBox
    Friend WithEvents txtAfiliacion As System.Windows.Forms.TextBox
    Friend WithEvents txtGrupoCotizacion As System.Windows.Forms.TextBox
    Friend WithEvents txtCampoLibrePlus As System.Windows.Forms.TextBox
    Friend WithEvents txtCtaTitular As System.Windows.Forms.TextBox
    Friend WithEvents txtGestoria As System.Windows.Forms.TextBox
    Friend WithEvents txtCtaCotizacionSS As System.Windows.Forms.TextBox
    Friend WithEvents txtNifRL As System.Windows.Forms.TextBox
    Friend WithEvents txtRepLegal As System.Windows.Forms.TextBox
    Friend WithEvents btnOir2 As System.Windows.Forms.Button
    Friend WithEvents lblC1 As System.Windows.Forms.Label
    Friend WithEvents lblC2 As System.Windows.Forms.Label
    Friend WithEvents lblC3 As System.Windows.Forms.Label
    Friend WithEvents lblC4 As System.Windows.Forms.Label
    Friend WithEvents lblC5 As System.Windows.Forms.Label
    Friend WithEvents btnContactos3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PanelUltimaA As System.Windows.Forms.Panel
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator

    ''' <summary>
    ''' Public, so a caller can set it before the form is shown. It stays Nothing until assigned, so
    ''' reads must allow for Nothing.
    ''' </summary>
    Public Origen As String

    Dim vCuestionarioH As String
    Dim vLocalizadorH As String
    Dim vAdjuntosH As String

    ''' <summary>
    ''' Unassigned Boolean fields start False.
    ''' </summary>
    Dim vEsComercial As Boolean

    Dim vAllowNavigationButtonsInContacts As Boolean
    ''' <summary>
    ''' Long fields start at 0, so 0 is the value before any assignment.
    ''' </summary>
    Dim vContactoSSId As Long

    ''' <summary>
    ''' These DataTables stay Nothing until assigned, and touching their Rows or Columns before then
    ''' throws NullReferenceException.
    ''' </summary>
    Dim rcCol As DataTable
    Dim rcPuntero As DataTable
    Dim Puntero As Long
    Dim swPaso As Boolean
    Dim swEmpresa As Boolean
    ''' <summary>
    ''' A CurrencyManager tracks the current Position over a bound list. Changing Position moves
    ''' every control bound to that list, and Position is -1 when the list is empty.
    ''' </summary>
    Dim MyManager As CurrencyManager
    ''' <summary>
    ''' Starts False. As an instance field, each open copy of the form keeps its own value.
    ''' </summary>
    Dim SWCargando As Boolean

    ''' <summary>
    ''' Built by a field initializer, so it exists from construction onward and, unlike the
    ''' DataTables, is never Nothing unless reassigned.
    ''' </summary>
    Dim nc As New UserCheckCombo
    Dim rcCltes As DataTable

    ''' <summary>
    ''' Declared Long, so any Integer size properties must be converted when these values are
    ''' assigned to them.
    ''' </summary>
    Dim Ancho_WebBrowser As Long
    Dim Alto_WebBrowser As Long
    Dim Url_Imagen As String

    Dim vTabla As String
    Dim vTipoC As String

    ''' <summary>
    ''' Starts False, the same default as the other flags.
    ''' </summary>
    Dim vfrmModal As Boolean

    Dim vContactoID As Long
    Dim vContactoTipo As String
    Dim vPersonaID As Long
    Dim vDireccionID As Long

    ''' <summary>
    ''' These flags also start False, so code that tests them before they are set follows the False
    ''' path.
    ''' </summary>
    Dim vInicializado As Boolean
    Dim vBuscadorVisible As Boolean
    Dim vCrearNuevo As Boolean
    Dim vUltimoOp As String
    ''' <summary>
    ''' These strings start as Nothing. In VB the = operator treats Nothing as equal to an empty
    ''' string, but calling a String method on Nothing throws.
    ''' </summary>
    Dim vD1 As String
    Dim vD2 As String
    Dim vD3 As String
    Dim vD4 As String
    Dim vD5 As String
    Dim vCP As String
End Class

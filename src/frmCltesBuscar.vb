<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCltesBuscar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the IContainer that designer-created components such as ToolTip1 and ImageList1 can be
    ''' registered with, so that disposing it disposes them too; it stays Nothing until something
    ''' assigns it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Friend makes each control reachable from any code in the same assembly, and WithEvents lets
    ''' methods bind to its events with Handles clauses; assigning a new object to such a field
    ''' moves those bindings to the new object.
    ''' </summary>
    Friend WithEvents btnQuitar As System.Windows.Forms.Button
    ''' <summary>
    ''' One ToolTip component serves every control on the form, and each control gets its own text
    ''' through SetToolTip.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnAbrir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents btnEmail As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSMS As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StAyuda As System.Windows.Forms.StatusStrip
    Friend WithEvents Ayuda As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btnWeb As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' A MaskedTextBox's Text includes the mask's literal characters by default, so an unfilled box
    ''' need not read as an empty string; MaskFull or TextMaskFormat tells a filled value from a
    ''' blank one.
    ''' </summary>
    Friend WithEvents Hasta As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Desde As System.Windows.Forms.MaskedTextBox
    Friend WithEvents cboResultado As System.Windows.Forms.ComboBox
    Friend WithEvents lblResultado As System.Windows.Forms.Label
    Friend WithEvents chkFax As System.Windows.Forms.CheckBox
    Friend WithEvents btnLimpiaFecha As System.Windows.Forms.Button
    Friend WithEvents lblC1 As System.Windows.Forms.Label
    Friend WithEvents lblC4 As System.Windows.Forms.Label
    Friend WithEvents lblC3 As System.Windows.Forms.Label
    Friend WithEvents lblC2 As System.Windows.Forms.Label
    ''' <summary>
    ''' A DateTimePicker always holds a Value and cannot be empty unless its check box is shown and
    ''' cleared, so an unset date has to be read from Checked or from other state.
    ''' </summary>
    Friend WithEvents calH As System.Windows.Forms.DateTimePicker
    Friend WithEvents calD As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnAcciones As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnMovimientos As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cboSituacion As System.Windows.Forms.ComboBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cboCategoria As System.Windows.Forms.ComboBox
    Friend WithEvents cboPrioridad As System.Windows.Forms.ComboBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents chkIncluirLista As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Clicking the main part of a ToolStripSplitButton raises ButtonClick, while picking one of
    ''' its menu items raises that item's Click and the button's DropDownItemClicked.
    ''' </summary>
    Friend WithEvents btnBuscar As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents btnClientes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnPotenciales As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnContactos As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' ToolStripComboBox wraps an ordinary ComboBox; with no selection its SelectedIndex is -1 and
    ''' its SelectedItem is Nothing.
    ''' </summary>
    Friend WithEvents cboLineas As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cboPropios As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnCopiar As System.Windows.Forms.Button
    Friend WithEvents btnTodo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txt_CampoLibre As TextBox
    Friend WithEvents lblCategoria As Label
    Friend WithEvents lblPrioridad As Label
    Friend WithEvents lblSituacion As Label
    Friend WithEvents lblCampoLibre As Label
    Friend WithEvents Label1 As Label
    ''' <summary>
    ''' A CheckBox's Checked is False only for the Unchecked state and True for both Checked and
    ''' Indeterminate, so code that must tell all three apart reads CheckState.
    ''' </summary>
    Friend WithEvents chkBloqueados As CheckBox
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Button1 As Button

    ''' <summary>
    ''' These state fields start at their type defaults: vContactoID is 0, vbtnAbrir is False, and
    ''' the String fields are Nothing. VB's = operator treats Nothing as equal to "", but calling a
    ''' member such as Length on a Nothing string throws.
    ''' </summary>
    Dim vTabla As String
    Dim vContactoID As Long
    Dim vContactoTipo As String
    Dim vbtnAbrir As Boolean
    Dim vConsulta As String
    Dim vTipoBusqueda As String

    ''' <summary>
    ''' A public field with no checks: any caller can write it at any time, and it stays Nothing if
    ''' the opener never sets it.
    ''' </summary>
    Public frmOrigen As String

End Class

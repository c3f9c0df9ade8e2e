' Declares the controls and private state of a Windows Forms window that inherits from Form and is
' marked DesignerGenerated. It holds a tool strip of buttons and labels, tab pages, a data grid
' with text columns, text boxes, combo boxes and buttons, plus four DataTable fields, a
' CurrencyManager and a Boolean flag. Because the class is Partial, these fields merge with the
' class's other Partial declarations into one type. Any method in the class that uses Handles on
' one of the WithEvents controls is attached to that control's events automatically.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmEmpresas
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents makes the field re-attach every Handles clause to whatever control is assigned to
    ''' it, so replacing the instance keeps event wiring, while assigning Nothing detaches the
    ''' handlers.
    ''' </summary>
    Friend WithEvents MenuSuperior As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnBorrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnPrimero As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnAnterior As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' ToolStripLabel items only display text on the strip and take no input, so the value in each
    ''' label is whatever code last assigned to its Text.
    ''' </summary>
    Friend WithEvents lblID As System.Windows.Forms.ToolStripLabel
    Friend WithEvents lblRegistro As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents lblNumCltes As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnSiguiente As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnUltimo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnBuscar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnGrabar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblOrigen As System.Windows.Forms.ToolStripLabel
    Friend WithEvents lblIDIntercambio As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnAyuda As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' A TableLayoutPanel positions its children by row and column cells instead of absolute
    ''' coordinates, so resizing the form reflows them.
    ''' </summary>
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Ayuda As System.Windows.Forms.StatusStrip
    Friend WithEvents Tab As System.Windows.Forms.TabControl
    Friend WithEvents Contacto As System.Windows.Forms.TabPage
    Friend WithEvents GridC As System.Windows.Forms.DataGridView
    Friend WithEvents Campanas As System.Windows.Forms.TabPage
    Friend WithEvents btnDpto As System.Windows.Forms.Button
    Friend WithEvents txtContacto As System.Windows.Forms.TextBox
    Friend WithEvents cboDpto As System.Windows.Forms.ComboBox
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents txtNCial As System.Windows.Forms.TextBox
    Friend WithEvents btnNuevoContacto As System.Windows.Forms.Button
    Friend WithEvents btnVerContactos As System.Windows.Forms.Button
    Friend WithEvents btnBorrarGarantia As System.Windows.Forms.Button
    Friend WithEvents btnGrabarContacto As System.Windows.Forms.Button
    Friend WithEvents cboCargo As System.Windows.Forms.ComboBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtTelefono1 As System.Windows.Forms.TextBox
    Friend WithEvents btnEmail As System.Windows.Forms.Button
    Friend WithEvents txtTelefono As System.Windows.Forms.TextBox
    Friend WithEvents btnCargo As System.Windows.Forms.Button
    Friend WithEvents txtNotaC As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A TabPage is shown only after it has been added to some TabControl's TabPages collection;
    ''' declaring the field alone does not place it.
    ''' </summary>
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents txtIBAN As System.Windows.Forms.TextBox
    Friend WithEvents txtCCCE As System.Windows.Forms.TextBox
    Friend WithEvents btnEnviarEmail As System.Windows.Forms.Button
    Friend WithEvents btnMovil As System.Windows.Forms.Button
    Friend WithEvents btnTel1 As System.Windows.Forms.Button
    Friend WithEvents btnWeb As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents txtEmailE As System.Windows.Forms.TextBox
    Friend WithEvents btnTalk As System.Windows.Forms.Button
    Friend WithEvents btnSkype As System.Windows.Forms.Button
    Friend WithEvents btnTwitter As System.Windows.Forms.Button
    Friend WithEvents btnFacebook As System.Windows.Forms.Button
    Friend WithEvents txtGoogle As System.Windows.Forms.TextBox
    Friend WithEvents txtSkype As System.Windows.Forms.TextBox
    Friend WithEvents txttwitter As System.Windows.Forms.TextBox
    Friend WithEvents txtFacebook As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Each DataGridViewTextBoxColumn renders its cell values as text, and a column's Name can be
    ''' used as the key when reading cells of a row.
    ''' </summary>
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CDpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Dpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codcontacto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cargo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TelefonoC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FaxC As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' CheckBox.Checked is a plain Boolean unless ThreeState is enabled, in which case CheckState
    ''' also allows Indeterminate.
    ''' </summary>
    Friend WithEvents chkLOPD As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' ToolStripSeparator items draw a visual divider only and raise no useful click behaviour.
    ''' </summary>
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TabNota As System.Windows.Forms.TabPage
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' Controls refer to ImageList images by index or key, so reordering the list changes which
    ''' image an index-based reference shows.
    ''' </summary>
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList

    ''' <summary>
    ''' These DataTables are plain Private fields rather than WithEvents, so no Handles clause can
    ''' bind to their events, and they keep their contents between method calls for the form's
    ''' lifetime.
    ''' </summary>
    Private rcPuntero As DataTable
    Private rcCol As DataTable
    Private rcDp As DataTable
    Private rcCa As DataTable
    ''' <summary>
    ''' A CurrencyManager exposes a Position over one bound list and raises PositionChanged when it
    ''' moves; a form obtains it from BindingContext for a given data source.
    ''' </summary>
    Private MyManager As CurrencyManager
    ''' <summary>
    ''' A Boolean field starts as False in Visual Basic until code sets it.
    ''' </summary>
    Private SWCargando As Boolean

End Class

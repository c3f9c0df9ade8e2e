' Partial half of a Windows Forms form class that only declares the form's controls and two public
' fields, with no logic of its own. The controls include grid columns, check boxes, combo boxes,
' date pickers, radio buttons, buttons and tab pages. Each control is a Friend WithEvents field,
' so any code in the same assembly can reach it, and a handler declared with a Handles clause on
' that name is attached whenever the field is assigned. The two public fields at the end sit
' outside the control set and are the form's only public state.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCampanas
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Grid columns are held as fields so other code can refer to a column by field name instead of
    ''' by index or string key, and the references stay correct if the columns are reordered.
    ''' </summary>
    Friend WithEvents GOpeNombre As DataGridViewTextBoxColumn
    Friend WithEvents NumOp As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As DataGridViewTextBoxColumn
    Friend WithEvents NumFP As DataGridViewTextBoxColumn
    ''' <summary>
    ''' Each of these four check boxes is a separate field, so reading one tells nothing about the
    ''' others, and any combination of checked states is possible.
    ''' </summary>
    Friend WithEvents chkPagada As CheckBox
    Friend WithEvents chkFacturada As CheckBox
    Friend WithEvents chkAceptada As CheckBox
    Friend WithEvents chkCerrada As CheckBox
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents btnCrear As Button
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents txtNuevoNombre As TextBox
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents txtNuevaCampana As TextBox
    Friend WithEvents Label34 As Label
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents txtFiltro As TextBox
    Friend WithEvents pesCerrarCampana As TabPage
    Friend WithEvents GroupBox8 As GroupBox
    Friend WithEvents GroupBox13 As GroupBox
    Friend WithEvents opcPendientes As RadioButton
    Friend WithEvents opcVencidas As RadioButton
    Friend WithEvents OpcTodas As RadioButton
    Friend WithEvents GroupBox12 As GroupBox
    ''' <summary>
    ''' Declaring fHasta and FDesde as two separate pickers does not link them, so an end date
    ''' earlier than the start date is not prevented by these declarations.
    ''' </summary>
    Friend WithEvents fHasta As DateTimePicker
    Friend WithEvents GroupBox11 As GroupBox
    Friend WithEvents FDesde As DateTimePicker
    Friend WithEvents cboOperadorO As ComboBox
    Friend WithEvents GroupBox9 As GroupBox
    Friend WithEvents cboListaO As ComboBox
    Friend WithEvents btnBorrarAcciones As Button
    Friend WithEvents chkAccionesLista As CheckBox
    Friend WithEvents txtOrdenCampana As TextBox
    Friend WithEvents Label35 As Label
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents btnActivar As Button
    Friend WithEvents btnCerrarCampana As Button
    Friend WithEvents chkBorrarAcFueraC As CheckBox
    Friend WithEvents chkMotivoUnico As CheckBox
    Friend WithEvents cboMotivosUnico As ComboBox
    Friend WithEvents chkPedirEnvio As CheckBox
    Friend WithEvents chkMostrarTodosArt As CheckBox
    Friend WithEvents pesLimpiar As TabPage
    Friend WithEvents cboCampanaO As ComboBox
    Friend WithEvents GroupBox15 As GroupBox
    Friend WithEvents GroupBox16 As GroupBox
    Friend WithEvents cboOperadorE As ComboBox
    Friend WithEvents cboCampanaE As ComboBox
    Friend WithEvents CboListaE As ComboBox
    Friend WithEvents btnQuitarSelecciones As Button
    Friend WithEvents Cuestionarios As TabPage
    Friend WithEvents btnCuestionarios As Button
    Friend WithEvents cboCuestionario As ComboBox
    Friend WithEvents GridCue As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents chkAutoClicEscalados As CheckBox
    Friend WithEvents cboSectores As ComboBox
    Friend WithEvents txtListaOrden As TextBox
    Friend WithEvents btnGrabarOrdenLTZA As Button
    Friend WithEvents btnGrabarOrden As Button
    Friend WithEvents ListaT As DataGridViewTextBoxColumn
    Friend WithEvents Descripcion As DataGridViewTextBoxColumn
    Friend WithEvents Orden As DataGridViewTextBoxColumn
    Friend WithEvents Nota As DataGridViewTextBoxColumn
    Friend WithEvents NumLT As DataGridViewTextBoxColumn
    Friend WithEvents Lista As DataGridViewTextBoxColumn
    Friend WithEvents Campana As DataGridViewTextBoxColumn

    ''' <summary>
    ''' As a String field with no initializer, Origen stays Nothing until something assigns it, so
    ''' code that reads it must handle Nothing as well as text.
    ''' </summary>
    Public Origen As String
    ''' <summary>
    ''' As a Boolean field with no initializer, NoCerrar starts as False and stays False unless set.
    ''' </summary>
    Public NoCerrar As Boolean
End Class

' Declares the controls of a designer-generated Windows Forms window together with a few
' form-level fields shared across the class. The controls are text boxes, labels, buttons, combo
' boxes, group boxes, a check box, a tab page, a data grid and typed grid columns. The fields hold
' a Long, two Boolean flags, a CurrencyManager, three vColaborador values and a DataTable. Nothing
' here runs logic: the declarations give methods named handles to the controls, and WithEvents
' lets their Handles clauses attach.
Imports System.Data.SqlClient

Imports ActiveUp.Net.Mail
Imports Google.Apis.Calendar.v3
Imports System.Web.Script.Serialization

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmColaboradores
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes these controls reachable from any code in the same assembly. With WithEvents,
    ''' methods declared with Handles receive a control's events, and assigning a new control to the
    ''' field moves those handlers to it.
    ''' </summary>
    Friend WithEvents txtIBAN3 As TextBox
    Friend WithEvents txtIBAN4 As TextBox
    Friend WithEvents txtIBAN5 As TextBox
    Friend WithEvents lblEntidad As Label
    Friend WithEvents lblIBAN As Label
    Friend WithEvents btnEntidad As Button
    Friend WithEvents lblCtaSI As Label
    Friend WithEvents lblCtaNO As Label
    Friend WithEvents GD As TabPage
    Friend WithEvents btnEnlaceGD As Button
    Friend WithEvents btnPdfGD As Button
    Friend WithEvents btnGDActualizar As Button
    Friend WithEvents btnGDBorrar As Button
    Friend WithEvents btnGDNuevo As Button
    Friend WithEvents btnGDGrabar As Button
    Friend WithEvents txtRuta As TextBox
    Friend WithEvents GridGD As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn13 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As DataGridViewTextBoxColumn
    Friend WithEvents txtDirectorio As TextBox
    Friend WithEvents txtVersion As TextBox
    Friend WithEvents txtContenido As TextBox
    Friend WithEvents cboTipoGD As ComboBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents grpEstado As GroupBox
    Friend WithEvents lblFecEstado As Label
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents lblUltNombre As Label
    Friend WithEvents lblUltTel As Label
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents lblUltC As Label
    Friend WithEvents lblUltL As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents cboAccionA As ComboBox
    Friend WithEvents cboListaA As ComboBox
    Friend WithEvents cboCampanaA As ComboBox
    Friend WithEvents chkFindAllContacts As CheckBox
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn1 As DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As DataGridViewTextBoxColumn
    Friend WithEvents Label10 As Label
    Friend WithEvents EmailUsu As TextBox

    ''' <summary>
    ''' Fields declared with Dim at class level are Private, so only frmColaboradores can see them.
    ''' Numbers start at 0 and Booleans at False until set.
    ''' </summary>
    Dim Puntero As Long
    Dim swEmpresa As Boolean
    ''' <summary>
    ''' A CurrencyManager taken from a BindingContext tracks the Position and Count of a bound list.
    ''' Changing its Position changes which row the bound controls show.
    ''' </summary>
    Dim MyManager As CurrencyManager
    Dim SWCargando As Boolean

    Dim vColaboradorID As Long
    ''' <summary>
    ''' String fields are Nothing until assigned, so code that reads them must handle that case.
    ''' </summary>
    Dim vColaborador As String
    Dim vColaboradorTipo As String

    Dim rcCltes As DataTable

End Class

' Declares the child controls of a Windows Forms form and the values it keeps between events:
' customer and total labels, text boxes, action buttons, a tab control with three pages, and
' fields for quantities, costs, discounts, tax and commissions. The class holds only declarations.
' Every field is instance state with no initializer, so numbers start at zero, Booleans at False,
' and strings and object references at Nothing until some code assigns them. The imports bring the
' SQL Server client, Crystal Reports and drawing namespaces into scope for code in this class.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Web
Imports System.Drawing.Drawing2D

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEditorPedidos2
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets procedures bind to these controls' events with Handles clauses and
    ''' lets other code in the same assembly reach the controls directly; assigning a new control to
    ''' such a field moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents btnPDF As System.Windows.Forms.Button
    Friend WithEvents btnImprimir As System.Windows.Forms.Button
    Friend WithEvents btnSalir As System.Windows.Forms.Button
    Friend WithEvents tbl As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents lblCantidad As System.Windows.Forms.Label
    Friend WithEvents lblCTotal As System.Windows.Forms.Label
    Friend WithEvents lblCBonif As System.Windows.Forms.Label
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents lblCodigo As System.Windows.Forms.Label
    Friend WithEvents lblProvincia As System.Windows.Forms.Label
    Friend WithEvents lblPoblacion As System.Windows.Forms.Label
    Friend WithEvents lblCP As System.Windows.Forms.Label
    Friend WithEvents lblDireccion As System.Windows.Forms.Label
    Friend WithEvents lblNombre As System.Windows.Forms.Label
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents btnCliente As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnEnviarPedido As System.Windows.Forms.Button
    Friend WithEvents chkFecha As System.Windows.Forms.CheckBox
    Friend WithEvents Paneli As System.Windows.Forms.Panel
    ''' <summary>
    ''' The three tab pages below belong to this TabControl only once they are added to its TabPages
    ''' collection; declaring the fields creates no objects.
    ''' </summary>
    Friend WithEvents tabFP As System.Windows.Forms.TabControl
    Friend WithEvents tabFPCTA As System.Windows.Forms.TabPage
    Friend WithEvents tabFPTAR As System.Windows.Forms.TabPage
    Friend WithEvents tabFPMAY As System.Windows.Forms.TabPage
    Friend WithEvents txtAutorizacion As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents btnLeerCta As System.Windows.Forms.Button
    Friend WithEvents panelGrabar As System.Windows.Forms.Panel
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents FechaEnvio As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblAlternativa As System.Windows.Forms.Label
    Friend WithEvents cboRutas As System.Windows.Forms.ComboBox
    Friend WithEvents btmModificar As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPortes As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblCTotalP As System.Windows.Forms.Label
    Friend WithEvents lblCantP As System.Windows.Forms.Label
    Friend WithEvents lblBonfT As System.Windows.Forms.Label
    Friend WithEvents lblDesPie As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtRefERP As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnAnulSel As System.Windows.Forms.Button
    Friend WithEvents btnSelTodo As System.Windows.Forms.Button
    Friend WithEvents btnExcell As System.Windows.Forms.Button
    Friend WithEvents btnSalvarConf As System.Windows.Forms.Button
    Friend WithEvents btnFijarColumnasG1 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lblAlias As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel

    'Variables
    Dim vLinea As Long
    ''' <summary>
    ''' Dim at class level declares a Private field, so these values are visible only inside this
    ''' class; the Long fields start at 0.
    ''' </summary>
    Dim vIDLista As Long
    Dim vAccion As String
    Dim vContactoID As Long
    Dim vContactoTipo As String
    Dim vCampana As String
    Dim vLista As String
    Dim vAdjuntos As String
    Dim vNombre As String
    Dim vEmail As String
    Dim vColaborador As String

    ''' <summary>
    ''' Holds a DataView reference and stays Nothing until assigned; a DataView filters and sorts
    ''' the rows of a DataTable as a view over them.
    ''' </summary>
    Dim dv As DataView

    'para los calculos
    'para crear tablas
    Private _cantidad As Double
    ''' <summary>
    ''' These Double amounts start at 0.0, so a running total built with += begins from zero in each
    ''' new form instance.
    ''' </summary>
    Private _cantidadM As Double
    Private _cantidadB As Double
    Private _cantidadT As Double
    Private _IDTO As Double
    ''' <summary>
    ''' A Single keeps about seven significant digits, so a cost copied here from one of the Double
    ''' fields may be rounded.
    ''' </summary>
    Private _Coste As Single    'single en vez de double al pasarlo a PrCOste
    Private _pDto As Single     'single en vez de double
    Private _Importe As Double
    Private _Bruto As Double
    Private _Base As Double
    ''' <summary>
    ''' The rate fields are Single while the amounts _iIVA and _iReq are Double, so a rate
    ''' multiplied by a Double base produces a Double result.
    ''' </summary>
    Private _pIVA As Single     'single en vez de double
    Private _PrEQ As Single     'single en vez de doiuble
    Private _iIVA As Double
    Private _iReq As Double

    'para los descuentos descomponibles
    Private _descuento As String

    'para importe
    Private vImporte As Double


    'para mandar factura
    Private vIDCLiente As Long
    ''' <summary>
    ''' Held as a String rather than a Boolean, so any test on this value compares text.
    ''' </summary>
    Private vClteREQ As String

    'para comisiones
    Private vComisionOV As Double
    ''' <summary>
    ''' Four commission values are kept in separate Double fields, all zero until they are set.
    ''' </summary>
    Private vComisionOL As Double
    Private vComisionSV As Double
    Private vComisionSL As Double

    Private vComisionO As Double
    Private vComisions As Double

    ''' <summary>
    ''' The tax type is stored as text, not as a number.
    ''' </summary>
    Private vTipoIva As String

    'control de tarjetas y cuentas
    Private vTarjetaNueva As Boolean
    Private vCuentaNueva As Boolean

    Private _PedidoCampana As String
    ''' <summary>
    ''' The order date is held as a String, so the field's type enforces no date format or range.
    ''' </summary>
    Private _PedidoFecha As String
    Private _PedidoSr As String
    Private _PedidoNumero As String
    Private _PedidoCodigo As String
    Private _PedidoProvincia As String

    ''' <summary>
    ''' Stored as a String with no default, so it is Nothing until assigned.
    ''' </summary>
    Private _pedidofp As String

    'para la tabla IVA

    Private _d As Decimal


    Private _C1 As Single
    Private _C2 As Single
    Private _CB As Single


End Class

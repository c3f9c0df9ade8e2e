' Holds the Windows Forms controls and the class-level working state of an order editor form with
' a customer, lines grid and totals. The controls are declared WithEvents, so handlers written
' with Handles clauses attach to whatever instance is assigned to each field. The plain Dim fields
' are private to the class and keep their values between event calls. Numbers start at zero,
' Booleans at False and Strings at Nothing until they are assigned.
Imports System.Net.Mail
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports Google.Apis.Auth.OAuth2
Imports Google.Apis.Calendar.v3
Imports Google.Apis.Calendar.v3.Data
Imports Google.Apis.Services

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmEditorPedidos
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because of WithEvents, assigning a new control to one of these fields moves its
    ''' Handles-bound handlers to the new instance and detaches them from the old one.
    ''' </summary>
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents txtNumero As TextBox
    Friend WithEvents btnGrabar As Button
    Friend WithEvents txtSr As TextBox
    ''' <summary>
    ''' Fecha and FechaB are two separate date controls: a masked text box, which holds text, and a
    ''' date picker, which holds a DateTime value.
    ''' </summary>
    Friend WithEvents Fecha As MaskedTextBox
    Friend WithEvents btnBorrarPedido As Button
    Friend WithEvents FechaB As DateTimePicker
    Friend WithEvents Ayuda As StatusStrip
    Friend WithEvents lblAyuda As ToolStripStatusLabel
    Friend WithEvents pgrPie As ToolStripProgressBar
    Friend WithEvents btnEmail As Button
    Friend WithEvents btnPDF As Button
    Friend WithEvents btnImprimir As Button
    Friend WithEvents btnSalir As Button
    Friend WithEvents tbl As TableLayoutPanel
    Friend WithEvents txtDescripcion As TextBox
    Friend WithEvents lblCantidad As Label
    Friend WithEvents lblDescuento As Label
    Friend WithEvents lblCoste As Label
    Friend WithEvents lblVenta As Label
    Friend WithEvents lblMinima As Label
    Friend WithEvents lblIDTO As Label
    Friend WithEvents lblCTotal As Label
    Friend WithEvents lblpDTO As Label
    Friend WithEvents lblCBonif As Label
    Friend WithEvents txtCodigo As TextBox
    Friend WithEvents lblCodigo As Label
    Friend WithEvents lblProvincia As Label
    Friend WithEvents lblPoblacion As Label
    Friend WithEvents lblCP As Label
    Friend WithEvents lblDireccion As Label
    Friend WithEvents lblNombre As Label
    ''' <summary>
    ''' GridA is the only DataGridView declared in this class.
    ''' </summary>
    Friend WithEvents GridA As DataGridView
    Friend WithEvents lblEmail As Label
    Friend WithEvents btnCliente As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents chkFecha As CheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents btnExcell As Button
    Friend WithEvents btnAnulSel As Button
    Friend WithEvents btnSelTodo As Button
    Friend WithEvents chkValidar As CheckBox

    ''' <summary>
    ''' vLinea, vIDLista and vContactoID are Long, so identifiers kept here are 64-bit integers.
    ''' </summary>
    Dim vLinea As Long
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
    Dim _YaGenerado As Boolean

    Dim _cantidad As Double         'cantidad de productos seleccionados
    Dim _cantidadM As Double        'cantidad de productos marketing seleccionados
    Dim _cantidadB As Double         'cantidad de productos básicos seleccionados
    Dim _cantidadT As Double        'cantidad de productos tecnología seleccionados
    Dim _IDTO As Double
    ''' <summary>
    ''' _Coste, _pDto, _pIVA and _pREQ are Single, about seven significant digits. When they are
    ''' combined with the Double amounts below, VB widens the result to Double, but any rounding
    ''' already in the Single value stays.
    ''' </summary>
    Dim _Coste As Single
    Dim _pDto As Single             'porcentaje de descuento
    Dim _Importe As Double
    Dim _Bruto As Double
    Dim _Base As Double
    Dim _pIVA As Single             'porcentaje de iva general
    Dim _pREQ As Single             'porcentaje de requerimiento
    Dim _iIVA As Double
    Dim _iReq As Double
    Dim _TipoRE As String           'tipo de aplicar requerimiento
    Dim _descuento As String

    Dim vImporte As Double
    Dim vIDCLiente As Long

    ''' <summary>
    ''' The six commission values are Double, and each starts at zero until it is assigned.
    ''' </summary>
    Dim vComisionOV As Double
    Dim vComisionOL As Double
    Dim vComisionSV As Double
    Dim vComisionSL As Double
    Dim vComisionO As Double
    Dim vComisions As Double
    Dim vTipoIva As String
    Dim vTarjetaNueva As Boolean
    Dim vCuentaNueva As Boolean

    '---------------------------PARA PEDIDOS RECURRENTES--------------------
    Dim _PedidoCampana As String
    ''' <summary>
    ''' Every recurring-order field is a String, including the date and number, so no type checks
    ''' apply when values are stored here.
    ''' </summary>
    Dim _PedidoFecha As String
    Dim _PedidoSr As String
    Dim _PedidoNumero As String
    Dim _PedidoCodigo As String
    Dim _PedidoProvincia As String
    Dim _pedidofp As String
    '-----------------------------------------------------------------------
    Dim _d As Decimal
    Dim _C1 As Single
    Dim _C2 As Single
    Dim _CB As Single
    ''' <summary>
    ''' _Calculando and vCambios both begin as False.
    ''' </summary>
    Dim _Calculando As Boolean
    Dim vCambios As Boolean


End Class

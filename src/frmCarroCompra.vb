Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCarroCompra
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are disposed only on an explicit Dispose call, never from the
            ' finalizer path. The container may be Nothing when no designer component needed one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Base disposal sits in Finally so the form's handle and controls are released even if
            ' disposing the component container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboEscalado As System.Windows.Forms.ComboBox
    Friend WithEvents lblEscalados As System.Windows.Forms.Label
    Friend WithEvents btnSalvarConf As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblFooterCT As System.Windows.Forms.Label
    Friend WithEvents lblFooterIT As System.Windows.Forms.Label
    Friend WithEvents lblFooterCV As System.Windows.Forms.Label
    Friend WithEvents lblFooterCB As System.Windows.Forms.Label
    Friend WithEvents lblFooterL As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblFooterB As System.Windows.Forms.Label
    Friend WithEvents lblFooterD As System.Windows.Forms.Label
    Friend WithEvents lblHeadD As System.Windows.Forms.Label
    Friend WithEvents lblHeadB As System.Windows.Forms.Label
    Friend WithEvents btnOfertas As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents PanelMoroso As System.Windows.Forms.Panel
    Friend WithEvents btnCerrarMoroso As System.Windows.Forms.Button
    Friend WithEvents lblMoroso As System.Windows.Forms.Label
    Friend WithEvents btnCheckPagos As System.Windows.Forms.Button
    Friend WithEvents GVDeuda As System.Windows.Forms.DataGridView

    Dim _cantidad As Double
    Dim _cantidadM As Double
    Dim _cantidadB As Double
    Dim _CantBonif1 As Double
    Dim _CantBonif2 As Double
    Dim _cantidadT As Double
    Dim _IDTO As Double
    ''' <summary>
    ''' Cost and percentage rates are Single while amounts are Double, so mixed arithmetic widens to
    ''' Double. A Single keeps only about seven significant digits.
    ''' </summary>
    Dim _Coste As Single
    Dim _pDto As Single
    Dim _Importe As Double
    Dim _Bruto As Double
    Dim _Base As Double
    Dim _pIVA As Single
    Dim _PrEQ As Single
    Dim _iIVA As Double
    Dim _iReq As Double
    Dim _descuento As String
    Dim _promo As String
    Dim _AutoClick As Boolean = False
    Dim _RefPedido As String
    Dim _ConsultaActiva As Boolean = False
    Dim _YaGenerado As Boolean = False
    Dim _d As Decimal
    ''' <summary>
    ''' All three names take the declared type Single. The same holds for every comma-separated
    ''' declaration here.
    ''' </summary>
    Dim _C1, _C2, _CB As Single
    Dim _CP1, _CP2, _CPB As Single
    ''' <summary>
    ''' The cart table is created with the form, so it is never Nothing, but it has no columns until
    ''' some code defines them.
    ''' </summary>
    Dim rc As New DataTable 'ESTE ES EL CARRO
    Dim rcWS As New DataTable
    Dim rcR As New DataTable 'PEDIDO RECHAZADO POR STOCK
    Dim vSR, vFecha As String
    Dim vNr As Long
    ''' <summary>
    ''' In VB.NET, As New on a list of names creates a separate DataView for each variable, not one
    ''' shared instance.
    ''' </summary>
    Dim dv, dv2 As New DataView
    Dim rc1 As New DataTable
    ''' <summary>
    ''' These public fields must be set by the calling form before the cart is shown; nothing in
    ''' this class assigns them.
    ''' </summary>
    Public NombreCliente, CIFCliente, Accion As String '---->Estas variables se las fija el formulario que llama a la gestión de pedidos para ajustar el código a dicho origen
    Public Linea, IDLista, ContactoID As Long 'L=> código de delegacion de la empresa en la que nos encontramos
    Public ContactoTipo, Nemonico, TA, TipoRE As String 'IDLista=> cod. lista de precios asociada al pedido que se genera
    Public Portes As Single 'ContactoID=>Código del cliente al que se le asocia el pedido que se va a generar
    'ContactoTipo =>Tipo de cliente: I=>Interno C=> Clientes
    Public _campana, _lista, _operador As String
    Public OrigenAcceso As String
    Public PedidoFecha As String
    Public PedidoSr As String
    Public PedidoNR As Long
    Private Const _NODIS As String = "NO DISP"
    Dim _hayImporteVenta As Boolean = False
    Dim vRejillaActual As String = ""

    ''' <summary>
    ''' Controls exist only after InitializeComponent returns, so any setup that touches them must
    ''' follow this call. Field initializers such as the DataTables run before this body.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
